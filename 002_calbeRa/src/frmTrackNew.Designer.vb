<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackNew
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
    Public WithEvents optMode2 As System.Windows.Forms.RadioButton
    Public WithEvents optMode1 As System.Windows.Forms.RadioButton
    Public WithEvents optMode0 As System.Windows.Forms.RadioButton
    Public WithEvents fraMode As System.Windows.Forms.GroupBox
    Public WithEvents txtStart As System.Windows.Forms.TextBox
    Public WithEvents txtAngle As System.Windows.Forms.TextBox
    Public WithEvents txtEnd As System.Windows.Forms.TextBox
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtIncrement As System.Windows.Forms.TextBox
    Public WithEvents txtOffset As System.Windows.Forms.TextBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents fraShape As System.Windows.Forms.GroupBox
    Public WithEvents chkInvCal As System.Windows.Forms.CheckBox
    Public WithEvents chkInvert As System.Windows.Forms.CheckBox
    Public WithEvents chkClose As System.Windows.Forms.CheckBox
    Public WithEvents chkFigure As System.Windows.Forms.CheckBox
    Public WithEvents frmOptions As System.Windows.Forms.GroupBox
    Public WithEvents cmdCreate As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents mnuSaveTrack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepTrack As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEXit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCreate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepLap As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuNextLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPreviousLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelect As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSelectLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepHide As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuColors0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuColors1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepSize As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuTrackWidth As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraMode = New System.Windows.Forms.GroupBox
        Me.optMode2 = New System.Windows.Forms.RadioButton
        Me.optMode1 = New System.Windows.Forms.RadioButton
        Me.optMode0 = New System.Windows.Forms.RadioButton
        Me.frame1 = New System.Windows.Forms.GroupBox
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.txtAngle = New System.Windows.Forms.TextBox
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me.fraShape = New System.Windows.Forms.GroupBox
        Me.txtIncrement = New System.Windows.Forms.TextBox
        Me.txtOffset = New System.Windows.Forms.TextBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me.frmOptions = New System.Windows.Forms.GroupBox
        Me.chkInvCal = New System.Windows.Forms.CheckBox
        Me.chkInvert = New System.Windows.Forms.CheckBox
        Me.chkClose = New System.Windows.Forms.CheckBox
        Me.chkFigure = New System.Windows.Forms.CheckBox
        Me.mnuColors0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuColors1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepTrack = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEXit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCreate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepLap = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNextLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelect = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepHide = New System.Windows.Forms.ToolStripSeparator
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSize = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTrackWidth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCorner = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStraight = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.picTrkNew = New System.Windows.Forms.PictureBox
        Me.lblData = New System.Windows.Forms.Label
        Me.lblLat = New System.Windows.Forms.Label
        Me.lblLong = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.fraMode.SuspendLayout()
        Me.frame1.SuspendLayout()
        Me.fraShape.SuspendLayout()
        Me.frmOptions.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.mnuTrackEdit.SuspendLayout()
        CType(Me.picTrkNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCreate
        '
        Me.cmdCreate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreate.Location = New System.Drawing.Point(412, 454)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 0
        Me.cmdCreate.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.cmdCreate, "Generate Track")
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(493, 454)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Track")
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(574, 454)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Exit")
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'fraMode
        '
        Me.fraMode.BackColor = System.Drawing.SystemColors.Control
        Me.fraMode.Controls.Add(Me.optMode2)
        Me.fraMode.Controls.Add(Me.optMode1)
        Me.fraMode.Controls.Add(Me.optMode0)
        Me.fraMode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraMode.Location = New System.Drawing.Point(12, 165)
        Me.fraMode.Name = "fraMode"
        Me.fraMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMode.Size = New System.Drawing.Size(165, 97)
        Me.fraMode.TabIndex = 22
        Me.fraMode.TabStop = False
        Me.fraMode.Text = "Mode"
        '
        'optMode2
        '
        Me.optMode2.BackColor = System.Drawing.SystemColors.Control
        Me.optMode2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMode2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMode2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMode2.Location = New System.Drawing.Point(16, 72)
        Me.optMode2.Name = "optMode2"
        Me.optMode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMode2.Size = New System.Drawing.Size(129, 17)
        Me.optMode2.TabIndex = 25
        Me.optMode2.TabStop = True
        Me.optMode2.Text = "GPS Data"
        Me.optMode2.UseVisualStyleBackColor = False
        '
        'optMode1
        '
        Me.optMode1.BackColor = System.Drawing.SystemColors.Control
        Me.optMode1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMode1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMode1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMode1.Location = New System.Drawing.Point(16, 48)
        Me.optMode1.Name = "optMode1"
        Me.optMode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMode1.Size = New System.Drawing.Size(129, 17)
        Me.optMode1.TabIndex = 24
        Me.optMode1.TabStop = True
        Me.optMode1.Text = "Gyro"
        Me.optMode1.UseVisualStyleBackColor = False
        '
        'optMode0
        '
        Me.optMode0.BackColor = System.Drawing.SystemColors.Control
        Me.optMode0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMode0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMode0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMode0.Location = New System.Drawing.Point(16, 24)
        Me.optMode0.Name = "optMode0"
        Me.optMode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMode0.Size = New System.Drawing.Size(129, 17)
        Me.optMode0.TabIndex = 23
        Me.optMode0.TabStop = True
        Me.optMode0.Text = "Lateral G"
        Me.optMode0.UseVisualStyleBackColor = False
        '
        'frame1
        '
        Me.frame1.BackColor = System.Drawing.SystemColors.Control
        Me.frame1.Controls.Add(Me.txtStart)
        Me.frame1.Controls.Add(Me.txtAngle)
        Me.frame1.Controls.Add(Me.txtEnd)
        Me.frame1.Controls.Add(Me._Label1_2)
        Me.frame1.Controls.Add(Me._Label1_3)
        Me.frame1.Controls.Add(Me._Label1_4)
        Me.frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.frame1.Location = New System.Drawing.Point(12, 269)
        Me.frame1.Name = "frame1"
        Me.frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame1.Size = New System.Drawing.Size(165, 94)
        Me.frame1.TabIndex = 14
        Me.frame1.TabStop = False
        Me.frame1.Text = "&Orientation"
        '
        'txtStart
        '
        Me.txtStart.AcceptsReturn = True
        Me.txtStart.BackColor = System.Drawing.SystemColors.Window
        Me.txtStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStart.Location = New System.Drawing.Point(104, 16)
        Me.txtStart.MaxLength = 0
        Me.txtStart.Name = "txtStart"
        Me.txtStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStart.Size = New System.Drawing.Size(49, 20)
        Me.txtStart.TabIndex = 17
        '
        'txtAngle
        '
        Me.txtAngle.AcceptsReturn = True
        Me.txtAngle.BackColor = System.Drawing.SystemColors.Window
        Me.txtAngle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAngle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAngle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAngle.Location = New System.Drawing.Point(104, 64)
        Me.txtAngle.MaxLength = 0
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAngle.Size = New System.Drawing.Size(49, 20)
        Me.txtAngle.TabIndex = 16
        '
        'txtEnd
        '
        Me.txtEnd.AcceptsReturn = True
        Me.txtEnd.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnd.Location = New System.Drawing.Point(104, 40)
        Me.txtEnd.MaxLength = 0
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnd.Size = New System.Drawing.Size(49, 20)
        Me.txtEnd.TabIndex = 15
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(8, 20)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(97, 17)
        Me._Label1_2.TabIndex = 20
        Me._Label1_2.Text = "Start Turn (G) :"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(8, 65)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(97, 17)
        Me._Label1_3.TabIndex = 19
        Me._Label1_3.Text = "Angle (deg) :"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(8, 43)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(97, 17)
        Me._Label1_4.TabIndex = 18
        Me._Label1_4.Text = "End Turn (G) :"
        '
        'fraShape
        '
        Me.fraShape.BackColor = System.Drawing.SystemColors.Control
        Me.fraShape.Controls.Add(Me.txtIncrement)
        Me.fraShape.Controls.Add(Me.txtOffset)
        Me.fraShape.Controls.Add(Me._Label1_0)
        Me.fraShape.Controls.Add(Me._Label1_1)
        Me.fraShape.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraShape.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraShape.Location = New System.Drawing.Point(12, 368)
        Me.fraShape.Name = "fraShape"
        Me.fraShape.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraShape.Size = New System.Drawing.Size(165, 74)
        Me.fraShape.TabIndex = 9
        Me.fraShape.TabStop = False
        Me.fraShape.Text = "&Shape Controls"
        '
        'txtIncrement
        '
        Me.txtIncrement.AcceptsReturn = True
        Me.txtIncrement.BackColor = System.Drawing.SystemColors.Window
        Me.txtIncrement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIncrement.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncrement.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncrement.Location = New System.Drawing.Point(104, 16)
        Me.txtIncrement.MaxLength = 0
        Me.txtIncrement.Name = "txtIncrement"
        Me.txtIncrement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIncrement.Size = New System.Drawing.Size(49, 20)
        Me.txtIncrement.TabIndex = 11
        '
        'txtOffset
        '
        Me.txtOffset.AcceptsReturn = True
        Me.txtOffset.BackColor = System.Drawing.SystemColors.Window
        Me.txtOffset.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOffset.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOffset.Location = New System.Drawing.Point(104, 40)
        Me.txtOffset.MaxLength = 0
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOffset.Size = New System.Drawing.Size(49, 20)
        Me.txtOffset.TabIndex = 10
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(8, 20)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(97, 17)
        Me._Label1_0.TabIndex = 13
        Me._Label1_0.Text = "Resolution (G) :"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(8, 43)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(89, 17)
        Me._Label1_1.TabIndex = 12
        Me._Label1_1.Text = "Cal Offset (G) :"
        '
        'frmOptions
        '
        Me.frmOptions.BackColor = System.Drawing.SystemColors.Control
        Me.frmOptions.Controls.Add(Me.chkInvCal)
        Me.frmOptions.Controls.Add(Me.chkInvert)
        Me.frmOptions.Controls.Add(Me.chkClose)
        Me.frmOptions.Controls.Add(Me.chkFigure)
        Me.frmOptions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmOptions.ForeColor = System.Drawing.SystemColors.Highlight
        Me.frmOptions.Location = New System.Drawing.Point(12, 37)
        Me.frmOptions.Name = "frmOptions"
        Me.frmOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmOptions.Size = New System.Drawing.Size(165, 121)
        Me.frmOptions.TabIndex = 4
        Me.frmOptions.TabStop = False
        Me.frmOptions.Text = "Options"
        '
        'chkInvCal
        '
        Me.chkInvCal.BackColor = System.Drawing.SystemColors.Control
        Me.chkInvCal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInvCal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInvCal.Location = New System.Drawing.Point(16, 96)
        Me.chkInvCal.Name = "chkInvCal"
        Me.chkInvCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInvCal.Size = New System.Drawing.Size(105, 17)
        Me.chkInvCal.TabIndex = 8
        Me.chkInvCal.Text = "&Invert Calibration"
        Me.chkInvCal.UseVisualStyleBackColor = False
        '
        'chkInvert
        '
        Me.chkInvert.BackColor = System.Drawing.SystemColors.Control
        Me.chkInvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInvert.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInvert.Location = New System.Drawing.Point(16, 48)
        Me.chkInvert.Name = "chkInvert"
        Me.chkInvert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInvert.Size = New System.Drawing.Size(137, 17)
        Me.chkInvert.TabIndex = 7
        Me.chkInvert.Text = "Change &Direction"
        Me.chkInvert.UseVisualStyleBackColor = False
        '
        'chkClose
        '
        Me.chkClose.BackColor = System.Drawing.SystemColors.Control
        Me.chkClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClose.Location = New System.Drawing.Point(16, 24)
        Me.chkClose.Name = "chkClose"
        Me.chkClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkClose.Size = New System.Drawing.Size(105, 17)
        Me.chkClose.TabIndex = 6
        Me.chkClose.Text = "&Close Ends"
        Me.chkClose.UseVisualStyleBackColor = False
        '
        'chkFigure
        '
        Me.chkFigure.BackColor = System.Drawing.SystemColors.Control
        Me.chkFigure.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFigure.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFigure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFigure.Location = New System.Drawing.Point(16, 72)
        Me.chkFigure.Name = "chkFigure"
        Me.chkFigure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFigure.Size = New System.Drawing.Size(105, 17)
        Me.chkFigure.TabIndex = 5
        Me.chkFigure.Text = "&Figure of 8"
        Me.chkFigure.UseVisualStyleBackColor = False
        '
        'mnuColors0
        '
        Me.mnuColors0.Name = "mnuColors0"
        Me.mnuColors0.Size = New System.Drawing.Size(182, 22)
        Me.mnuColors0.Text = "&Turn Color"
        '
        'mnuColors1
        '
        Me.mnuColors1.Image = My.Resources.Resources.color
        Me.mnuColors1.Name = "mnuColors1"
        Me.mnuColors1.Size = New System.Drawing.Size(182, 22)
        Me.mnuColors1.Text = "&Straight Color"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(664, 24)
        Me.MainMenu1.TabIndex = 23
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveTrack, Me.mnuSepTrack, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuEXit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuSaveTrack
        '
        Me.mnuSaveTrack.Image = My.Resources.Resources.save
        Me.mnuSaveTrack.Name = "mnuSaveTrack"
        Me.mnuSaveTrack.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveTrack.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveTrack.Text = "&Save Track"
        '
        'mnuSepTrack
        '
        Me.mnuSepTrack.Name = "mnuSepTrack"
        Me.mnuSepTrack.Size = New System.Drawing.Size(166, 6)
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Image = My.Resources.Resources.print_setup
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Size = New System.Drawing.Size(169, 22)
        Me.mnuPrintSetup.Text = "Print Set&up"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = My.Resources.Resources.print
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(169, 22)
        Me.mnuPrint.Text = "&Print"
        '
        'mnuSepExit
        '
        Me.mnuSepExit.Name = "mnuSepExit"
        Me.mnuSepExit.Size = New System.Drawing.Size(166, 6)
        '
        'mnuEXit
        '
        Me.mnuEXit.Name = "mnuEXit"
        Me.mnuEXit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuEXit.Size = New System.Drawing.Size(169, 22)
        Me.mnuEXit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreate, Me.mnuSepLap, Me.mnuNextLap, Me.mnuPreviousLap, Me.mnuSelect, Me.mnuSelectLap, Me.mnuSepHide, Me.mnuReset})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuCreate
        '
        Me.mnuCreate.Name = "mnuCreate"
        Me.mnuCreate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuCreate.Size = New System.Drawing.Size(190, 22)
        Me.mnuCreate.Text = "&Refresh Track"
        '
        'mnuSepLap
        '
        Me.mnuSepLap.Name = "mnuSepLap"
        Me.mnuSepLap.Size = New System.Drawing.Size(187, 6)
        '
        'mnuNextLap
        '
        Me.mnuNextLap.Image = My.Resources.Resources.forward_blue
        Me.mnuNextLap.Name = "mnuNextLap"
        Me.mnuNextLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNextLap.Size = New System.Drawing.Size(190, 22)
        Me.mnuNextLap.Text = "&Next Lap"
        '
        'mnuPreviousLap
        '
        Me.mnuPreviousLap.Image = My.Resources.Resources.backward_blue
        Me.mnuPreviousLap.Name = "mnuPreviousLap"
        Me.mnuPreviousLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuPreviousLap.Size = New System.Drawing.Size(190, 22)
        Me.mnuPreviousLap.Text = "&Previous Lap"
        '
        'mnuSelect
        '
        Me.mnuSelect.Name = "mnuSelect"
        Me.mnuSelect.Size = New System.Drawing.Size(187, 6)
        '
        'mnuSelectLap
        '
        Me.mnuSelectLap.Image = My.Resources.Resources.add_lap
        Me.mnuSelectLap.Name = "mnuSelectLap"
        Me.mnuSelectLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuSelectLap.Size = New System.Drawing.Size(190, 22)
        Me.mnuSelectLap.Text = "&Select Lap"
        '
        'mnuSepHide
        '
        Me.mnuSepHide.Name = "mnuSepHide"
        Me.mnuSepHide.Size = New System.Drawing.Size(187, 6)
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuReset.Size = New System.Drawing.Size(190, 22)
        Me.mnuReset.Text = "Reset &Defaults"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuColors0, Me.mnuColors1, Me.mnuSepSize, Me.mnuTrackWidth})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuSepSize
        '
        Me.mnuSepSize.Name = "mnuSepSize"
        Me.mnuSepSize.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTrackWidth
        '
        Me.mnuTrackWidth.Enabled = False
        Me.mnuTrackWidth.Image = My.Resources.Resources.measure
        Me.mnuTrackWidth.Name = "mnuTrackWidth"
        Me.mnuTrackWidth.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuTrackWidth.Size = New System.Drawing.Size(182, 22)
        Me.mnuTrackWidth.Text = "&Track Width"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.ToolStripSeparator2, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Image = My.Resources.Resources.contents
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.Size = New System.Drawing.Size(122, 22)
        Me.mnuContents.Text = "Contents"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(119, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuAbout.Text = "&About"
        '
        'mnuTrackEdit
        '
        Me.mnuTrackEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCorner, Me.mnuStraight, Me.ToolStripSeparator1, Me.mnuCancel})
        Me.mnuTrackEdit.Name = "ContextMenuStrip1"
        Me.mnuTrackEdit.Size = New System.Drawing.Size(116, 76)
        '
        'mnuCorner
        '
        Me.mnuCorner.Image = My.Resources.Resources.corner
        Me.mnuCorner.Name = "mnuCorner"
        Me.mnuCorner.Size = New System.Drawing.Size(115, 22)
        Me.mnuCorner.Text = "&Corner"
        '
        'mnuStraight
        '
        Me.mnuStraight.Image = My.Resources.Resources.straight
        Me.mnuStraight.Name = "mnuStraight"
        Me.mnuStraight.Size = New System.Drawing.Size(115, 22)
        Me.mnuStraight.Text = "&Straight"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(112, 6)
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(115, 22)
        Me.mnuCancel.Text = "Canc&el"
        '
        'picTrkNew
        '
        Me.picTrkNew.BackColor = System.Drawing.SystemColors.Window
        Me.picTrkNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTrkNew.Location = New System.Drawing.Point(192, 50)
        Me.picTrkNew.Name = "picTrkNew"
        Me.picTrkNew.Size = New System.Drawing.Size(457, 392)
        Me.picTrkNew.TabIndex = 24
        Me.picTrkNew.TabStop = False
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.BackColor = System.Drawing.SystemColors.Window
        Me.lblData.Location = New System.Drawing.Point(203, 64)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(49, 14)
        Me.lblData.TabIndex = 25
        Me.lblData.Text = "Distance"
        '
        'lblLat
        '
        Me.lblLat.AutoSize = True
        Me.lblLat.BackColor = System.Drawing.SystemColors.Window
        Me.lblLat.Location = New System.Drawing.Point(203, 78)
        Me.lblLat.Name = "lblLat"
        Me.lblLat.Size = New System.Drawing.Size(22, 14)
        Me.lblLat.TabIndex = 26
        Me.lblLat.Text = "Lat"
        '
        'lblLong
        '
        Me.lblLong.AutoSize = True
        Me.lblLong.BackColor = System.Drawing.SystemColors.Window
        Me.lblLong.Location = New System.Drawing.Point(203, 92)
        Me.lblLong.Name = "lblLong"
        Me.lblLong.Size = New System.Drawing.Size(31, 14)
        Me.lblLong.TabIndex = 27
        Me.lblLong.Text = "Long"
        '
        'frmTrackNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 491)
        Me.Controls.Add(Me.lblLong)
        Me.Controls.Add(Me.lblLat)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.fraMode)
        Me.Controls.Add(Me.frame1)
        Me.Controls.Add(Me.fraShape)
        Me.Controls.Add(Me.frmOptions)
        Me.Controls.Add(Me.picTrkNew)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(140, 222)
        Me.MinimizeBox = False
        Me.Name = "frmTrackNew"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Create Track"
        Me.fraMode.ResumeLayout(False)
        Me.frame1.ResumeLayout(False)
        Me.frame1.PerformLayout()
        Me.fraShape.ResumeLayout(False)
        Me.fraShape.PerformLayout()
        Me.frmOptions.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.mnuTrackEdit.ResumeLayout(False)
        CType(Me.picTrkNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuTrackEdit As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuCorner As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuStraight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents picTrkNew As System.Windows.Forms.PictureBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents lblLat As System.Windows.Forms.Label
    Friend WithEvents lblLong As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
