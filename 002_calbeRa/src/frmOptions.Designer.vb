<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOptions
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdApply As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkTool = New System.Windows.Forms.CheckBox
        Me.chkStatus = New System.Windows.Forms.CheckBox
        Me.fraCustom = New System.Windows.Forms.GroupBox
        Me.cmdForeColor = New System.Windows.Forms.Button
        Me.cmdBackColor = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblForeground = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblBackground = New System.Windows.Forms.Label
        Me.cboScheme = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lstOptions = New System.Windows.Forms.CheckedListBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.txtBegin = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.fraZoom = New System.Windows.Forms.GroupBox
        Me.cboZoom = New System.Windows.Forms.ComboBox
        Me.cboScroll = New System.Windows.Forms.ComboBox
        Me.lblZoom0 = New System.Windows.Forms.Label
        Me.lblZoom1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.fraPrintGrid = New System.Windows.Forms.GroupBox
        Me.chkGridFine = New System.Windows.Forms.CheckBox
        Me.cmdColor = New System.Windows.Forms.Button
        Me.cboLineStyle = New System.Windows.Forms.ComboBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblLineStyle = New System.Windows.Forms.Label
        Me.fraMargins = New System.Windows.Forms.GroupBox
        Me.cboLegend = New System.Windows.Forms.ComboBox
        Me.txtMargins3 = New System.Windows.Forms.TextBox
        Me.txtMargins2 = New System.Windows.Forms.TextBox
        Me.txtMargins1 = New System.Windows.Forms.TextBox
        Me.txtMargins0 = New System.Windows.Forms.TextBox
        Me.lblLegends = New System.Windows.Forms.Label
        Me._lblMargins_3 = New System.Windows.Forms.Label
        Me._lblMargins_2 = New System.Windows.Forms.Label
        Me._lblMargins_1 = New System.Windows.Forms.Label
        Me._lblMargins_0 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.fraCustom.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fraZoom.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.fraPrintGrid.SuspendLayout()
        Me.fraMargins.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(338, 300)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 22
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(257, 300)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(176, 300)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 15)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(405, 279)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkTool)
        Me.TabPage1.Controls.Add(Me.chkStatus)
        Me.TabPage1.Controls.Add(Me.fraCustom)
        Me.TabPage1.Controls.Add(Me.cboScheme)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(397, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Scheme"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkTool
        '
        Me.chkTool.BackColor = System.Drawing.Color.Transparent
        Me.chkTool.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTool.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTool.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTool.Location = New System.Drawing.Point(22, 212)
        Me.chkTool.Name = "chkTool"
        Me.chkTool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTool.Size = New System.Drawing.Size(193, 17)
        Me.chkTool.TabIndex = 48
        Me.chkTool.Text = "&Hide Tool Bar"
        Me.chkTool.UseVisualStyleBackColor = False
        '
        'chkStatus
        '
        Me.chkStatus.BackColor = System.Drawing.Color.Transparent
        Me.chkStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatus.Location = New System.Drawing.Point(22, 189)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStatus.Size = New System.Drawing.Size(193, 17)
        Me.chkStatus.TabIndex = 47
        Me.chkStatus.Text = "&Hide Status Bar"
        Me.chkStatus.UseVisualStyleBackColor = False
        '
        'fraCustom
        '
        Me.fraCustom.BackColor = System.Drawing.Color.Transparent
        Me.fraCustom.Controls.Add(Me.cmdForeColor)
        Me.fraCustom.Controls.Add(Me.cmdBackColor)
        Me.fraCustom.Controls.Add(Me.Label1)
        Me.fraCustom.Controls.Add(Me.lblForeground)
        Me.fraCustom.Controls.Add(Me.Label3)
        Me.fraCustom.Controls.Add(Me.lblBackground)
        Me.fraCustom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCustom.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraCustom.Location = New System.Drawing.Point(22, 61)
        Me.fraCustom.Name = "fraCustom"
        Me.fraCustom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCustom.Size = New System.Drawing.Size(201, 105)
        Me.fraCustom.TabIndex = 46
        Me.fraCustom.TabStop = False
        Me.fraCustom.Text = "Custom"
        '
        'cmdForeColor
        '
        Me.cmdForeColor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdForeColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdForeColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdForeColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdForeColor.Location = New System.Drawing.Point(160, 56)
        Me.cmdForeColor.Name = "cmdForeColor"
        Me.cmdForeColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdForeColor.Size = New System.Drawing.Size(20, 21)
        Me.cmdForeColor.TabIndex = 37
        Me.cmdForeColor.Text = "..."
        Me.cmdForeColor.UseVisualStyleBackColor = True
        '
        'cmdBackColor
        '
        Me.cmdBackColor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBackColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBackColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBackColor.Location = New System.Drawing.Point(160, 24)
        Me.cmdBackColor.Name = "cmdBackColor"
        Me.cmdBackColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBackColor.Size = New System.Drawing.Size(20, 21)
        Me.cmdBackColor.TabIndex = 34
        Me.cmdBackColor.Text = "..."
        Me.cmdBackColor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Foreground:"
        '
        'lblForeground
        '
        Me.lblForeground.BackColor = System.Drawing.SystemColors.Control
        Me.lblForeground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForeground.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblForeground.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblForeground.Location = New System.Drawing.Point(88, 61)
        Me.lblForeground.Name = "lblForeground"
        Me.lblForeground.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblForeground.Size = New System.Drawing.Size(59, 11)
        Me.lblForeground.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Background:"
        '
        'lblBackground
        '
        Me.lblBackground.BackColor = System.Drawing.SystemColors.Control
        Me.lblBackground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackground.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBackground.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackground.Location = New System.Drawing.Point(88, 29)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBackground.Size = New System.Drawing.Size(59, 11)
        Me.lblBackground.TabIndex = 35
        '
        'cboScheme
        '
        Me.cboScheme.BackColor = System.Drawing.SystemColors.Window
        Me.cboScheme.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScheme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboScheme.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScheme.Location = New System.Drawing.Point(22, 21)
        Me.cboScheme.Name = "cboScheme"
        Me.cboScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScheme.Size = New System.Drawing.Size(201, 22)
        Me.cboScheme.TabIndex = 45
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstOptions)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(397, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "General"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstOptions
        '
        Me.lstOptions.BackColor = System.Drawing.SystemColors.Window
        Me.lstOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOptions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstOptions.Location = New System.Drawing.Point(6, 13)
        Me.lstOptions.Name = "lstOptions"
        Me.lstOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOptions.Size = New System.Drawing.Size(385, 229)
        Me.lstOptions.TabIndex = 27
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.fraZoom)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(397, 252)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Zoom"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEnd)
        Me.GroupBox1.Controls.Add(Me.txtBegin)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 85)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Times"
        '
        'txtEnd
        '
        Me.txtEnd.AcceptsReturn = True
        Me.txtEnd.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnd.Location = New System.Drawing.Point(118, 50)
        Me.txtEnd.MaxLength = 0
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnd.Size = New System.Drawing.Size(64, 20)
        Me.txtEnd.TabIndex = 13
        '
        'txtBegin
        '
        Me.txtBegin.AcceptsReturn = True
        Me.txtBegin.BackColor = System.Drawing.SystemColors.Window
        Me.txtBegin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBegin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBegin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBegin.Location = New System.Drawing.Point(118, 22)
        Me.txtBegin.MaxLength = 0
        Me.txtBegin.Name = "txtBegin"
        Me.txtBegin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBegin.Size = New System.Drawing.Size(64, 20)
        Me.txtBegin.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(104, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "&End Time (sec):"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(104, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "&Start Time (sec):"
        '
        'fraZoom
        '
        Me.fraZoom.BackColor = System.Drawing.Color.Transparent
        Me.fraZoom.Controls.Add(Me.cboZoom)
        Me.fraZoom.Controls.Add(Me.cboScroll)
        Me.fraZoom.Controls.Add(Me.lblZoom0)
        Me.fraZoom.Controls.Add(Me.lblZoom1)
        Me.fraZoom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraZoom.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraZoom.Location = New System.Drawing.Point(14, 112)
        Me.fraZoom.Name = "fraZoom"
        Me.fraZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraZoom.Size = New System.Drawing.Size(208, 88)
        Me.fraZoom.TabIndex = 29
        Me.fraZoom.TabStop = False
        Me.fraZoom.Text = "Zoom"
        '
        'cboZoom
        '
        Me.cboZoom.BackColor = System.Drawing.SystemColors.Window
        Me.cboZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZoom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZoom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboZoom.Location = New System.Drawing.Point(117, 19)
        Me.cboZoom.Name = "cboZoom"
        Me.cboZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboZoom.Size = New System.Drawing.Size(65, 22)
        Me.cboZoom.TabIndex = 30
        '
        'cboScroll
        '
        Me.cboScroll.BackColor = System.Drawing.SystemColors.Window
        Me.cboScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScroll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScroll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboScroll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScroll.Location = New System.Drawing.Point(117, 49)
        Me.cboScroll.Name = "cboScroll"
        Me.cboScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScroll.Size = New System.Drawing.Size(65, 22)
        Me.cboScroll.TabIndex = 29
        '
        'lblZoom0
        '
        Me.lblZoom0.BackColor = System.Drawing.Color.Transparent
        Me.lblZoom0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoom0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoom0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoom0.Location = New System.Drawing.Point(8, 24)
        Me.lblZoom0.Name = "lblZoom0"
        Me.lblZoom0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoom0.Size = New System.Drawing.Size(81, 17)
        Me.lblZoom0.TabIndex = 32
        Me.lblZoom0.Text = "&Zoom Percent :"
        '
        'lblZoom1
        '
        Me.lblZoom1.BackColor = System.Drawing.Color.Transparent
        Me.lblZoom1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoom1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoom1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoom1.Location = New System.Drawing.Point(8, 54)
        Me.lblZoom1.Name = "lblZoom1"
        Me.lblZoom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoom1.Size = New System.Drawing.Size(81, 17)
        Me.lblZoom1.TabIndex = 31
        Me.lblZoom1.Text = "&Scroll Percent :"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.fraPrintGrid)
        Me.TabPage3.Controls.Add(Me.fraMargins)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(397, 252)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Print"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'fraPrintGrid
        '
        Me.fraPrintGrid.BackColor = System.Drawing.Color.Transparent
        Me.fraPrintGrid.Controls.Add(Me.chkGridFine)
        Me.fraPrintGrid.Controls.Add(Me.cmdColor)
        Me.fraPrintGrid.Controls.Add(Me.cboLineStyle)
        Me.fraPrintGrid.Controls.Add(Me.lblColor)
        Me.fraPrintGrid.Controls.Add(Me.Label7)
        Me.fraPrintGrid.Controls.Add(Me.lblLineStyle)
        Me.fraPrintGrid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPrintGrid.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraPrintGrid.Location = New System.Drawing.Point(205, 13)
        Me.fraPrintGrid.Name = "fraPrintGrid"
        Me.fraPrintGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPrintGrid.Size = New System.Drawing.Size(177, 127)
        Me.fraPrintGrid.TabIndex = 17
        Me.fraPrintGrid.TabStop = False
        Me.fraPrintGrid.Text = "Grid"
        '
        'chkGridFine
        '
        Me.chkGridFine.BackColor = System.Drawing.Color.Transparent
        Me.chkGridFine.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGridFine.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGridFine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGridFine.Location = New System.Drawing.Point(16, 80)
        Me.chkGridFine.Name = "chkGridFine"
        Me.chkGridFine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGridFine.Size = New System.Drawing.Size(137, 17)
        Me.chkGridFine.TabIndex = 21
        Me.chkGridFine.Text = "Compact &Style"
        Me.chkGridFine.UseVisualStyleBackColor = False
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdColor.Location = New System.Drawing.Point(139, 48)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdColor.Size = New System.Drawing.Size(20, 21)
        Me.cmdColor.TabIndex = 18
        Me.cmdColor.Text = "..."
        Me.cmdColor.UseVisualStyleBackColor = True
        '
        'cboLineStyle
        '
        Me.cboLineStyle.BackColor = System.Drawing.SystemColors.Window
        Me.cboLineStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLineStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLineStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLineStyle.Location = New System.Drawing.Point(72, 16)
        Me.cboLineStyle.Name = "cboLineStyle"
        Me.cboLineStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLineStyle.Size = New System.Drawing.Size(89, 22)
        Me.cboLineStyle.TabIndex = 16
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.Location = New System.Drawing.Point(72, 53)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor.Size = New System.Drawing.Size(59, 11)
        Me.lblColor.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Line &Color :"
        '
        'lblLineStyle
        '
        Me.lblLineStyle.BackColor = System.Drawing.Color.Transparent
        Me.lblLineStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLineStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineStyle.Location = New System.Drawing.Point(8, 21)
        Me.lblLineStyle.Name = "lblLineStyle"
        Me.lblLineStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLineStyle.Size = New System.Drawing.Size(57, 17)
        Me.lblLineStyle.TabIndex = 17
        Me.lblLineStyle.Text = "&Line Type :"
        '
        'fraMargins
        '
        Me.fraMargins.BackColor = System.Drawing.Color.Transparent
        Me.fraMargins.Controls.Add(Me.cboLegend)
        Me.fraMargins.Controls.Add(Me.txtMargins3)
        Me.fraMargins.Controls.Add(Me.txtMargins2)
        Me.fraMargins.Controls.Add(Me.txtMargins1)
        Me.fraMargins.Controls.Add(Me.txtMargins0)
        Me.fraMargins.Controls.Add(Me.lblLegends)
        Me.fraMargins.Controls.Add(Me._lblMargins_3)
        Me.fraMargins.Controls.Add(Me._lblMargins_2)
        Me.fraMargins.Controls.Add(Me._lblMargins_1)
        Me.fraMargins.Controls.Add(Me._lblMargins_0)
        Me.fraMargins.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMargins.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraMargins.Location = New System.Drawing.Point(13, 13)
        Me.fraMargins.Name = "fraMargins"
        Me.fraMargins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMargins.Size = New System.Drawing.Size(177, 177)
        Me.fraMargins.TabIndex = 16
        Me.fraMargins.TabStop = False
        Me.fraMargins.Text = "&Margins"
        '
        'cboLegend
        '
        Me.cboLegend.BackColor = System.Drawing.SystemColors.Window
        Me.cboLegend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLegend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLegend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLegend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLegend.Location = New System.Drawing.Point(104, 136)
        Me.cboLegend.Name = "cboLegend"
        Me.cboLegend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLegend.Size = New System.Drawing.Size(57, 22)
        Me.cboLegend.TabIndex = 40
        '
        'txtMargins3
        '
        Me.txtMargins3.AcceptsReturn = True
        Me.txtMargins3.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargins3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargins3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargins3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMargins3.Location = New System.Drawing.Point(104, 91)
        Me.txtMargins3.MaxLength = 0
        Me.txtMargins3.Name = "txtMargins3"
        Me.txtMargins3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargins3.Size = New System.Drawing.Size(57, 20)
        Me.txtMargins3.TabIndex = 9
        '
        'txtMargins2
        '
        Me.txtMargins2.AcceptsReturn = True
        Me.txtMargins2.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargins2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargins2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargins2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMargins2.Location = New System.Drawing.Point(104, 67)
        Me.txtMargins2.MaxLength = 0
        Me.txtMargins2.Name = "txtMargins2"
        Me.txtMargins2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargins2.Size = New System.Drawing.Size(57, 20)
        Me.txtMargins2.TabIndex = 8
        '
        'txtMargins1
        '
        Me.txtMargins1.AcceptsReturn = True
        Me.txtMargins1.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargins1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargins1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargins1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMargins1.Location = New System.Drawing.Point(104, 43)
        Me.txtMargins1.MaxLength = 0
        Me.txtMargins1.Name = "txtMargins1"
        Me.txtMargins1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargins1.Size = New System.Drawing.Size(57, 20)
        Me.txtMargins1.TabIndex = 7
        '
        'txtMargins0
        '
        Me.txtMargins0.AcceptsReturn = True
        Me.txtMargins0.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargins0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargins0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMargins0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMargins0.Location = New System.Drawing.Point(104, 19)
        Me.txtMargins0.MaxLength = 0
        Me.txtMargins0.Name = "txtMargins0"
        Me.txtMargins0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargins0.Size = New System.Drawing.Size(57, 20)
        Me.txtMargins0.TabIndex = 6
        '
        'lblLegends
        '
        Me.lblLegends.BackColor = System.Drawing.Color.Transparent
        Me.lblLegends.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLegends.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLegends.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLegends.Location = New System.Drawing.Point(8, 139)
        Me.lblLegends.Name = "lblLegends"
        Me.lblLegends.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLegends.Size = New System.Drawing.Size(65, 17)
        Me.lblLegends.TabIndex = 41
        Me.lblLegends.Text = "&Legends :"
        '
        '_lblMargins_3
        '
        Me._lblMargins_3.BackColor = System.Drawing.Color.Transparent
        Me._lblMargins_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMargins_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMargins_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMargins_3.Location = New System.Drawing.Point(8, 96)
        Me._lblMargins_3.Name = "_lblMargins_3"
        Me._lblMargins_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMargins_3.Size = New System.Drawing.Size(81, 17)
        Me._lblMargins_3.TabIndex = 13
        Me._lblMargins_3.Text = "&Bottom Margin :"
        '
        '_lblMargins_2
        '
        Me._lblMargins_2.BackColor = System.Drawing.Color.Transparent
        Me._lblMargins_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMargins_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMargins_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMargins_2.Location = New System.Drawing.Point(8, 72)
        Me._lblMargins_2.Name = "_lblMargins_2"
        Me._lblMargins_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMargins_2.Size = New System.Drawing.Size(81, 17)
        Me._lblMargins_2.TabIndex = 12
        Me._lblMargins_2.Text = "&Top Margin :"
        '
        '_lblMargins_1
        '
        Me._lblMargins_1.BackColor = System.Drawing.Color.Transparent
        Me._lblMargins_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMargins_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMargins_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMargins_1.Location = New System.Drawing.Point(8, 48)
        Me._lblMargins_1.Name = "_lblMargins_1"
        Me._lblMargins_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMargins_1.Size = New System.Drawing.Size(81, 17)
        Me._lblMargins_1.TabIndex = 11
        Me._lblMargins_1.Text = "&Right Margin :"
        '
        '_lblMargins_0
        '
        Me._lblMargins_0.BackColor = System.Drawing.Color.Transparent
        Me._lblMargins_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMargins_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMargins_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMargins_0.Location = New System.Drawing.Point(8, 24)
        Me._lblMargins_0.Name = "_lblMargins_0"
        Me._lblMargins_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMargins_0.Size = New System.Drawing.Size(81, 17)
        Me._lblMargins_0.TabIndex = 10
        Me._lblMargins_0.Text = "&Left Margin :"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(430, 335)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.fraCustom.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fraZoom.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.fraPrintGrid.ResumeLayout(False)
        Me.fraMargins.ResumeLayout(False)
        Me.fraMargins.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkStatus As System.Windows.Forms.CheckBox
    Public WithEvents fraCustom As System.Windows.Forms.GroupBox
    Public WithEvents cmdForeColor As System.Windows.Forms.Button
    Public WithEvents cmdBackColor As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblForeground As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblBackground As System.Windows.Forms.Label
    Public WithEvents cboScheme As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lstOptions As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents fraPrintGrid As System.Windows.Forms.GroupBox
    Public WithEvents chkGridFine As System.Windows.Forms.CheckBox
    Public WithEvents cmdColor As System.Windows.Forms.Button
    Public WithEvents cboLineStyle As System.Windows.Forms.ComboBox
    Public WithEvents lblColor As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblLineStyle As System.Windows.Forms.Label
    Public WithEvents fraMargins As System.Windows.Forms.GroupBox
    Public WithEvents cboLegend As System.Windows.Forms.ComboBox
    Public WithEvents txtMargins3 As System.Windows.Forms.TextBox
    Public WithEvents txtMargins2 As System.Windows.Forms.TextBox
    Public WithEvents txtMargins1 As System.Windows.Forms.TextBox
    Public WithEvents txtMargins0 As System.Windows.Forms.TextBox
    Public WithEvents lblLegends As System.Windows.Forms.Label
    Public WithEvents _lblMargins_3 As System.Windows.Forms.Label
    Public WithEvents _lblMargins_2 As System.Windows.Forms.Label
    Public WithEvents _lblMargins_1 As System.Windows.Forms.Label
    Public WithEvents _lblMargins_0 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents fraZoom As System.Windows.Forms.GroupBox
    Public WithEvents cboZoom As System.Windows.Forms.ComboBox
    Public WithEvents cboScroll As System.Windows.Forms.ComboBox
    Public WithEvents lblZoom0 As System.Windows.Forms.Label
    Public WithEvents lblZoom1 As System.Windows.Forms.Label
    Public WithEvents chkTool As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents txtEnd As System.Windows.Forms.TextBox
    Public WithEvents txtBegin As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
#End Region 
End Class
