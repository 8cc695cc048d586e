<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSerialPort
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
	Public WithEvents optPort0 As System.Windows.Forms.RadioButton
	Public WithEvents optPort1 As System.Windows.Forms.RadioButton
	Public WithEvents optPort2 As System.Windows.Forms.RadioButton
	Public WithEvents optPort3 As System.Windows.Forms.RadioButton
	Public WithEvents fraPort As System.Windows.Forms.GroupBox
	Public WithEvents optStop1 As System.Windows.Forms.RadioButton
	Public WithEvents optStop0 As System.Windows.Forms.RadioButton
	Public WithEvents fraStop As System.Windows.Forms.GroupBox
	Public WithEvents optParity2 As System.Windows.Forms.RadioButton
	Public WithEvents optParity1 As System.Windows.Forms.RadioButton
	Public WithEvents optParity0 As System.Windows.Forms.RadioButton
	Public WithEvents fraParity As System.Windows.Forms.GroupBox
	Public WithEvents optBaud0 As System.Windows.Forms.RadioButton
	Public WithEvents optBaud5 As System.Windows.Forms.RadioButton
	Public WithEvents optBaud4 As System.Windows.Forms.RadioButton
	Public WithEvents optBaud1 As System.Windows.Forms.RadioButton
	Public WithEvents optBaud2 As System.Windows.Forms.RadioButton
	Public WithEvents optBaud3 As System.Windows.Forms.RadioButton
	Public WithEvents fraBaud As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraPort = New System.Windows.Forms.GroupBox
		Me.optPort0 = New System.Windows.Forms.RadioButton
		Me.optPort1 = New System.Windows.Forms.RadioButton
		Me.optPort2 = New System.Windows.Forms.RadioButton
		Me.optPort3 = New System.Windows.Forms.RadioButton
		Me.fraStop = New System.Windows.Forms.GroupBox
		Me.optStop1 = New System.Windows.Forms.RadioButton
		Me.optStop0 = New System.Windows.Forms.RadioButton
		Me.fraParity = New System.Windows.Forms.GroupBox
		Me.optParity2 = New System.Windows.Forms.RadioButton
		Me.optParity1 = New System.Windows.Forms.RadioButton
		Me.optParity0 = New System.Windows.Forms.RadioButton
		Me.fraBaud = New System.Windows.Forms.GroupBox
		Me.optBaud0 = New System.Windows.Forms.RadioButton
		Me.optBaud5 = New System.Windows.Forms.RadioButton
		Me.optBaud4 = New System.Windows.Forms.RadioButton
		Me.optBaud1 = New System.Windows.Forms.RadioButton
		Me.optBaud2 = New System.Windows.Forms.RadioButton
		Me.optBaud3 = New System.Windows.Forms.RadioButton
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraPort.SuspendLayout()
		Me.fraStop.SuspendLayout()
		Me.fraParity.SuspendLayout()
		Me.fraBaud.SuspendLayout()
		Me.SuspendLayout()
		Me.fraPort.BackColor = System.Drawing.SystemColors.Control
		Me.fraPort.Controls.Add(optPort0)
		Me.fraPort.Controls.Add(optPort1)
		Me.fraPort.Controls.Add(optPort2)
		Me.fraPort.Controls.Add(optPort3)
		Me.fraPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPort.Location = New System.Drawing.Point(12, 12)
		Me.fraPort.Name = "fraPort"
		Me.fraPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPort.Size = New System.Drawing.Size(81, 161)
		Me.fraPort.TabIndex = 16
		Me.fraPort.TabStop = False
		Me.fraPort.Text = "Port"
		Me.optPort0.BackColor = System.Drawing.SystemColors.Control
		Me.optPort0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPort0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPort0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPort0.Location = New System.Drawing.Point(8, 16)
		Me.optPort0.Name = "optPort0"
		Me.optPort0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPort0.Size = New System.Drawing.Size(57, 17)
		Me.optPort0.TabIndex = 17
		Me.optPort0.TabStop = True
		Me.optPort0.Text = "COM 1"
		Me.optPort0.UseVisualStyleBackColor = False
		Me.optPort1.BackColor = System.Drawing.SystemColors.Control
		Me.optPort1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPort1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPort1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPort1.Location = New System.Drawing.Point(8, 40)
		Me.optPort1.Name = "optPort1"
		Me.optPort1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPort1.Size = New System.Drawing.Size(57, 17)
		Me.optPort1.TabIndex = 18
		Me.optPort1.TabStop = True
		Me.optPort1.Text = "COM 2"
		Me.optPort1.UseVisualStyleBackColor = False
		Me.optPort2.BackColor = System.Drawing.SystemColors.Control
		Me.optPort2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPort2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPort2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPort2.Location = New System.Drawing.Point(8, 64)
		Me.optPort2.Name = "optPort2"
		Me.optPort2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPort2.Size = New System.Drawing.Size(57, 17)
		Me.optPort2.TabIndex = 19
		Me.optPort2.TabStop = True
		Me.optPort2.Text = "COM 3"
		Me.optPort2.UseVisualStyleBackColor = False
		Me.optPort3.BackColor = System.Drawing.SystemColors.Control
		Me.optPort3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPort3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPort3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPort3.Location = New System.Drawing.Point(8, 88)
		Me.optPort3.Name = "optPort3"
		Me.optPort3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPort3.Size = New System.Drawing.Size(57, 17)
		Me.optPort3.TabIndex = 20
		Me.optPort3.TabStop = True
		Me.optPort3.Text = "COM 4"
		Me.optPort3.UseVisualStyleBackColor = False
		Me.fraStop.BackColor = System.Drawing.SystemColors.Control
		Me.fraStop.Controls.Add(optStop1)
		Me.fraStop.Controls.Add(optStop0)
		Me.fraStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStop.Location = New System.Drawing.Point(203, 12)
		Me.fraStop.Name = "fraStop"
		Me.fraStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStop.Size = New System.Drawing.Size(81, 65)
		Me.fraStop.TabIndex = 9
		Me.fraStop.TabStop = False
		Me.fraStop.Text = "Stop Bits"
		Me.optStop1.BackColor = System.Drawing.SystemColors.Control
		Me.optStop1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStop1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStop1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStop1.Location = New System.Drawing.Point(8, 40)
		Me.optStop1.Name = "optStop1"
		Me.optStop1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStop1.Size = New System.Drawing.Size(57, 17)
		Me.optStop1.TabIndex = 11
		Me.optStop1.TabStop = True
		Me.optStop1.Text = "Two"
		Me.optStop1.UseVisualStyleBackColor = False
		Me.optStop0.BackColor = System.Drawing.SystemColors.Control
		Me.optStop0.Checked = True
		Me.optStop0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStop0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStop0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStop0.Location = New System.Drawing.Point(8, 16)
		Me.optStop0.Name = "optStop0"
		Me.optStop0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStop0.Size = New System.Drawing.Size(57, 17)
		Me.optStop0.TabIndex = 10
		Me.optStop0.TabStop = True
		Me.optStop0.Text = "One"
		Me.optStop0.UseVisualStyleBackColor = False
		Me.fraParity.BackColor = System.Drawing.SystemColors.Control
		Me.fraParity.Controls.Add(optParity2)
		Me.fraParity.Controls.Add(optParity1)
		Me.fraParity.Controls.Add(optParity0)
		Me.fraParity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraParity.Location = New System.Drawing.Point(203, 84)
		Me.fraParity.Name = "fraParity"
		Me.fraParity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraParity.Size = New System.Drawing.Size(81, 89)
		Me.fraParity.TabIndex = 12
		Me.fraParity.TabStop = False
		Me.fraParity.Text = "Parity"
		Me.optParity2.BackColor = System.Drawing.SystemColors.Control
		Me.optParity2.Checked = True
		Me.optParity2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optParity2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optParity2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optParity2.Location = New System.Drawing.Point(8, 64)
		Me.optParity2.Name = "optParity2"
		Me.optParity2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optParity2.Size = New System.Drawing.Size(57, 17)
		Me.optParity2.TabIndex = 15
		Me.optParity2.TabStop = True
		Me.optParity2.Text = "None"
		Me.optParity2.UseVisualStyleBackColor = False
		Me.optParity1.BackColor = System.Drawing.SystemColors.Control
		Me.optParity1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optParity1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optParity1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optParity1.Location = New System.Drawing.Point(8, 40)
		Me.optParity1.Name = "optParity1"
		Me.optParity1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optParity1.Size = New System.Drawing.Size(57, 17)
		Me.optParity1.TabIndex = 14
		Me.optParity1.TabStop = True
		Me.optParity1.Text = "Odd"
		Me.optParity1.UseVisualStyleBackColor = False
		Me.optParity0.BackColor = System.Drawing.SystemColors.Control
		Me.optParity0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optParity0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optParity0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optParity0.Location = New System.Drawing.Point(8, 16)
		Me.optParity0.Name = "optParity0"
		Me.optParity0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optParity0.Size = New System.Drawing.Size(57, 17)
		Me.optParity0.TabIndex = 13
		Me.optParity0.TabStop = True
		Me.optParity0.Text = "Even"
		Me.optParity0.UseVisualStyleBackColor = False
		Me.fraBaud.BackColor = System.Drawing.SystemColors.Control
		Me.fraBaud.Controls.Add(optBaud0)
		Me.fraBaud.Controls.Add(optBaud5)
		Me.fraBaud.Controls.Add(optBaud4)
		Me.fraBaud.Controls.Add(optBaud1)
		Me.fraBaud.Controls.Add(optBaud2)
		Me.fraBaud.Controls.Add(optBaud3)
		Me.fraBaud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraBaud.Location = New System.Drawing.Point(108, 12)
		Me.fraBaud.Name = "fraBaud"
		Me.fraBaud.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraBaud.Size = New System.Drawing.Size(81, 161)
		Me.fraBaud.TabIndex = 2
		Me.fraBaud.TabStop = False
		Me.fraBaud.Text = "&Baud"
		Me.optBaud0.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud0.Location = New System.Drawing.Point(8, 16)
		Me.optBaud0.Name = "optBaud0"
		Me.optBaud0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud0.Size = New System.Drawing.Size(49, 17)
		Me.optBaud0.TabIndex = 3
		Me.optBaud0.TabStop = True
		Me.optBaud0.Tag = "288"
		Me.optBaud0.Text = "2400"
		Me.optBaud0.UseVisualStyleBackColor = False
		Me.optBaud5.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud5.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud5.Location = New System.Drawing.Point(8, 136)
		Me.optBaud5.Name = "optBaud5"
		Me.optBaud5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud5.Size = New System.Drawing.Size(52, 17)
		Me.optBaud5.TabIndex = 8
		Me.optBaud5.TabStop = True
		Me.optBaud5.Tag = "12"
		Me.optBaud5.Text = "57600"
		Me.optBaud5.UseVisualStyleBackColor = False
		Me.optBaud4.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud4.Location = New System.Drawing.Point(8, 112)
		Me.optBaud4.Name = "optBaud4"
		Me.optBaud4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud4.Size = New System.Drawing.Size(52, 17)
		Me.optBaud4.TabIndex = 7
		Me.optBaud4.TabStop = True
		Me.optBaud4.Tag = "18"
		Me.optBaud4.Text = "38400"
		Me.optBaud4.UseVisualStyleBackColor = False
		Me.optBaud1.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud1.Location = New System.Drawing.Point(8, 40)
		Me.optBaud1.Name = "optBaud1"
		Me.optBaud1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud1.Size = New System.Drawing.Size(49, 17)
		Me.optBaud1.TabIndex = 4
		Me.optBaud1.TabStop = True
		Me.optBaud1.Tag = "144"
		Me.optBaud1.Text = "4800"
		Me.optBaud1.UseVisualStyleBackColor = False
		Me.optBaud2.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud2.Location = New System.Drawing.Point(8, 64)
		Me.optBaud2.Name = "optBaud2"
		Me.optBaud2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud2.Size = New System.Drawing.Size(49, 17)
		Me.optBaud2.TabIndex = 5
		Me.optBaud2.TabStop = True
		Me.optBaud2.Tag = "72"
		Me.optBaud2.Text = "9600"
		Me.optBaud2.UseVisualStyleBackColor = False
		Me.optBaud3.BackColor = System.Drawing.SystemColors.Control
		Me.optBaud3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBaud3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBaud3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBaud3.Location = New System.Drawing.Point(8, 88)
		Me.optBaud3.Name = "optBaud3"
		Me.optBaud3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBaud3.Size = New System.Drawing.Size(52, 17)
		Me.optBaud3.TabIndex = 6
		Me.optBaud3.TabStop = True
		Me.optBaud3.Tag = "36"
		Me.optBaud3.Text = "19200"
		Me.optBaud3.UseVisualStyleBackColor = False
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(130, 191)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(211, 191)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(301, 230)
		Me.Controls.Add(fraPort)
		Me.Controls.Add(fraStop)
		Me.Controls.Add(fraParity)
		Me.Controls.Add(fraBaud)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(49, 96)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSerialPort"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Port Settings"
		Me.fraPort.ResumeLayout(False)
		Me.fraStop.ResumeLayout(False)
		Me.fraParity.ResumeLayout(False)
		Me.fraBaud.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
