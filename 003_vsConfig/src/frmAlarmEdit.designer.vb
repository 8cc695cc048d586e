<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmEdit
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
	Public WithEvents chkEnable As System.Windows.Forms.CheckBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.txtThreshold = New System.Windows.Forms.TextBox
Me.txtAdjust = New System.Windows.Forms.TextBox
Me.txtRPM = New System.Windows.Forms.TextBox
Me.chkEnable = New System.Windows.Forms.CheckBox
Me.cmdCancel = New System.Windows.Forms.Button
Me.cmdOK = New System.Windows.Forms.Button
Me.fraChannel = New System.Windows.Forms.GroupBox
Me.txtChannel = New System.Windows.Forms.TextBox
Me.cmdBrowse = New System.Windows.Forms.Button
Me.Frame1 = New System.Windows.Forms.GroupBox
Me.chkLamp_0 = New System.Windows.Forms.CheckBox
Me.chkLamp_1 = New System.Windows.Forms.CheckBox
Me.chkLamp_2 = New System.Windows.Forms.CheckBox
Me.chkLamp_3 = New System.Windows.Forms.CheckBox
Me.fraCond = New System.Windows.Forms.GroupBox
Me.optCondition_3 = New System.Windows.Forms.RadioButton
Me.optCondition_2 = New System.Windows.Forms.RadioButton
Me.optCondition_1 = New System.Windows.Forms.RadioButton
Me.optCondition_0 = New System.Windows.Forms.RadioButton
Me.fraLimits = New System.Windows.Forms.GroupBox
Me.txtMask = New System.Windows.Forms.TextBox
Me.chkRPM = New System.Windows.Forms.CheckBox
Me.txtMessage = New System.Windows.Forms.TextBox
Me.chkAuto = New System.Windows.Forms.CheckBox
Me.chkOnly = New System.Windows.Forms.CheckBox
Me.lblAdjust = New System.Windows.Forms.Label
Me.lblThreshold = New System.Windows.Forms.Label
Me.lblMask = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.lblMessage = New System.Windows.Forms.Label
Me.TabControl1 = New System.Windows.Forms.TabControl
Me.TabPage1 = New System.Windows.Forms.TabPage
Me.fraChannel.SuspendLayout()
Me.Frame1.SuspendLayout()
Me.fraCond.SuspendLayout()
Me.fraLimits.SuspendLayout()
Me.TabControl1.SuspendLayout()
Me.TabPage1.SuspendLayout()
Me.SuspendLayout()
'
'txtThreshold
'
Me.txtThreshold.AcceptsReturn = True
Me.txtThreshold.BackColor = System.Drawing.SystemColors.Window
Me.txtThreshold.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtThreshold.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtThreshold.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtThreshold.Location = New System.Drawing.Point(96, 16)
Me.txtThreshold.MaxLength = 0
Me.txtThreshold.Name = "txtThreshold"
Me.txtThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtThreshold.Size = New System.Drawing.Size(57, 20)
Me.txtThreshold.TabIndex = 4
Me.txtThreshold.Text = "Text5"
Me.ToolTip1.SetToolTip(Me.txtThreshold, "Alarm Upper Limit")
'
'txtAdjust
'
Me.txtAdjust.AcceptsReturn = True
Me.txtAdjust.BackColor = System.Drawing.SystemColors.Window
Me.txtAdjust.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtAdjust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtAdjust.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtAdjust.Location = New System.Drawing.Point(96, 40)
Me.txtAdjust.MaxLength = 0
Me.txtAdjust.Name = "txtAdjust"
Me.txtAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtAdjust.Size = New System.Drawing.Size(57, 20)
Me.txtAdjust.TabIndex = 5
Me.txtAdjust.Text = "Text3"
Me.ToolTip1.SetToolTip(Me.txtAdjust, "Alarm Adjustment")
'
'txtRPM
'
Me.txtRPM.AcceptsReturn = True
Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRPM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRPM.Location = New System.Drawing.Point(96, 64)
Me.txtRPM.MaxLength = 0
Me.txtRPM.Name = "txtRPM"
Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRPM.Size = New System.Drawing.Size(57, 20)
Me.txtRPM.TabIndex = 6
Me.txtRPM.Text = "Text3"
Me.ToolTip1.SetToolTip(Me.txtRPM, "Alarm Adjustment")
'
'chkEnable
'
Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
Me.chkEnable.Cursor = System.Windows.Forms.Cursors.Default
Me.chkEnable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkEnable.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkEnable.Location = New System.Drawing.Point(46, 365)
Me.chkEnable.Name = "chkEnable"
Me.chkEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkEnable.Size = New System.Drawing.Size(89, 17)
Me.chkEnable.TabIndex = 20
Me.chkEnable.Text = "&Enable Alarm"
Me.chkEnable.UseVisualStyleBackColor = False
'
'cmdCancel
'
Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCancel.Location = New System.Drawing.Point(300, 361)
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
Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOK.Location = New System.Drawing.Point(219, 361)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOK.Size = New System.Drawing.Size(75, 23)
Me.cmdOK.TabIndex = 0
Me.cmdOK.Text = "OK"
Me.cmdOK.UseVisualStyleBackColor = True
'
'fraChannel
'
Me.fraChannel.BackColor = System.Drawing.Color.Transparent
Me.fraChannel.Controls.Add(Me.txtChannel)
Me.fraChannel.Controls.Add(Me.cmdBrowse)
Me.fraChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraChannel.Location = New System.Drawing.Point(14, 15)
Me.fraChannel.Name = "fraChannel"
Me.fraChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraChannel.Size = New System.Drawing.Size(328, 49)
Me.fraChannel.TabIndex = 35
Me.fraChannel.TabStop = False
Me.fraChannel.Text = "Alarm Channel"
'
'txtChannel
'
Me.txtChannel.AcceptsReturn = True
Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtChannel.Enabled = False
Me.txtChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtChannel.Location = New System.Drawing.Point(8, 19)
Me.txtChannel.MaxLength = 0
Me.txtChannel.Name = "txtChannel"
Me.txtChannel.ReadOnly = True
Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtChannel.Size = New System.Drawing.Size(248, 20)
Me.txtChannel.TabIndex = 2
Me.txtChannel.Text = "Text1"
'
'cmdBrowse
'
Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdBrowse.Location = New System.Drawing.Point(282, 19)
Me.cmdBrowse.Name = "cmdBrowse"
Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdBrowse.Size = New System.Drawing.Size(20, 19)
Me.cmdBrowse.TabIndex = 3
Me.cmdBrowse.TabStop = False
Me.cmdBrowse.Text = "..."
Me.cmdBrowse.UseVisualStyleBackColor = True
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.Color.Transparent
Me.Frame1.Controls.Add(Me.chkLamp_0)
Me.Frame1.Controls.Add(Me.chkLamp_1)
Me.Frame1.Controls.Add(Me.chkLamp_2)
Me.Frame1.Controls.Add(Me.chkLamp_3)
Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame1.Location = New System.Drawing.Point(190, 207)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(155, 89)
Me.Frame1.TabIndex = 34
Me.Frame1.TabStop = False
Me.Frame1.Text = "Lamps"
'
'chkLamp_0
'
Me.chkLamp_0.BackColor = System.Drawing.Color.Transparent
Me.chkLamp_0.Cursor = System.Windows.Forms.Cursors.Default
Me.chkLamp_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkLamp_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkLamp_0.Location = New System.Drawing.Point(8, 24)
Me.chkLamp_0.Name = "chkLamp_0"
Me.chkLamp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkLamp_0.Size = New System.Drawing.Size(57, 17)
Me.chkLamp_0.TabIndex = 16
Me.chkLamp_0.Text = "&Green"
Me.chkLamp_0.UseVisualStyleBackColor = False
'
'chkLamp_1
'
Me.chkLamp_1.BackColor = System.Drawing.Color.Transparent
Me.chkLamp_1.Cursor = System.Windows.Forms.Cursors.Default
Me.chkLamp_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkLamp_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkLamp_1.Location = New System.Drawing.Point(82, 24)
Me.chkLamp_1.Name = "chkLamp_1"
Me.chkLamp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkLamp_1.Size = New System.Drawing.Size(63, 17)
Me.chkLamp_1.TabIndex = 17
Me.chkLamp_1.Text = "&Yellow"
Me.chkLamp_1.UseVisualStyleBackColor = False
'
'chkLamp_2
'
Me.chkLamp_2.BackColor = System.Drawing.Color.Transparent
Me.chkLamp_2.Cursor = System.Windows.Forms.Cursors.Default
Me.chkLamp_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkLamp_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkLamp_2.Location = New System.Drawing.Point(8, 56)
Me.chkLamp_2.Name = "chkLamp_2"
Me.chkLamp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkLamp_2.Size = New System.Drawing.Size(65, 17)
Me.chkLamp_2.TabIndex = 18
Me.chkLamp_2.Text = "&Orange"
Me.chkLamp_2.UseVisualStyleBackColor = False
'
'chkLamp_3
'
Me.chkLamp_3.BackColor = System.Drawing.Color.Transparent
Me.chkLamp_3.Cursor = System.Windows.Forms.Cursors.Default
Me.chkLamp_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkLamp_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkLamp_3.Location = New System.Drawing.Point(82, 56)
Me.chkLamp_3.Name = "chkLamp_3"
Me.chkLamp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkLamp_3.Size = New System.Drawing.Size(57, 17)
Me.chkLamp_3.TabIndex = 19
Me.chkLamp_3.Text = "&Red"
Me.chkLamp_3.UseVisualStyleBackColor = False
'
'fraCond
'
Me.fraCond.BackColor = System.Drawing.Color.Transparent
Me.fraCond.Controls.Add(Me.optCondition_3)
Me.fraCond.Controls.Add(Me.optCondition_2)
Me.fraCond.Controls.Add(Me.optCondition_1)
Me.fraCond.Controls.Add(Me.optCondition_0)
Me.fraCond.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraCond.Location = New System.Drawing.Point(190, 71)
Me.fraCond.Name = "fraCond"
Me.fraCond.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraCond.Size = New System.Drawing.Size(152, 129)
Me.fraCond.TabIndex = 33
Me.fraCond.TabStop = False
Me.fraCond.Text = "Condition"
'
'optCondition_3
'
Me.optCondition_3.BackColor = System.Drawing.Color.Transparent
Me.optCondition_3.Cursor = System.Windows.Forms.Cursors.Default
Me.optCondition_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optCondition_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.optCondition_3.Location = New System.Drawing.Point(8, 96)
Me.optCondition_3.Name = "optCondition_3"
Me.optCondition_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optCondition_3.Size = New System.Drawing.Size(97, 17)
Me.optCondition_3.TabIndex = 15
Me.optCondition_3.TabStop = True
Me.optCondition_3.Text = "&Not Equal To"
Me.optCondition_3.UseVisualStyleBackColor = False
'
'optCondition_2
'
Me.optCondition_2.BackColor = System.Drawing.Color.Transparent
Me.optCondition_2.Cursor = System.Windows.Forms.Cursors.Default
Me.optCondition_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optCondition_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.optCondition_2.Location = New System.Drawing.Point(8, 72)
Me.optCondition_2.Name = "optCondition_2"
Me.optCondition_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optCondition_2.Size = New System.Drawing.Size(97, 17)
Me.optCondition_2.TabIndex = 14
Me.optCondition_2.TabStop = True
Me.optCondition_2.Text = "&Equal To"
Me.optCondition_2.UseVisualStyleBackColor = False
'
'optCondition_1
'
Me.optCondition_1.BackColor = System.Drawing.Color.Transparent
Me.optCondition_1.Cursor = System.Windows.Forms.Cursors.Default
Me.optCondition_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optCondition_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.optCondition_1.Location = New System.Drawing.Point(8, 48)
Me.optCondition_1.Name = "optCondition_1"
Me.optCondition_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optCondition_1.Size = New System.Drawing.Size(97, 17)
Me.optCondition_1.TabIndex = 13
Me.optCondition_1.TabStop = True
Me.optCondition_1.Text = "&Less Than"
Me.optCondition_1.UseVisualStyleBackColor = False
'
'optCondition_0
'
Me.optCondition_0.BackColor = System.Drawing.Color.Transparent
Me.optCondition_0.Cursor = System.Windows.Forms.Cursors.Default
Me.optCondition_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optCondition_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.optCondition_0.Location = New System.Drawing.Point(8, 24)
Me.optCondition_0.Name = "optCondition_0"
Me.optCondition_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optCondition_0.Size = New System.Drawing.Size(97, 17)
Me.optCondition_0.TabIndex = 12
Me.optCondition_0.TabStop = True
Me.optCondition_0.Text = "&Greater Than"
Me.optCondition_0.UseVisualStyleBackColor = False
'
'fraLimits
'
Me.fraLimits.BackColor = System.Drawing.Color.Transparent
Me.fraLimits.Controls.Add(Me.txtThreshold)
Me.fraLimits.Controls.Add(Me.txtAdjust)
Me.fraLimits.Controls.Add(Me.txtMask)
Me.fraLimits.Controls.Add(Me.txtRPM)
Me.fraLimits.Controls.Add(Me.chkRPM)
Me.fraLimits.Controls.Add(Me.txtMessage)
Me.fraLimits.Controls.Add(Me.chkAuto)
Me.fraLimits.Controls.Add(Me.chkOnly)
Me.fraLimits.Controls.Add(Me.lblAdjust)
Me.fraLimits.Controls.Add(Me.lblThreshold)
Me.fraLimits.Controls.Add(Me.lblMask)
Me.fraLimits.Controls.Add(Me.Label1)
Me.fraLimits.Controls.Add(Me.lblMessage)
Me.fraLimits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraLimits.Location = New System.Drawing.Point(14, 71)
Me.fraLimits.Name = "fraLimits"
Me.fraLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraLimits.Size = New System.Drawing.Size(167, 225)
Me.fraLimits.TabIndex = 32
Me.fraLimits.TabStop = False
Me.fraLimits.Text = "Limits"
'
'txtMask
'
Me.txtMask.AcceptsReturn = True
Me.txtMask.BackColor = System.Drawing.SystemColors.Window
Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtMask.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtMask.Location = New System.Drawing.Point(96, 120)
Me.txtMask.MaxLength = 0
Me.txtMask.Name = "txtMask"
Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtMask.Size = New System.Drawing.Size(57, 20)
Me.txtMask.TabIndex = 8
Me.txtMask.Text = "Text1"
'
'chkRPM
'
Me.chkRPM.BackColor = System.Drawing.Color.Transparent
Me.chkRPM.Cursor = System.Windows.Forms.Cursors.Default
Me.chkRPM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkRPM.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkRPM.Location = New System.Drawing.Point(16, 92)
Me.chkRPM.Name = "chkRPM"
Me.chkRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkRPM.Size = New System.Drawing.Size(89, 17)
Me.chkRPM.TabIndex = 7
Me.chkRPM.Text = "RPM &Qualified"
Me.chkRPM.UseVisualStyleBackColor = False
'
'txtMessage
'
Me.txtMessage.AcceptsReturn = True
Me.txtMessage.BackColor = System.Drawing.SystemColors.Window
Me.txtMessage.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtMessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtMessage.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtMessage.Location = New System.Drawing.Point(64, 144)
Me.txtMessage.MaxLength = 8
Me.txtMessage.Name = "txtMessage"
Me.txtMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtMessage.Size = New System.Drawing.Size(89, 20)
Me.txtMessage.TabIndex = 9
'
'chkAuto
'
Me.chkAuto.BackColor = System.Drawing.Color.Transparent
Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
Me.chkAuto.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkAuto.Location = New System.Drawing.Point(16, 176)
Me.chkAuto.Name = "chkAuto"
Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkAuto.Size = New System.Drawing.Size(97, 17)
Me.chkAuto.TabIndex = 10
Me.chkAuto.Text = "Auto &Clear"
Me.chkAuto.UseVisualStyleBackColor = False
'
'chkOnly
'
Me.chkOnly.BackColor = System.Drawing.Color.Transparent
Me.chkOnly.Cursor = System.Windows.Forms.Cursors.Default
Me.chkOnly.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkOnly.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkOnly.Location = New System.Drawing.Point(16, 200)
Me.chkOnly.Name = "chkOnly"
Me.chkOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkOnly.Size = New System.Drawing.Size(97, 17)
Me.chkOnly.TabIndex = 11
Me.chkOnly.Text = "&Lamp Only"
Me.chkOnly.UseVisualStyleBackColor = False
'
'lblAdjust
'
Me.lblAdjust.BackColor = System.Drawing.Color.Transparent
Me.lblAdjust.Cursor = System.Windows.Forms.Cursors.Default
Me.lblAdjust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblAdjust.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblAdjust.Location = New System.Drawing.Point(8, 43)
Me.lblAdjust.Name = "lblAdjust"
Me.lblAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblAdjust.Size = New System.Drawing.Size(65, 17)
Me.lblAdjust.TabIndex = 28
Me.lblAdjust.Text = "&Adjustment :"
'
'lblThreshold
'
Me.lblThreshold.BackColor = System.Drawing.Color.Transparent
Me.lblThreshold.Cursor = System.Windows.Forms.Cursors.Default
Me.lblThreshold.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblThreshold.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblThreshold.Location = New System.Drawing.Point(8, 20)
Me.lblThreshold.Name = "lblThreshold"
Me.lblThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblThreshold.Size = New System.Drawing.Size(65, 17)
Me.lblThreshold.TabIndex = 27
Me.lblThreshold.Text = "&Threshold :"
'
'lblMask
'
Me.lblMask.BackColor = System.Drawing.Color.Transparent
Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMask.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblMask.Location = New System.Drawing.Point(8, 122)
Me.lblMask.Name = "lblMask"
Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMask.Size = New System.Drawing.Size(65, 17)
Me.lblMask.TabIndex = 26
Me.lblMask.Text = "&MaskTime :"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(8, 67)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(65, 17)
Me.Label1.TabIndex = 25
Me.Label1.Text = "&RPM Limit :"
'
'lblMessage
'
Me.lblMessage.BackColor = System.Drawing.Color.Transparent
Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblMessage.Location = New System.Drawing.Point(8, 146)
Me.lblMessage.Name = "lblMessage"
Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMessage.Size = New System.Drawing.Size(57, 17)
Me.lblMessage.TabIndex = 24
Me.lblMessage.Text = "&Message :"
'
'TabControl1
'
Me.TabControl1.Controls.Add(Me.TabPage1)
Me.TabControl1.Location = New System.Drawing.Point(12, 12)
Me.TabControl1.Name = "TabControl1"
Me.TabControl1.SelectedIndex = 0
Me.TabControl1.Size = New System.Drawing.Size(367, 341)
Me.TabControl1.TabIndex = 36
'
'TabPage1
'
Me.TabPage1.Controls.Add(Me.fraChannel)
Me.TabPage1.Controls.Add(Me.Frame1)
Me.TabPage1.Controls.Add(Me.fraLimits)
Me.TabPage1.Controls.Add(Me.fraCond)
Me.TabPage1.Location = New System.Drawing.Point(4, 23)
Me.TabPage1.Name = "TabPage1"
Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
Me.TabPage1.Size = New System.Drawing.Size(359, 314)
Me.TabPage1.TabIndex = 0
Me.TabPage1.Text = "Setup"
Me.TabPage1.UseVisualStyleBackColor = True
'
'frmAlarmEdit
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(389, 395)
Me.Controls.Add(Me.TabControl1)
Me.Controls.Add(Me.chkEnable)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.cmdOK)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmAlarmEdit"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "Edit Alarms"
Me.fraChannel.ResumeLayout(False)
Me.fraChannel.PerformLayout()
Me.Frame1.ResumeLayout(False)
Me.fraCond.ResumeLayout(False)
Me.fraLimits.ResumeLayout(False)
Me.fraLimits.PerformLayout()
Me.TabControl1.ResumeLayout(False)
Me.TabPage1.ResumeLayout(False)
Me.ResumeLayout(False)

