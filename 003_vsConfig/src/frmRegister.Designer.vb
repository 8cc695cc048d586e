<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
	Public WithEvents fraRegister As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraRegister = New System.Windows.Forms.GroupBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtPassword2 = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.txtPassword1 = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.txtMail = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.txtPhone = New System.Windows.Forms.TextBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtZip = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.txtState = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.txtCity = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtAddress2 = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtAddress1 = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtCompany = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtUserName = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmdOK = New System.Windows.Forms.Button
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.lblTitle = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.fraRegister.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(421, 460)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Register Info.")
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.fraRegister.BackColor = System.Drawing.SystemColors.Window
		Me.fraRegister.Controls.Add(Me.Label16)
		Me.fraRegister.Controls.Add(Me.Label15)
		Me.fraRegister.Controls.Add(Me.Label14)
		Me.fraRegister.Controls.Add(Me.Label6)
		Me.fraRegister.Controls.Add(Me.txtPassword2)
		Me.fraRegister.Controls.Add(Me.Label13)
		Me.fraRegister.Controls.Add(Me.txtPassword1)
		Me.fraRegister.Controls.Add(Me.Label12)
		Me.fraRegister.Controls.Add(Me.txtMail)
		Me.fraRegister.Controls.Add(Me.Label11)
		Me.fraRegister.Controls.Add(Me.txtPhone)
		Me.fraRegister.Controls.Add(Me.Label10)
		Me.fraRegister.Controls.Add(Me.txtZip)
		Me.fraRegister.Controls.Add(Me.Label9)
		Me.fraRegister.Controls.Add(Me.txtState)
		Me.fraRegister.Controls.Add(Me.Label8)
		Me.fraRegister.Controls.Add(Me.txtCity)
		Me.fraRegister.Controls.Add(Me.Label7)
		Me.fraRegister.Controls.Add(Me.txtAddress2)
		Me.fraRegister.Controls.Add(Me.Label5)
		Me.fraRegister.Controls.Add(Me.txtAddress1)
		Me.fraRegister.Controls.Add(Me.Label4)
		Me.fraRegister.Controls.Add(Me.txtCompany)
		Me.fraRegister.Controls.Add(Me.Label3)
		Me.fraRegister.Controls.Add(Me.txtUserName)
		Me.fraRegister.Controls.Add(Me.Label2)
		Me.fraRegister.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraRegister.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.fraRegister.Location = New System.Drawing.Point(12, 86)
		Me.fraRegister.Name = "fraRegister"
		Me.fraRegister.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraRegister.Size = New System.Drawing.Size(484, 358)
		Me.fraRegister.TabIndex = 5
		Me.fraRegister.TabStop = False
		Me.fraRegister.Text = "Registration"
		Me.Label16.AutoSize = True
		Me.Label16.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Red
		Me.Label16.Location = New System.Drawing.Point(466, 241)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(12, 15)
		Me.Label16.TabIndex = 27
		Me.Label16.Text = "*"
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.Color.Red
		Me.Label15.Location = New System.Drawing.Point(287, 318)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(12, 15)
		Me.Label15.TabIndex = 26
		Me.Label15.Text = "*"
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.Red
		Me.Label14.Location = New System.Drawing.Point(287, 293)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(12, 15)
		Me.Label14.TabIndex = 25
		Me.Label14.Text = "*"
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Red
		Me.Label6.Location = New System.Drawing.Point(377, 34)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(12, 15)
		Me.Label6.TabIndex = 24
		Me.Label6.Text = "*"
		Me.txtPassword2.Location = New System.Drawing.Point(126, 313)
		Me.txtPassword2.MaxLength = 16
		Me.txtPassword2.Name = "txtPassword2"
		Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword2.Size = New System.Drawing.Size(155, 20)
		Me.txtPassword2.TabIndex = 23
		Me.Label13.AutoSize = True
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(13, 319)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(100, 14)
		Me.Label13.TabIndex = 22
		Me.Label13.Text = "Confirm Password:"
		Me.txtPassword1.Location = New System.Drawing.Point(126, 287)
		Me.txtPassword1.MaxLength = 16
		Me.txtPassword1.Name = "txtPassword1"
		Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword1.Size = New System.Drawing.Size(155, 20)
		Me.txtPassword1.TabIndex = 21
		Me.Label12.AutoSize = True
		Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label12.Location = New System.Drawing.Point(51, 293)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(60, 14)
		Me.Label12.TabIndex = 20
		Me.Label12.Text = "Password:"
		Me.txtMail.Location = New System.Drawing.Point(126, 239)
		Me.txtMail.Name = "txtMail"
		Me.txtMail.Size = New System.Drawing.Size(334, 20)
		Me.txtMail.TabIndex = 19
		Me.Label11.AutoSize = True
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(73, 245)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(38, 14)
		Me.Label11.TabIndex = 18
		Me.Label11.Text = "E-mail:"
		Me.txtPhone.Location = New System.Drawing.Point(126, 213)
		Me.txtPhone.Name = "txtPhone"
		Me.txtPhone.Size = New System.Drawing.Size(155, 20)
		Me.txtPhone.TabIndex = 17
		Me.Label10.AutoSize = True
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(73, 219)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(40, 14)
		Me.Label10.TabIndex = 16
		Me.Label10.Text = "Phone:"
		Me.txtZip.Location = New System.Drawing.Point(126, 187)
		Me.txtZip.Name = "txtZip"
		Me.txtZip.Size = New System.Drawing.Size(105, 20)
		Me.txtZip.TabIndex = 15
		Me.Label9.AutoSize = True
		Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label9.Location = New System.Drawing.Point(60, 193)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(53, 14)
		Me.Label9.TabIndex = 14
		Me.Label9.Text = "Zip Code:"
		Me.txtState.Location = New System.Drawing.Point(126, 161)
		Me.txtState.Name = "txtState"
		Me.txtState.Size = New System.Drawing.Size(155, 20)
		Me.txtState.TabIndex = 13
		Me.Label8.AutoSize = True
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(78, 167)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(35, 14)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "State:"
		Me.txtCity.Location = New System.Drawing.Point(126, 135)
		Me.txtCity.Name = "txtCity"
		Me.txtCity.Size = New System.Drawing.Size(155, 20)
		Me.txtCity.TabIndex = 11
		Me.Label7.AutoSize = True
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(85, 141)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(28, 14)
		Me.Label7.TabIndex = 10
		Me.Label7.Text = "City:"
		Me.txtAddress2.Location = New System.Drawing.Point(126, 109)
		Me.txtAddress2.Name = "txtAddress2"
		Me.txtAddress2.Size = New System.Drawing.Size(334, 20)
		Me.txtAddress2.TabIndex = 7
		Me.Label5.AutoSize = True
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(52, 115)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(61, 14)
		Me.Label5.TabIndex = 6
		Me.Label5.Text = "Address 2:"
		Me.txtAddress1.Location = New System.Drawing.Point(126, 83)
		Me.txtAddress1.Name = "txtAddress1"
		Me.txtAddress1.Size = New System.Drawing.Size(334, 20)
		Me.txtAddress1.TabIndex = 5
		Me.Label4.AutoSize = True
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(52, 89)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(61, 14)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "Address 1:"
		Me.txtCompany.Location = New System.Drawing.Point(126, 57)
		Me.txtCompany.Name = "txtCompany"
		Me.txtCompany.Size = New System.Drawing.Size(334, 20)
		Me.txtCompany.TabIndex = 3
		Me.Label3.AutoSize = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(30, 63)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(85, 14)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "Company Name:"
		Me.txtUserName.Location = New System.Drawing.Point(126, 31)
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.Size = New System.Drawing.Size(245, 20)
		Me.txtUserName.TabIndex = 1
		Me.Label2.AutoSize = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(52, 37)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(63, 14)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "User Name:"
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(340, 460)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 3
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.PictureBox1.Image = My.Resources.Resources.ELVENO_150x34
		Me.PictureBox1.Location = New System.Drawing.Point(15, 15)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(176, 29)
		Me.PictureBox1.TabIndex = 16
		Me.PictureBox1.TabStop = False
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Window
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(12, 50)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(209, 20)
		Me.lblTitle.TabIndex = 15
		Me.lblTitle.Text = "Power to Win"
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(414, 69)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(82, 14)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "* Required Field"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.ClientSize = New System.Drawing.Size(513, 495)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.fraRegister)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmRegister"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Registration"
		Me.fraRegister.ResumeLayout(False)
		Me.fraRegister.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents txtMail As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtPhone As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents txtZip As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents txtState As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtCity As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtCompany As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtUserName As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
#End Region 
End Class
