<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAlert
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents chkDontAsk As System.Windows.Forms.CheckBox
	Public WithEvents lblMessage As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdOK = New System.Windows.Forms.Button
		Me.chkDontAsk = New System.Windows.Forms.CheckBox
		Me.lblMessage = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(259, 88)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.chkDontAsk.Location = New System.Drawing.Point(12, 90)
		Me.chkDontAsk.Name = "chkDontAsk"
		Me.chkDontAsk.Size = New System.Drawing.Size(230, 20)
		Me.chkDontAsk.TabIndex = 1
		Me.chkDontAsk.Text = "&Don't show this message again"
		Me.lblMessage.Location = New System.Drawing.Point(12, 12)
		Me.lblMessage.Name = "lblMessage"
		Me.lblMessage.Size = New System.Drawing.Size(322, 68)
		Me.lblMessage.TabIndex = 2
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(346, 123)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(chkDontAsk)
		Me.Controls.Add(lblMessage)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAlert"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Alert"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