End Sub
	Public WithEvents fraChannel As System.Windows.Forms.GroupBox
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents cmdBrowse As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents chkLamp_0 As System.Windows.Forms.CheckBox
	Public WithEvents chkLamp_1 As System.Windows.Forms.CheckBox
	Public WithEvents chkLamp_2 As System.Windows.Forms.CheckBox
	Public WithEvents chkLamp_3 As System.Windows.Forms.CheckBox
	Public WithEvents fraCond As System.Windows.Forms.GroupBox
	Public WithEvents optCondition_3 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition_2 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition_1 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraLimits As System.Windows.Forms.GroupBox
	Public WithEvents txtThreshold As System.Windows.Forms.TextBox
	Public WithEvents txtAdjust As System.Windows.Forms.TextBox
	Public WithEvents txtMask As System.Windows.Forms.TextBox
	Public WithEvents txtRPM As System.Windows.Forms.TextBox
	Public WithEvents chkRPM As System.Windows.Forms.CheckBox
	Public WithEvents txtMessage As System.Windows.Forms.TextBox
	Public WithEvents chkAuto As System.Windows.Forms.CheckBox
	Public WithEvents chkOnly As System.Windows.Forms.CheckBox
	Public WithEvents lblAdjust As System.Windows.Forms.Label
	Public WithEvents lblThreshold As System.Windows.Forms.Label
	Public WithEvents lblMask As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
#End Region
End Class
