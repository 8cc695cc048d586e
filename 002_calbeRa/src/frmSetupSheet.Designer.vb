Partial Class frmSetupSheet
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupSheet))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.tabLogger = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboNumber = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboSession = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.txtComment0 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCar = New System.Windows.Forms.TextBox
        Me.txtDriver = New System.Windows.Forms.TextBox
        Me.lblCar = New System.Windows.Forms.Label
        Me.lblDriver = New System.Windows.Forms.Label
        Me._fraTrack_1 = New System.Windows.Forms.GroupBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblTrack = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtWater = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDew = New System.Windows.Forms.TextBox
        Me.txtPv = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDensity = New System.Windows.Forms.TextBox
        Me.txtPd = New System.Windows.Forms.TextBox
        Me.txtCorr = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBarometer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTemp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtHumidity = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtConditions = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWind = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtRR = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtLR = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtRF = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtLF = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtRear = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtFront = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTireSet = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTires = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtWheelbase = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTrack = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtChassis = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtM1320 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboLane = New System.Windows.Forms.ComboBox
        Me.txtElapsed = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtM1000 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtM660 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtM330 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtM60 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtT1000 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtT660 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtT330 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtT60 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtReaction = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stbSetup = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdImport = New System.Windows.Forms.Button
        Me.cmdFillTime = New System.Windows.Forms.Button
        Me.tabLogger.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me._fraTrack_1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(398, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(398, 35)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'tabLogger
        '
        Me.tabLogger.Controls.Add(Me.TabPage1)
        Me.tabLogger.Controls.Add(Me.TabPage2)
        Me.tabLogger.Controls.Add(Me.TabPage3)
        Me.tabLogger.Controls.Add(Me.TabPage4)
        Me.tabLogger.Location = New System.Drawing.Point(12, 12)
        Me.tabLogger.Name = "tabLogger"
        Me.tabLogger.SelectedIndex = 0
        Me.tabLogger.Size = New System.Drawing.Size(371, 457)
        Me.tabLogger.TabIndex = 34
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me._fraTrack_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(363, 430)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Outing Data"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.cboNumber)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.cboSession)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(17, 140)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(324, 68)
        Me.GroupBox7.TabIndex = 21
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Session Data"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(233, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 14)
        Me.Label25.TabIndex = 38
        Me.Label25.Text = "#"
        '
        'cboNumber
        '
        Me.cboNumber.FormattingEnabled = True
        Me.cboNumber.Location = New System.Drawing.Point(256, 28)
        Me.cboNumber.Name = "cboNumber"
        Me.cboNumber.Size = New System.Drawing.Size(49, 22)
        Me.cboNumber.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(10, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 14)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Session :"
        '
        'cboSession
        '
        Me.cboSession.FormattingEnabled = True
        Me.cboSession.Location = New System.Drawing.Point(81, 28)
        Me.cboSession.Name = "cboSession"
        Me.cboSession.Size = New System.Drawing.Size(122, 22)
        Me.cboSession.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtComment1)
        Me.GroupBox2.Controls.Add(Me.txtComment0)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(17, 220)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(324, 90)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comments"
        '
        'txtComment1
        '
        Me.txtComment1.AcceptsReturn = True
        Me.txtComment1.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment1.Location = New System.Drawing.Point(11, 52)
        Me.txtComment1.MaxLength = 32
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment1.Size = New System.Drawing.Size(294, 20)
        Me.txtComment1.TabIndex = 21
        '
        'txtComment0
        '
        Me.txtComment0.AcceptsReturn = True
        Me.txtComment0.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment0.Location = New System.Drawing.Point(11, 24)
        Me.txtComment0.MaxLength = 32
        Me.txtComment0.Name = "txtComment0"
        Me.txtComment0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment0.Size = New System.Drawing.Size(294, 20)
        Me.txtComment0.TabIndex = 20
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCar)
        Me.GroupBox1.Controls.Add(Me.txtDriver)
        Me.GroupBox1.Controls.Add(Me.lblCar)
        Me.GroupBox1.Controls.Add(Me.lblDriver)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(17, 324)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(324, 87)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Car"
        '
        'txtCar
        '
        Me.txtCar.AcceptsReturn = True
        Me.txtCar.BackColor = System.Drawing.SystemColors.Window
        Me.txtCar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCar.Location = New System.Drawing.Point(83, 51)
        Me.txtCar.MaxLength = 8
        Me.txtCar.Name = "txtCar"
        Me.txtCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCar.Size = New System.Drawing.Size(163, 20)
        Me.txtCar.TabIndex = 17
        '
        'txtDriver
        '
        Me.txtDriver.AcceptsReturn = True
        Me.txtDriver.BackColor = System.Drawing.SystemColors.Window
        Me.txtDriver.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDriver.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriver.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDriver.Location = New System.Drawing.Point(81, 23)
        Me.txtDriver.MaxLength = 16
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDriver.Size = New System.Drawing.Size(206, 20)
        Me.txtDriver.TabIndex = 16
        '
        'lblCar
        '
        Me.lblCar.BackColor = System.Drawing.Color.Transparent
        Me.lblCar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCar.Location = New System.Drawing.Point(10, 54)
        Me.lblCar.Name = "lblCar"
        Me.lblCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCar.Size = New System.Drawing.Size(67, 17)
        Me.lblCar.TabIndex = 22
        Me.lblCar.Text = "&Car Name :"
        '
        'lblDriver
        '
        Me.lblDriver.BackColor = System.Drawing.Color.Transparent
        Me.lblDriver.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriver.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDriver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDriver.Location = New System.Drawing.Point(10, 26)
        Me.lblDriver.Name = "lblDriver"
        Me.lblDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriver.Size = New System.Drawing.Size(49, 17)
        Me.lblDriver.TabIndex = 20
        Me.lblDriver.Text = "&Driver :"
        '
        '_fraTrack_1
        '
        Me._fraTrack_1.BackColor = System.Drawing.Color.Transparent
        Me._fraTrack_1.Controls.Add(Me.txtLength)
        Me._fraTrack_1.Controls.Add(Me.txtMask)
        Me._fraTrack_1.Controls.Add(Me.txtName)
        Me._fraTrack_1.Controls.Add(Me.lblTrack)
        Me._fraTrack_1.Controls.Add(Me.lblMask)
        Me._fraTrack_1.Controls.Add(Me.lblName)
        Me._fraTrack_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraTrack_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me._fraTrack_1.Location = New System.Drawing.Point(17, 14)
        Me._fraTrack_1.Name = "_fraTrack_1"
        Me._fraTrack_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTrack_1.Size = New System.Drawing.Size(324, 114)
        Me._fraTrack_1.TabIndex = 18
        Me._fraTrack_1.TabStop = False
        Me._fraTrack_1.Text = "Track"
        '
        'txtLength
        '
        Me.txtLength.AcceptsReturn = True
        Me.txtLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLength.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLength.Location = New System.Drawing.Point(153, 48)
        Me.txtLength.MaxLength = 0
        Me.txtLength.Name = "txtLength"
        Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLength.Size = New System.Drawing.Size(93, 20)
        Me.txtLength.TabIndex = 5
        Me.txtLength.Text = "Text1"
        '
        'txtMask
        '
        Me.txtMask.AcceptsReturn = True
        Me.txtMask.BackColor = System.Drawing.SystemColors.Window
        Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMask.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMask.Location = New System.Drawing.Point(153, 78)
        Me.txtMask.MaxLength = 0
        Me.txtMask.Name = "txtMask"
        Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMask.Size = New System.Drawing.Size(93, 20)
        Me.txtMask.TabIndex = 6
        Me.txtMask.Text = "Text1"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(56, 19)
        Me.txtName.MaxLength = 16
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(231, 20)
        Me.txtName.TabIndex = 4
        '
        'lblTrack
        '
        Me.lblTrack.BackColor = System.Drawing.Color.Transparent
        Me.lblTrack.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrack.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrack.Location = New System.Drawing.Point(10, 52)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrack.Size = New System.Drawing.Size(123, 17)
        Me.lblTrack.TabIndex = 14
        Me.lblTrack.Text = "&Track Length (mile) :"
        '
        'lblMask
        '
        Me.lblMask.BackColor = System.Drawing.Color.Transparent
        Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMask.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMask.Location = New System.Drawing.Point(10, 78)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMask.Size = New System.Drawing.Size(123, 17)
        Me.lblMask.TabIndex = 13
        Me.lblMask.Text = "&Beacon Mask (sec) :"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(10, 21)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(41, 17)
        Me.lblName.TabIndex = 10
        Me.lblName.Text = "&Name :"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(363, 430)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Weather"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtWater)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.txtDew)
        Me.GroupBox4.Controls.Add(Me.txtPv)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtDensity)
        Me.GroupBox4.Controls.Add(Me.txtPd)
        Me.GroupBox4.Controls.Add(Me.txtCorr)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(17, 195)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(324, 210)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Output"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(14, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(121, 17)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Water Grains (g/m3) :"
        '
        'txtWater
        '
        Me.txtWater.AcceptsReturn = True
        Me.txtWater.BackColor = System.Drawing.SystemColors.Window
        Me.txtWater.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWater.Enabled = False
        Me.txtWater.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWater.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWater.Location = New System.Drawing.Point(215, 105)
        Me.txtWater.MaxLength = 0
        Me.txtWater.Name = "txtWater"
        Me.txtWater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWater.Size = New System.Drawing.Size(79, 20)
        Me.txtWater.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(14, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(121, 17)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "&Dew Point (deg F) :"
        '
        'txtDew
        '
        Me.txtDew.AcceptsReturn = True
        Me.txtDew.BackColor = System.Drawing.SystemColors.Window
        Me.txtDew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDew.Enabled = False
        Me.txtDew.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDew.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDew.Location = New System.Drawing.Point(215, 77)
        Me.txtDew.MaxLength = 0
        Me.txtDew.Name = "txtDew"
        Me.txtDew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDew.Size = New System.Drawing.Size(79, 20)
        Me.txtDew.TabIndex = 29
        '
        'txtPv
        '
        Me.txtPv.Enabled = False
        Me.txtPv.Location = New System.Drawing.Point(215, 23)
        Me.txtPv.Name = "txtPv"
        Me.txtPv.Size = New System.Drawing.Size(79, 20)
        Me.txtPv.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(14, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Vapor Pressure (In Hg)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(14, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 14)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Density Altitude (feet)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 14)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Dry Air Pressure (In Hg)"
        '
        'txtDensity
        '
        Me.txtDensity.Enabled = False
        Me.txtDensity.Location = New System.Drawing.Point(215, 163)
        Me.txtDensity.Name = "txtDensity"
        Me.txtDensity.Size = New System.Drawing.Size(79, 20)
        Me.txtDensity.TabIndex = 19
        '
        'txtPd
        '
        Me.txtPd.Enabled = False
        Me.txtPd.Location = New System.Drawing.Point(215, 49)
        Me.txtPd.Name = "txtPd"
        Me.txtPd.Size = New System.Drawing.Size(79, 20)
        Me.txtPd.TabIndex = 16
        '
        'txtCorr
        '
        Me.txtCorr.Enabled = False
        Me.txtCorr.Location = New System.Drawing.Point(215, 133)
        Me.txtCorr.Name = "txtCorr"
        Me.txtCorr.Size = New System.Drawing.Size(79, 20)
        Me.txtCorr.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 14)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Correction Factor"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtBarometer)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtTemp)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtHumidity)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtConditions)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtWind)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(17, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(324, 173)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Weather"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "&Barometer (In Hg) :"
        '
        'txtBarometer
        '
        Me.txtBarometer.AcceptsReturn = True
        Me.txtBarometer.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarometer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarometer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarometer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarometer.Location = New System.Drawing.Point(215, 138)
        Me.txtBarometer.MaxLength = 0
        Me.txtBarometer.Name = "txtBarometer"
        Me.txtBarometer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBarometer.Size = New System.Drawing.Size(79, 20)
        Me.txtBarometer.TabIndex = 23
        Me.txtBarometer.Text = "Text1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(132, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "&Air Temperature (deg F) :"
        '
        'txtTemp
        '
        Me.txtTemp.AcceptsReturn = True
        Me.txtTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTemp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTemp.Location = New System.Drawing.Point(215, 82)
        Me.txtTemp.MaxLength = 0
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTemp.Size = New System.Drawing.Size(79, 20)
        Me.txtTemp.TabIndex = 19
        Me.txtTemp.Text = "Text1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(122, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "&Rel. Humidity (%) :"
        '
        'txtHumidity
        '
        Me.txtHumidity.AcceptsReturn = True
        Me.txtHumidity.BackColor = System.Drawing.SystemColors.Window
        Me.txtHumidity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHumidity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHumidity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHumidity.Location = New System.Drawing.Point(215, 110)
        Me.txtHumidity.MaxLength = 0
        Me.txtHumidity.Name = "txtHumidity"
        Me.txtHumidity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHumidity.Size = New System.Drawing.Size(79, 20)
        Me.txtHumidity.TabIndex = 20
        Me.txtHumidity.Text = "Text1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(98, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "&Conditions :"
        '
        'txtConditions
        '
        Me.txtConditions.AcceptsReturn = True
        Me.txtConditions.BackColor = System.Drawing.SystemColors.Window
        Me.txtConditions.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConditions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConditions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConditions.Location = New System.Drawing.Point(143, 24)
        Me.txtConditions.MaxLength = 32
        Me.txtConditions.Name = "txtConditions"
        Me.txtConditions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConditions.Size = New System.Drawing.Size(151, 20)
        Me.txtConditions.TabIndex = 15
        Me.txtConditions.Text = "Text1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "&Wind :"
        '
        'txtWind
        '
        Me.txtWind.AcceptsReturn = True
        Me.txtWind.BackColor = System.Drawing.SystemColors.Window
        Me.txtWind.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWind.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWind.Location = New System.Drawing.Point(143, 52)
        Me.txtWind.MaxLength = 8
        Me.txtWind.Name = "txtWind"
        Me.txtWind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWind.Size = New System.Drawing.Size(151, 20)
        Me.txtWind.TabIndex = 16
        Me.txtWind.Text = "Text1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(363, 430)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Vehicle"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.txtRR)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.txtLR)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.txtRF)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.txtLF)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox6.Location = New System.Drawing.Point(17, 277)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(322, 136)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ride Heights"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(14, 105)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(121, 17)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Right Rear :"
        '
        'txtRR
        '
        Me.txtRR.AcceptsReturn = True
        Me.txtRR.BackColor = System.Drawing.SystemColors.Window
        Me.txtRR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRR.Location = New System.Drawing.Point(210, 104)
        Me.txtRR.MaxLength = 0
        Me.txtRR.Name = "txtRR"
        Me.txtRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRR.Size = New System.Drawing.Size(79, 20)
        Me.txtRR.TabIndex = 41
        Me.txtRR.Text = "Text1"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(15, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(121, 17)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Left Rear :"
        '
        'txtLR
        '
        Me.txtLR.AcceptsReturn = True
        Me.txtLR.BackColor = System.Drawing.SystemColors.Window
        Me.txtLR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLR.Location = New System.Drawing.Point(211, 75)
        Me.txtLR.MaxLength = 0
        Me.txtLR.Name = "txtLR"
        Me.txtLR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLR.Size = New System.Drawing.Size(79, 20)
        Me.txtLR.TabIndex = 39
        Me.txtLR.Text = "Text1"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(14, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(122, 17)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "&Right Front :"
        '
        'txtRF
        '
        Me.txtRF.AcceptsReturn = True
        Me.txtRF.BackColor = System.Drawing.SystemColors.Window
        Me.txtRF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRF.Location = New System.Drawing.Point(211, 47)
        Me.txtRF.MaxLength = 0
        Me.txtRF.Name = "txtRF"
        Me.txtRF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRF.Size = New System.Drawing.Size(79, 20)
        Me.txtRF.TabIndex = 37
        Me.txtRF.Text = "Text1"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(14, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(121, 17)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "&Left Front :"
        '
        'txtLF
        '
        Me.txtLF.AcceptsReturn = True
        Me.txtLF.BackColor = System.Drawing.SystemColors.Window
        Me.txtLF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLF.Location = New System.Drawing.Point(210, 19)
        Me.txtLF.MaxLength = 0
        Me.txtLF.Name = "txtLF"
        Me.txtLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLF.Size = New System.Drawing.Size(79, 20)
        Me.txtLF.TabIndex = 35
        Me.txtLF.Text = "Text1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.txtRear)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.txtFront)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.txtTireSet)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.txtTires)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.txtWheelbase)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtTrack)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtChassis)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtWeight)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox5.Location = New System.Drawing.Point(17, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(322, 255)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Vehicle"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(15, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(121, 17)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "&Rear Diameter :"
        '
        'txtRear
        '
        Me.txtRear.AcceptsReturn = True
        Me.txtRear.BackColor = System.Drawing.SystemColors.Window
        Me.txtRear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRear.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRear.Location = New System.Drawing.Point(212, 220)
        Me.txtRear.MaxLength = 0
        Me.txtRear.Name = "txtRear"
        Me.txtRear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRear.Size = New System.Drawing.Size(79, 20)
        Me.txtRear.TabIndex = 33
        Me.txtRear.Text = "Text1"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(14, 192)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(122, 17)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "&Front Diameter :"
        '
        'txtFront
        '
        Me.txtFront.AcceptsReturn = True
        Me.txtFront.BackColor = System.Drawing.SystemColors.Window
        Me.txtFront.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFront.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFront.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFront.Location = New System.Drawing.Point(212, 192)
        Me.txtFront.MaxLength = 0
        Me.txtFront.Name = "txtFront"
        Me.txtFront.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFront.Size = New System.Drawing.Size(79, 20)
        Me.txtFront.TabIndex = 31
        Me.txtFront.Text = "Text1"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(14, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(121, 17)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "&Tire Set :"
        '
        'txtTireSet
        '
        Me.txtTireSet.AcceptsReturn = True
        Me.txtTireSet.BackColor = System.Drawing.SystemColors.Window
        Me.txtTireSet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTireSet.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTireSet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTireSet.Location = New System.Drawing.Point(211, 164)
        Me.txtTireSet.MaxLength = 0
        Me.txtTireSet.Name = "txtTireSet"
        Me.txtTireSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTireSet.Size = New System.Drawing.Size(79, 20)
        Me.txtTireSet.TabIndex = 29
        Me.txtTireSet.Text = "Text1"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(13, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(99, 17)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "&Tires :"
        '
        'txtTires
        '
        Me.txtTires.AcceptsReturn = True
        Me.txtTires.BackColor = System.Drawing.SystemColors.Window
        Me.txtTires.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTires.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTires.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTires.Location = New System.Drawing.Point(139, 136)
        Me.txtTires.MaxLength = 8
        Me.txtTires.Name = "txtTires"
        Me.txtTires.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTires.Size = New System.Drawing.Size(151, 20)
        Me.txtTires.TabIndex = 27
        Me.txtTires.Text = "Text1"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(14, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(121, 17)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "&Wheelbase :"
        '
        'txtWheelbase
        '
        Me.txtWheelbase.AcceptsReturn = True
        Me.txtWheelbase.BackColor = System.Drawing.SystemColors.Window
        Me.txtWheelbase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWheelbase.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheelbase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWheelbase.Location = New System.Drawing.Point(211, 108)
        Me.txtWheelbase.MaxLength = 0
        Me.txtWheelbase.Name = "txtWheelbase"
        Me.txtWheelbase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWheelbase.Size = New System.Drawing.Size(79, 20)
        Me.txtWheelbase.TabIndex = 23
        Me.txtWheelbase.Text = "Text1"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(14, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(132, 17)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "&Track :"
        '
        'txtTrack
        '
        Me.txtTrack.AcceptsReturn = True
        Me.txtTrack.BackColor = System.Drawing.SystemColors.Window
        Me.txtTrack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTrack.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTrack.Location = New System.Drawing.Point(211, 78)
        Me.txtTrack.MaxLength = 0
        Me.txtTrack.Name = "txtTrack"
        Me.txtTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTrack.Size = New System.Drawing.Size(79, 20)
        Me.txtTrack.TabIndex = 19
        Me.txtTrack.Text = "Text1"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(14, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(98, 17)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "&Chassis :"
        '
        'txtChassis
        '
        Me.txtChassis.AcceptsReturn = True
        Me.txtChassis.BackColor = System.Drawing.SystemColors.Window
        Me.txtChassis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChassis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChassis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChassis.Location = New System.Drawing.Point(139, 20)
        Me.txtChassis.MaxLength = 16
        Me.txtChassis.Name = "txtChassis"
        Me.txtChassis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChassis.Size = New System.Drawing.Size(151, 20)
        Me.txtChassis.TabIndex = 15
        Me.txtChassis.Text = "Text1"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(14, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(98, 17)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "&Weight :"
        '
        'txtWeight
        '
        Me.txtWeight.AcceptsReturn = True
        Me.txtWeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeight.Location = New System.Drawing.Point(211, 48)
        Me.txtWeight.MaxLength = 8
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeight.Size = New System.Drawing.Size(79, 20)
        Me.txtWeight.TabIndex = 16
        Me.txtWeight.Text = "Text1"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(363, 430)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "Time Slip"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtComments)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox9.Location = New System.Drawing.Point(20, 274)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(326, 119)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(17, 27)
        Me.txtComments.MaxLength = 32
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(292, 75)
        Me.txtComments.TabIndex = 22
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtM1320)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.cboLane)
        Me.GroupBox8.Controls.Add(Me.txtElapsed)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.txtM1000)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.txtM660)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.txtM330)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.txtM60)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.txtT1000)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.txtT660)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.txtT330)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.txtT60)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.txtReaction)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(17, 18)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(329, 239)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Time Slip"
        '
        'txtM1320
        '
        Me.txtM1320.Location = New System.Drawing.Point(250, 196)
        Me.txtM1320.Name = "txtM1320"
        Me.txtM1320.Size = New System.Drawing.Size(64, 20)
        Me.txtM1320.TabIndex = 23
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(173, 203)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 14)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "MPH : 1/4"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(10, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 14)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Lane :"
        '
        'cboLane
        '
        Me.cboLane.FormattingEnabled = True
        Me.cboLane.Location = New System.Drawing.Point(94, 25)
        Me.cboLane.Name = "cboLane"
        Me.cboLane.Size = New System.Drawing.Size(59, 22)
        Me.cboLane.TabIndex = 20
        '
        'txtElapsed
        '
        Me.txtElapsed.Location = New System.Drawing.Point(94, 202)
        Me.txtElapsed.Name = "txtElapsed"
        Me.txtElapsed.Size = New System.Drawing.Size(64, 20)
        Me.txtElapsed.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(10, 203)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 14)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "Elapsed Time :"
        '
        'txtM1000
        '
        Me.txtM1000.Location = New System.Drawing.Point(250, 162)
        Me.txtM1000.Name = "txtM1000"
        Me.txtM1000.Size = New System.Drawing.Size(64, 20)
        Me.txtM1000.TabIndex = 17
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(173, 169)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 14)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "MPH 1000 ft :"
        '
        'txtM660
        '
        Me.txtM660.Location = New System.Drawing.Point(250, 135)
        Me.txtM660.Name = "txtM660"
        Me.txtM660.Size = New System.Drawing.Size(64, 20)
        Me.txtM660.TabIndex = 15
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(173, 142)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 14)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "MPH 660 ft :"
        '
        'txtM330
        '
        Me.txtM330.Location = New System.Drawing.Point(250, 109)
        Me.txtM330.Name = "txtM330"
        Me.txtM330.Size = New System.Drawing.Size(64, 20)
        Me.txtM330.TabIndex = 13
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(173, 116)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 14)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "MPH 330 ft :"
        '
        'txtM60
        '
        Me.txtM60.Location = New System.Drawing.Point(250, 83)
        Me.txtM60.Name = "txtM60"
        Me.txtM60.Size = New System.Drawing.Size(64, 20)
        Me.txtM60.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(173, 90)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 14)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "MPH 60 ft :"
        '
        'txtT1000
        '
        Me.txtT1000.Location = New System.Drawing.Point(94, 165)
        Me.txtT1000.Name = "txtT1000"
        Me.txtT1000.Size = New System.Drawing.Size(64, 20)
        Me.txtT1000.TabIndex = 9
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(10, 169)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 14)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Time 1000 ft :"
        '
        'txtT660
        '
        Me.txtT660.Location = New System.Drawing.Point(94, 138)
        Me.txtT660.Name = "txtT660"
        Me.txtT660.Size = New System.Drawing.Size(64, 20)
        Me.txtT660.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(10, 142)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 14)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Time 660 ft :"
        '
        'txtT330
        '
        Me.txtT330.Location = New System.Drawing.Point(94, 112)
        Me.txtT330.Name = "txtT330"
        Me.txtT330.Size = New System.Drawing.Size(64, 20)
        Me.txtT330.TabIndex = 5
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(10, 116)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 14)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Time 330 ft :"
        '
        'txtT60
        '
        Me.txtT60.Location = New System.Drawing.Point(94, 86)
        Me.txtT60.Name = "txtT60"
        Me.txtT60.Size = New System.Drawing.Size(64, 20)
        Me.txtT60.TabIndex = 3
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(10, 90)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 14)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Time 60 ft :"
        '
        'txtReaction
        '
        Me.txtReaction.Location = New System.Drawing.Point(94, 60)
        Me.txtReaction.Name = "txtReaction"
        Me.txtReaction.Size = New System.Drawing.Size(64, 20)
        Me.txtReaction.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(10, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 14)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Reaction Time :"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 54)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.new_edit
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Edit Rate(s)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem2.Text = "Exit"
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(398, 105)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(75, 23)
        Me.cmdHelp.TabIndex = 35
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbSetup})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(491, 22)
        Me.StatusStrip1.TabIndex = 36
        '
        'stbSetup
        '
        Me.stbSetup.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbSetup.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbSetup.Margin = New System.Windows.Forms.Padding(0)
        Me.stbSetup.Name = "stbSetup"
        Me.stbSetup.Size = New System.Drawing.Size(476, 22)
        Me.stbSetup.Spring = True
        Me.stbSetup.Text = "ToolStripStatusLabel1"
        Me.stbSetup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(398, 134)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(75, 23)
        Me.cmdImport.TabIndex = 37
        Me.cmdImport.Text = "Import"
        Me.cmdImport.UseVisualStyleBackColor = True
        Me.cmdImport.Visible = False
        '
        'cmdFillTime
        '
        Me.cmdFillTime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFillTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFillTime.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFillTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFillTime.Location = New System.Drawing.Point(398, 165)
        Me.cmdFillTime.Name = "cmdFillTime"
        Me.cmdFillTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFillTime.Size = New System.Drawing.Size(75, 23)
        Me.cmdFillTime.TabIndex = 38
        Me.cmdFillTime.Text = "Import"
        Me.cmdFillTime.UseVisualStyleBackColor = True
        Me.cmdFillTime.Visible = False
        '
        'frmSetupSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(491, 508)
        Me.Controls.Add(Me.cmdFillTime)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.tabLogger)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetupSheet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setup Sheet"
        Me.tabLogger.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me._fraTrack_1.ResumeLayout(False)
        Me._fraTrack_1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
