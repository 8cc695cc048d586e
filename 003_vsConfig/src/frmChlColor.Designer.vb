<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChlColor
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
	Public WithEvents picColor15 As System.Windows.Forms.PictureBox
	Public WithEvents picColor14 As System.Windows.Forms.PictureBox
	Public WithEvents picColor13 As System.Windows.Forms.PictureBox
	Public WithEvents picColor12 As System.Windows.Forms.PictureBox
	Public WithEvents picColor11 As System.Windows.Forms.PictureBox
	Public WithEvents picColor10 As System.Windows.Forms.PictureBox
	Public WithEvents picColor9 As System.Windows.Forms.PictureBox
	Public WithEvents picColor8 As System.Windows.Forms.PictureBox
	Public WithEvents picColor0 As System.Windows.Forms.PictureBox
	Public WithEvents picColor1 As System.Windows.Forms.PictureBox
	Public WithEvents picColor2 As System.Windows.Forms.PictureBox
	Public WithEvents picColor3 As System.Windows.Forms.PictureBox
	Public WithEvents picColor4 As System.Windows.Forms.PictureBox
	Public WithEvents picColor5 As System.Windows.Forms.PictureBox
	Public WithEvents picColor6 As System.Windows.Forms.PictureBox
	Public WithEvents picColor7 As System.Windows.Forms.PictureBox
	Public WithEvents picColor16 As System.Windows.Forms.PictureBox
	Public WithEvents picColor17 As System.Windows.Forms.PictureBox
	Public WithEvents picColor18 As System.Windows.Forms.PictureBox
	Public WithEvents picColor19 As System.Windows.Forms.PictureBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents chkDefault As System.Windows.Forms.CheckBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.picColor15 = New System.Windows.Forms.PictureBox()
        Me.picColor14 = New System.Windows.Forms.PictureBox()
        Me.picColor13 = New System.Windows.Forms.PictureBox()
        Me.picColor12 = New System.Windows.Forms.PictureBox()
        Me.picColor11 = New System.Windows.Forms.PictureBox()
        Me.picColor10 = New System.Windows.Forms.PictureBox()
        Me.picColor9 = New System.Windows.Forms.PictureBox()
        Me.picColor8 = New System.Windows.Forms.PictureBox()
        Me.picColor0 = New System.Windows.Forms.PictureBox()
        Me.picColor1 = New System.Windows.Forms.PictureBox()
        Me.picColor2 = New System.Windows.Forms.PictureBox()
        Me.picColor3 = New System.Windows.Forms.PictureBox()
        Me.picColor4 = New System.Windows.Forms.PictureBox()
        Me.picColor5 = New System.Windows.Forms.PictureBox()
        Me.picColor6 = New System.Windows.Forms.PictureBox()
        Me.picColor7 = New System.Windows.Forms.PictureBox()
        Me.picColor16 = New System.Windows.Forms.PictureBox()
        Me.picColor17 = New System.Windows.Forms.PictureBox()
        Me.picColor18 = New System.Windows.Forms.PictureBox()
        Me.picColor19 = New System.Windows.Forms.PictureBox()
        Me.chkDefault = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        CType(Me.picColor15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.picColor15)
        Me.Frame1.Controls.Add(Me.picColor14)
        Me.Frame1.Controls.Add(Me.picColor13)
        Me.Frame1.Controls.Add(Me.picColor12)
        Me.Frame1.Controls.Add(Me.picColor11)
        Me.Frame1.Controls.Add(Me.picColor10)
        Me.Frame1.Controls.Add(Me.picColor9)
        Me.Frame1.Controls.Add(Me.picColor8)
        Me.Frame1.Controls.Add(Me.picColor0)
        Me.Frame1.Controls.Add(Me.picColor1)
        Me.Frame1.Controls.Add(Me.picColor2)
        Me.Frame1.Controls.Add(Me.picColor3)
        Me.Frame1.Controls.Add(Me.picColor4)
        Me.Frame1.Controls.Add(Me.picColor5)
        Me.Frame1.Controls.Add(Me.picColor6)
        Me.Frame1.Controls.Add(Me.picColor7)
        Me.Frame1.Controls.Add(Me.picColor16)
        Me.Frame1.Controls.Add(Me.picColor17)
        Me.Frame1.Controls.Add(Me.picColor18)
        Me.Frame1.Controls.Add(Me.picColor19)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(8, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(194, 265)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Color Palette"
        '
        'picColor15
        '
        Me.picColor15.BackColor = System.Drawing.SystemColors.Control
        Me.picColor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor15.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor15.Location = New System.Drawing.Point(104, 144)
        Me.picColor15.Name = "picColor15"
        Me.picColor15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor15.Size = New System.Drawing.Size(60, 14)
        Me.picColor15.TabIndex = 23
        Me.picColor15.TabStop = False
        Me.picColor15.Tag = "15"
        '
        'picColor14
        '
        Me.picColor14.BackColor = System.Drawing.SystemColors.Control
        Me.picColor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor14.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor14.Location = New System.Drawing.Point(104, 120)
        Me.picColor14.Name = "picColor14"
        Me.picColor14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor14.Size = New System.Drawing.Size(60, 14)
        Me.picColor14.TabIndex = 22
        Me.picColor14.TabStop = False
        Me.picColor14.Tag = "14"
        '
        'picColor13
        '
        Me.picColor13.BackColor = System.Drawing.SystemColors.Control
        Me.picColor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor13.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor13.Location = New System.Drawing.Point(104, 96)
        Me.picColor13.Name = "picColor13"
        Me.picColor13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor13.Size = New System.Drawing.Size(60, 14)
        Me.picColor13.TabIndex = 21
        Me.picColor13.TabStop = False
        Me.picColor13.Tag = "13"
        '
        'picColor12
        '
        Me.picColor12.BackColor = System.Drawing.SystemColors.Control
        Me.picColor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor12.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor12.Location = New System.Drawing.Point(104, 72)
        Me.picColor12.Name = "picColor12"
        Me.picColor12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor12.Size = New System.Drawing.Size(60, 14)
        Me.picColor12.TabIndex = 20
        Me.picColor12.TabStop = False
        Me.picColor12.Tag = "12"
        '
        'picColor11
        '
        Me.picColor11.BackColor = System.Drawing.SystemColors.Control
        Me.picColor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor11.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor11.Location = New System.Drawing.Point(104, 48)
        Me.picColor11.Name = "picColor11"
        Me.picColor11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor11.Size = New System.Drawing.Size(60, 14)
        Me.picColor11.TabIndex = 19
        Me.picColor11.TabStop = False
        Me.picColor11.Tag = "11"
        '
        'picColor10
        '
        Me.picColor10.BackColor = System.Drawing.SystemColors.Control
        Me.picColor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor10.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor10.Location = New System.Drawing.Point(104, 24)
        Me.picColor10.Name = "picColor10"
        Me.picColor10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor10.Size = New System.Drawing.Size(60, 14)
        Me.picColor10.TabIndex = 18
        Me.picColor10.TabStop = False
        Me.picColor10.Tag = "10"
        '
        'picColor9
        '
        Me.picColor9.BackColor = System.Drawing.SystemColors.Control
        Me.picColor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor9.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor9.Location = New System.Drawing.Point(16, 240)
        Me.picColor9.Name = "picColor9"
        Me.picColor9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor9.Size = New System.Drawing.Size(60, 14)
        Me.picColor9.TabIndex = 17
        Me.picColor9.TabStop = False
        Me.picColor9.Tag = "9"
        '
        'picColor8
        '
        Me.picColor8.BackColor = System.Drawing.SystemColors.Control
        Me.picColor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor8.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor8.Location = New System.Drawing.Point(16, 216)
        Me.picColor8.Name = "picColor8"
        Me.picColor8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor8.Size = New System.Drawing.Size(60, 14)
        Me.picColor8.TabIndex = 16
        Me.picColor8.TabStop = False
        Me.picColor8.Tag = "8"
        '
        'picColor0
        '
        Me.picColor0.BackColor = System.Drawing.SystemColors.Control
        Me.picColor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor0.Location = New System.Drawing.Point(16, 24)
        Me.picColor0.Name = "picColor0"
        Me.picColor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor0.Size = New System.Drawing.Size(60, 14)
        Me.picColor0.TabIndex = 15
        Me.picColor0.TabStop = False
        Me.picColor0.Tag = "0"
        '
        'picColor1
        '
        Me.picColor1.BackColor = System.Drawing.SystemColors.Control
        Me.picColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor1.Location = New System.Drawing.Point(16, 48)
        Me.picColor1.Name = "picColor1"
        Me.picColor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor1.Size = New System.Drawing.Size(60, 14)
        Me.picColor1.TabIndex = 14
        Me.picColor1.TabStop = False
        Me.picColor1.Tag = "1"
        '
        'picColor2
        '
        Me.picColor2.BackColor = System.Drawing.SystemColors.Control
        Me.picColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor2.Location = New System.Drawing.Point(16, 72)
        Me.picColor2.Name = "picColor2"
        Me.picColor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor2.Size = New System.Drawing.Size(60, 14)
        Me.picColor2.TabIndex = 13
        Me.picColor2.TabStop = False
        Me.picColor2.Tag = "2"
        '
        'picColor3
        '
        Me.picColor3.BackColor = System.Drawing.SystemColors.Control
        Me.picColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor3.Location = New System.Drawing.Point(16, 96)
        Me.picColor3.Name = "picColor3"
        Me.picColor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor3.Size = New System.Drawing.Size(60, 14)
        Me.picColor3.TabIndex = 12
        Me.picColor3.TabStop = False
        Me.picColor3.Tag = "3"
        '
        'picColor4
        '
        Me.picColor4.BackColor = System.Drawing.SystemColors.Control
        Me.picColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor4.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor4.Location = New System.Drawing.Point(16, 120)
        Me.picColor4.Name = "picColor4"
        Me.picColor4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor4.Size = New System.Drawing.Size(60, 14)
        Me.picColor4.TabIndex = 11
        Me.picColor4.TabStop = False
        Me.picColor4.Tag = "4"
        '
        'picColor5
        '
        Me.picColor5.BackColor = System.Drawing.SystemColors.Control
        Me.picColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor5.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor5.Location = New System.Drawing.Point(16, 144)
        Me.picColor5.Name = "picColor5"
        Me.picColor5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor5.Size = New System.Drawing.Size(60, 14)
        Me.picColor5.TabIndex = 10
        Me.picColor5.TabStop = False
        Me.picColor5.Tag = "5"
        '
        'picColor6
        '
        Me.picColor6.BackColor = System.Drawing.SystemColors.Control
        Me.picColor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor6.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor6.Location = New System.Drawing.Point(16, 168)
        Me.picColor6.Name = "picColor6"
        Me.picColor6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor6.Size = New System.Drawing.Size(60, 14)
        Me.picColor6.TabIndex = 9
        Me.picColor6.TabStop = False
        Me.picColor6.Tag = "6"
        '
        'picColor7
        '
        Me.picColor7.BackColor = System.Drawing.SystemColors.Control
        Me.picColor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor7.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor7.Location = New System.Drawing.Point(16, 192)
        Me.picColor7.Name = "picColor7"
        Me.picColor7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor7.Size = New System.Drawing.Size(60, 14)
        Me.picColor7.TabIndex = 8
        Me.picColor7.TabStop = False
        Me.picColor7.Tag = "7"
        '
        'picColor16
        '
        Me.picColor16.BackColor = System.Drawing.SystemColors.Control
        Me.picColor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor16.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor16.Location = New System.Drawing.Point(104, 168)
        Me.picColor16.Name = "picColor16"
        Me.picColor16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor16.Size = New System.Drawing.Size(60, 14)
        Me.picColor16.TabIndex = 7
        Me.picColor16.TabStop = False
        Me.picColor16.Tag = "16"
        '
        'picColor17
        '
        Me.picColor17.BackColor = System.Drawing.SystemColors.Control
        Me.picColor17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor17.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor17.Location = New System.Drawing.Point(104, 192)
        Me.picColor17.Name = "picColor17"
        Me.picColor17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor17.Size = New System.Drawing.Size(60, 14)
        Me.picColor17.TabIndex = 6
        Me.picColor17.TabStop = False
        Me.picColor17.Tag = "17"
        '
        'picColor18
        '
        Me.picColor18.BackColor = System.Drawing.SystemColors.Control
        Me.picColor18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor18.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor18.Location = New System.Drawing.Point(104, 216)
        Me.picColor18.Name = "picColor18"
        Me.picColor18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor18.Size = New System.Drawing.Size(60, 14)
        Me.picColor18.TabIndex = 5
        Me.picColor18.TabStop = False
        Me.picColor18.Tag = "18"
        '
        'picColor19
        '
        Me.picColor19.BackColor = System.Drawing.SystemColors.Control
        Me.picColor19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor19.Cursor = System.Windows.Forms.Cursors.Default
        Me.picColor19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picColor19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor19.Location = New System.Drawing.Point(104, 240)
        Me.picColor19.Name = "picColor19"
        Me.picColor19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picColor19.Size = New System.Drawing.Size(60, 14)
        Me.picColor19.TabIndex = 4
        Me.picColor19.TabStop = False
        Me.picColor19.Tag = "19"
        '
        'chkDefault
        '
        Me.chkDefault.BackColor = System.Drawing.SystemColors.Control
        Me.chkDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDefault.Location = New System.Drawing.Point(24, 296)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDefault.Size = New System.Drawing.Size(161, 17)
        Me.chkDefault.TabIndex = 0
        Me.chkDefault.Text = "&Set as channel default"
        Me.chkDefault.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(218, 26)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(218, 55)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Image = My.Resources.Resources.backward_black
        Me.Label1.Location = New System.Drawing.Point(230, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Visible = False
        '
        'frmChlColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(304, 326)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChlColor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Color"
        Me.Frame1.ResumeLayout(False)
        CType(Me.picColor15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
