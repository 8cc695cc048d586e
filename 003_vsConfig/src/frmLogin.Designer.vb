<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLogin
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
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents cboName As System.Windows.Forms.ComboBox
	Public WithEvents lblPassword As System.Windows.Forms.Label
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblName = New System.Windows.Forms.Label
		Me.cboName = New System.Windows.Forms.ComboBox
		Me.lblPassword = New System.Windows.Forms.Label
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblName.Location = New System.Drawing.Point(8, 8)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(231, 14)
		Me.lblName.TabIndex = 0
		Me.lblName.Text = "&Login name :"
		Me.cboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboName.Location = New System.Drawing.Point(8, 24)
		Me.cboName.Name = "cboName"
		Me.cboName.Size = New System.Drawing.Size(231, 22)
		Me.cboName.TabIndex = 1
		Me.lblPassword.Location = New System.Drawing.Point(8, 54)
		Me.lblPassword.Name = "lblPassword"
		Me.lblPassword.Size = New System.Drawing.Size(231, 14)
		Me.lblPassword.TabIndex = 2
		Me.lblPassword.Text = "&Password :"
		Me.txtPassword.Location = New System.Drawing.Point(8, 70)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.PasswordChar = "*"c
		Me.txtPassword.Size = New System.Drawing.Size(231, 20)
		Me.txtPassword.TabIndex = 3
		Me.cmdOK.Location = New System.Drawing.Point(83, 100)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 4
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(164, 100)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(247, 131)
		Me.Controls.Add(lblName)
		Me.Controls.Add(cboName)
		Me.Controls.Add(lblPassword)
		Me.Controls.Add(txtPassword)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLogin"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Login"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
