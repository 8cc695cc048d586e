<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLCUPaths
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
	Public WithEvents txtPath9 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU9 As System.Windows.Forms.TextBox
	Public WithEvents txtPath8 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU8 As System.Windows.Forms.TextBox
	Public WithEvents txtPath7 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU7 As System.Windows.Forms.TextBox
	Public WithEvents txtPath6 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU6 As System.Windows.Forms.TextBox
	Public WithEvents txtPath5 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU5 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU4 As System.Windows.Forms.TextBox
	Public WithEvents txtPath4 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU3 As System.Windows.Forms.TextBox
	Public WithEvents txtPath3 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU2 As System.Windows.Forms.TextBox
	Public WithEvents txtPath2 As System.Windows.Forms.TextBox
	Public WithEvents txtLCU1 As System.Windows.Forms.TextBox
	Public WithEvents txtPath1 As System.Windows.Forms.TextBox
	Public WithEvents txtPath0 As System.Windows.Forms.TextBox
	Public WithEvents cmdBrowse As System.Windows.Forms.Button
	Public WithEvents txtLCU0 As System.Windows.Forms.TextBox
	Public WithEvents _lblLCU_10 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_9 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_8 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_6 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_5 As System.Windows.Forms.Label
	Public WithEvents lblCar As System.Windows.Forms.Label
	Public WithEvents _lblLCU_4 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_3 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_2 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_1 As System.Windows.Forms.Label
	Public WithEvents _lblLCU_0 As System.Windows.Forms.Label
	Public WithEvents lblPath As System.Windows.Forms.Label
	Public WithEvents _lblECU_0 As System.Windows.Forms.Label
	Public WithEvents fraLCU As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents _lblLCU_7 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.fraLCU = New System.Windows.Forms.GroupBox
		Me.txtPath9 = New System.Windows.Forms.TextBox
		Me.txtLCU9 = New System.Windows.Forms.TextBox
		Me.txtPath8 = New System.Windows.Forms.TextBox
		Me.txtLCU8 = New System.Windows.Forms.TextBox
		Me.txtPath7 = New System.Windows.Forms.TextBox
		Me.txtLCU7 = New System.Windows.Forms.TextBox
		Me.txtPath6 = New System.Windows.Forms.TextBox
		Me.txtLCU6 = New System.Windows.Forms.TextBox
		Me.txtPath5 = New System.Windows.Forms.TextBox
		Me.txtLCU5 = New System.Windows.Forms.TextBox
		Me.txtLCU4 = New System.Windows.Forms.TextBox
		Me.txtPath4 = New System.Windows.Forms.TextBox
		Me.txtLCU3 = New System.Windows.Forms.TextBox
		Me.txtPath3 = New System.Windows.Forms.TextBox
		Me.txtLCU2 = New System.Windows.Forms.TextBox
		Me.txtPath2 = New System.Windows.Forms.TextBox
		Me.txtLCU1 = New System.Windows.Forms.TextBox
		Me.txtPath1 = New System.Windows.Forms.TextBox
		Me.txtPath0 = New System.Windows.Forms.TextBox
		Me.cmdBrowse = New System.Windows.Forms.Button
		Me.txtLCU0 = New System.Windows.Forms.TextBox
		Me._lblLCU_10 = New System.Windows.Forms.Label
		Me._lblLCU_9 = New System.Windows.Forms.Label
		Me._lblLCU_8 = New System.Windows.Forms.Label
		Me._lblLCU_6 = New System.Windows.Forms.Label
		Me._lblLCU_5 = New System.Windows.Forms.Label
		Me.lblCar = New System.Windows.Forms.Label
		Me._lblLCU_4 = New System.Windows.Forms.Label
		Me._lblLCU_3 = New System.Windows.Forms.Label
		Me._lblLCU_2 = New System.Windows.Forms.Label
		Me._lblLCU_1 = New System.Windows.Forms.Label
		Me._lblLCU_0 = New System.Windows.Forms.Label
		Me.lblPath = New System.Windows.Forms.Label
		Me._lblECU_0 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me._lblLCU_7 = New System.Windows.Forms.Label
		Me.CMDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.fraLCU.SuspendLayout()
		Me.SuspendLayout()
		Me.fraLCU.BackColor = System.Drawing.SystemColors.Control
		Me.fraLCU.Controls.Add(txtPath9)
		Me.fraLCU.Controls.Add(txtLCU9)
		Me.fraLCU.Controls.Add(txtPath8)
		Me.fraLCU.Controls.Add(txtLCU8)
		Me.fraLCU.Controls.Add(txtPath7)
		Me.fraLCU.Controls.Add(txtLCU7)
		Me.fraLCU.Controls.Add(txtPath6)
		Me.fraLCU.Controls.Add(txtLCU6)
		Me.fraLCU.Controls.Add(txtPath5)
		Me.fraLCU.Controls.Add(txtLCU5)
		Me.fraLCU.Controls.Add(txtLCU4)
		Me.fraLCU.Controls.Add(txtPath4)
		Me.fraLCU.Controls.Add(txtLCU3)
		Me.fraLCU.Controls.Add(txtPath3)
		Me.fraLCU.Controls.Add(txtLCU2)
		Me.fraLCU.Controls.Add(txtPath2)
		Me.fraLCU.Controls.Add(txtLCU1)
		Me.fraLCU.Controls.Add(txtPath1)
		Me.fraLCU.Controls.Add(txtPath0)
		Me.fraLCU.Controls.Add(cmdBrowse)
		Me.fraLCU.Controls.Add(txtLCU0)
		Me.fraLCU.Controls.Add(_lblLCU_10)
		Me.fraLCU.Controls.Add(_lblLCU_9)
		Me.fraLCU.Controls.Add(_lblLCU_8)
		Me.fraLCU.Controls.Add(_lblLCU_6)
		Me.fraLCU.Controls.Add(_lblLCU_5)
		Me.fraLCU.Controls.Add(lblCar)
		Me.fraLCU.Controls.Add(_lblLCU_4)
		Me.fraLCU.Controls.Add(_lblLCU_3)
		Me.fraLCU.Controls.Add(_lblLCU_2)
		Me.fraLCU.Controls.Add(_lblLCU_1)
		Me.fraLCU.Controls.Add(_lblLCU_0)
		Me.fraLCU.Controls.Add(lblPath)
		Me.fraLCU.Controls.Add(_lblECU_0)
		Me.fraLCU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraLCU.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.fraLCU.Location = New System.Drawing.Point(8, 8)
		Me.fraLCU.Name = "fraLCU"
		Me.fraLCU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraLCU.Size = New System.Drawing.Size(459, 289)
		Me.fraLCU.TabIndex = 13
		Me.fraLCU.TabStop = False
		Me.fraLCU.Text = "Download"
		Me.txtPath9.AcceptsReturn = True
		Me.txtPath9.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath9.Location = New System.Drawing.Point(88, 256)
		Me.txtPath9.MaxLength = 0
		Me.txtPath9.Name = "txtPath9"
		Me.txtPath9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath9.Size = New System.Drawing.Size(354, 20)
		Me.txtPath9.TabIndex = 36
		Me.txtLCU9.AcceptsReturn = True
		Me.txtLCU9.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU9.Location = New System.Drawing.Point(40, 256)
		Me.txtLCU9.MaxLength = 0
		Me.txtLCU9.Name = "txtLCU9"
		Me.txtLCU9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU9.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU9.TabIndex = 35
		Me.txtPath8.AcceptsReturn = True
		Me.txtPath8.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath8.Location = New System.Drawing.Point(88, 232)
		Me.txtPath8.MaxLength = 0
		Me.txtPath8.Name = "txtPath8"
		Me.txtPath8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath8.Size = New System.Drawing.Size(354, 20)
		Me.txtPath8.TabIndex = 33
		Me.txtLCU8.AcceptsReturn = True
		Me.txtLCU8.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU8.Location = New System.Drawing.Point(40, 232)
		Me.txtLCU8.MaxLength = 0
		Me.txtLCU8.Name = "txtLCU8"
		Me.txtLCU8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU8.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU8.TabIndex = 32
		Me.txtPath7.AcceptsReturn = True
		Me.txtPath7.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath7.Location = New System.Drawing.Point(88, 208)
		Me.txtPath7.MaxLength = 0
		Me.txtPath7.Name = "txtPath7"
		Me.txtPath7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath7.Size = New System.Drawing.Size(354, 20)
		Me.txtPath7.TabIndex = 30
		Me.txtLCU7.AcceptsReturn = True
		Me.txtLCU7.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU7.Location = New System.Drawing.Point(40, 208)
		Me.txtLCU7.MaxLength = 0
		Me.txtLCU7.Name = "txtLCU7"
		Me.txtLCU7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU7.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU7.TabIndex = 29
		Me.txtPath6.AcceptsReturn = True
		Me.txtPath6.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath6.Location = New System.Drawing.Point(88, 184)
		Me.txtPath6.MaxLength = 0
		Me.txtPath6.Name = "txtPath6"
		Me.txtPath6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath6.Size = New System.Drawing.Size(354, 20)
		Me.txtPath6.TabIndex = 26
		Me.txtLCU6.AcceptsReturn = True
		Me.txtLCU6.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU6.Location = New System.Drawing.Point(40, 184)
		Me.txtLCU6.MaxLength = 0
		Me.txtLCU6.Name = "txtLCU6"
		Me.txtLCU6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU6.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU6.TabIndex = 25
		Me.txtPath5.AcceptsReturn = True
		Me.txtPath5.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath5.Location = New System.Drawing.Point(88, 160)
		Me.txtPath5.MaxLength = 0
		Me.txtPath5.Name = "txtPath5"
		Me.txtPath5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath5.Size = New System.Drawing.Size(354, 20)
		Me.txtPath5.TabIndex = 23
		Me.txtLCU5.AcceptsReturn = True
		Me.txtLCU5.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU5.Location = New System.Drawing.Point(40, 160)
		Me.txtLCU5.MaxLength = 0
		Me.txtLCU5.Name = "txtLCU5"
		Me.txtLCU5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU5.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU5.TabIndex = 22
		Me.txtLCU4.AcceptsReturn = True
		Me.txtLCU4.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU4.Location = New System.Drawing.Point(40, 136)
		Me.txtLCU4.MaxLength = 0
		Me.txtLCU4.Name = "txtLCU4"
		Me.txtLCU4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU4.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU4.TabIndex = 10
		Me.txtPath4.AcceptsReturn = True
		Me.txtPath4.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath4.Location = New System.Drawing.Point(88, 136)
		Me.txtPath4.MaxLength = 0
		Me.txtPath4.Name = "txtPath4"
		Me.txtPath4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath4.Size = New System.Drawing.Size(354, 20)
		Me.txtPath4.TabIndex = 11
		Me.txtLCU3.AcceptsReturn = True
		Me.txtLCU3.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU3.Location = New System.Drawing.Point(40, 112)
		Me.txtLCU3.MaxLength = 0
		Me.txtLCU3.Name = "txtLCU3"
		Me.txtLCU3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU3.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU3.TabIndex = 8
		Me.txtPath3.AcceptsReturn = True
		Me.txtPath3.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath3.Location = New System.Drawing.Point(88, 112)
		Me.txtPath3.MaxLength = 0
		Me.txtPath3.Name = "txtPath3"
		Me.txtPath3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath3.Size = New System.Drawing.Size(354, 20)
		Me.txtPath3.TabIndex = 9
		Me.txtLCU2.AcceptsReturn = True
		Me.txtLCU2.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU2.Location = New System.Drawing.Point(40, 88)
		Me.txtLCU2.MaxLength = 0
		Me.txtLCU2.Name = "txtLCU2"
		Me.txtLCU2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU2.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU2.TabIndex = 6
		Me.txtPath2.AcceptsReturn = True
		Me.txtPath2.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath2.Location = New System.Drawing.Point(88, 88)
		Me.txtPath2.MaxLength = 0
		Me.txtPath2.Name = "txtPath2"
		Me.txtPath2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath2.Size = New System.Drawing.Size(354, 20)
		Me.txtPath2.TabIndex = 7
		Me.txtLCU1.AcceptsReturn = True
		Me.txtLCU1.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU1.Location = New System.Drawing.Point(40, 64)
		Me.txtLCU1.MaxLength = 0
		Me.txtLCU1.Name = "txtLCU1"
		Me.txtLCU1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU1.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU1.TabIndex = 4
		Me.txtPath1.AcceptsReturn = True
		Me.txtPath1.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath1.Location = New System.Drawing.Point(88, 64)
		Me.txtPath1.MaxLength = 0
		Me.txtPath1.Name = "txtPath1"
		Me.txtPath1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath1.Size = New System.Drawing.Size(354, 20)
		Me.txtPath1.TabIndex = 5
		Me.txtPath0.AcceptsReturn = True
		Me.txtPath0.BackColor = System.Drawing.SystemColors.Window
		Me.txtPath0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPath0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPath0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPath0.Location = New System.Drawing.Point(88, 40)
		Me.txtPath0.MaxLength = 0
		Me.txtPath0.Name = "txtPath0"
		Me.txtPath0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPath0.Size = New System.Drawing.Size(354, 20)
		Me.txtPath0.TabIndex = 3
		Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBrowse.Location = New System.Drawing.Point(422, 19)
		Me.cmdBrowse.Name = "cmdBrowse"
		Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBrowse.Size = New System.Drawing.Size(20, 19)
		Me.cmdBrowse.TabIndex = 12
		Me.cmdBrowse.TabStop = False
		Me.cmdBrowse.Text = "..."
		Me.cmdBrowse.UseVisualStyleBackColor = False
		Me.cmdBrowse.Visible = False
		Me.txtLCU0.AcceptsReturn = True
		Me.txtLCU0.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCU0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCU0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCU0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCU0.Location = New System.Drawing.Point(40, 40)
		Me.txtLCU0.MaxLength = 0
		Me.txtLCU0.Name = "txtLCU0"
		Me.txtLCU0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCU0.Size = New System.Drawing.Size(33, 20)
		Me.txtLCU0.TabIndex = 2
		Me._lblLCU_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_10.Location = New System.Drawing.Point(8, 256)
		Me._lblLCU_10.Name = "_lblLCU_10"
		Me._lblLCU_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_10.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_10.TabIndex = 37
		Me._lblLCU_10.Text = "10"
		Me._lblLCU_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_9.Location = New System.Drawing.Point(8, 232)
		Me._lblLCU_9.Name = "_lblLCU_9"
		Me._lblLCU_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_9.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_9.TabIndex = 34
		Me._lblLCU_9.Text = "09"
		Me._lblLCU_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_8.Location = New System.Drawing.Point(8, 208)
		Me._lblLCU_8.Name = "_lblLCU_8"
		Me._lblLCU_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_8.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_8.TabIndex = 31
		Me._lblLCU_8.Text = "08"
		Me._lblLCU_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_6.Location = New System.Drawing.Point(8, 184)
		Me._lblLCU_6.Name = "_lblLCU_6"
		Me._lblLCU_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_6.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_6.TabIndex = 27
		Me._lblLCU_6.Text = "07"
		Me._lblLCU_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_5.Location = New System.Drawing.Point(8, 160)
		Me._lblLCU_5.Name = "_lblLCU_5"
		Me._lblLCU_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_5.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_5.TabIndex = 24
		Me._lblLCU_5.Text = "06"
		Me.lblCar.BackColor = System.Drawing.SystemColors.Control
		Me.lblCar.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCar.Location = New System.Drawing.Point(8, 24)
		Me.lblCar.Name = "lblCar"
		Me.lblCar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCar.Size = New System.Drawing.Size(25, 17)
		Me.lblCar.TabIndex = 21
		Me.lblCar.Text = "Car :"
		Me._lblLCU_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_4.Location = New System.Drawing.Point(8, 136)
		Me._lblLCU_4.Name = "_lblLCU_4"
		Me._lblLCU_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_4.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_4.TabIndex = 20
		Me._lblLCU_4.Text = "05"
		Me._lblLCU_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_3.Location = New System.Drawing.Point(8, 112)
		Me._lblLCU_3.Name = "_lblLCU_3"
		Me._lblLCU_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_3.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_3.TabIndex = 19
		Me._lblLCU_3.Text = "04"
		Me._lblLCU_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_2.Location = New System.Drawing.Point(8, 88)
		Me._lblLCU_2.Name = "_lblLCU_2"
		Me._lblLCU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_2.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_2.TabIndex = 18
		Me._lblLCU_2.Text = "03"
		Me._lblLCU_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_1.Location = New System.Drawing.Point(8, 64)
		Me._lblLCU_1.Name = "_lblLCU_1"
		Me._lblLCU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_1.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_1.TabIndex = 17
		Me._lblLCU_1.Text = "02"
		Me._lblLCU_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_0.Location = New System.Drawing.Point(8, 40)
		Me._lblLCU_0.Name = "_lblLCU_0"
		Me._lblLCU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_0.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_0.TabIndex = 16
		Me._lblLCU_0.Text = "01"
		Me.lblPath.BackColor = System.Drawing.SystemColors.Control
		Me.lblPath.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPath.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPath.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPath.Location = New System.Drawing.Point(88, 24)
		Me.lblPath.Name = "lblPath"
		Me.lblPath.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPath.Size = New System.Drawing.Size(97, 17)
		Me.lblPath.TabIndex = 15
		Me.lblPath.Text = "&Download Path :"
		Me._lblECU_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblECU_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblECU_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblECU_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblECU_0.Location = New System.Drawing.Point(40, 24)
		Me._lblECU_0.Name = "_lblECU_0"
		Me._lblECU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblECU_0.Size = New System.Drawing.Size(41, 17)
		Me._lblECU_0.TabIndex = 14
		Me._lblECU_0.Text = "&LCU # :"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(392, 305)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(311, 305)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me._lblLCU_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLCU_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblLCU_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLCU_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLCU_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLCU_7.Location = New System.Drawing.Point(16, 216)
		Me._lblLCU_7.Name = "_lblLCU_7"
		Me._lblLCU_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLCU_7.Size = New System.Drawing.Size(25, 19)
		Me._lblLCU_7.TabIndex = 28
		Me._lblLCU_7.Text = "05"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(479, 337)
		Me.Controls.Add(fraLCU)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(_lblLCU_7)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLCUPaths"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Register ECU(s)"
		Me.fraLCU.ResumeLayout(False)
		Me.fraLCU.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CMDialog1 As System.Windows.Forms.FolderBrowserDialog
#End Region 
End Class
