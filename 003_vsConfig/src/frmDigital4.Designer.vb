<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDigital4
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
	Public WithEvents cboType7 As System.Windows.Forms.ComboBox
	Public WithEvents txtCirc7 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth7 As System.Windows.Forms.TextBox
	Public WithEvents cboType6 As System.Windows.Forms.ComboBox
	Public WithEvents txtCirc6 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth6 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth5 As System.Windows.Forms.TextBox
	Public WithEvents txtCirc5 As System.Windows.Forms.TextBox
	Public WithEvents cboType5 As System.Windows.Forms.ComboBox
	Public WithEvents txtTeeth4 As System.Windows.Forms.TextBox
	Public WithEvents txtCirc4 As System.Windows.Forms.TextBox
	Public WithEvents cboType4 As System.Windows.Forms.ComboBox
	Public WithEvents cboType3 As System.Windows.Forms.ComboBox
	Public WithEvents cboType2 As System.Windows.Forms.ComboBox
	Public WithEvents cboType1 As System.Windows.Forms.ComboBox
	Public WithEvents cboType0 As System.Windows.Forms.ComboBox
	Public WithEvents txtCirc3 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth3 As System.Windows.Forms.TextBox
	Public WithEvents txtCirc2 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth2 As System.Windows.Forms.TextBox
	Public WithEvents txtCirc1 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth1 As System.Windows.Forms.TextBox
	Public WithEvents txtCirc0 As System.Windows.Forms.TextBox
	Public WithEvents txtTeeth0 As System.Windows.Forms.TextBox
	Public WithEvents lblDigital7 As System.Windows.Forms.Label
	Public WithEvents lblDigital6 As System.Windows.Forms.Label
	Public WithEvents lblDigital5 As System.Windows.Forms.Label
	Public WithEvents lblDigital4 As System.Windows.Forms.Label
	Public WithEvents lblDigital3 As System.Windows.Forms.Label
	Public WithEvents lblDigital2 As System.Windows.Forms.Label
	Public WithEvents lblDigital1 As System.Windows.Forms.Label
	Public WithEvents lblCirc As System.Windows.Forms.Label
	Public WithEvents lblTeeth As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblDigital0 As System.Windows.Forms.Label
	Public WithEvents fraDigitals As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraDigitals = New System.Windows.Forms.GroupBox()
        Me.cboTrig7 = New System.Windows.Forms.ComboBox()
        Me.cboTrig6 = New System.Windows.Forms.ComboBox()
        Me.cboTrig5 = New System.Windows.Forms.ComboBox()
        Me.cboTrig4 = New System.Windows.Forms.ComboBox()
        Me.cboTrig3 = New System.Windows.Forms.ComboBox()
        Me.cboTrig2 = New System.Windows.Forms.ComboBox()
        Me.cboTrig1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTrig0 = New System.Windows.Forms.ComboBox()
        Me.cboType7 = New System.Windows.Forms.ComboBox()
        Me.txtCirc7 = New System.Windows.Forms.TextBox()
        Me.txtTeeth7 = New System.Windows.Forms.TextBox()
        Me.cboType6 = New System.Windows.Forms.ComboBox()
        Me.txtCirc6 = New System.Windows.Forms.TextBox()
        Me.txtTeeth6 = New System.Windows.Forms.TextBox()
        Me.txtTeeth5 = New System.Windows.Forms.TextBox()
        Me.txtCirc5 = New System.Windows.Forms.TextBox()
        Me.cboType5 = New System.Windows.Forms.ComboBox()
        Me.txtTeeth4 = New System.Windows.Forms.TextBox()
        Me.txtCirc4 = New System.Windows.Forms.TextBox()
        Me.cboType4 = New System.Windows.Forms.ComboBox()
        Me.cboType3 = New System.Windows.Forms.ComboBox()
        Me.cboType2 = New System.Windows.Forms.ComboBox()
        Me.cboType1 = New System.Windows.Forms.ComboBox()
        Me.cboType0 = New System.Windows.Forms.ComboBox()
        Me.txtCirc3 = New System.Windows.Forms.TextBox()
        Me.txtTeeth3 = New System.Windows.Forms.TextBox()
        Me.txtCirc2 = New System.Windows.Forms.TextBox()
        Me.txtTeeth2 = New System.Windows.Forms.TextBox()
        Me.txtCirc1 = New System.Windows.Forms.TextBox()
        Me.txtTeeth1 = New System.Windows.Forms.TextBox()
        Me.txtCirc0 = New System.Windows.Forms.TextBox()
        Me.txtTeeth0 = New System.Windows.Forms.TextBox()
        Me.lblDigital7 = New System.Windows.Forms.Label()
        Me.lblDigital6 = New System.Windows.Forms.Label()
        Me.lblDigital5 = New System.Windows.Forms.Label()
        Me.lblDigital4 = New System.Windows.Forms.Label()
        Me.lblDigital3 = New System.Windows.Forms.Label()
        Me.lblDigital2 = New System.Windows.Forms.Label()
        Me.lblDigital1 = New System.Windows.Forms.Label()
        Me.lblCirc = New System.Windows.Forms.Label()
        Me.lblTeeth = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblDigital0 = New System.Windows.Forms.Label()
        Me.cmdSysSpeed = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraDigitals.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraDigitals
        '
        Me.fraDigitals.BackColor = System.Drawing.Color.Transparent
        Me.fraDigitals.Controls.Add(Me.cboTrig7)
        Me.fraDigitals.Controls.Add(Me.cboTrig6)
        Me.fraDigitals.Controls.Add(Me.cboTrig5)
        Me.fraDigitals.Controls.Add(Me.cboTrig4)
        Me.fraDigitals.Controls.Add(Me.cboTrig3)
        Me.fraDigitals.Controls.Add(Me.cboTrig2)
        Me.fraDigitals.Controls.Add(Me.cboTrig1)
        Me.fraDigitals.Controls.Add(Me.Label1)
        Me.fraDigitals.Controls.Add(Me.cboTrig0)
        Me.fraDigitals.Controls.Add(Me.cboType7)
        Me.fraDigitals.Controls.Add(Me.txtCirc7)
        Me.fraDigitals.Controls.Add(Me.txtTeeth7)
        Me.fraDigitals.Controls.Add(Me.cboType6)
        Me.fraDigitals.Controls.Add(Me.txtCirc6)
        Me.fraDigitals.Controls.Add(Me.txtTeeth6)
        Me.fraDigitals.Controls.Add(Me.txtTeeth5)
        Me.fraDigitals.Controls.Add(Me.txtCirc5)
        Me.fraDigitals.Controls.Add(Me.cboType5)
        Me.fraDigitals.Controls.Add(Me.txtTeeth4)
        Me.fraDigitals.Controls.Add(Me.txtCirc4)
        Me.fraDigitals.Controls.Add(Me.cboType4)
        Me.fraDigitals.Controls.Add(Me.cboType3)
        Me.fraDigitals.Controls.Add(Me.cboType2)
        Me.fraDigitals.Controls.Add(Me.cboType1)
        Me.fraDigitals.Controls.Add(Me.cboType0)
        Me.fraDigitals.Controls.Add(Me.txtCirc3)
        Me.fraDigitals.Controls.Add(Me.txtTeeth3)
        Me.fraDigitals.Controls.Add(Me.txtCirc2)
        Me.fraDigitals.Controls.Add(Me.txtTeeth2)
        Me.fraDigitals.Controls.Add(Me.txtCirc1)
        Me.fraDigitals.Controls.Add(Me.txtTeeth1)
        Me.fraDigitals.Controls.Add(Me.txtCirc0)
        Me.fraDigitals.Controls.Add(Me.txtTeeth0)
        Me.fraDigitals.Controls.Add(Me.lblDigital7)
        Me.fraDigitals.Controls.Add(Me.lblDigital6)
        Me.fraDigitals.Controls.Add(Me.lblDigital5)
        Me.fraDigitals.Controls.Add(Me.lblDigital4)
        Me.fraDigitals.Controls.Add(Me.lblDigital3)
        Me.fraDigitals.Controls.Add(Me.lblDigital2)
        Me.fraDigitals.Controls.Add(Me.lblDigital1)
        Me.fraDigitals.Controls.Add(Me.lblCirc)
        Me.fraDigitals.Controls.Add(Me.lblTeeth)
        Me.fraDigitals.Controls.Add(Me.lblType)
        Me.fraDigitals.Controls.Add(Me.lblDigital0)
        Me.fraDigitals.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDigitals.Location = New System.Drawing.Point(8, 9)
        Me.fraDigitals.Name = "fraDigitals"
        Me.fraDigitals.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraDigitals.Size = New System.Drawing.Size(443, 297)
        Me.fraDigitals.TabIndex = 21
        Me.fraDigitals.TabStop = False
        Me.fraDigitals.Text = "Digitals"
        '
        'cboTrig7
        '
        Me.cboTrig7.FormattingEnabled = True
        Me.cboTrig7.Location = New System.Drawing.Point(338, 254)
        Me.cboTrig7.Name = "cboTrig7"
        Me.cboTrig7.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig7.TabIndex = 47
        '
        'cboTrig6
        '
        Me.cboTrig6.FormattingEnabled = True
        Me.cboTrig6.Location = New System.Drawing.Point(338, 223)
        Me.cboTrig6.Name = "cboTrig6"
        Me.cboTrig6.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig6.TabIndex = 46
        '
        'cboTrig5
        '
        Me.cboTrig5.FormattingEnabled = True
        Me.cboTrig5.Location = New System.Drawing.Point(338, 190)
        Me.cboTrig5.Name = "cboTrig5"
        Me.cboTrig5.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig5.TabIndex = 45
        '
        'cboTrig4
        '
        Me.cboTrig4.FormattingEnabled = True
        Me.cboTrig4.Location = New System.Drawing.Point(338, 160)
        Me.cboTrig4.Name = "cboTrig4"
        Me.cboTrig4.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig4.TabIndex = 44
        '
        'cboTrig3
        '
        Me.cboTrig3.FormattingEnabled = True
        Me.cboTrig3.Location = New System.Drawing.Point(338, 128)
        Me.cboTrig3.Name = "cboTrig3"
        Me.cboTrig3.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig3.TabIndex = 43
        '
        'cboTrig2
        '
        Me.cboTrig2.FormattingEnabled = True
        Me.cboTrig2.Location = New System.Drawing.Point(338, 94)
        Me.cboTrig2.Name = "cboTrig2"
        Me.cboTrig2.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig2.TabIndex = 42
        '
        'cboTrig1
        '
        Me.cboTrig1.FormattingEnabled = True
        Me.cboTrig1.Location = New System.Drawing.Point(338, 64)
        Me.cboTrig1.Name = "cboTrig1"
        Me.cboTrig1.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig1.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(335, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 14)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Trigger Edge"
        '
        'cboTrig0
        '
        Me.cboTrig0.FormattingEnabled = True
        Me.cboTrig0.Location = New System.Drawing.Point(338, 32)
        Me.cboTrig0.Name = "cboTrig0"
        Me.cboTrig0.Size = New System.Drawing.Size(79, 22)
        Me.cboTrig0.TabIndex = 39
        '
        'cboType7
        '
        Me.cboType7.BackColor = System.Drawing.SystemColors.Window
        Me.cboType7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType7.Location = New System.Drawing.Point(88, 256)
        Me.cboType7.Name = "cboType7"
        Me.cboType7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType7.Size = New System.Drawing.Size(97, 22)
        Me.cboType7.TabIndex = 37
        Me.cboType7.Tag = "7"
        '
        'txtCirc7
        '
        Me.txtCirc7.AcceptsReturn = True
        Me.txtCirc7.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc7.Location = New System.Drawing.Point(256, 256)
        Me.txtCirc7.MaxLength = 0
        Me.txtCirc7.Name = "txtCirc7"
        Me.txtCirc7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc7.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc7.TabIndex = 36
        '
        'txtTeeth7
        '
        Me.txtTeeth7.AcceptsReturn = True
        Me.txtTeeth7.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth7.Location = New System.Drawing.Point(200, 256)
        Me.txtTeeth7.MaxLength = 0
        Me.txtTeeth7.Name = "txtTeeth7"
        Me.txtTeeth7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth7.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth7.TabIndex = 35
        Me.txtTeeth7.Tag = "7"
        '
        'cboType6
        '
        Me.cboType6.BackColor = System.Drawing.SystemColors.Window
        Me.cboType6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType6.Location = New System.Drawing.Point(88, 225)
        Me.cboType6.Name = "cboType6"
        Me.cboType6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType6.Size = New System.Drawing.Size(97, 22)
        Me.cboType6.TabIndex = 33
        Me.cboType6.Tag = "6"
        '
        'txtCirc6
        '
        Me.txtCirc6.AcceptsReturn = True
        Me.txtCirc6.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc6.Location = New System.Drawing.Point(256, 225)
        Me.txtCirc6.MaxLength = 0
        Me.txtCirc6.Name = "txtCirc6"
        Me.txtCirc6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc6.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc6.TabIndex = 32
        '
        'txtTeeth6
        '
        Me.txtTeeth6.AcceptsReturn = True
        Me.txtTeeth6.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth6.Location = New System.Drawing.Point(200, 225)
        Me.txtTeeth6.MaxLength = 0
        Me.txtTeeth6.Name = "txtTeeth6"
        Me.txtTeeth6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth6.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth6.TabIndex = 31
        Me.txtTeeth6.Tag = "6"
        '
        'txtTeeth5
        '
        Me.txtTeeth5.AcceptsReturn = True
        Me.txtTeeth5.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth5.Location = New System.Drawing.Point(200, 192)
        Me.txtTeeth5.MaxLength = 0
        Me.txtTeeth5.Name = "txtTeeth5"
        Me.txtTeeth5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth5.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth5.TabIndex = 16
        Me.txtTeeth5.Tag = "5"
        '
        'txtCirc5
        '
        Me.txtCirc5.AcceptsReturn = True
        Me.txtCirc5.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc5.Location = New System.Drawing.Point(256, 192)
        Me.txtCirc5.MaxLength = 0
        Me.txtCirc5.Name = "txtCirc5"
        Me.txtCirc5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc5.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc5.TabIndex = 17
        '
        'cboType5
        '
        Me.cboType5.BackColor = System.Drawing.SystemColors.Window
        Me.cboType5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType5.Location = New System.Drawing.Point(88, 192)
        Me.cboType5.Name = "cboType5"
        Me.cboType5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType5.Size = New System.Drawing.Size(97, 22)
        Me.cboType5.TabIndex = 15
        Me.cboType5.Tag = "5"
        '
        'txtTeeth4
        '
        Me.txtTeeth4.AcceptsReturn = True
        Me.txtTeeth4.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth4.Location = New System.Drawing.Point(200, 160)
        Me.txtTeeth4.MaxLength = 0
        Me.txtTeeth4.Name = "txtTeeth4"
        Me.txtTeeth4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth4.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth4.TabIndex = 13
        Me.txtTeeth4.Tag = "4"
        '
        'txtCirc4
        '
        Me.txtCirc4.AcceptsReturn = True
        Me.txtCirc4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc4.Location = New System.Drawing.Point(256, 160)
        Me.txtCirc4.MaxLength = 0
        Me.txtCirc4.Name = "txtCirc4"
        Me.txtCirc4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc4.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc4.TabIndex = 14
        '
        'cboType4
        '
        Me.cboType4.BackColor = System.Drawing.SystemColors.Window
        Me.cboType4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType4.Location = New System.Drawing.Point(88, 160)
        Me.cboType4.Name = "cboType4"
        Me.cboType4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType4.Size = New System.Drawing.Size(97, 22)
        Me.cboType4.TabIndex = 12
        Me.cboType4.Tag = "4"
        '
        'cboType3
        '
        Me.cboType3.BackColor = System.Drawing.SystemColors.Window
        Me.cboType3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType3.Location = New System.Drawing.Point(88, 128)
        Me.cboType3.Name = "cboType3"
        Me.cboType3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType3.Size = New System.Drawing.Size(97, 22)
        Me.cboType3.TabIndex = 9
        Me.cboType3.Tag = "3"
        '
        'cboType2
        '
        Me.cboType2.BackColor = System.Drawing.SystemColors.Window
        Me.cboType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType2.Location = New System.Drawing.Point(88, 96)
        Me.cboType2.Name = "cboType2"
        Me.cboType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType2.Size = New System.Drawing.Size(97, 22)
        Me.cboType2.TabIndex = 6
        Me.cboType2.Tag = "2"
        '
        'cboType1
        '
        Me.cboType1.BackColor = System.Drawing.SystemColors.Window
        Me.cboType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType1.Location = New System.Drawing.Point(88, 64)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType1.Size = New System.Drawing.Size(97, 22)
        Me.cboType1.TabIndex = 3
        Me.cboType1.Tag = "1"
        '
        'cboType0
        '
        Me.cboType0.BackColor = System.Drawing.SystemColors.Window
        Me.cboType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType0.Location = New System.Drawing.Point(88, 32)
        Me.cboType0.Name = "cboType0"
        Me.cboType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType0.Size = New System.Drawing.Size(97, 22)
        Me.cboType0.TabIndex = 0
        Me.cboType0.Tag = "0"
        '
        'txtCirc3
        '
        Me.txtCirc3.AcceptsReturn = True
        Me.txtCirc3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc3.Location = New System.Drawing.Point(256, 128)
        Me.txtCirc3.MaxLength = 0
        Me.txtCirc3.Name = "txtCirc3"
        Me.txtCirc3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc3.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc3.TabIndex = 11
        '
        'txtTeeth3
        '
        Me.txtTeeth3.AcceptsReturn = True
        Me.txtTeeth3.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth3.Location = New System.Drawing.Point(200, 128)
        Me.txtTeeth3.MaxLength = 0
        Me.txtTeeth3.Name = "txtTeeth3"
        Me.txtTeeth3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth3.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth3.TabIndex = 10
        Me.txtTeeth3.Tag = "3"
        '
        'txtCirc2
        '
        Me.txtCirc2.AcceptsReturn = True
        Me.txtCirc2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc2.Location = New System.Drawing.Point(256, 96)
        Me.txtCirc2.MaxLength = 0
        Me.txtCirc2.Name = "txtCirc2"
        Me.txtCirc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc2.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc2.TabIndex = 8
        '
        'txtTeeth2
        '
        Me.txtTeeth2.AcceptsReturn = True
        Me.txtTeeth2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth2.Location = New System.Drawing.Point(200, 96)
        Me.txtTeeth2.MaxLength = 0
        Me.txtTeeth2.Name = "txtTeeth2"
        Me.txtTeeth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth2.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth2.TabIndex = 7
        Me.txtTeeth2.Tag = "2"
        '
        'txtCirc1
        '
        Me.txtCirc1.AcceptsReturn = True
        Me.txtCirc1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc1.Location = New System.Drawing.Point(256, 64)
        Me.txtCirc1.MaxLength = 0
        Me.txtCirc1.Name = "txtCirc1"
        Me.txtCirc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc1.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc1.TabIndex = 5
        Me.txtCirc1.Text = "0.000"
        '
        'txtTeeth1
        '
        Me.txtTeeth1.AcceptsReturn = True
        Me.txtTeeth1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth1.Location = New System.Drawing.Point(200, 64)
        Me.txtTeeth1.MaxLength = 0
        Me.txtTeeth1.Name = "txtTeeth1"
        Me.txtTeeth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth1.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth1.TabIndex = 4
        Me.txtTeeth1.Tag = "1"
        '
        'txtCirc0
        '
        Me.txtCirc0.AcceptsReturn = True
        Me.txtCirc0.BackColor = System.Drawing.SystemColors.Window
        Me.txtCirc0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCirc0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCirc0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCirc0.Location = New System.Drawing.Point(256, 32)
        Me.txtCirc0.MaxLength = 0
        Me.txtCirc0.Name = "txtCirc0"
        Me.txtCirc0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCirc0.Size = New System.Drawing.Size(65, 20)
        Me.txtCirc0.TabIndex = 2
        Me.txtCirc0.Text = "0.000"
        '
        'txtTeeth0
        '
        Me.txtTeeth0.AcceptsReturn = True
        Me.txtTeeth0.BackColor = System.Drawing.SystemColors.Window
        Me.txtTeeth0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTeeth0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeeth0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeeth0.Location = New System.Drawing.Point(200, 32)
        Me.txtTeeth0.MaxLength = 0
        Me.txtTeeth0.Name = "txtTeeth0"
        Me.txtTeeth0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTeeth0.Size = New System.Drawing.Size(41, 20)
        Me.txtTeeth0.TabIndex = 1
        Me.txtTeeth0.Tag = "0"
        '
        'lblDigital7
        '
        Me.lblDigital7.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital7.Location = New System.Drawing.Point(8, 259)
        Me.lblDigital7.Name = "lblDigital7"
        Me.lblDigital7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital7.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital7.TabIndex = 38
        Me.lblDigital7.Text = "Digital 8 :"
        '
        'lblDigital6
        '
        Me.lblDigital6.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital6.Location = New System.Drawing.Point(8, 228)
        Me.lblDigital6.Name = "lblDigital6"
        Me.lblDigital6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital6.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital6.TabIndex = 34
        Me.lblDigital6.Text = "Digital 7 :"
        '
        'lblDigital5
        '
        Me.lblDigital5.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital5.Location = New System.Drawing.Point(8, 195)
        Me.lblDigital5.Name = "lblDigital5"
        Me.lblDigital5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital5.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital5.TabIndex = 30
        Me.lblDigital5.Text = "Digital 6 :"
        '
        'lblDigital4
        '
        Me.lblDigital4.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital4.Location = New System.Drawing.Point(8, 163)
        Me.lblDigital4.Name = "lblDigital4"
        Me.lblDigital4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital4.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital4.TabIndex = 29
        Me.lblDigital4.Text = "Digital 5 :"
        '
        'lblDigital3
        '
        Me.lblDigital3.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital3.Location = New System.Drawing.Point(8, 131)
        Me.lblDigital3.Name = "lblDigital3"
        Me.lblDigital3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital3.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital3.TabIndex = 28
        Me.lblDigital3.Text = "Digital 4 :"
        '
        'lblDigital2
        '
        Me.lblDigital2.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital2.Location = New System.Drawing.Point(8, 99)
        Me.lblDigital2.Name = "lblDigital2"
        Me.lblDigital2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital2.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital2.TabIndex = 27
        Me.lblDigital2.Text = "Digital 3 :"
        '
        'lblDigital1
        '
        Me.lblDigital1.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital1.Location = New System.Drawing.Point(8, 67)
        Me.lblDigital1.Name = "lblDigital1"
        Me.lblDigital1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital1.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital1.TabIndex = 26
        Me.lblDigital1.Text = "Digital 2 :"
        '
        'lblCirc
        '
        Me.lblCirc.BackColor = System.Drawing.Color.Transparent
        Me.lblCirc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCirc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCirc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCirc.Location = New System.Drawing.Point(256, 16)
        Me.lblCirc.Name = "lblCirc"
        Me.lblCirc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCirc.Size = New System.Drawing.Size(67, 17)
        Me.lblCirc.TabIndex = 25
        Me.lblCirc.Text = "Tire Dia. (in)"
        '
        'lblTeeth
        '
        Me.lblTeeth.BackColor = System.Drawing.Color.Transparent
        Me.lblTeeth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTeeth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeeth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTeeth.Location = New System.Drawing.Point(200, 16)
        Me.lblTeeth.Name = "lblTeeth"
        Me.lblTeeth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTeeth.Size = New System.Drawing.Size(41, 17)
        Me.lblTeeth.TabIndex = 24
        Me.lblTeeth.Text = "Teeth :"
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(88, 16)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(81, 17)
        Me.lblType.TabIndex = 23
        Me.lblType.Text = "Input Type :"
        '
        'lblDigital0
        '
        Me.lblDigital0.BackColor = System.Drawing.Color.Transparent
        Me.lblDigital0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital0.Location = New System.Drawing.Point(8, 35)
        Me.lblDigital0.Name = "lblDigital0"
        Me.lblDigital0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital0.Size = New System.Drawing.Size(73, 17)
        Me.lblDigital0.TabIndex = 22
        Me.lblDigital0.Text = "Digital 1 :"
        '
        'cmdSysSpeed
        '
        Me.cmdSysSpeed.Location = New System.Drawing.Point(203, 321)
        Me.cmdSysSpeed.Name = "cmdSysSpeed"
        Me.cmdSysSpeed.Size = New System.Drawing.Size(88, 24)
        Me.cmdSysSpeed.TabIndex = 22
        Me.cmdSysSpeed.Text = "System Speed"
        Me.cmdSysSpeed.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(297, 321)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 43
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(378, 321)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 42
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmDigital4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(467, 357)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSysSpeed)
        Me.Controls.Add(Me.fraDigitals)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDigital4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Digital Inputs"
        Me.fraDigitals.ResumeLayout(False)
        Me.fraDigitals.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTrig0 As System.Windows.Forms.ComboBox
	Friend WithEvents cmdSysSpeed As System.Windows.Forms.Button
    Friend WithEvents cboTrig7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTrig1 As System.Windows.Forms.ComboBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
#End Region
End Class
