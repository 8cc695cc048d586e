<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmScaleEdit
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
    Public WithEvents cboDec As System.Windows.Forms.ComboBox
    Public WithEvents lblDec As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtUnits As System.Windows.Forms.TextBox
    Public WithEvents cmdFilter As System.Windows.Forms.Button
    Public WithEvents txtGroup As System.Windows.Forms.TextBox
    Public WithEvents lblUnits As System.Windows.Forms.Label
    Public WithEvents lblFilter As System.Windows.Forms.Label
    Public WithEvents lblGroup As System.Windows.Forms.Label
    Public WithEvents lblFilters As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtscreen1 As System.Windows.Forms.TextBox
    Public WithEvents txtscreen0 As System.Windows.Forms.TextBox
    Public WithEvents chkAuto As System.Windows.Forms.CheckBox
    Public WithEvents txtscale1 As System.Windows.Forms.TextBox
    Public WithEvents txtscale0 As System.Windows.Forms.TextBox
    Public WithEvents _lblScreen_0 As System.Windows.Forms.Label
    Public WithEvents _lblScreen_1 As System.Windows.Forms.Label
    Public WithEvents _lblScale_1 As System.Windows.Forms.Label
    Public WithEvents _lblScale_0 As System.Windows.Forms.Label
    Public WithEvents _fraEdit_1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cboDec = New System.Windows.Forms.ComboBox
        Me.lblDec = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtUnits = New System.Windows.Forms.TextBox
        Me.cmdFilter = New System.Windows.Forms.Button
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.lblUnits = New System.Windows.Forms.Label
        Me.lblFilter = New System.Windows.Forms.Label
        Me.lblGroup = New System.Windows.Forms.Label
        Me.lblFilters = New System.Windows.Forms.Label
        Me.chkGlobal = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._fraEdit_1 = New System.Windows.Forms.GroupBox
        Me.txtscreen1 = New System.Windows.Forms.TextBox
        Me.txtscreen0 = New System.Windows.Forms.TextBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.txtscale1 = New System.Windows.Forms.TextBox
        Me.txtscale0 = New System.Windows.Forms.TextBox
        Me._lblScreen_0 = New System.Windows.Forms.Label
        Me._lblScreen_1 = New System.Windows.Forms.Label
        Me._lblScale_1 = New System.Windows.Forms.Label
        Me._lblScale_0 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtChannel = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._fraEdit_1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.cboDec)
        Me.Frame2.Controls.Add(Me.lblDec)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(196, 206)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(153, 49)
        Me.Frame2.TabIndex = 26
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Resolution"
        '
        'cboDec
        '
        Me.cboDec.BackColor = System.Drawing.SystemColors.Window
        Me.cboDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDec.Location = New System.Drawing.Point(88, 18)
        Me.cboDec.Name = "cboDec"
        Me.cboDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDec.Size = New System.Drawing.Size(57, 22)
        Me.cboDec.TabIndex = 12
        '
        'lblDec
        '
        Me.lblDec.BackColor = System.Drawing.Color.Transparent
        Me.lblDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDec.Location = New System.Drawing.Point(8, 21)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDec.Size = New System.Drawing.Size(49, 17)
        Me.lblDec.TabIndex = 27
        Me.lblDec.Text = "G&raphics :"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txtUnits)
        Me.Frame1.Controls.Add(Me.cmdFilter)
        Me.Frame1.Controls.Add(Me.txtGroup)
        Me.Frame1.Controls.Add(Me.lblUnits)
        Me.Frame1.Controls.Add(Me.lblFilter)
        Me.Frame1.Controls.Add(Me.lblGroup)
        Me.Frame1.Controls.Add(Me.lblFilters)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(196, 101)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(153, 99)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Display"
        '
        'txtUnits
        '
        Me.txtUnits.AcceptsReturn = True
        Me.txtUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnits.Location = New System.Drawing.Point(72, 72)
        Me.txtUnits.MaxLength = 0
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnits.Size = New System.Drawing.Size(73, 20)
        Me.txtUnits.TabIndex = 11
        Me.txtUnits.Text = "Text4"
        '
        'cmdFilter
        '
        Me.cmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFilter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFilter.Location = New System.Drawing.Point(124, 16)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFilter.Size = New System.Drawing.Size(20, 21)
        Me.cmdFilter.TabIndex = 9
        Me.cmdFilter.Text = "..."
        Me.cmdFilter.UseVisualStyleBackColor = True
        '
        'txtGroup
        '
        Me.txtGroup.AcceptsReturn = True
        Me.txtGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroup.Enabled = False
        Me.txtGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroup.Location = New System.Drawing.Point(48, 44)
        Me.txtGroup.MaxLength = 0
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroup.Size = New System.Drawing.Size(97, 20)
        Me.txtGroup.TabIndex = 10
        Me.txtGroup.Text = "Text1"
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(8, 75)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(33, 17)
        Me.lblUnits.TabIndex = 21
        Me.lblUnits.Text = "&Units :"
        '
        'lblFilter
        '
        Me.lblFilter.BackColor = System.Drawing.Color.Transparent
        Me.lblFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilter.Location = New System.Drawing.Point(48, 16)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilter.Size = New System.Drawing.Size(67, 19)
        Me.lblFilter.TabIndex = 8
        Me.lblFilter.Text = "Label1"
        '
        'lblGroup
        '
        Me.lblGroup.BackColor = System.Drawing.Color.Transparent
        Me.lblGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroup.Location = New System.Drawing.Point(8, 46)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroup.Size = New System.Drawing.Size(41, 17)
        Me.lblGroup.TabIndex = 20
        Me.lblGroup.Text = "&Group :"
        '
        'lblFilters
        '
        Me.lblFilters.BackColor = System.Drawing.Color.Transparent
        Me.lblFilters.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilters.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilters.Location = New System.Drawing.Point(8, 19)
        Me.lblFilters.Name = "lblFilters"
        Me.lblFilters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilters.Size = New System.Drawing.Size(41, 17)
        Me.lblFilters.TabIndex = 19
        Me.lblFilters.Text = "&Filter :"
        '
        'chkGlobal
        '
        Me.chkGlobal.BackColor = System.Drawing.Color.Transparent
        Me.chkGlobal.Checked = True
        Me.chkGlobal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGlobal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGlobal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGlobal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGlobal.Location = New System.Drawing.Point(29, 270)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGlobal.Size = New System.Drawing.Size(113, 17)
        Me.chkGlobal.TabIndex = 13
        Me.chkGlobal.Text = "Ma&ke Global"
        Me.chkGlobal.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(310, 353)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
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
        Me.cmdOK.Location = New System.Drawing.Point(223, 353)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        '_fraEdit_1
        '
        Me._fraEdit_1.BackColor = System.Drawing.Color.Transparent
        Me._fraEdit_1.Controls.Add(Me.txtscreen1)
        Me._fraEdit_1.Controls.Add(Me.txtscreen0)
        Me._fraEdit_1.Controls.Add(Me.chkAuto)
        Me._fraEdit_1.Controls.Add(Me.txtscale1)
        Me._fraEdit_1.Controls.Add(Me.txtscale0)
        Me._fraEdit_1.Controls.Add(Me._lblScreen_0)
        Me._fraEdit_1.Controls.Add(Me._lblScreen_1)
        Me._fraEdit_1.Controls.Add(Me._lblScale_1)
        Me._fraEdit_1.Controls.Add(Me._lblScale_0)
        Me._fraEdit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me._fraEdit_1.Location = New System.Drawing.Point(18, 101)
        Me._fraEdit_1.Name = "_fraEdit_1"
        Me._fraEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_1.Size = New System.Drawing.Size(161, 153)
        Me._fraEdit_1.TabIndex = 14
        Me._fraEdit_1.TabStop = False
        Me._fraEdit_1.Text = "Graph Scaling"
        '
        'txtscreen1
        '
        Me.txtscreen1.AcceptsReturn = True
        Me.txtscreen1.BackColor = System.Drawing.SystemColors.Window
        Me.txtscreen1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscreen1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscreen1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscreen1.Location = New System.Drawing.Point(95, 95)
        Me.txtscreen1.MaxLength = 0
        Me.txtscreen1.Name = "txtscreen1"
        Me.txtscreen1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscreen1.Size = New System.Drawing.Size(57, 20)
        Me.txtscreen1.TabIndex = 6
        Me.txtscreen1.Text = "Text3"
        '
        'txtscreen0
        '
        Me.txtscreen0.AcceptsReturn = True
        Me.txtscreen0.BackColor = System.Drawing.SystemColors.Window
        Me.txtscreen0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscreen0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscreen0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscreen0.Location = New System.Drawing.Point(95, 120)
        Me.txtscreen0.MaxLength = 0
        Me.txtscreen0.Name = "txtscreen0"
        Me.txtscreen0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscreen0.Size = New System.Drawing.Size(57, 20)
        Me.txtscreen0.TabIndex = 7
        Me.txtscreen0.Text = "Text2"
        '
        'chkAuto
        '
        Me.chkAuto.BackColor = System.Drawing.Color.Transparent
        Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuto.Location = New System.Drawing.Point(16, 72)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAuto.Size = New System.Drawing.Size(89, 17)
        Me.chkAuto.TabIndex = 5
        Me.chkAuto.Text = "&Auto Scale"
        Me.chkAuto.UseVisualStyleBackColor = False
        '
        'txtscale1
        '
        Me.txtscale1.AcceptsReturn = True
        Me.txtscale1.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale1.Location = New System.Drawing.Point(87, 15)
        Me.txtscale1.MaxLength = 0
        Me.txtscale1.Name = "txtscale1"
        Me.txtscale1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale1.Size = New System.Drawing.Size(65, 20)
        Me.txtscale1.TabIndex = 3
        Me.txtscale1.Text = "Text3"
        '
        'txtscale0
        '
        Me.txtscale0.AcceptsReturn = True
        Me.txtscale0.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale0.Location = New System.Drawing.Point(87, 40)
        Me.txtscale0.MaxLength = 0
        Me.txtscale0.Name = "txtscale0"
        Me.txtscale0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale0.Size = New System.Drawing.Size(65, 20)
        Me.txtscale0.TabIndex = 4
        Me.txtscale0.Text = "Text2"
        '
        '_lblScreen_0
        '
        Me._lblScreen_0.BackColor = System.Drawing.Color.Transparent
        Me._lblScreen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScreen_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScreen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScreen_0.Location = New System.Drawing.Point(8, 99)
        Me._lblScreen_0.Name = "_lblScreen_0"
        Me._lblScreen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScreen_0.Size = New System.Drawing.Size(81, 17)
        Me._lblScreen_0.TabIndex = 25
        Me._lblScreen_0.Text = "Screen &Max :"
        '
        '_lblScreen_1
        '
        Me._lblScreen_1.BackColor = System.Drawing.Color.Transparent
        Me._lblScreen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScreen_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScreen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScreen_1.Location = New System.Drawing.Point(8, 123)
        Me._lblScreen_1.Name = "_lblScreen_1"
        Me._lblScreen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScreen_1.Size = New System.Drawing.Size(81, 17)
        Me._lblScreen_1.TabIndex = 24
        Me._lblScreen_1.Text = "Screen M&in :"
        '
        '_lblScale_1
        '
        Me._lblScale_1.BackColor = System.Drawing.Color.Transparent
        Me._lblScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_1.Location = New System.Drawing.Point(8, 19)
        Me._lblScale_1.Name = "_lblScale_1"
        Me._lblScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_1.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_1.TabIndex = 16
        Me._lblScale_1.Text = "&Upper Scale :"
        '
        '_lblScale_0
        '
        Me._lblScale_0.BackColor = System.Drawing.Color.Transparent
        Me._lblScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_0.Location = New System.Drawing.Point(8, 43)
        Me._lblScale_0.Name = "_lblScale_0"
        Me._lblScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_0.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_0.TabIndex = 15
        Me._lblScale_0.Text = "&Lower Scale :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(377, 325)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.chkGlobal)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me._fraEdit_1)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(369, 298)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Scalings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtChannel)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(18, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 65)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Channel"
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(64, 26)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(241, 20)
        Me.txtChannel.TabIndex = 18
        Me.txtChannel.Text = "Text1"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(8, 29)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(41, 17)
        Me.lblName.TabIndex = 19
        Me.lblName.Text = "&Name :"
        '
        'frmScaleEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(404, 390)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(190, 165)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScaleEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit Scalings"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._fraEdit_1.ResumeLayout(False)
        Me._fraEdit_1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents txtChannel As System.Windows.Forms.TextBox
    Public WithEvents lblName As System.Windows.Forms.Label
#End Region 
End Class
