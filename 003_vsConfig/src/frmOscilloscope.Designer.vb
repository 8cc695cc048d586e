<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOscilloscope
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
	Public WithEvents cmdInput1 As System.Windows.Forms.Button
	Public WithEvents optAC1 As System.Windows.Forms.RadioButton
	Public WithEvents optDC1 As System.Windows.Forms.RadioButton
	Public WithEvents optGND1 As System.Windows.Forms.RadioButton
	Public WithEvents _lblPos_1 As System.Windows.Forms.Label
	Public WithEvents fraInput1 As System.Windows.Forms.GroupBox
	Public WithEvents chkCursor As System.Windows.Forms.CheckBox
	Public WithEvents fraCursor As System.Windows.Forms.GroupBox
	Public WithEvents cmdInput0 As System.Windows.Forms.Button
	Public WithEvents optAC0 As System.Windows.Forms.RadioButton
	Public WithEvents optDC0 As System.Windows.Forms.RadioButton
	Public WithEvents optGND0 As System.Windows.Forms.RadioButton
	Public WithEvents _lblPos_0 As System.Windows.Forms.Label
	Public WithEvents fraInput0 As System.Windows.Forms.GroupBox
	Public WithEvents chkSlope As System.Windows.Forms.CheckBox
	Public WithEvents _optTrigger_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optTrigger_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optTrigger_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraTrigger As System.Windows.Forms.GroupBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents lblTimeBase As System.Windows.Forms.Label
	Public WithEvents lblTime As System.Windows.Forms.Label
	Public WithEvents fraTime As System.Windows.Forms.GroupBox
	Public WithEvents _lblDiv_1 As System.Windows.Forms.Label
	Public WithEvents lblVolts1 As System.Windows.Forms.Label
	Public WithEvents _fraChannel_1 As System.Windows.Forms.GroupBox
	Public WithEvents lblVolts0 As System.Windows.Forms.Label
	Public WithEvents _lblDiv_0 As System.Windows.Forms.Label
	Public WithEvents _fraChannel_0 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraInput1 = New System.Windows.Forms.GroupBox()
		Me.updPos2 = New System.Windows.Forms.VScrollBar()
		Me.cmdInput1 = New System.Windows.Forms.Button()
		Me.optAC1 = New System.Windows.Forms.RadioButton()
		Me.optDC1 = New System.Windows.Forms.RadioButton()
		Me.optGND1 = New System.Windows.Forms.RadioButton()
		Me._lblPos_1 = New System.Windows.Forms.Label()
		Me.fraCursor = New System.Windows.Forms.GroupBox()
		Me.updCursor = New System.Windows.Forms.HScrollBar()
		Me.chkCursor = New System.Windows.Forms.CheckBox()
		Me.fraInput0 = New System.Windows.Forms.GroupBox()
		Me.updPos1 = New System.Windows.Forms.VScrollBar()
		Me.cmdInput0 = New System.Windows.Forms.Button()
		Me.optAC0 = New System.Windows.Forms.RadioButton()
		Me.optDC0 = New System.Windows.Forms.RadioButton()
		Me.optGND0 = New System.Windows.Forms.RadioButton()
		Me._lblPos_0 = New System.Windows.Forms.Label()
		Me.fraTrigger = New System.Windows.Forms.GroupBox()
		Me.updTrigger = New System.Windows.Forms.VScrollBar()
		Me.chkSlope = New System.Windows.Forms.CheckBox()
		Me._optTrigger_2 = New System.Windows.Forms.RadioButton()
		Me._optTrigger_1 = New System.Windows.Forms.RadioButton()
		Me._optTrigger_0 = New System.Windows.Forms.RadioButton()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.fraTime = New System.Windows.Forms.GroupBox()
		Me.updTime = New System.Windows.Forms.VScrollBar()
		Me.lblTimeBase = New System.Windows.Forms.Label()
		Me.lblTime = New System.Windows.Forms.Label()
		Me._fraChannel_1 = New System.Windows.Forms.GroupBox()
		Me.updVolts2 = New System.Windows.Forms.VScrollBar()
		Me._lblDiv_1 = New System.Windows.Forms.Label()
		Me.lblVolts1 = New System.Windows.Forms.Label()
		Me._fraChannel_0 = New System.Windows.Forms.GroupBox()
		Me.updVolts1 = New System.Windows.Forms.VScrollBar()
		Me.lblVolts0 = New System.Windows.Forms.Label()
		Me._lblDiv_0 = New System.Windows.Forms.Label()
		Me.SwitchLed1 = New Iocomp.Instrumentation.Standard.SwitchLed()
		Me.picScope = New System.Windows.Forms.PictureBox()
		Me.lblCursor1 = New System.Windows.Forms.Label()
		Me.lblCursor0 = New System.Windows.Forms.Label()
		Me.fraInput1.SuspendLayout()
		Me.fraCursor.SuspendLayout()
		Me.fraInput0.SuspendLayout()
		Me.fraTrigger.SuspendLayout()
		Me.fraTime.SuspendLayout()
		Me._fraChannel_1.SuspendLayout()
		Me._fraChannel_0.SuspendLayout()
		CType(Me.picScope, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraInput1
		'
		Me.fraInput1.BackColor = System.Drawing.SystemColors.Control
		Me.fraInput1.Controls.Add(Me.updPos2)
		Me.fraInput1.Controls.Add(Me.cmdInput1)
		Me.fraInput1.Controls.Add(Me.optAC1)
		Me.fraInput1.Controls.Add(Me.optDC1)
		Me.fraInput1.Controls.Add(Me.optGND1)
		Me.fraInput1.Controls.Add(Me._lblPos_1)
		Me.fraInput1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraInput1.Location = New System.Drawing.Point(246, 286)
		Me.fraInput1.Name = "fraInput1"
		Me.fraInput1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraInput1.Size = New System.Drawing.Size(134, 65)
		Me.fraInput1.TabIndex = 24
		Me.fraInput1.TabStop = False
		Me.fraInput1.Text = "CH2"
		'
		'updPos2
		'
		Me.updPos2.Location = New System.Drawing.Point(53, 33)
		Me.updPos2.Name = "updPos2"
		Me.updPos2.Size = New System.Drawing.Size(15, 26)
		Me.updPos2.TabIndex = 38
		'
		'cmdInput1
		'
		Me.cmdInput1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInput1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdInput1.Enabled = False
		Me.cmdInput1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInput1.Location = New System.Drawing.Point(10, 31)
		Me.cmdInput1.Name = "cmdInput1"
		Me.cmdInput1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdInput1.Size = New System.Drawing.Size(32, 25)
		Me.cmdInput1.TabIndex = 35
		Me.cmdInput1.Tag = "1"
		Me.cmdInput1.Text = "CH2"
		Me.cmdInput1.UseVisualStyleBackColor = True
		'
		'optAC1
		'
		Me.optAC1.BackColor = System.Drawing.SystemColors.Control
		Me.optAC1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAC1.Enabled = False
		Me.optAC1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAC1.Location = New System.Drawing.Point(80, 14)
		Me.optAC1.Name = "optAC1"
		Me.optAC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAC1.Size = New System.Drawing.Size(40, 16)
		Me.optAC1.TabIndex = 31
		Me.optAC1.TabStop = True
		Me.optAC1.Text = "AC"
		Me.optAC1.UseVisualStyleBackColor = False
		'
		'optDC1
		'
		Me.optDC1.BackColor = System.Drawing.SystemColors.Control
		Me.optDC1.Checked = True
		Me.optDC1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDC1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDC1.Location = New System.Drawing.Point(80, 30)
		Me.optDC1.Name = "optDC1"
		Me.optDC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDC1.Size = New System.Drawing.Size(48, 16)
		Me.optDC1.TabIndex = 30
		Me.optDC1.TabStop = True
		Me.optDC1.Text = "DC"
		Me.optDC1.UseVisualStyleBackColor = False
		'
		'optGND1
		'
		Me.optGND1.BackColor = System.Drawing.SystemColors.Control
		Me.optGND1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGND1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGND1.Location = New System.Drawing.Point(80, 46)
		Me.optGND1.Name = "optGND1"
		Me.optGND1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGND1.Size = New System.Drawing.Size(48, 16)
		Me.optGND1.TabIndex = 29
		Me.optGND1.TabStop = True
		Me.optGND1.Text = "GND"
		Me.optGND1.UseVisualStyleBackColor = False
		'
		'_lblPos_1
		'
		Me._lblPos_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPos_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPos_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPos_1.Location = New System.Drawing.Point(50, 16)
		Me._lblPos_1.Name = "_lblPos_1"
		Me._lblPos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPos_1.Size = New System.Drawing.Size(28, 12)
		Me._lblPos_1.TabIndex = 37
		Me._lblPos_1.Text = "POS"
		'
		'fraCursor
		'
		Me.fraCursor.BackColor = System.Drawing.SystemColors.Control
		Me.fraCursor.Controls.Add(Me.updCursor)
		Me.fraCursor.Controls.Add(Me.chkCursor)
		Me.fraCursor.Location = New System.Drawing.Point(389, 286)
		Me.fraCursor.Name = "fraCursor"
		Me.fraCursor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraCursor.Size = New System.Drawing.Size(60, 65)
		Me.fraCursor.TabIndex = 19
		Me.fraCursor.TabStop = False
		Me.fraCursor.Text = "CURS"
		'
		'updCursor
		'
		Me.updCursor.Location = New System.Drawing.Point(8, 20)
		Me.updCursor.Name = "updCursor"
		Me.updCursor.Size = New System.Drawing.Size(30, 14)
		Me.updCursor.TabIndex = 22
		'
		'chkCursor
		'
		Me.chkCursor.BackColor = System.Drawing.SystemColors.Control
		Me.chkCursor.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCursor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCursor.Location = New System.Drawing.Point(8, 40)
		Me.chkCursor.Name = "chkCursor"
		Me.chkCursor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCursor.Size = New System.Drawing.Size(42, 19)
		Me.chkCursor.TabIndex = 21
		Me.chkCursor.Text = "ON"
		Me.chkCursor.UseVisualStyleBackColor = False
		'
		'fraInput0
		'
		Me.fraInput0.BackColor = System.Drawing.SystemColors.Control
		Me.fraInput0.Controls.Add(Me.updPos1)
		Me.fraInput0.Controls.Add(Me.cmdInput0)
		Me.fraInput0.Controls.Add(Me.optAC0)
		Me.fraInput0.Controls.Add(Me.optDC0)
		Me.fraInput0.Controls.Add(Me.optGND0)
		Me.fraInput0.Controls.Add(Me._lblPos_0)
		Me.fraInput0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraInput0.Location = New System.Drawing.Point(100, 286)
		Me.fraInput0.Name = "fraInput0"
		Me.fraInput0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraInput0.Size = New System.Drawing.Size(134, 65)
		Me.fraInput0.TabIndex = 17
		Me.fraInput0.TabStop = False
		Me.fraInput0.Text = "CH1"
		'
		'updPos1
		'
		Me.updPos1.Location = New System.Drawing.Point(53, 33)
		Me.updPos1.Name = "updPos1"
		Me.updPos1.Size = New System.Drawing.Size(15, 26)
		Me.updPos1.TabIndex = 37
		'
		'cmdInput0
		'
		Me.cmdInput0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInput0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdInput0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInput0.Location = New System.Drawing.Point(10, 31)
		Me.cmdInput0.Name = "cmdInput0"
		Me.cmdInput0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdInput0.Size = New System.Drawing.Size(32, 25)
		Me.cmdInput0.TabIndex = 34
		Me.cmdInput0.Tag = "0"
		Me.cmdInput0.Text = "CH1"
		Me.cmdInput0.UseVisualStyleBackColor = True
		'
		'optAC0
		'
		Me.optAC0.BackColor = System.Drawing.SystemColors.Control
		Me.optAC0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAC0.Enabled = False
		Me.optAC0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAC0.Location = New System.Drawing.Point(80, 14)
		Me.optAC0.Name = "optAC0"
		Me.optAC0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAC0.Size = New System.Drawing.Size(40, 16)
		Me.optAC0.TabIndex = 28
		Me.optAC0.TabStop = True
		Me.optAC0.Text = "AC"
		Me.optAC0.UseVisualStyleBackColor = False
		'
		'optDC0
		'
		Me.optDC0.BackColor = System.Drawing.SystemColors.Control
		Me.optDC0.Checked = True
		Me.optDC0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDC0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDC0.Location = New System.Drawing.Point(80, 30)
		Me.optDC0.Name = "optDC0"
		Me.optDC0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDC0.Size = New System.Drawing.Size(48, 16)
		Me.optDC0.TabIndex = 27
		Me.optDC0.TabStop = True
		Me.optDC0.Text = "DC"
		Me.optDC0.UseVisualStyleBackColor = False
		'
		'optGND0
		'
		Me.optGND0.BackColor = System.Drawing.SystemColors.Control
		Me.optGND0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGND0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGND0.Location = New System.Drawing.Point(80, 46)
		Me.optGND0.Name = "optGND0"
		Me.optGND0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGND0.Size = New System.Drawing.Size(48, 16)
		Me.optGND0.TabIndex = 26
		Me.optGND0.TabStop = True
		Me.optGND0.Text = "GND"
		Me.optGND0.UseVisualStyleBackColor = False
		'
		'_lblPos_0
		'
		Me._lblPos_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblPos_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPos_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPos_0.Location = New System.Drawing.Point(50, 15)
		Me._lblPos_0.Name = "_lblPos_0"
		Me._lblPos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPos_0.Size = New System.Drawing.Size(28, 12)
		Me._lblPos_0.TabIndex = 36
		Me._lblPos_0.Text = "POS"
		'
		'fraTrigger
		'
		Me.fraTrigger.BackColor = System.Drawing.SystemColors.Control
		Me.fraTrigger.Controls.Add(Me.updTrigger)
		Me.fraTrigger.Controls.Add(Me.chkSlope)
		Me.fraTrigger.Controls.Add(Me._optTrigger_2)
		Me.fraTrigger.Controls.Add(Me._optTrigger_1)
		Me.fraTrigger.Controls.Add(Me._optTrigger_0)
		Me.fraTrigger.Location = New System.Drawing.Point(8, 242)
		Me.fraTrigger.Name = "fraTrigger"
		Me.fraTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraTrigger.Size = New System.Drawing.Size(84, 109)
		Me.fraTrigger.TabIndex = 13
		Me.fraTrigger.TabStop = False
		Me.fraTrigger.Text = "TRIG"
		'
		'updTrigger
		'
		Me.updTrigger.Location = New System.Drawing.Point(10, 74)
		Me.updTrigger.Name = "updTrigger"
		Me.updTrigger.Size = New System.Drawing.Size(15, 26)
		Me.updTrigger.TabIndex = 39
		'
		'chkSlope
		'
		Me.chkSlope.BackColor = System.Drawing.SystemColors.Control
		Me.chkSlope.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSlope.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSlope.Location = New System.Drawing.Point(31, 82)
		Me.chkSlope.Name = "chkSlope"
		Me.chkSlope.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSlope.Size = New System.Drawing.Size(44, 18)
		Me.chkSlope.TabIndex = 23
		Me.chkSlope.Text = "-VE"
		Me.chkSlope.UseVisualStyleBackColor = False
		'
		'_optTrigger_2
		'
		Me._optTrigger_2.BackColor = System.Drawing.SystemColors.Control
		Me._optTrigger_2.Checked = True
		Me._optTrigger_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optTrigger_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optTrigger_2.Location = New System.Drawing.Point(10, 48)
		Me._optTrigger_2.Name = "_optTrigger_2"
		Me._optTrigger_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optTrigger_2.Size = New System.Drawing.Size(58, 16)
		Me._optTrigger_2.TabIndex = 16
		Me._optTrigger_2.TabStop = True
		Me._optTrigger_2.Text = " AUTO"
		Me._optTrigger_2.UseVisualStyleBackColor = False
		'
		'_optTrigger_1
		'
		Me._optTrigger_1.BackColor = System.Drawing.SystemColors.Control
		Me._optTrigger_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optTrigger_1.Enabled = False
		Me._optTrigger_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optTrigger_1.Location = New System.Drawing.Point(10, 32)
		Me._optTrigger_1.Name = "_optTrigger_1"
		Me._optTrigger_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optTrigger_1.Size = New System.Drawing.Size(49, 16)
		Me._optTrigger_1.TabIndex = 15
		Me._optTrigger_1.TabStop = True
		Me._optTrigger_1.Text = " CH 2"
		Me._optTrigger_1.UseVisualStyleBackColor = False
		'
		'_optTrigger_0
		'
		Me._optTrigger_0.BackColor = System.Drawing.SystemColors.Control
		Me._optTrigger_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optTrigger_0.Enabled = False
		Me._optTrigger_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optTrigger_0.Location = New System.Drawing.Point(10, 16)
		Me._optTrigger_0.Name = "_optTrigger_0"
		Me._optTrigger_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optTrigger_0.Size = New System.Drawing.Size(49, 16)
		Me._optTrigger_0.TabIndex = 14
		Me._optTrigger_0.TabStop = True
		Me._optTrigger_0.Text = " CH 1"
		Me._optTrigger_0.UseVisualStyleBackColor = False
		'
		'Timer1
		'
		Me.Timer1.Interval = 50
		'
		'fraTime
		'
		Me.fraTime.BackColor = System.Drawing.SystemColors.Control
		Me.fraTime.Controls.Add(Me.updTime)
		Me.fraTime.Controls.Add(Me.lblTimeBase)
		Me.fraTime.Controls.Add(Me.lblTime)
		Me.fraTime.Location = New System.Drawing.Point(8, 178)
		Me.fraTime.Name = "fraTime"
		Me.fraTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraTime.Size = New System.Drawing.Size(84, 58)
		Me.fraTime.TabIndex = 9
		Me.fraTime.TabStop = False
		Me.fraTime.Text = "TIME"
		'
		'updTime
		'
		Me.updTime.LargeChange = 1
		Me.updTime.Location = New System.Drawing.Point(60, 23)
		Me.updTime.Maximum = 7
		Me.updTime.Name = "updTime"
		Me.updTime.Size = New System.Drawing.Size(15, 26)
		Me.updTime.TabIndex = 38
		'
		'lblTimeBase
		'
		Me.lblTimeBase.BackColor = System.Drawing.Color.White
		Me.lblTimeBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTimeBase.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTimeBase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTimeBase.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTimeBase.Location = New System.Drawing.Point(8, 32)
		Me.lblTimeBase.Name = "lblTimeBase"
		Me.lblTimeBase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTimeBase.Size = New System.Drawing.Size(41, 17)
		Me.lblTimeBase.TabIndex = 11
		Me.lblTimeBase.Text = "0.000"
		'
		'lblTime
		'
		Me.lblTime.BackColor = System.Drawing.SystemColors.Control
		Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTime.Location = New System.Drawing.Point(8, 14)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTime.Size = New System.Drawing.Size(49, 14)
		Me.lblTime.TabIndex = 10
		Me.lblTime.Text = "Sec/Div"
		'
		'_fraChannel_1
		'
		Me._fraChannel_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraChannel_1.Controls.Add(Me.updVolts2)
		Me._fraChannel_1.Controls.Add(Me._lblDiv_1)
		Me._fraChannel_1.Controls.Add(Me.lblVolts1)
		Me._fraChannel_1.Location = New System.Drawing.Point(8, 114)
		Me._fraChannel_1.Name = "_fraChannel_1"
		Me._fraChannel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraChannel_1.Size = New System.Drawing.Size(84, 58)
		Me._fraChannel_1.TabIndex = 5
		Me._fraChannel_1.TabStop = False
		Me._fraChannel_1.Text = "CH2"
		'
		'updVolts2
		'
		Me.updVolts2.LargeChange = 1
		Me.updVolts2.Location = New System.Drawing.Point(60, 23)
		Me.updVolts2.Maximum = 8
		Me.updVolts2.Name = "updVolts2"
		Me.updVolts2.Size = New System.Drawing.Size(15, 26)
		Me.updVolts2.TabIndex = 38
		'
		'_lblDiv_1
		'
		Me._lblDiv_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblDiv_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDiv_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDiv_1.Location = New System.Drawing.Point(8, 14)
		Me._lblDiv_1.Name = "_lblDiv_1"
		Me._lblDiv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDiv_1.Size = New System.Drawing.Size(49, 14)
		Me._lblDiv_1.TabIndex = 8
		Me._lblDiv_1.Text = "Volt/Div"
		'
		'lblVolts1
		'
		Me.lblVolts1.BackColor = System.Drawing.Color.White
		Me.lblVolts1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblVolts1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVolts1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVolts1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolts1.Location = New System.Drawing.Point(8, 32)
		Me.lblVolts1.Name = "lblVolts1"
		Me.lblVolts1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVolts1.Size = New System.Drawing.Size(41, 17)
		Me.lblVolts1.TabIndex = 7
		Me.lblVolts1.Text = "0.000"
		'
		'_fraChannel_0
		'
		Me._fraChannel_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraChannel_0.Controls.Add(Me.updVolts1)
		Me._fraChannel_0.Controls.Add(Me.lblVolts0)
		Me._fraChannel_0.Controls.Add(Me._lblDiv_0)
		Me._fraChannel_0.Location = New System.Drawing.Point(8, 48)
		Me._fraChannel_0.Name = "_fraChannel_0"
		Me._fraChannel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraChannel_0.Size = New System.Drawing.Size(84, 58)
		Me._fraChannel_0.TabIndex = 1
		Me._fraChannel_0.TabStop = False
		Me._fraChannel_0.Text = "CH1"
		'
		'updVolts1
		'
		Me.updVolts1.LargeChange = 1
		Me.updVolts1.Location = New System.Drawing.Point(60, 23)
		Me.updVolts1.Maximum = 8
		Me.updVolts1.Name = "updVolts1"
		Me.updVolts1.Size = New System.Drawing.Size(15, 26)
		Me.updVolts1.TabIndex = 38
		'
		'lblVolts0
		'
		Me.lblVolts0.BackColor = System.Drawing.Color.White
		Me.lblVolts0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblVolts0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVolts0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVolts0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolts0.Location = New System.Drawing.Point(8, 32)
		Me.lblVolts0.Name = "lblVolts0"
		Me.lblVolts0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVolts0.Size = New System.Drawing.Size(41, 17)
		Me.lblVolts0.TabIndex = 4
		Me.lblVolts0.Text = "0.000"
		'
		'_lblDiv_0
		'
		Me._lblDiv_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblDiv_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDiv_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDiv_0.Location = New System.Drawing.Point(8, 14)
		Me._lblDiv_0.Name = "_lblDiv_0"
		Me._lblDiv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDiv_0.Size = New System.Drawing.Size(49, 14)
		Me._lblDiv_0.TabIndex = 3
		Me._lblDiv_0.Text = "Volt/Div"
		'
		'SwitchLed1
		'
		Me.SwitchLed1.LoadingBegin()
		Me.SwitchLed1.BorderThickness = 3
		Me.SwitchLed1.Indicator.Alignment = CType(0, Iocomp.Types.AlignmentQuadSide)
		Me.SwitchLed1.Location = New System.Drawing.Point(8, 10)
		Me.SwitchLed1.Name = "SwitchLed1"
		Me.SwitchLed1.Size = New System.Drawing.Size(84, 32)
		Me.SwitchLed1.TabIndex = 25
		Me.SwitchLed1.Text = "POWER"
		Me.SwitchLed1.LoadingEnd()
		'
		'picScope
		'
		Me.picScope.BackColor = System.Drawing.SystemColors.Window
		Me.picScope.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picScope.Location = New System.Drawing.Point(100, 12)
		Me.picScope.Name = "picScope"
		Me.picScope.Size = New System.Drawing.Size(349, 268)
		Me.picScope.TabIndex = 26
		Me.picScope.TabStop = False
		'
		'lblCursor1
		'
		Me.lblCursor1.AutoSize = True
		Me.lblCursor1.BackColor = System.Drawing.SystemColors.Window
		Me.lblCursor1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCursor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCursor1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCursor1.Location = New System.Drawing.Point(285, 25)
		Me.lblCursor1.Name = "lblCursor1"
		Me.lblCursor1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCursor1.Size = New System.Drawing.Size(39, 14)
		Me.lblCursor1.TabIndex = 35
		Me.lblCursor1.Text = "Label2"
		Me.lblCursor1.Visible = False
		'
		'lblCursor0
		'
		Me.lblCursor0.AutoSize = True
		Me.lblCursor0.BackColor = System.Drawing.SystemColors.Window
		Me.lblCursor0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCursor0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCursor0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCursor0.Location = New System.Drawing.Point(116, 25)
		Me.lblCursor0.Name = "lblCursor0"
		Me.lblCursor0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCursor0.Size = New System.Drawing.Size(39, 14)
		Me.lblCursor0.TabIndex = 34
		Me.lblCursor0.Text = "Label1"
		Me.lblCursor0.Visible = False
		'
		'frmOscilloscope
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(462, 363)
		Me.Controls.Add(Me.lblCursor1)
		Me.Controls.Add(Me.lblCursor0)
		Me.Controls.Add(Me.picScope)
		Me.Controls.Add(Me.SwitchLed1)
		Me.Controls.Add(Me.fraInput1)
		Me.Controls.Add(Me.fraCursor)
		Me.Controls.Add(Me.fraInput0)
		Me.Controls.Add(Me.fraTrigger)
		Me.Controls.Add(Me.fraTime)
		Me.Controls.Add(Me._fraChannel_1)
		Me.Controls.Add(Me._fraChannel_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOscilloscope"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Oscilloscope"
		Me.fraInput1.ResumeLayout(False)
		Me.fraCursor.ResumeLayout(False)
		Me.fraInput0.ResumeLayout(False)
		Me.fraTrigger.ResumeLayout(False)
		Me.fraTime.ResumeLayout(False)
		Me._fraChannel_1.ResumeLayout(False)
		Me._fraChannel_0.ResumeLayout(False)
		CType(Me.picScope, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents SwitchLed1 As Iocomp.Instrumentation.Standard.SwitchLed
	Friend WithEvents updPos2 As System.Windows.Forms.VScrollBar
	Friend WithEvents updCursor As System.Windows.Forms.HScrollBar
	Friend WithEvents updPos1 As System.Windows.Forms.VScrollBar
	Friend WithEvents updTrigger As System.Windows.Forms.VScrollBar
	Friend WithEvents updTime As System.Windows.Forms.VScrollBar
	Friend WithEvents updVolts2 As System.Windows.Forms.VScrollBar
	Friend WithEvents updVolts1 As System.Windows.Forms.VScrollBar
	Friend WithEvents picScope As System.Windows.Forms.PictureBox
	Public WithEvents lblCursor1 As System.Windows.Forms.Label
	Public WithEvents lblCursor0 As System.Windows.Forms.Label
#End Region
End Class
