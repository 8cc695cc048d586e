<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSteering
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cboVersion As System.Windows.Forms.ComboBox
    Public WithEvents optPage3 As System.Windows.Forms.RadioButton
    Public WithEvents optPage0 As System.Windows.Forms.RadioButton
    Public WithEvents optPage1 As System.Windows.Forms.RadioButton
    Public WithEvents optPage2 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optInt2 As System.Windows.Forms.RadioButton
    Public WithEvents optInt1 As System.Windows.Forms.RadioButton
    Public WithEvents optInt0 As System.Windows.Forms.RadioButton
    Public WithEvents gbxBright As System.Windows.Forms.GroupBox
    Public WithEvents lblChannel4 As System.Windows.Forms.Label
    Public WithEvents lblChannel5 As System.Windows.Forms.Label
    Public WithEvents lblChannel3 As System.Windows.Forms.Label
    Public WithEvents lblChannel2 As System.Windows.Forms.Label
    Public WithEvents lblChannel1 As System.Windows.Forms.Label
    Public WithEvents lblChannel0 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim ColorSection1 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Dim ColorSection2 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Dim ColorSection3 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Dim ColorSection4 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Dim ColorSection5 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Dim ColorSection6 As Iocomp.Classes.ColorSection = New Iocomp.Classes.ColorSection
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cboVersion = New System.Windows.Forms.ComboBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optPage3 = New System.Windows.Forms.RadioButton
		Me.optPage0 = New System.Windows.Forms.RadioButton
		Me.optPage1 = New System.Windows.Forms.RadioButton
		Me.optPage2 = New System.Windows.Forms.RadioButton
		Me.gbxBright = New System.Windows.Forms.GroupBox
		Me.optInt2 = New System.Windows.Forms.RadioButton
		Me.optInt1 = New System.Windows.Forms.RadioButton
		Me.optInt0 = New System.Windows.Forms.RadioButton
		Me.lblChannel4 = New System.Windows.Forms.Label
		Me.lblChannel5 = New System.Windows.Forms.Label
		Me.lblChannel3 = New System.Windows.Forms.Label
		Me.lblChannel2 = New System.Windows.Forms.Label
		Me.lblChannel1 = New System.Windows.Forms.Label
		Me.lblChannel0 = New System.Windows.Forms.Label
		Me.gbxDash = New System.Windows.Forms.GroupBox
		Me.Led14 = New Iocomp.Instrumentation.Standard.Led
		Me.Led13 = New Iocomp.Instrumentation.Standard.Led
		Me.Led12 = New Iocomp.Instrumentation.Standard.Led
		Me.Led11 = New Iocomp.Instrumentation.Standard.Led
		Me.Led10 = New Iocomp.Instrumentation.Standard.Led
		Me.LedBar2 = New Iocomp.Instrumentation.Standard.LedBar
		Me.LedBar1 = New Iocomp.Instrumentation.Standard.LedBar
		Me.Led9 = New Iocomp.Instrumentation.Standard.Led
		Me.Led8 = New Iocomp.Instrumentation.Standard.Led
		Me.Led7 = New Iocomp.Instrumentation.Standard.Led
		Me.Led6 = New Iocomp.Instrumentation.Standard.Led
		Me.Led5 = New Iocomp.Instrumentation.Standard.Led
		Me.Led4 = New Iocomp.Instrumentation.Standard.Led
		Me.Led3 = New Iocomp.Instrumentation.Standard.Led
		Me.Led2 = New Iocomp.Instrumentation.Standard.Led
		Me.Led1 = New Iocomp.Instrumentation.Standard.Led
		Me.SevenSegmentAnalog6 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.SevenSegmentAnalog5 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.SevenSegmentAnalog4 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.SevenSegmentAnalog3 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.SevenSegmentAnalog2 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.SevenSegmentAnalog1 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.ChannelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGearChannel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRPMChannel = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuBarGraphs = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuChangePage = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRace = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuWarmUp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuQualify = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuShiftLamps = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNeutral = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNone = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuGreen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuYellow = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOrange = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRed = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAlarms = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuTimeFormat = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStandard = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTruncated = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSatellites = New System.Windows.Forms.ToolStripMenuItem
		Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.Frame2.SuspendLayout()
		Me.gbxBright.SuspendLayout()
		Me.gbxDash.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.MenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cboVersion
		'
		Me.cboVersion.BackColor = System.Drawing.SystemColors.Window
		Me.cboVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboVersion.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVersion.Location = New System.Drawing.Point(8, 25)
		Me.cboVersion.Name = "cboVersion"
		Me.cboVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboVersion.Size = New System.Drawing.Size(111, 22)
		Me.cboVersion.TabIndex = 42
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.optPage3)
		Me.Frame2.Controls.Add(Me.optPage0)
		Me.Frame2.Controls.Add(Me.optPage1)
		Me.Frame2.Controls.Add(Me.optPage2)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.Location = New System.Drawing.Point(389, 112)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(134, 113)
		Me.Frame2.TabIndex = 34
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Page"
		'
		'optPage3
		'
		Me.optPage3.BackColor = System.Drawing.Color.Transparent
		Me.optPage3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage3.Location = New System.Drawing.Point(8, 85)
		Me.optPage3.Name = "optPage3"
		Me.optPage3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage3.Size = New System.Drawing.Size(73, 17)
		Me.optPage3.TabIndex = 46
		Me.optPage3.TabStop = True
		Me.optPage3.Tag = "3"
		Me.optPage3.Text = "Qualify"
		Me.optPage3.UseVisualStyleBackColor = False
		'
		'optPage0
		'
		Me.optPage0.BackColor = System.Drawing.Color.Transparent
		Me.optPage0.Checked = True
		Me.optPage0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage0.Location = New System.Drawing.Point(8, 16)
		Me.optPage0.Name = "optPage0"
		Me.optPage0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage0.Size = New System.Drawing.Size(73, 17)
		Me.optPage0.TabIndex = 35
		Me.optPage0.TabStop = True
		Me.optPage0.Tag = "0"
		Me.optPage0.Text = "Race"
		Me.optPage0.UseVisualStyleBackColor = False
		'
		'optPage1
		'
		Me.optPage1.BackColor = System.Drawing.Color.Transparent
		Me.optPage1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage1.Location = New System.Drawing.Point(8, 39)
		Me.optPage1.Name = "optPage1"
		Me.optPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage1.Size = New System.Drawing.Size(73, 17)
		Me.optPage1.TabIndex = 36
		Me.optPage1.TabStop = True
		Me.optPage1.Tag = "1"
		Me.optPage1.Text = "Warm up"
		Me.optPage1.UseVisualStyleBackColor = False
		'
		'optPage2
		'
		Me.optPage2.BackColor = System.Drawing.Color.Transparent
		Me.optPage2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage2.Location = New System.Drawing.Point(8, 62)
		Me.optPage2.Name = "optPage2"
		Me.optPage2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage2.Size = New System.Drawing.Size(73, 17)
		Me.optPage2.TabIndex = 37
		Me.optPage2.TabStop = True
		Me.optPage2.Tag = "2"
		Me.optPage2.Text = "System"
		Me.optPage2.UseVisualStyleBackColor = False
		'
		'gbxBright
		'
		Me.gbxBright.BackColor = System.Drawing.Color.Transparent
		Me.gbxBright.Controls.Add(Me.optInt2)
		Me.gbxBright.Controls.Add(Me.optInt1)
		Me.gbxBright.Controls.Add(Me.optInt0)
		Me.gbxBright.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbxBright.Location = New System.Drawing.Point(389, 234)
		Me.gbxBright.Name = "gbxBright"
		Me.gbxBright.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxBright.Size = New System.Drawing.Size(134, 96)
		Me.gbxBright.TabIndex = 38
		Me.gbxBright.TabStop = False
		Me.gbxBright.Text = "Brightness"
		'
		'optInt2
		'
		Me.optInt2.BackColor = System.Drawing.Color.Transparent
		Me.optInt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optInt2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optInt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optInt2.Location = New System.Drawing.Point(8, 62)
		Me.optInt2.Name = "optInt2"
		Me.optInt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optInt2.Size = New System.Drawing.Size(73, 17)
		Me.optInt2.TabIndex = 41
		Me.optInt2.TabStop = True
		Me.optInt2.Tag = "2"
		Me.optInt2.Text = "High"
		Me.optInt2.UseVisualStyleBackColor = False
		'
		'optInt1
		'
		Me.optInt1.BackColor = System.Drawing.Color.Transparent
		Me.optInt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optInt1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optInt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optInt1.Location = New System.Drawing.Point(8, 39)
		Me.optInt1.Name = "optInt1"
		Me.optInt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optInt1.Size = New System.Drawing.Size(73, 17)
		Me.optInt1.TabIndex = 40
		Me.optInt1.TabStop = True
		Me.optInt1.Tag = "1"
		Me.optInt1.Text = "Medium"
		Me.optInt1.UseVisualStyleBackColor = False
		'
		'optInt0
		'
		Me.optInt0.BackColor = System.Drawing.Color.Transparent
		Me.optInt0.Checked = True
		Me.optInt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optInt0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optInt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optInt0.Location = New System.Drawing.Point(8, 16)
		Me.optInt0.Name = "optInt0"
		Me.optInt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optInt0.Size = New System.Drawing.Size(73, 17)
		Me.optInt0.TabIndex = 39
		Me.optInt0.TabStop = True
		Me.optInt0.Tag = "0"
		Me.optInt0.Text = "Low"
		Me.optInt0.UseVisualStyleBackColor = False
		'
		'lblChannel4
		'
		Me.lblChannel4.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel4.Location = New System.Drawing.Point(296, 159)
		Me.lblChannel4.Name = "lblChannel4"
		Me.lblChannel4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel4.Size = New System.Drawing.Size(82, 17)
		Me.lblChannel4.TabIndex = 33
		Me.lblChannel4.Tag = "4"
		Me.lblChannel4.Text = "Label1"
		Me.lblChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel5
		'
		Me.lblChannel5.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel5.Location = New System.Drawing.Point(202, 9)
		Me.lblChannel5.Name = "lblChannel5"
		Me.lblChannel5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel5.Size = New System.Drawing.Size(97, 17)
		Me.lblChannel5.TabIndex = 32
		Me.lblChannel5.Tag = "5"
		Me.lblChannel5.Text = "Label1"
		'
		'lblChannel3
		'
		Me.lblChannel3.AutoSize = True
		Me.lblChannel3.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChannel3.Location = New System.Drawing.Point(291, 211)
		Me.lblChannel3.Name = "lblChannel3"
		Me.lblChannel3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel3.Size = New System.Drawing.Size(39, 14)
		Me.lblChannel3.TabIndex = 31
		Me.lblChannel3.Tag = "3"
		Me.lblChannel3.Text = "Label1"
		Me.lblChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel2
		'
		Me.lblChannel2.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel2.Location = New System.Drawing.Point(15, 247)
		Me.lblChannel2.Name = "lblChannel2"
		Me.lblChannel2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel2.Size = New System.Drawing.Size(52, 17)
		Me.lblChannel2.TabIndex = 30
		Me.lblChannel2.Tag = "2"
		Me.lblChannel2.Text = "Label1"
		Me.lblChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblChannel1
		'
		Me.lblChannel1.AutoSize = True
		Me.lblChannel1.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChannel1.Location = New System.Drawing.Point(211, 62)
		Me.lblChannel1.Name = "lblChannel1"
		Me.lblChannel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel1.Size = New System.Drawing.Size(39, 14)
		Me.lblChannel1.TabIndex = 29
		Me.lblChannel1.Tag = "1"
		Me.lblChannel1.Text = "Label1"
		Me.lblChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel0
		'
		Me.lblChannel0.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel0.Location = New System.Drawing.Point(29, 62)
		Me.lblChannel0.Name = "lblChannel0"
		Me.lblChannel0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel0.Size = New System.Drawing.Size(97, 17)
		Me.lblChannel0.TabIndex = 28
		Me.lblChannel0.Tag = "0"
		Me.lblChannel0.Text = "Label1"
		Me.lblChannel0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'gbxDash
		'
		Me.gbxDash.Controls.Add(Me.Led14)
		Me.gbxDash.Controls.Add(Me.Led13)
		Me.gbxDash.Controls.Add(Me.Led12)
		Me.gbxDash.Controls.Add(Me.Led11)
		Me.gbxDash.Controls.Add(Me.Led10)
		Me.gbxDash.Controls.Add(Me.LedBar2)
		Me.gbxDash.Controls.Add(Me.LedBar1)
		Me.gbxDash.Controls.Add(Me.Led9)
		Me.gbxDash.Controls.Add(Me.Led8)
		Me.gbxDash.Controls.Add(Me.Led7)
		Me.gbxDash.Controls.Add(Me.Led6)
		Me.gbxDash.Controls.Add(Me.Led5)
		Me.gbxDash.Controls.Add(Me.Led4)
		Me.gbxDash.Controls.Add(Me.Led3)
		Me.gbxDash.Controls.Add(Me.Led2)
		Me.gbxDash.Controls.Add(Me.Led1)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog6)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog5)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog4)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog3)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog2)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog1)
		Me.gbxDash.Controls.Add(Me.lblChannel0)
		Me.gbxDash.Controls.Add(Me.lblChannel5)
		Me.gbxDash.Controls.Add(Me.lblChannel1)
		Me.gbxDash.Controls.Add(Me.lblChannel2)
		Me.gbxDash.Controls.Add(Me.lblChannel3)
		Me.gbxDash.Controls.Add(Me.lblChannel4)
		Me.gbxDash.Location = New System.Drawing.Point(12, 39)
		Me.gbxDash.Name = "gbxDash"
		Me.gbxDash.Size = New System.Drawing.Size(368, 291)
		Me.gbxDash.TabIndex = 58
		Me.gbxDash.TabStop = False
		Me.gbxDash.Text = "Dash"
		'
		'Led14
		'
		Me.Led14.LoadingBegin()
		Me.Led14.Indicator.Bezel.Thickness = 2
		Me.Led14.Indicator.ColorInactive = System.Drawing.Color.Blue
		Me.Led14.Indicator.ColorInactiveAuto = False
		Me.Led14.Location = New System.Drawing.Point(315, 36)
		Me.Led14.Name = "Led14"
		Me.Led14.Size = New System.Drawing.Size(18, 18)
		Me.Led14.LoadingEnd()
		'
		'Led13
		'
		Me.Led13.LoadingBegin()
		Me.Led13.Indicator.Bezel.Thickness = 2
		Me.Led13.Indicator.ColorInactiveAuto = False
		Me.Led13.Location = New System.Drawing.Point(291, 31)
		Me.Led13.Name = "Led13"
		Me.Led13.Size = New System.Drawing.Size(18, 18)
		Me.Led13.LoadingEnd()
		'
		'Led12
		'
		Me.Led12.LoadingBegin()
		Me.Led12.Indicator.Bezel.Thickness = 2
		Me.Led12.Indicator.ColorInactive = System.Drawing.Color.Yellow
		Me.Led12.Indicator.ColorInactiveAuto = False
		Me.Led12.Location = New System.Drawing.Point(267, 27)
		Me.Led12.Name = "Led12"
		Me.Led12.Size = New System.Drawing.Size(18, 18)
		Me.Led12.LoadingEnd()
		'
		'Led11
		'
		Me.Led11.LoadingBegin()
		Me.Led11.Indicator.Bezel.Thickness = 2
		Me.Led11.Indicator.ColorInactive = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Led11.Indicator.ColorInactiveAuto = False
		Me.Led11.Location = New System.Drawing.Point(238, 25)
		Me.Led11.Name = "Led11"
		Me.Led11.Size = New System.Drawing.Size(18, 18)
		Me.Led11.LoadingEnd()
		'
		'Led10
		'
		Me.Led10.LoadingBegin()
		Me.Led10.Indicator.Bezel.Thickness = 2
		Me.Led10.Indicator.ColorInactive = System.Drawing.Color.Red
		Me.Led10.Indicator.ColorInactiveAuto = False
		Me.Led10.Location = New System.Drawing.Point(214, 24)
		Me.Led10.Name = "Led10"
		Me.Led10.Size = New System.Drawing.Size(18, 18)
		Me.Led10.LoadingEnd()
		'
		'LedBar2
		'
		Me.LedBar2.LoadingBegin()
		ColorSection1.Color = System.Drawing.Color.Lime
		ColorSection1.Stop = 20
		ColorSection2.Color = System.Drawing.Color.Yellow
		ColorSection2.Start = 50
		ColorSection2.Stop = 75
		ColorSection3.Start = 75
		ColorSection3.Stop = 100
		Me.LedBar2.ColorSections.Add(ColorSection1)
		Me.LedBar2.ColorSections.Add(ColorSection2)
		Me.LedBar2.ColorSections.Add(ColorSection3)
		Me.LedBar2.Location = New System.Drawing.Point(76, 192)
		Me.LedBar2.Name = "LedBar2"
		Me.LedBar2.ScaleRange.Span = 10
		Me.LedBar2.Segments.CountDesired = 19
		Me.LedBar2.Segments.Thickness = 3
		Me.LedBar2.Segments.Width = 11
		Me.LedBar2.Size = New System.Drawing.Size(15, 82)
		Me.LedBar2.Value.AsDouble = 6
		Me.LedBar2.LoadingEnd()
		'
		'LedBar1
		'
		Me.LedBar1.LoadingBegin()
		ColorSection4.Color = System.Drawing.Color.Lime
		ColorSection4.Stop = 20
		ColorSection5.Color = System.Drawing.Color.Yellow
		ColorSection5.Start = 50
		ColorSection5.Stop = 75
		ColorSection6.Start = 75
		ColorSection6.Stop = 100
		Me.LedBar1.ColorSections.Add(ColorSection4)
		Me.LedBar1.ColorSections.Add(ColorSection5)
		Me.LedBar1.ColorSections.Add(ColorSection6)
		Me.LedBar1.Location = New System.Drawing.Point(270, 195)
		Me.LedBar1.Name = "LedBar1"
		Me.LedBar1.ScaleRange.Span = 10
		Me.LedBar1.Segments.CountDesired = 19
		Me.LedBar1.Segments.Thickness = 3
		Me.LedBar1.Segments.Width = 11
		Me.LedBar1.Size = New System.Drawing.Size(15, 82)
		Me.LedBar1.Value.AsDouble = 6
		Me.LedBar1.LoadingEnd()
		'
		'Led9
		'
		Me.Led9.LoadingBegin()
		Me.Led9.Indicator.Bezel.Thickness = 2
		Me.Led9.Indicator.ColorInactive = System.Drawing.Color.Blue
		Me.Led9.Indicator.ColorInactiveAuto = False
		Me.Led9.Location = New System.Drawing.Point(36, 36)
		Me.Led9.Name = "Led9"
		Me.Led9.Size = New System.Drawing.Size(18, 18)
		Me.Led9.LoadingEnd()
		'
		'Led8
		'
		Me.Led8.LoadingBegin()
		Me.Led8.Indicator.Bezel.Thickness = 2
		Me.Led8.Indicator.ColorInactiveAuto = False
		Me.Led8.Location = New System.Drawing.Point(60, 31)
		Me.Led8.Name = "Led8"
		Me.Led8.Size = New System.Drawing.Size(18, 18)
		Me.Led8.LoadingEnd()
		'
		'Led7
		'
		Me.Led7.LoadingBegin()
		Me.Led7.Indicator.Bezel.Thickness = 2
		Me.Led7.Indicator.ColorInactive = System.Drawing.Color.Yellow
		Me.Led7.Indicator.ColorInactiveAuto = False
		Me.Led7.Location = New System.Drawing.Point(84, 27)
		Me.Led7.Name = "Led7"
		Me.Led7.Size = New System.Drawing.Size(18, 18)
		Me.Led7.LoadingEnd()
		'
		'Led6
		'
		Me.Led6.LoadingBegin()
		Me.Led6.Indicator.Bezel.Thickness = 2
		Me.Led6.Indicator.ColorInactive = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Led6.Indicator.ColorInactiveAuto = False
		Me.Led6.Location = New System.Drawing.Point(108, 25)
		Me.Led6.Name = "Led6"
		Me.Led6.Size = New System.Drawing.Size(18, 18)
		Me.Led6.LoadingEnd()
		'
		'Led5
		'
		Me.Led5.LoadingBegin()
		Me.Led5.Indicator.Bezel.Thickness = 2
		Me.Led5.Indicator.ColorInactive = System.Drawing.Color.Red
		Me.Led5.Indicator.ColorInactiveAuto = False
		Me.Led5.Location = New System.Drawing.Point(132, 24)
		Me.Led5.Name = "Led5"
		Me.Led5.Size = New System.Drawing.Size(18, 18)
		Me.Led5.LoadingEnd()
		'
		'Led4
		'
		Me.Led4.LoadingBegin()
		Me.Led4.Indicator.Bezel.Thickness = 2
		Me.Led4.Indicator.ColorInactive = System.Drawing.Color.Red
		Me.Led4.Indicator.ColorInactiveAuto = False
		Me.Led4.Location = New System.Drawing.Point(249, 122)
		Me.Led4.Name = "Led4"
		Me.Led4.Size = New System.Drawing.Size(18, 18)
		Me.Led4.LoadingEnd()
		'
		'Led3
		'
		Me.Led3.LoadingBegin()
		Me.Led3.Indicator.Bezel.Thickness = 2
		Me.Led3.Indicator.ColorInactive = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Led3.Indicator.ColorInactiveAuto = False
		Me.Led3.Location = New System.Drawing.Point(197, 122)
		Me.Led3.Name = "Led3"
		Me.Led3.Size = New System.Drawing.Size(18, 18)
		Me.Led3.LoadingEnd()
		'
		'Led2
		'
		Me.Led2.LoadingBegin()
		Me.Led2.Indicator.Bezel.Thickness = 2
		Me.Led2.Indicator.ColorInactive = System.Drawing.Color.Yellow
		Me.Led2.Indicator.ColorInactiveAuto = False
		Me.Led2.Location = New System.Drawing.Point(148, 122)
		Me.Led2.Name = "Led2"
		Me.Led2.Size = New System.Drawing.Size(18, 18)
		Me.Led2.LoadingEnd()
		'
		'Led1
		'
		Me.Led1.LoadingBegin()
		Me.Led1.Indicator.Bezel.Thickness = 2
		Me.Led1.Indicator.ColorInactiveAuto = False
		Me.Led1.Location = New System.Drawing.Point(98, 122)
		Me.Led1.Name = "Led1"
		Me.Led1.Size = New System.Drawing.Size(18, 18)
		Me.Led1.LoadingEnd()
		'
		'SevenSegmentAnalog6
		'
		Me.SevenSegmentAnalog6.LoadingBegin()
		Me.SevenSegmentAnalog6.DigitCount = 1
		Me.SevenSegmentAnalog6.Location = New System.Drawing.Point(165, 19)
		Me.SevenSegmentAnalog6.Name = "SevenSegmentAnalog6"
		Me.SevenSegmentAnalog6.Precision = 0
		Me.SevenSegmentAnalog6.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog6.ShowSign = False
		Me.SevenSegmentAnalog6.Size = New System.Drawing.Size(31, 48)
		Me.SevenSegmentAnalog6.Tag = "5"
		Me.SevenSegmentAnalog6.LoadingEnd()
		'
		'SevenSegmentAnalog5
		'
		Me.SevenSegmentAnalog5.LoadingBegin()
		Me.SevenSegmentAnalog5.DigitCount = 8
		Me.SevenSegmentAnalog5.Location = New System.Drawing.Point(68, 146)
		Me.SevenSegmentAnalog5.Name = "SevenSegmentAnalog5"
		Me.SevenSegmentAnalog5.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog5.ShowSign = False
		Me.SevenSegmentAnalog5.Size = New System.Drawing.Size(222, 43)
		Me.SevenSegmentAnalog5.Tag = "4"
		Me.SevenSegmentAnalog5.LoadingEnd()
		'
		'SevenSegmentAnalog4
		'
		Me.SevenSegmentAnalog4.LoadingBegin()
		Me.SevenSegmentAnalog4.Location = New System.Drawing.Point(108, 192)
		Me.SevenSegmentAnalog4.Name = "SevenSegmentAnalog4"
		Me.SevenSegmentAnalog4.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog4.ShowSign = False
		Me.SevenSegmentAnalog4.Size = New System.Drawing.Size(148, 41)
		Me.SevenSegmentAnalog4.Tag = "3"
		Me.SevenSegmentAnalog4.LoadingEnd()
		'
		'SevenSegmentAnalog3
		'
		Me.SevenSegmentAnalog3.LoadingBegin()
		Me.SevenSegmentAnalog3.Location = New System.Drawing.Point(108, 236)
		Me.SevenSegmentAnalog3.Name = "SevenSegmentAnalog3"
		Me.SevenSegmentAnalog3.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog3.ShowSign = False
		Me.SevenSegmentAnalog3.Size = New System.Drawing.Size(148, 41)
		Me.SevenSegmentAnalog3.Tag = "2"
		Me.SevenSegmentAnalog3.LoadingEnd()
		'
		'SevenSegmentAnalog2
		'
		Me.SevenSegmentAnalog2.LoadingBegin()
		Me.SevenSegmentAnalog2.Location = New System.Drawing.Point(18, 78)
		Me.SevenSegmentAnalog2.Name = "SevenSegmentAnalog2"
		Me.SevenSegmentAnalog2.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog2.ShowSign = False
		Me.SevenSegmentAnalog2.Size = New System.Drawing.Size(148, 41)
		Me.SevenSegmentAnalog2.Tag = "0"
		Me.SevenSegmentAnalog2.LoadingEnd()
		'
		'SevenSegmentAnalog1
		'
		Me.SevenSegmentAnalog1.LoadingBegin()
		Me.SevenSegmentAnalog1.Location = New System.Drawing.Point(197, 78)
		Me.SevenSegmentAnalog1.Name = "SevenSegmentAnalog1"
		Me.SevenSegmentAnalog1.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog1.ShowSign = False
		Me.SevenSegmentAnalog1.Size = New System.Drawing.Size(148, 41)
		Me.SevenSegmentAnalog1.Tag = "1"
		Me.SevenSegmentAnalog1.LoadingEnd()
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.cboVersion)
		Me.GroupBox2.Location = New System.Drawing.Point(389, 39)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(134, 63)
		Me.GroupBox2.TabIndex = 65
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Version"
		'
		'cmdSave
		'
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(367, 347)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 67
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelsToolStripMenuItem, Me.SetupToolStripMenuItem, Me.HelpToolStripMenuItem})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(537, 24)
		Me.MenuStrip1.TabIndex = 68
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'ChannelsToolStripMenuItem
		'
		Me.ChannelsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGearChannel, Me.mnuRPMChannel, Me.ToolStripSeparator1, Me.mnuBarGraphs, Me.ToolStripSeparator2, Me.mnuChangePage, Me.ToolStripSeparator3, Me.mnuExit})
		Me.ChannelsToolStripMenuItem.Name = "ChannelsToolStripMenuItem"
		Me.ChannelsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
		Me.ChannelsToolStripMenuItem.Text = "Channels"
		'
		'mnuGearChannel
		'
		Me.mnuGearChannel.Image = My.Resources.Resources.services
		Me.mnuGearChannel.Name = "mnuGearChannel"
		Me.mnuGearChannel.Size = New System.Drawing.Size(146, 22)
		Me.mnuGearChannel.Text = "Gear Channel"
		'
		'mnuRPMChannel
		'
		Me.mnuRPMChannel.Enabled = False
		Me.mnuRPMChannel.Name = "mnuRPMChannel"
		Me.mnuRPMChannel.Size = New System.Drawing.Size(146, 22)
		Me.mnuRPMChannel.Text = "RPM Channel"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
		'
		'mnuBarGraphs
		'
		Me.mnuBarGraphs.Image = My.Resources.Resources.bargraph
		Me.mnuBarGraphs.Name = "mnuBarGraphs"
		Me.mnuBarGraphs.Size = New System.Drawing.Size(146, 22)
		Me.mnuBarGraphs.Text = "Bar Graphs"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(143, 6)
		'
		'mnuChangePage
		'
		Me.mnuChangePage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRace, Me.mnuWarmUp, Me.mnuSystem, Me.mnuQualify})
		Me.mnuChangePage.Image = My.Resources.Resources.copy
		Me.mnuChangePage.Name = "mnuChangePage"
		Me.mnuChangePage.Size = New System.Drawing.Size(146, 22)
		Me.mnuChangePage.Text = "Change Page"
		'
		'mnuRace
		'
		Me.mnuRace.Name = "mnuRace"
		Me.mnuRace.Size = New System.Drawing.Size(124, 22)
		Me.mnuRace.Tag = "0"
		Me.mnuRace.Text = "Race"
		'
		'mnuWarmUp
		'
		Me.mnuWarmUp.Name = "mnuWarmUp"
		Me.mnuWarmUp.Size = New System.Drawing.Size(124, 22)
		Me.mnuWarmUp.Tag = "1"
		Me.mnuWarmUp.Text = "Warm Up"
		'
		'mnuSystem
		'
		Me.mnuSystem.Name = "mnuSystem"
		Me.mnuSystem.Size = New System.Drawing.Size(124, 22)
		Me.mnuSystem.Tag = "2"
		Me.mnuSystem.Text = "System"
		'
		'mnuQualify
		'
		Me.mnuQualify.Name = "mnuQualify"
		Me.mnuQualify.Size = New System.Drawing.Size(124, 22)
		Me.mnuQualify.Tag = "3"
		Me.mnuQualify.Text = "Qualify"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
		Me.mnuExit.Size = New System.Drawing.Size(146, 22)
		Me.mnuExit.Text = "Exit"
		'
		'SetupToolStripMenuItem
		'
		Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShiftLamps, Me.mnuNeutral, Me.ToolStripSeparator4, Me.mnuAlarms, Me.ToolStripSeparator5, Me.mnuTimeFormat, Me.mnuSatellites})
		Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
		Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
		Me.SetupToolStripMenuItem.Text = "Setup"
		'
		'mnuShiftLamps
		'
		Me.mnuShiftLamps.Image = My.Resources.Resources.IAC
		Me.mnuShiftLamps.Name = "mnuShiftLamps"
		Me.mnuShiftLamps.Size = New System.Drawing.Size(152, 22)
		Me.mnuShiftLamps.Text = "Shift Lamps"
		'
		'mnuNeutral
		'
		Me.mnuNeutral.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNone, Me.ToolStripSeparator7, Me.mnuGreen, Me.mnuYellow, Me.mnuOrange, Me.mnuRed})
		Me.mnuNeutral.Name = "mnuNeutral"
		Me.mnuNeutral.Size = New System.Drawing.Size(152, 22)
		Me.mnuNeutral.Text = "Neutral Lamp"
		'
		'mnuNone
		'
		Me.mnuNone.Name = "mnuNone"
		Me.mnuNone.Size = New System.Drawing.Size(152, 22)
		Me.mnuNone.Tag = "0"
		Me.mnuNone.Text = "None"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(149, 6)
		'
		'mnuGreen
		'
		Me.mnuGreen.Name = "mnuGreen"
		Me.mnuGreen.Size = New System.Drawing.Size(152, 22)
		Me.mnuGreen.Tag = "1"
		Me.mnuGreen.Text = "Green"
		'
		'mnuYellow
		'
		Me.mnuYellow.Name = "mnuYellow"
		Me.mnuYellow.Size = New System.Drawing.Size(152, 22)
		Me.mnuYellow.Tag = "2"
		Me.mnuYellow.Text = "Yellow"
		'
		'mnuOrange
		'
		Me.mnuOrange.Name = "mnuOrange"
		Me.mnuOrange.Size = New System.Drawing.Size(152, 22)
		Me.mnuOrange.Tag = "3"
		Me.mnuOrange.Text = "Orange"
		'
		'mnuRed
		'
		Me.mnuRed.Name = "mnuRed"
		Me.mnuRed.Size = New System.Drawing.Size(152, 22)
		Me.mnuRed.Tag = "4"
		Me.mnuRed.Text = "Red"
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(149, 6)
		'
		'mnuAlarms
		'
		Me.mnuAlarms.Image = My.Resources.Resources.eventlogWarn
		Me.mnuAlarms.Name = "mnuAlarms"
		Me.mnuAlarms.Size = New System.Drawing.Size(152, 22)
		Me.mnuAlarms.Text = "Alarms"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(149, 6)
		'
		'mnuTimeFormat
		'
		Me.mnuTimeFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStandard, Me.mnuTruncated})
		Me.mnuTimeFormat.Image = My.Resources.Resources.stopwatch
		Me.mnuTimeFormat.Name = "mnuTimeFormat"
		Me.mnuTimeFormat.Size = New System.Drawing.Size(152, 22)
		Me.mnuTimeFormat.Text = "Time Format"
		'
		'mnuStandard
		'
		Me.mnuStandard.Name = "mnuStandard"
		Me.mnuStandard.Size = New System.Drawing.Size(165, 22)
		Me.mnuStandard.Text = "Standard (000.00)"
		'
		'mnuTruncated
		'
		Me.mnuTruncated.Name = "mnuTruncated"
		Me.mnuTruncated.Size = New System.Drawing.Size(165, 22)
		Me.mnuTruncated.Text = "Truncated (00.00)"
		'
		'mnuSatellites
		'
		Me.mnuSatellites.Name = "mnuSatellites"
		Me.mnuSatellites.Size = New System.Drawing.Size(152, 22)
		Me.mnuSatellites.Text = "Satellites"
		'
		'HelpToolStripMenuItem
		'
		Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.ToolStripSeparator6, Me.mnuAbout})
		Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
		Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
		Me.HelpToolStripMenuItem.Text = "Help"
		'
		'mnuContents
		'
		Me.mnuContents.Image = My.Resources.Resources.contents
		Me.mnuContents.Name = "mnuContents"
		Me.mnuContents.Size = New System.Drawing.Size(122, 22)
		Me.mnuContents.Text = "Contents"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(119, 6)
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuAbout.Text = "About"
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(448, 347)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 69
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'frmSteering
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(537, 379)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.gbxDash)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.gbxBright)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(171, 119)
		Me.MainMenuStrip = Me.MenuStrip1
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSteering"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "SWD Setup"
		Me.Frame2.ResumeLayout(False)
		Me.gbxBright.ResumeLayout(False)
		Me.gbxDash.ResumeLayout(False)
		Me.gbxDash.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents gbxDash As System.Windows.Forms.GroupBox
    Friend WithEvents SevenSegmentAnalog6 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents SevenSegmentAnalog5 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents SevenSegmentAnalog4 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents SevenSegmentAnalog3 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents SevenSegmentAnalog2 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents SevenSegmentAnalog1 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Led9 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led8 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led7 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led6 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led5 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led4 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led3 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led2 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led1 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents LedBar1 As Iocomp.Instrumentation.Standard.LedBar
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ChannelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGearChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRPMChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBarGraphs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChangePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShiftLamps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNeutral As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAlarms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTimeFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSatellites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuYellow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOrange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStandard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTruncated As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWarmUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQualify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedBar2 As Iocomp.Instrumentation.Standard.LedBar
    Friend WithEvents Led14 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led13 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led12 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led11 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led10 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
