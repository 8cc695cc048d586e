<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditPalette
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _picOptions_1 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me._picOptions_1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblColor9 = New System.Windows.Forms.Label
        Me.lblColor8 = New System.Windows.Forms.Label
        Me.lblColor7 = New System.Windows.Forms.Label
        Me.lblColor6 = New System.Windows.Forms.Label
        Me.lblColor5 = New System.Windows.Forms.Label
        Me.lblColor4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblColor3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblColor2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.lblColor1 = New System.Windows.Forms.Label
        Me.Label0 = New System.Windows.Forms.Label
        Me.lblcolor0 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblColor14 = New System.Windows.Forms.Label
        Me.lblColor13 = New System.Windows.Forms.Label
        Me.lblColor12 = New System.Windows.Forms.Label
        Me.lblColor11 = New System.Windows.Forms.Label
        Me.lblColor10 = New System.Windows.Forms.Label
        Me.lblColor19 = New System.Windows.Forms.Label
        Me.lblColor18 = New System.Windows.Forms.Label
        Me.lblColor17 = New System.Windows.Forms.Label
        Me.lblColor16 = New System.Windows.Forms.Label
        Me.lblColor15 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(225, 355)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(306, 355)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        '_picOptions_1
        '
        Me._picOptions_1.BackColor = System.Drawing.SystemColors.Control
        Me._picOptions_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._picOptions_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picOptions_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picOptions_1.Location = New System.Drawing.Point(-1333, 32)
        Me._picOptions_1.Name = "_picOptions_1"
        Me._picOptions_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picOptions_1.Size = New System.Drawing.Size(339, 252)
        Me._picOptions_1.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 15)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(373, 334)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(365, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Palette"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblColor19)
        Me.GroupBox1.Controls.Add(Me.lblColor18)
        Me.GroupBox1.Controls.Add(Me.lblColor17)
        Me.GroupBox1.Controls.Add(Me.lblColor16)
        Me.GroupBox1.Controls.Add(Me.lblColor15)
        Me.GroupBox1.Controls.Add(Me.lblColor14)
        Me.GroupBox1.Controls.Add(Me.lblColor13)
        Me.GroupBox1.Controls.Add(Me.lblColor12)
        Me.GroupBox1.Controls.Add(Me.lblColor11)
        Me.GroupBox1.Controls.Add(Me.lblColor10)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lblColor9)
        Me.GroupBox1.Controls.Add(Me.lblColor8)
        Me.GroupBox1.Controls.Add(Me.lblColor7)
        Me.GroupBox1.Controls.Add(Me.lblColor6)
        Me.GroupBox1.Controls.Add(Me.lblColor5)
        Me.GroupBox1.Controls.Add(Me.lblColor4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblColor3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblColor2)
        Me.GroupBox1.Controls.Add(Me.label1)
        Me.GroupBox1.Controls.Add(Me.lblColor1)
        Me.GroupBox1.Controls.Add(Me.Label0)
        Me.GroupBox1.Controls.Add(Me.lblcolor0)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 273)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Colors"
        '
        'lblColor9
        '
        Me.lblColor9.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor9.Location = New System.Drawing.Point(92, 244)
        Me.lblColor9.Name = "lblColor9"
        Me.lblColor9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor9.Size = New System.Drawing.Size(45, 13)
        Me.lblColor9.TabIndex = 35
        '
        'lblColor8
        '
        Me.lblColor8.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor8.Location = New System.Drawing.Point(92, 219)
        Me.lblColor8.Name = "lblColor8"
        Me.lblColor8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor8.Size = New System.Drawing.Size(45, 13)
        Me.lblColor8.TabIndex = 34
        '
        'lblColor7
        '
        Me.lblColor7.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor7.Location = New System.Drawing.Point(92, 196)
        Me.lblColor7.Name = "lblColor7"
        Me.lblColor7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor7.Size = New System.Drawing.Size(45, 13)
        Me.lblColor7.TabIndex = 33
        '
        'lblColor6
        '
        Me.lblColor6.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor6.Location = New System.Drawing.Point(92, 171)
        Me.lblColor6.Name = "lblColor6"
        Me.lblColor6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor6.Size = New System.Drawing.Size(45, 13)
        Me.lblColor6.TabIndex = 32
        '
        'lblColor5
        '
        Me.lblColor5.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor5.Location = New System.Drawing.Point(92, 147)
        Me.lblColor5.Name = "lblColor5"
        Me.lblColor5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor5.Size = New System.Drawing.Size(45, 13)
        Me.lblColor5.TabIndex = 31
        '
        'lblColor4
        '
        Me.lblColor4.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor4.Location = New System.Drawing.Point(92, 122)
        Me.lblColor4.Name = "lblColor4"
        Me.lblColor4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor4.Size = New System.Drawing.Size(45, 13)
        Me.lblColor4.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(17, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Label1"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(17, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Label1"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(17, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Label1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(17, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Label1"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(17, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Label1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Label1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(17, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Label1"
        '
        'lblColor3
        '
        Me.lblColor3.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor3.Location = New System.Drawing.Point(92, 97)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor3.Size = New System.Drawing.Size(45, 13)
        Me.lblColor3.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(17, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Label1"
        '
        'lblColor2
        '
        Me.lblColor2.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor2.Location = New System.Drawing.Point(92, 74)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor2.Size = New System.Drawing.Size(45, 13)
        Me.lblColor2.TabIndex = 20
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label1.Location = New System.Drawing.Point(17, 50)
        Me.label1.Name = "label1"
        Me.label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label1.Size = New System.Drawing.Size(69, 13)
        Me.label1.TabIndex = 19
        Me.label1.Text = "Label1"
        '
        'lblColor1
        '
        Me.lblColor1.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor1.Location = New System.Drawing.Point(92, 49)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor1.Size = New System.Drawing.Size(45, 13)
        Me.lblColor1.TabIndex = 18
        '
        'Label0
        '
        Me.Label0.BackColor = System.Drawing.Color.Transparent
        Me.Label0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(17, 26)
        Me.Label0.Name = "Label0"
        Me.Label0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label0.Size = New System.Drawing.Size(69, 13)
        Me.Label0.TabIndex = 17
        Me.Label0.Text = "Label1"
        '
        'lblcolor0
        '
        Me.lblcolor0.BackColor = System.Drawing.SystemColors.Control
        Me.lblcolor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcolor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblcolor0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcolor0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblcolor0.Location = New System.Drawing.Point(92, 25)
        Me.lblcolor0.Name = "lblcolor0"
        Me.lblcolor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblcolor0.Size = New System.Drawing.Size(45, 13)
        Me.lblcolor0.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(166, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Label1"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(166, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Label1"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(166, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Label1"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(166, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Label1"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(166, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Label1"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(166, 148)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Label1"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(166, 172)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Label1"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(166, 196)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Label1"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(166, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(69, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Label1"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(166, 242)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Label1"
        '
        'lblColor14
        '
        Me.lblColor14.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor14.Location = New System.Drawing.Point(241, 122)
        Me.lblColor14.Name = "lblColor14"
        Me.lblColor14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor14.Size = New System.Drawing.Size(45, 13)
        Me.lblColor14.TabIndex = 50
        '
        'lblColor13
        '
        Me.lblColor13.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor13.Location = New System.Drawing.Point(241, 97)
        Me.lblColor13.Name = "lblColor13"
        Me.lblColor13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor13.Size = New System.Drawing.Size(45, 13)
        Me.lblColor13.TabIndex = 49
        '
        'lblColor12
        '
        Me.lblColor12.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor12.Location = New System.Drawing.Point(241, 74)
        Me.lblColor12.Name = "lblColor12"
        Me.lblColor12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor12.Size = New System.Drawing.Size(45, 13)
        Me.lblColor12.TabIndex = 48
        '
        'lblColor11
        '
        Me.lblColor11.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor11.Location = New System.Drawing.Point(241, 49)
        Me.lblColor11.Name = "lblColor11"
        Me.lblColor11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor11.Size = New System.Drawing.Size(45, 13)
        Me.lblColor11.TabIndex = 47
        '
        'lblColor10
        '
        Me.lblColor10.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor10.Location = New System.Drawing.Point(241, 25)
        Me.lblColor10.Name = "lblColor10"
        Me.lblColor10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor10.Size = New System.Drawing.Size(45, 13)
        Me.lblColor10.TabIndex = 46
        '
        'lblColor19
        '
        Me.lblColor19.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor19.Location = New System.Drawing.Point(241, 245)
        Me.lblColor19.Name = "lblColor19"
        Me.lblColor19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor19.Size = New System.Drawing.Size(45, 13)
        Me.lblColor19.TabIndex = 55
        '
        'lblColor18
        '
        Me.lblColor18.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor18.Location = New System.Drawing.Point(241, 220)
        Me.lblColor18.Name = "lblColor18"
        Me.lblColor18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor18.Size = New System.Drawing.Size(45, 13)
        Me.lblColor18.TabIndex = 54
        '
        'lblColor17
        '
        Me.lblColor17.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor17.Location = New System.Drawing.Point(241, 197)
        Me.lblColor17.Name = "lblColor17"
        Me.lblColor17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor17.Size = New System.Drawing.Size(45, 13)
        Me.lblColor17.TabIndex = 53
        '
        'lblColor16
        '
        Me.lblColor16.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor16.Location = New System.Drawing.Point(241, 172)
        Me.lblColor16.Name = "lblColor16"
        Me.lblColor16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor16.Size = New System.Drawing.Size(45, 13)
        Me.lblColor16.TabIndex = 52
        '
        'lblColor15
        '
        Me.lblColor15.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor15.Location = New System.Drawing.Point(241, 148)
        Me.lblColor15.Name = "lblColor15"
        Me.lblColor15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor15.Size = New System.Drawing.Size(45, 13)
        Me.lblColor15.TabIndex = 51
        '
        'frmEditPalette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(399, 393)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._picOptions_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditPalette"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Color Palette"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblColor3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblColor2 As System.Windows.Forms.Label
    Public WithEvents label1 As System.Windows.Forms.Label
    Public WithEvents lblColor1 As System.Windows.Forms.Label
    Public WithEvents Label0 As System.Windows.Forms.Label
    Public WithEvents lblcolor0 As System.Windows.Forms.Label
    Public WithEvents lblColor4 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblColor9 As System.Windows.Forms.Label
    Public WithEvents lblColor8 As System.Windows.Forms.Label
    Public WithEvents lblColor7 As System.Windows.Forms.Label
    Public WithEvents lblColor6 As System.Windows.Forms.Label
    Public WithEvents lblColor5 As System.Windows.Forms.Label
    Public WithEvents lblColor19 As System.Windows.Forms.Label
    Public WithEvents lblColor18 As System.Windows.Forms.Label
    Public WithEvents lblColor17 As System.Windows.Forms.Label
    Public WithEvents lblColor16 As System.Windows.Forms.Label
    Public WithEvents lblColor15 As System.Windows.Forms.Label
    Public WithEvents lblColor14 As System.Windows.Forms.Label
    Public WithEvents lblColor13 As System.Windows.Forms.Label
    Public WithEvents lblColor12 As System.Windows.Forms.Label
    Public WithEvents lblColor11 As System.Windows.Forms.Label
    Public WithEvents lblColor10 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
#End Region 
End Class
