<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmInsertLap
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtTime As System.Windows.Forms.TextBox
	Public WithEvents lblTime As System.Windows.Forms.Label
	Public WithEvents lblLap As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.txtTime = New System.Windows.Forms.TextBox
		Me.lblTime = New System.Windows.Forms.Label
		Me.lblLap = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(172, 41)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(172, 12)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 3
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.txtTime.Location = New System.Drawing.Point(12, 56)
		Me.txtTime.Name = "txtTime"
		Me.txtTime.Size = New System.Drawing.Size(140, 20)
		Me.txtTime.TabIndex = 2
		Me.lblTime.Location = New System.Drawing.Point(10, 38)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.Size = New System.Drawing.Size(150, 17)
		Me.lblTime.TabIndex = 1
		Me.lblTime.Text = "&Beacon at (seconds) :"
		Me.lblLap.Location = New System.Drawing.Point(10, 14)
		Me.lblLap.Name = "lblLap"
		Me.lblLap.Size = New System.Drawing.Size(150, 17)
		Me.lblLap.TabIndex = 0
		Me.lblLap.Text = "Lap time :"
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(259, 92)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(txtTime)
		Me.Controls.Add(lblTime)
		Me.Controls.Add(lblLap)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInsertLap"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Insert Beacon"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
