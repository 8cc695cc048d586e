<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCalEdit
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
	Public WithEvents cboPrecision As System.Windows.Forms.ComboBox
	Public WithEvents cboDec As System.Windows.Forms.ComboBox
	Public WithEvents lblPrec As System.Windows.Forms.Label
	Public WithEvents lblDec As System.Windows.Forms.Label
	Public WithEvents _fraEdit_3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdFilter As System.Windows.Forms.Button
	Public WithEvents cmdColor As System.Windows.Forms.Button
	Public WithEvents lblFilters As System.Windows.Forms.Label
	Public WithEvents lblFilter As System.Windows.Forms.Label
	Public WithEvents lblColor As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtscreen0 As System.Windows.Forms.TextBox
	Public WithEvents txtscreen1 As System.Windows.Forms.TextBox
	Public WithEvents chkAuto As System.Windows.Forms.CheckBox
	Public WithEvents txtscale1 As System.Windows.Forms.TextBox
	Public WithEvents txtscale0 As System.Windows.Forms.TextBox
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _lblScreen_1 As System.Windows.Forms.Label
	Public WithEvents _lblScreen_0 As System.Windows.Forms.Label
	Public WithEvents _lblScale_1 As System.Windows.Forms.Label
	Public WithEvents _lblScale_0 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_1 As System.Windows.Forms.GroupBox
	Public WithEvents txtID As System.Windows.Forms.TextBox
	Public WithEvents txtInput As System.Windows.Forms.TextBox
	Public WithEvents txtType As System.Windows.Forms.TextBox
	Public WithEvents cboGroup As System.Windows.Forms.ComboBox
	Public WithEvents txtChlUnits As System.Windows.Forms.TextBox
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents _lblChannel_1 As System.Windows.Forms.Label
	Public WithEvents lblGroup As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents _lblID_0 As System.Windows.Forms.Label
	Public WithEvents lblUnits As System.Windows.Forms.Label
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents _fraEdit_0 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._fraEdit_3 = New System.Windows.Forms.GroupBox()
        Me.cboPrecision = New System.Windows.Forms.ComboBox()
        Me.cboDec = New System.Windows.Forms.ComboBox()
        Me.lblPrec = New System.Windows.Forms.Label()
        Me.lblDec = New System.Windows.Forms.Label()
        Me._fraEdit_2 = New System.Windows.Forms.GroupBox()
        Me.cmdFilter = New System.Windows.Forms.Button()
        Me.cmdColor = New System.Windows.Forms.Button()
        Me.lblFilters = New System.Windows.Forms.Label()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me._fraEdit_1 = New System.Windows.Forms.GroupBox()
        Me.txtscreen0 = New System.Windows.Forms.TextBox()
        Me.txtscreen1 = New System.Windows.Forms.TextBox()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.txtscale1 = New System.Windows.Forms.TextBox()
        Me.txtscale0 = New System.Windows.Forms.TextBox()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._lblScreen_1 = New System.Windows.Forms.Label()
        Me._lblScreen_0 = New System.Windows.Forms.Label()
        Me._lblScale_1 = New System.Windows.Forms.Label()
        Me._lblScale_0 = New System.Windows.Forms.Label()
        Me._fraEdit_0 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.txtChlUnits = New System.Windows.Forms.TextBox()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me._lblChannel_1 = New System.Windows.Forms.Label()
        Me.lblGroup = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me._lblID_0 = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me._fraEdit_3.SuspendLayout()
        Me._fraEdit_2.SuspendLayout()
        Me._fraEdit_1.SuspendLayout()
        Me._fraEdit_0.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fraEdit_3
        '
        Me._fraEdit_3.BackColor = System.Drawing.Color.Transparent
        Me._fraEdit_3.Controls.Add(Me.cboPrecision)
        Me._fraEdit_3.Controls.Add(Me.cboDec)
        Me._fraEdit_3.Controls.Add(Me.lblPrec)
        Me._fraEdit_3.Controls.Add(Me.lblDec)
        Me._fraEdit_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraEdit_3.Location = New System.Drawing.Point(178, 240)
        Me._fraEdit_3.Name = "_fraEdit_3"
        Me._fraEdit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_3.Size = New System.Drawing.Size(153, 73)
        Me._fraEdit_3.TabIndex = 31
        Me._fraEdit_3.TabStop = False
        Me._fraEdit_3.Text = "Resolution"
        '
        'cboPrecision
        '
        Me.cboPrecision.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrecision.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrecision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrecision.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrecision.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrecision.Location = New System.Drawing.Point(80, 42)
        Me.cboPrecision.Name = "cboPrecision"
        Me.cboPrecision.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrecision.Size = New System.Drawing.Size(57, 22)
        Me.cboPrecision.TabIndex = 16
        '
        'cboDec
        '
        Me.cboDec.BackColor = System.Drawing.SystemColors.Window
        Me.cboDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDec.Location = New System.Drawing.Point(80, 16)
        Me.cboDec.Name = "cboDec"
        Me.cboDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDec.Size = New System.Drawing.Size(57, 22)
        Me.cboDec.TabIndex = 15
        '
        'lblPrec
        '
        Me.lblPrec.BackColor = System.Drawing.Color.Transparent
        Me.lblPrec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrec.Location = New System.Drawing.Point(8, 44)
        Me.lblPrec.Name = "lblPrec"
        Me.lblPrec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrec.Size = New System.Drawing.Size(65, 17)
        Me.lblPrec.TabIndex = 33
        Me.lblPrec.Text = "&Dashboard :"
        '
        'lblDec
        '
        Me.lblDec.BackColor = System.Drawing.Color.Transparent
        Me.lblDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDec.Location = New System.Drawing.Point(8, 19)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDec.Size = New System.Drawing.Size(65, 17)
        Me.lblDec.TabIndex = 32
        Me.lblDec.Text = "&Graphics :"
        '
        '_fraEdit_2
        '
        Me._fraEdit_2.BackColor = System.Drawing.Color.Transparent
        Me._fraEdit_2.Controls.Add(Me.cmdFilter)
        Me._fraEdit_2.Controls.Add(Me.cmdColor)
        Me._fraEdit_2.Controls.Add(Me.lblFilters)
        Me._fraEdit_2.Controls.Add(Me.lblFilter)
        Me._fraEdit_2.Controls.Add(Me.lblColor)
        Me._fraEdit_2.Controls.Add(Me.Label7)
        Me._fraEdit_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraEdit_2.Location = New System.Drawing.Point(178, 160)
        Me._fraEdit_2.Name = "_fraEdit_2"
        Me._fraEdit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_2.Size = New System.Drawing.Size(153, 73)
        Me._fraEdit_2.TabIndex = 28
        Me._fraEdit_2.TabStop = False
        Me._fraEdit_2.Text = "Display"
        '
        'cmdFilter
        '
        Me.cmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFilter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFilter.Location = New System.Drawing.Point(124, 16)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFilter.Size = New System.Drawing.Size(20, 21)
        Me.cmdFilter.TabIndex = 12
        Me.cmdFilter.Text = "..."
        Me.cmdFilter.UseVisualStyleBackColor = True
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdColor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdColor.Location = New System.Drawing.Point(124, 43)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdColor.Size = New System.Drawing.Size(20, 21)
        Me.cmdColor.TabIndex = 14
        Me.cmdColor.Text = "..."
        Me.cmdColor.UseVisualStyleBackColor = True
        '
        'lblFilters
        '
        Me.lblFilters.BackColor = System.Drawing.Color.Transparent
        Me.lblFilters.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilters.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilters.Location = New System.Drawing.Point(8, 19)
        Me.lblFilters.Name = "lblFilters"
        Me.lblFilters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilters.Size = New System.Drawing.Size(33, 17)
        Me.lblFilters.TabIndex = 30
        Me.lblFilters.Text = "&Filter :"
        '
        'lblFilter
        '
        Me.lblFilter.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilter.Location = New System.Drawing.Point(48, 16)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilter.Size = New System.Drawing.Size(67, 19)
        Me.lblFilter.TabIndex = 11
        Me.lblFilter.Text = "Label1"
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.Location = New System.Drawing.Point(48, 48)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor.Size = New System.Drawing.Size(67, 11)
        Me.lblColor.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "&Color :"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(286, 373)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(205, 373)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 17
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        '_fraEdit_1
        '
        Me._fraEdit_1.BackColor = System.Drawing.Color.Transparent
        Me._fraEdit_1.Controls.Add(Me.txtscreen0)
        Me._fraEdit_1.Controls.Add(Me.txtscreen1)
        Me._fraEdit_1.Controls.Add(Me.chkAuto)
        Me._fraEdit_1.Controls.Add(Me.txtscale1)
        Me._fraEdit_1.Controls.Add(Me.txtscale0)
        Me._fraEdit_1.Controls.Add(Me._Label1_1)
        Me._fraEdit_1.Controls.Add(Me._Label1_0)
        Me._fraEdit_1.Controls.Add(Me._lblScreen_1)
        Me._fraEdit_1.Controls.Add(Me._lblScreen_0)
        Me._fraEdit_1.Controls.Add(Me._lblScale_1)
        Me._fraEdit_1.Controls.Add(Me._lblScale_0)
        Me._fraEdit_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraEdit_1.Location = New System.Drawing.Point(15, 160)
        Me._fraEdit_1.Name = "_fraEdit_1"
        Me._fraEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_1.Size = New System.Drawing.Size(153, 153)
        Me._fraEdit_1.TabIndex = 21
        Me._fraEdit_1.TabStop = False
        Me._fraEdit_1.Text = "Graph Scaling"
        '
        'txtscreen0
        '
        Me.txtscreen0.AcceptsReturn = True
        Me.txtscreen0.BackColor = System.Drawing.SystemColors.Window
        Me.txtscreen0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscreen0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscreen0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscreen0.Location = New System.Drawing.Point(88, 120)
        Me.txtscreen0.MaxLength = 0
        Me.txtscreen0.Name = "txtscreen0"
        Me.txtscreen0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscreen0.Size = New System.Drawing.Size(44, 20)
        Me.txtscreen0.TabIndex = 10
        Me.txtscreen0.Text = "Text2"
        '
        'txtscreen1
        '
        Me.txtscreen1.AcceptsReturn = True
        Me.txtscreen1.BackColor = System.Drawing.SystemColors.Window
        Me.txtscreen1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscreen1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscreen1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscreen1.Location = New System.Drawing.Point(88, 96)
        Me.txtscreen1.MaxLength = 0
        Me.txtscreen1.Name = "txtscreen1"
        Me.txtscreen1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscreen1.Size = New System.Drawing.Size(44, 20)
        Me.txtscreen1.TabIndex = 9
        Me.txtscreen1.Text = "Text3"
        '
        'chkAuto
        '
        Me.chkAuto.BackColor = System.Drawing.Color.Transparent
        Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAuto.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuto.Location = New System.Drawing.Point(16, 72)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAuto.Size = New System.Drawing.Size(89, 17)
        Me.chkAuto.TabIndex = 8
        Me.chkAuto.Text = "&Auto Scale"
        Me.chkAuto.UseVisualStyleBackColor = False
        '
        'txtscale1
        '
        Me.txtscale1.AcceptsReturn = True
        Me.txtscale1.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale1.Location = New System.Drawing.Point(88, 16)
        Me.txtscale1.MaxLength = 0
        Me.txtscale1.Name = "txtscale1"
        Me.txtscale1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale1.Size = New System.Drawing.Size(57, 20)
        Me.txtscale1.TabIndex = 6
        Me.txtscale1.Text = "Text3"
        '
        'txtscale0
        '
        Me.txtscale0.AcceptsReturn = True
        Me.txtscale0.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale0.Location = New System.Drawing.Point(88, 40)
        Me.txtscale0.MaxLength = 0
        Me.txtscale0.Name = "txtscale0"
        Me.txtscale0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale0.Size = New System.Drawing.Size(57, 20)
        Me.txtscale0.TabIndex = 7
        Me.txtscale0.Text = "Text2"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(136, 123)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(9, 17)
        Me._Label1_1.TabIndex = 37
        Me._Label1_1.Text = "%"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(136, 99)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(9, 17)
        Me._Label1_0.TabIndex = 36
        Me._Label1_0.Text = "%"
        '
        '_lblScreen_1
        '
        Me._lblScreen_1.BackColor = System.Drawing.Color.Transparent
        Me._lblScreen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScreen_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScreen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScreen_1.Location = New System.Drawing.Point(8, 123)
        Me._lblScreen_1.Name = "_lblScreen_1"
        Me._lblScreen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScreen_1.Size = New System.Drawing.Size(81, 17)
        Me._lblScreen_1.TabIndex = 35
        Me._lblScreen_1.Text = "Screen Mi&n :"
        '
        '_lblScreen_0
        '
        Me._lblScreen_0.BackColor = System.Drawing.Color.Transparent
        Me._lblScreen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScreen_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScreen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScreen_0.Location = New System.Drawing.Point(8, 99)
        Me._lblScreen_0.Name = "_lblScreen_0"
        Me._lblScreen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScreen_0.Size = New System.Drawing.Size(81, 17)
        Me._lblScreen_0.TabIndex = 34
        Me._lblScreen_0.Text = "Screen &Max :"
        '
        '_lblScale_1
        '
        Me._lblScale_1.BackColor = System.Drawing.Color.Transparent
        Me._lblScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_1.Location = New System.Drawing.Point(8, 19)
        Me._lblScale_1.Name = "_lblScale_1"
        Me._lblScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_1.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_1.TabIndex = 23
        Me._lblScale_1.Text = "&Upper Scale :"
        '
        '_lblScale_0
        '
        Me._lblScale_0.BackColor = System.Drawing.Color.Transparent
        Me._lblScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_0.Location = New System.Drawing.Point(8, 43)
        Me._lblScale_0.Name = "_lblScale_0"
        Me._lblScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_0.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_0.TabIndex = 22
        Me._lblScale_0.Text = "&Lower Scale :"
        '
        '_fraEdit_0
        '
        Me._fraEdit_0.BackColor = System.Drawing.Color.Transparent
        Me._fraEdit_0.Controls.Add(Me.txtID)
        Me._fraEdit_0.Controls.Add(Me.txtInput)
        Me._fraEdit_0.Controls.Add(Me.txtType)
        Me._fraEdit_0.Controls.Add(Me.cboGroup)
        Me._fraEdit_0.Controls.Add(Me.txtChlUnits)
        Me._fraEdit_0.Controls.Add(Me.txtChannel)
        Me._fraEdit_0.Controls.Add(Me._lblChannel_1)
        Me._fraEdit_0.Controls.Add(Me.lblGroup)
        Me._fraEdit_0.Controls.Add(Me.lblType)
        Me._fraEdit_0.Controls.Add(Me._lblID_0)
        Me._fraEdit_0.Controls.Add(Me.lblUnits)
        Me._fraEdit_0.Controls.Add(Me.lblName)
        Me._fraEdit_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraEdit_0.Location = New System.Drawing.Point(15, 15)
        Me._fraEdit_0.Name = "_fraEdit_0"
        Me._fraEdit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_0.Size = New System.Drawing.Size(316, 137)
        Me._fraEdit_0.TabIndex = 19
        Me._fraEdit_0.TabStop = False
        Me._fraEdit_0.Text = "Description"
        '
        'txtID
        '
        Me.txtID.AcceptsReturn = True
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID.Location = New System.Drawing.Point(56, 43)
        Me.txtID.MaxLength = 0
        Me.txtID.Name = "txtID"
        Me.txtID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID.Size = New System.Drawing.Size(241, 20)
        Me.txtID.TabIndex = 1
        '
        'txtInput
        '
        Me.txtInput.AcceptsReturn = True
        Me.txtInput.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput.Enabled = False
        Me.txtInput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput.Location = New System.Drawing.Point(232, 72)
        Me.txtInput.MaxLength = 0
        Me.txtInput.Name = "txtInput"
        Me.txtInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput.Size = New System.Drawing.Size(65, 20)
        Me.txtInput.TabIndex = 3
        Me.txtInput.Text = "Text1"
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.Enabled = False
        Me.txtType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(56, 72)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(105, 20)
        Me.txtType.TabIndex = 2
        Me.txtType.Text = "Text1"
        '
        'cboGroup
        '
        Me.cboGroup.BackColor = System.Drawing.SystemColors.Window
        Me.cboGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboGroup.Location = New System.Drawing.Point(56, 104)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboGroup.Size = New System.Drawing.Size(105, 22)
        Me.cboGroup.TabIndex = 4
        '
        'txtChlUnits
        '
        Me.txtChlUnits.AcceptsReturn = True
        Me.txtChlUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtChlUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChlUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChlUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChlUnits.Location = New System.Drawing.Point(232, 104)
        Me.txtChlUnits.MaxLength = 0
        Me.txtChlUnits.Name = "txtChlUnits"
        Me.txtChlUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChlUnits.Size = New System.Drawing.Size(65, 20)
        Me.txtChlUnits.TabIndex = 5
        Me.txtChlUnits.Text = "Text4"
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(56, 16)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(241, 20)
        Me.txtChannel.TabIndex = 0
        Me.txtChannel.Text = "Channel"
        '
        '_lblChannel_1
        '
        Me._lblChannel_1.BackColor = System.Drawing.Color.Transparent
        Me._lblChannel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblChannel_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblChannel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblChannel_1.Location = New System.Drawing.Point(8, 46)
        Me._lblChannel_1.Name = "_lblChannel_1"
        Me._lblChannel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblChannel_1.Size = New System.Drawing.Size(41, 17)
        Me._lblChannel_1.TabIndex = 38
        Me._lblChannel_1.Text = "&ID :"
        '
        'lblGroup
        '
        Me.lblGroup.BackColor = System.Drawing.Color.Transparent
        Me.lblGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroup.Location = New System.Drawing.Point(8, 104)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroup.Size = New System.Drawing.Size(41, 17)
        Me.lblGroup.TabIndex = 27
        Me.lblGroup.Text = "&Group :"
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(8, 75)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(41, 17)
        Me.lblType.TabIndex = 26
        Me.lblType.Text = "&Type :"
        '
        '_lblID_0
        '
        Me._lblID_0.BackColor = System.Drawing.Color.Transparent
        Me._lblID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblID_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblID_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblID_0.Location = New System.Drawing.Point(184, 75)
        Me._lblID_0.Name = "_lblID_0"
        Me._lblID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblID_0.Size = New System.Drawing.Size(33, 17)
        Me._lblID_0.TabIndex = 25
        Me._lblID_0.Text = "Input :"
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(184, 104)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(41, 17)
        Me.lblUnits.TabIndex = 24
        Me.lblUnits.Text = "&Units :"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(8, 19)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(41, 17)
        Me.lblName.TabIndex = 20
        Me.lblName.Text = "&Name :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(353, 351)
        Me.TabControl1.TabIndex = 32
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me._fraEdit_0)
        Me.TabPage1.Controls.Add(Me._fraEdit_3)
        Me.TabPage1.Controls.Add(Me._fraEdit_1)
        Me.TabPage1.Controls.Add(Me._fraEdit_2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(345, 324)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Setup"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'frmCalEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(375, 407)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(190, 169)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Channel Parameters"
        Me._fraEdit_3.ResumeLayout(False)
        Me._fraEdit_2.ResumeLayout(False)
        Me._fraEdit_1.ResumeLayout(False)
        Me._fraEdit_1.PerformLayout()
        Me._fraEdit_0.ResumeLayout(False)
        Me._fraEdit_0.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
#End Region 
End Class
