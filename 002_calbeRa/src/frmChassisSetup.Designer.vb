<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChassisSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.gr = New System.Windows.Forms.GroupBox
        Me.txtFourLinkWidth = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtRearShock = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDifferentail = New System.Windows.Forms.TextBox
        Me.txtChassis = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBottomControl = New System.Windows.Forms.TextBox
        Me.txtTopControl = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFrontWidth = New System.Windows.Forms.TextBox
        Me.txtFrontWheel = New System.Windows.Forms.TextBox
        Me.txtFrontDia = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtRearTrack = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtFrontTrack = New System.Windows.Forms.TextBox
        Me.txtWheelbase = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtFrontArmHeight = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSAI = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtControlArm = New System.Windows.Forms.TextBox
        Me.txtFrontShock = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtRearWidth = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtRearWheel = New System.Windows.Forms.TextBox
        Me.txtRearDia = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtDriver = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtRR = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtLR = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtRF = New System.Windows.Forms.TextBox
        Me.txtLF = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cboEngine = New System.Windows.Forms.ComboBox
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtDriveShaft = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtConverter = New System.Windows.Forms.TextBox
        Me.txtSetBack = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.txtTransmission = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblEngine = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblShocks = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblTires = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblSuspension = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkBodyWork = New System.Windows.Forms.CheckBox
        Me.chkDriveline = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtACF = New System.Windows.Forms.TextBox
        Me.txtWheelRate = New System.Windows.Forms.TextBox
        Me.txtMR = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txtSpringRate = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtTireCenter = New System.Windows.Forms.TextBox
        Me.txtSpringAngle = New System.Windows.Forms.TextBox
        Me.txtSringCenter = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtCornerWeight = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtFrequency = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.gr.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(488, 442)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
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
        Me.cmdOK.Location = New System.Drawing.Point(407, 442)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'gr
        '
        Me.gr.Controls.Add(Me.txtFourLinkWidth)
        Me.gr.Controls.Add(Me.Label18)
        Me.gr.Controls.Add(Me.txtRearShock)
        Me.gr.Controls.Add(Me.Label12)
        Me.gr.Controls.Add(Me.txtDifferentail)
        Me.gr.Controls.Add(Me.txtChassis)
        Me.gr.Controls.Add(Me.Label10)
        Me.gr.Controls.Add(Me.Label11)
        Me.gr.Controls.Add(Me.txtBottomControl)
        Me.gr.Controls.Add(Me.txtTopControl)
        Me.gr.Controls.Add(Me.Label5)
        Me.gr.Controls.Add(Me.Label4)
        Me.gr.ForeColor = System.Drawing.SystemColors.Highlight
        Me.gr.Location = New System.Drawing.Point(18, 15)
        Me.gr.Name = "gr"
        Me.gr.Size = New System.Drawing.Size(246, 209)
        Me.gr.TabIndex = 6
        Me.gr.TabStop = False
        Me.gr.Text = "Four Link"
        '
        'txtFourLinkWidth
        '
        Me.txtFourLinkWidth.Location = New System.Drawing.Point(165, 170)
        Me.txtFourLinkWidth.Name = "txtFourLinkWidth"
        Me.txtFourLinkWidth.Size = New System.Drawing.Size(62, 20)
        Me.txtFourLinkWidth.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(17, 177)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Link Width:"
        '
        'txtRearShock
        '
        Me.txtRearShock.Location = New System.Drawing.Point(165, 140)
        Me.txtRearShock.Name = "txtRearShock"
        Me.txtRearShock.Size = New System.Drawing.Size(62, 20)
        Me.txtRearShock.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(17, 147)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Rear Shock Length:"
        '
        'txtDifferentail
        '
        Me.txtDifferentail.Location = New System.Drawing.Point(165, 110)
        Me.txtDifferentail.Name = "txtDifferentail"
        Me.txtDifferentail.Size = New System.Drawing.Size(62, 20)
        Me.txtDifferentail.TabIndex = 8
        '
        'txtChassis
        '
        Me.txtChassis.Location = New System.Drawing.Point(165, 80)
        Me.txtChassis.Name = "txtChassis"
        Me.txtChassis.Size = New System.Drawing.Size(62, 20)
        Me.txtChassis.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(17, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Rear Spread:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Front Spread:"
        '
        'txtBottomControl
        '
        Me.txtBottomControl.Location = New System.Drawing.Point(165, 50)
        Me.txtBottomControl.Name = "txtBottomControl"
        Me.txtBottomControl.Size = New System.Drawing.Size(62, 20)
        Me.txtBottomControl.TabIndex = 4
        '
        'txtTopControl
        '
        Me.txtTopControl.Location = New System.Drawing.Point(165, 20)
        Me.txtTopControl.Name = "txtTopControl"
        Me.txtTopControl.Size = New System.Drawing.Size(62, 20)
        Me.txtTopControl.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Bottom Control Arm:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Top Control Arm:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtFrontWidth)
        Me.GroupBox1.Controls.Add(Me.txtFrontWheel)
        Me.GroupBox1.Controls.Add(Me.txtFrontDia)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(246, 116)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Front Wheels"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Front Tire Width:"
        '
        'txtFrontWidth
        '
        Me.txtFrontWidth.Location = New System.Drawing.Point(166, 50)
        Me.txtFrontWidth.Name = "txtFrontWidth"
        Me.txtFrontWidth.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontWidth.TabIndex = 15
        '
        'txtFrontWheel
        '
        Me.txtFrontWheel.Location = New System.Drawing.Point(166, 80)
        Me.txtFrontWheel.Name = "txtFrontWheel"
        Me.txtFrontWheel.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontWheel.TabIndex = 16
        '
        'txtFrontDia
        '
        Me.txtFrontDia.Location = New System.Drawing.Point(166, 20)
        Me.txtFrontDia.Name = "txtFrontDia"
        Me.txtFrontDia.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontDia.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Front Wheel Dia:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Front Tire Dia:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRearTrack)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtFrontTrack)
        Me.GroupBox3.Controls.Add(Me.txtWheelbase)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(280, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(246, 119)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Chassis"
        '
        'txtRearTrack
        '
        Me.txtRearTrack.Location = New System.Drawing.Point(165, 80)
        Me.txtRearTrack.Name = "txtRearTrack"
        Me.txtRearTrack.Size = New System.Drawing.Size(62, 20)
        Me.txtRearTrack.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(17, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Rear Track:"
        '
        'txtFrontTrack
        '
        Me.txtFrontTrack.Location = New System.Drawing.Point(165, 50)
        Me.txtFrontTrack.Name = "txtFrontTrack"
        Me.txtFrontTrack.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontTrack.TabIndex = 12
        '
        'txtWheelbase
        '
        Me.txtWheelbase.Location = New System.Drawing.Point(165, 20)
        Me.txtWheelbase.Name = "txtWheelbase"
        Me.txtWheelbase.Size = New System.Drawing.Size(62, 20)
        Me.txtWheelbase.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(16, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Front Track:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(17, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Wheelbase:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtFrontArmHeight)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtSAI)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtControlArm)
        Me.GroupBox4.Controls.Add(Me.txtFrontShock)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(18, 232)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(246, 149)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "MacPherson"
        '
        'txtFrontArmHeight
        '
        Me.txtFrontArmHeight.Location = New System.Drawing.Point(165, 110)
        Me.txtFrontArmHeight.Name = "txtFrontArmHeight"
        Me.txtFrontArmHeight.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontArmHeight.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Control Arm Height:"
        '
        'txtSAI
        '
        Me.txtSAI.Location = New System.Drawing.Point(165, 80)
        Me.txtSAI.Name = "txtSAI"
        Me.txtSAI.Size = New System.Drawing.Size(62, 20)
        Me.txtSAI.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(17, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "SAI Angle (deg):"
        '
        'txtControlArm
        '
        Me.txtControlArm.Location = New System.Drawing.Point(165, 50)
        Me.txtControlArm.Name = "txtControlArm"
        Me.txtControlArm.Size = New System.Drawing.Size(62, 20)
        Me.txtControlArm.TabIndex = 8
        '
        'txtFrontShock
        '
        Me.txtFrontShock.Location = New System.Drawing.Point(165, 20)
        Me.txtFrontShock.Name = "txtFrontShock"
        Me.txtFrontShock.Size = New System.Drawing.Size(62, 20)
        Me.txtFrontShock.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(17, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Bottom Control Arm:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Front Shock Length:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtRearWidth)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtRearWheel)
        Me.GroupBox2.Controls.Add(Me.txtRearDia)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(18, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(246, 120)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rear Wheels"
        '
        'txtRearWidth
        '
        Me.txtRearWidth.Location = New System.Drawing.Point(166, 50)
        Me.txtRearWidth.Name = "txtRearWidth"
        Me.txtRearWidth.Size = New System.Drawing.Size(62, 20)
        Me.txtRearWidth.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(16, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Rear Tire Width:"
        '
        'txtRearWheel
        '
        Me.txtRearWheel.Location = New System.Drawing.Point(166, 80)
        Me.txtRearWheel.Name = "txtRearWheel"
        Me.txtRearWheel.Size = New System.Drawing.Size(62, 20)
        Me.txtRearWheel.TabIndex = 24
        '
        'txtRearDia
        '
        Me.txtRearDia.Location = New System.Drawing.Point(166, 20)
        Me.txtRearDia.Name = "txtRearDia"
        Me.txtRearDia.Size = New System.Drawing.Size(62, 20)
        Me.txtRearDia.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Rear Wheel Dia:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Rear Tire Dia:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(555, 421)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.gr)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(547, 395)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Chassis"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtDriver)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.txtRR)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.txtLR)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.txtRF)
        Me.GroupBox8.Controls.Add(Me.txtLF)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(280, 145)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(246, 174)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Corner Weights"
        '
        'txtDriver
        '
        Me.txtDriver.Location = New System.Drawing.Point(165, 140)
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.Size = New System.Drawing.Size(62, 20)
        Me.txtDriver.TabIndex = 14
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(16, 147)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 13)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "Driver Weight:"
        '
        'txtRR
        '
        Me.txtRR.Location = New System.Drawing.Point(165, 110)
        Me.txtRR.Name = "txtRR"
        Me.txtRR.Size = New System.Drawing.Size(62, 20)
        Me.txtRR.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(16, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Right Rear:"
        '
        'txtLR
        '
        Me.txtLR.Location = New System.Drawing.Point(165, 80)
        Me.txtLR.Name = "txtLR"
        Me.txtLR.Size = New System.Drawing.Size(62, 20)
        Me.txtLR.TabIndex = 10
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(17, 87)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 13)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Left Rear"
        '
        'txtRF
        '
        Me.txtRF.Location = New System.Drawing.Point(165, 50)
        Me.txtRF.Name = "txtRF"
        Me.txtRF.Size = New System.Drawing.Size(62, 20)
        Me.txtRF.TabIndex = 8
        '
        'txtLF
        '
        Me.txtLF.Location = New System.Drawing.Point(165, 20)
        Me.txtLF.Name = "txtLF"
        Me.txtLF.Size = New System.Drawing.Size(62, 20)
        Me.txtLF.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(17, 57)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Right Front:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(16, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Left Front:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(547, 395)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Driveline"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cboEngine)
        Me.GroupBox9.Controls.Add(Me.txtSize)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox9.Location = New System.Drawing.Point(18, 272)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(246, 88)
        Me.GroupBox9.TabIndex = 17
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Engine"
        '
        'cboEngine
        '
        Me.cboEngine.FormattingEnabled = True
        Me.cboEngine.Location = New System.Drawing.Point(133, 23)
        Me.cboEngine.Name = "cboEngine"
        Me.cboEngine.Size = New System.Drawing.Size(95, 21)
        Me.cboEngine.TabIndex = 18
        '
        'txtSize
        '
        Me.txtSize.Location = New System.Drawing.Point(166, 50)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(62, 20)
        Me.txtSize.TabIndex = 23
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(16, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 13)
        Me.Label33.TabIndex = 25
        Me.Label33.Text = "Displacement:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(16, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 13)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "Engine Type:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtDriveShaft)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.txtConverter)
        Me.GroupBox5.Controls.Add(Me.txtSetBack)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.txtEngine)
        Me.GroupBox5.Controls.Add(Me.txtTransmission)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox5.Location = New System.Drawing.Point(284, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(246, 184)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Engine"
        '
        'txtDriveShaft
        '
        Me.txtDriveShaft.Location = New System.Drawing.Point(166, 141)
        Me.txtDriveShaft.Name = "txtDriveShaft"
        Me.txtDriveShaft.Size = New System.Drawing.Size(62, 20)
        Me.txtDriveShaft.TabIndex = 27
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(16, 147)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "Driveshaft Dia:"
        '
        'txtConverter
        '
        Me.txtConverter.Location = New System.Drawing.Point(166, 50)
        Me.txtConverter.Name = "txtConverter"
        Me.txtConverter.Size = New System.Drawing.Size(62, 20)
        Me.txtConverter.TabIndex = 23
        '
        'txtSetBack
        '
        Me.txtSetBack.Location = New System.Drawing.Point(166, 110)
        Me.txtSetBack.Name = "txtSetBack"
        Me.txtSetBack.Size = New System.Drawing.Size(62, 20)
        Me.txtSetBack.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(16, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Engine Setback:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(92, 13)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Converter Length:"
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(166, 20)
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(62, 20)
        Me.txtEngine.TabIndex = 24
        '
        'txtTransmission
        '
        Me.txtTransmission.Location = New System.Drawing.Point(166, 80)
        Me.txtTransmission.Name = "txtTransmission"
        Me.txtTransmission.Size = New System.Drawing.Size(62, 20)
        Me.txtTransmission.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Engine Length:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(16, 87)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Transmission Length:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(547, 395)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Options"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.lblEngine)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.lblShocks)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.lblTires)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.lblSuspension)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(279, 15)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(246, 217)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Color Scheme"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(16, 102)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Driveline:"
        '
        'lblEngine
        '
        Me.lblEngine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEngine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEngine.Location = New System.Drawing.Point(128, 102)
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Size = New System.Drawing.Size(84, 13)
        Me.lblEngine.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(16, 77)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Shocks:"
        '
        'lblShocks
        '
        Me.lblShocks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShocks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShocks.Location = New System.Drawing.Point(128, 77)
        Me.lblShocks.Name = "lblShocks"
        Me.lblShocks.Size = New System.Drawing.Size(84, 13)
        Me.lblShocks.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 13)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Tires:"
        '
        'lblTires
        '
        Me.lblTires.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTires.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTires.Location = New System.Drawing.Point(128, 51)
        Me.lblTires.Name = "lblTires"
        Me.lblTires.Size = New System.Drawing.Size(84, 13)
        Me.lblTires.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(16, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Suspension:"
        '
        'lblSuspension
        '
        Me.lblSuspension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuspension.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSuspension.Location = New System.Drawing.Point(128, 26)
        Me.lblSuspension.Name = "lblSuspension"
        Me.lblSuspension.Size = New System.Drawing.Size(84, 13)
        Me.lblSuspension.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkBodyWork)
        Me.GroupBox6.Controls.Add(Me.chkDriveline)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox6.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(241, 217)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Options"
        '
        'chkBodyWork
        '
        Me.chkBodyWork.AutoSize = True
        Me.chkBodyWork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBodyWork.Location = New System.Drawing.Point(21, 51)
        Me.chkBodyWork.Name = "chkBodyWork"
        Me.chkBodyWork.Size = New System.Drawing.Size(110, 17)
        Me.chkBodyWork.TabIndex = 2
        Me.chkBodyWork.Text = "Display Bodywork"
        Me.chkBodyWork.UseVisualStyleBackColor = True
        '
        'chkDriveline
        '
        Me.chkDriveline.AutoSize = True
        Me.chkDriveline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDriveline.Location = New System.Drawing.Point(21, 28)
        Me.chkDriveline.Name = "chkDriveline"
        Me.chkDriveline.Size = New System.Drawing.Size(104, 17)
        Me.chkDriveline.TabIndex = 1
        Me.chkDriveline.Text = "Display Driveline"
        Me.chkDriveline.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox11)
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(547, 395)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Suspension"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtFrequency)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.txtACF)
        Me.GroupBox11.Controls.Add(Me.txtWheelRate)
        Me.GroupBox11.Controls.Add(Me.txtMR)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox11.Location = New System.Drawing.Point(18, 222)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(246, 149)
        Me.GroupBox11.TabIndex = 9
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Wheel Rate"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(16, 57)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(121, 13)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "Angle Correction Factor:"
        '
        'txtACF
        '
        Me.txtACF.Enabled = False
        Me.txtACF.Location = New System.Drawing.Point(166, 50)
        Me.txtACF.Name = "txtACF"
        Me.txtACF.Size = New System.Drawing.Size(62, 20)
        Me.txtACF.TabIndex = 15
        '
        'txtWheelRate
        '
        Me.txtWheelRate.Enabled = False
        Me.txtWheelRate.Location = New System.Drawing.Point(166, 80)
        Me.txtWheelRate.Name = "txtWheelRate"
        Me.txtWheelRate.Size = New System.Drawing.Size(62, 20)
        Me.txtWheelRate.TabIndex = 16
        '
        'txtMR
        '
        Me.txtMR.Enabled = False
        Me.txtMR.Location = New System.Drawing.Point(166, 20)
        Me.txtMR.Name = "txtMR"
        Me.txtMR.Size = New System.Drawing.Size(62, 20)
        Me.txtMR.TabIndex = 14
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(16, 87)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(97, 13)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Wheel Rate (lb/in):"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(16, 27)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 13)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Motion Ratio:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtCornerWeight)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.txtSpringRate)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.txtTireCenter)
        Me.GroupBox10.Controls.Add(Me.txtSpringAngle)
        Me.GroupBox10.Controls.Add(Me.txtSringCenter)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox10.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(246, 185)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Motion Ratio"
        '
        'txtSpringRate
        '
        Me.txtSpringRate.Location = New System.Drawing.Point(166, 110)
        Me.txtSpringRate.Name = "txtSpringRate"
        Me.txtSpringRate.Size = New System.Drawing.Size(62, 20)
        Me.txtSpringRate.TabIndex = 20
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(16, 117)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(96, 13)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Spring Rate (lb/in):"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(16, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.TabIndex = 18
        Me.Label36.Text = "Tire Center Line (in):"
        '
        'txtTireCenter
        '
        Me.txtTireCenter.Location = New System.Drawing.Point(166, 50)
        Me.txtTireCenter.Name = "txtTireCenter"
        Me.txtTireCenter.Size = New System.Drawing.Size(62, 20)
        Me.txtTireCenter.TabIndex = 15
        '
        'txtSpringAngle
        '
        Me.txtSpringAngle.Location = New System.Drawing.Point(166, 80)
        Me.txtSpringAngle.Name = "txtSpringAngle"
        Me.txtSpringAngle.Size = New System.Drawing.Size(62, 20)
        Me.txtSpringAngle.TabIndex = 16
        '
        'txtSringCenter
        '
        Me.txtSringCenter.Location = New System.Drawing.Point(166, 20)
        Me.txtSringCenter.Name = "txtSringCenter"
        Me.txtSringCenter.Size = New System.Drawing.Size(62, 20)
        Me.txtSringCenter.TabIndex = 14
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(16, 87)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Spring Angle (deg):"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(16, 27)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(114, 13)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Spring Center Line (in):"
        '
        'txtCornerWeight
        '
        Me.txtCornerWeight.Location = New System.Drawing.Point(166, 142)
        Me.txtCornerWeight.Name = "txtCornerWeight"
        Me.txtCornerWeight.Size = New System.Drawing.Size(62, 20)
        Me.txtCornerWeight.TabIndex = 22
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(16, 149)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 13)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Corner Weight (lbs):"
        '
        'txtFrequency
        '
        Me.txtFrequency.Enabled = False
        Me.txtFrequency.Location = New System.Drawing.Point(166, 111)
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.Size = New System.Drawing.Size(62, 20)
        Me.txtFrequency.TabIndex = 20
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(16, 118)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(82, 13)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Frequency (Hz):"
        '
        'frmChassisSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 476)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChassisSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chassis Setup"
        Me.gr.ResumeLayout(False)
        Me.gr.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents gr As System.Windows.Forms.GroupBox
    Friend WithEvents txtBottomControl As System.Windows.Forms.TextBox
    Friend WithEvents txtTopControl As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRearShock As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDifferentail As System.Windows.Forms.TextBox
    Friend WithEvents txtChassis As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFrontWheel As System.Windows.Forms.TextBox
    Friend WithEvents txtFrontDia As System.Windows.Forms.TextBox
    Friend WithEvents txtRearTrack As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFrontTrack As System.Windows.Forms.TextBox
    Friend WithEvents txtWheelbase As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFrontArmHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSAI As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtControlArm As System.Windows.Forms.TextBox
    Friend WithEvents txtFrontShock As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFrontWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtFourLinkWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRearWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtRearWheel As System.Windows.Forms.TextBox
    Friend WithEvents txtRearDia As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBodyWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkDriveline As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblEngine As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblShocks As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblTires As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblSuspension As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtConverter As System.Windows.Forms.TextBox
    Friend WithEvents txtSetBack As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents txtTransmission As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDriveShaft As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRR As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtLR As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtRF As System.Windows.Forms.TextBox
    Friend WithEvents txtLF As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cboEngine As System.Windows.Forms.ComboBox
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtDriver As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtACF As System.Windows.Forms.TextBox
    Friend WithEvents txtWheelRate As System.Windows.Forms.TextBox
    Friend WithEvents txtMR As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSpringRate As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtTireCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtSpringAngle As System.Windows.Forms.TextBox
    Friend WithEvents txtSringCenter As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtFrequency As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCornerWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
End Class
