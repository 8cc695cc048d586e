<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNewConvert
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
	Public WithEvents lblSource As System.Windows.Forms.Label
	Public WithEvents txtSource As System.Windows.Forms.TextBox
	Public WithEvents lblChannel As System.Windows.Forms.Label
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents lblRate As System.Windows.Forms.Label
	Public WithEvents txtRate As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblSource = New System.Windows.Forms.Label
		Me.txtSource = New System.Windows.Forms.TextBox
		Me.lblChannel = New System.Windows.Forms.Label
		Me.txtChannel = New System.Windows.Forms.TextBox
		Me.lblRate = New System.Windows.Forms.Label
		Me.txtRate = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblSource.Location = New System.Drawing.Point(8, 8)
		Me.lblSource.Name = "lblSource"
		Me.lblSource.Size = New System.Drawing.Size(231, 14)
		Me.lblSource.TabIndex = 0
		Me.lblSource.Text = "&Source channel name :"
		Me.txtSource.Location = New System.Drawing.Point(8, 24)
		Me.txtSource.Name = "txtSource"
		Me.txtSource.Size = New System.Drawing.Size(231, 20)
		Me.txtSource.TabIndex = 1
		Me.lblChannel.Location = New System.Drawing.Point(8, 54)
		Me.lblChannel.Name = "lblChannel"
		Me.lblChannel.Size = New System.Drawing.Size(231, 14)
		Me.lblChannel.TabIndex = 2
		Me.lblChannel.Text = "&Target channel :"
		Me.txtChannel.Location = New System.Drawing.Point(8, 70)
		Me.txtChannel.MaxLength = 32
		Me.txtChannel.Name = "txtChannel"
		Me.txtChannel.Size = New System.Drawing.Size(231, 20)
		Me.txtChannel.TabIndex = 3
		Me.lblRate.Location = New System.Drawing.Point(8, 100)
		Me.lblRate.Name = "lblRate"
		Me.lblRate.Size = New System.Drawing.Size(231, 14)
		Me.lblRate.TabIndex = 4
		Me.lblRate.Text = "&Period (s) :"
		Me.txtRate.Location = New System.Drawing.Point(8, 116)
		Me.txtRate.Name = "txtRate"
		Me.txtRate.Size = New System.Drawing.Size(231, 20)
		Me.txtRate.TabIndex = 5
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
		Me.Controls.Add(lblSource)
		Me.Controls.Add(txtSource)
		Me.Controls.Add(lblChannel)
		Me.Controls.Add(txtChannel)
		Me.Controls.Add(lblRate)
		Me.Controls.Add(txtRate)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmNewConvert"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Conversion"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
