<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCreateCar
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
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents lblDriver As System.Windows.Forms.Label
	Public WithEvents txtDriver As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblName = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.lblDriver = New System.Windows.Forms.Label
		Me.txtDriver = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblName.Location = New System.Drawing.Point(8, 8)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(231, 14)
		Me.lblName.TabIndex = 0
		Me.lblName.Text = "Car &name :"
		Me.txtName.Location = New System.Drawing.Point(8, 24)
		Me.txtName.MaxLength = 8
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(231, 20)
		Me.txtName.TabIndex = 1
		Me.lblDriver.Location = New System.Drawing.Point(8, 54)
		Me.lblDriver.Name = "lblDriver"
		Me.lblDriver.Size = New System.Drawing.Size(231, 14)
		Me.lblDriver.TabIndex = 2
		Me.lblDriver.Text = "&Driver :"
		Me.txtDriver.Location = New System.Drawing.Point(8, 70)
		Me.txtDriver.MaxLength = 16
		Me.txtDriver.Name = "txtDriver"
		Me.txtDriver.Size = New System.Drawing.Size(231, 20)
		Me.txtDriver.TabIndex = 3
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
		Me.Controls.Add(txtName)
		Me.Controls.Add(lblDriver)
		Me.Controls.Add(txtDriver)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCreateCar"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Add New Car"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
