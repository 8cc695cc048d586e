<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSetPassword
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
	Public WithEvents lblOld As System.Windows.Forms.Label
	Public WithEvents txtOld As System.Windows.Forms.TextBox
	Public WithEvents lblNew As System.Windows.Forms.Label
	Public WithEvents txtNew As System.Windows.Forms.TextBox
	Public WithEvents lblConfirm As System.Windows.Forms.Label
	Public WithEvents txtConfirm As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblOld = New System.Windows.Forms.Label
		Me.txtOld = New System.Windows.Forms.TextBox
		Me.lblNew = New System.Windows.Forms.Label
		Me.txtNew = New System.Windows.Forms.TextBox
		Me.lblConfirm = New System.Windows.Forms.Label
		Me.txtConfirm = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblOld.Location = New System.Drawing.Point(8, 8)
		Me.lblOld.Name = "lblOld"
		Me.lblOld.Size = New System.Drawing.Size(231, 14)
		Me.lblOld.TabIndex = 0
		Me.lblOld.Text = "&Current password :"
		Me.txtOld.Location = New System.Drawing.Point(8, 24)
		Me.txtOld.MaxLength = 8
		Me.txtOld.Name = "txtOld"
		Me.txtOld.PasswordChar = "*"c
		Me.txtOld.Size = New System.Drawing.Size(231, 20)
		Me.txtOld.TabIndex = 1
		Me.lblNew.Location = New System.Drawing.Point(8, 54)
		Me.lblNew.Name = "lblNew"
		Me.lblNew.Size = New System.Drawing.Size(231, 14)
		Me.lblNew.TabIndex = 2
		Me.lblNew.Text = "&New password :"
		Me.txtNew.Location = New System.Drawing.Point(8, 70)
		Me.txtNew.MaxLength = 8
		Me.txtNew.Name = "txtNew"
		Me.txtNew.PasswordChar = "*"c
		Me.txtNew.Size = New System.Drawing.Size(231, 20)
		Me.txtNew.TabIndex = 3
		Me.lblConfirm.Location = New System.Drawing.Point(8, 100)
		Me.lblConfirm.Name = "lblConfirm"
		Me.lblConfirm.Size = New System.Drawing.Size(231, 14)
		Me.lblConfirm.TabIndex = 4
		Me.lblConfirm.Text = "C&onfirm new password :"
		Me.txtConfirm.Location = New System.Drawing.Point(8, 116)
		Me.txtConfirm.MaxLength = 8
		Me.txtConfirm.Name = "txtConfirm"
		Me.txtConfirm.PasswordChar = "*"c
		Me.txtConfirm.Size = New System.Drawing.Size(231, 20)
		Me.txtConfirm.TabIndex = 5
		Me.cmdOK.Location = New System.Drawing.Point(83, 146)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 6
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(164, 146)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(247, 177)
		Me.Controls.Add(lblOld)
		Me.Controls.Add(txtOld)
		Me.Controls.Add(lblNew)
		Me.Controls.Add(txtNew)
		Me.Controls.Add(lblConfirm)
		Me.Controls.Add(txtConfirm)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSetPassword"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Change Password"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
