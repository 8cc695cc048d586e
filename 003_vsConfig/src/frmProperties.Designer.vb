<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProperties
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
	Public WithEvents lblNames As System.Windows.Forms.Label
	Public WithEvents lblValues As System.Windows.Forms.Label
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblNames = New System.Windows.Forms.Label
		Me.lblValues = New System.Windows.Forms.Label
		Me.cmdOK = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblNames.Location = New System.Drawing.Point(12, 12)
		Me.lblNames.Size = New System.Drawing.Size(110, 130)
		Me.lblNames.Text = "LCU serial :" & vbCrLf & "Firmware :" & vbCrLf & "Checksum :" & vbCrLf & "Memory used :" & vbCrLf & "Memory installed :" & vbCrLf & "LCU clock :" & vbCrLf & "STBC resets :" & vbCrLf & "Configuration ID :" & vbCrLf & "Version :"
		Me.lblValues.Location = New System.Drawing.Point(125, 12)
		Me.lblValues.Size = New System.Drawing.Size(140, 130)
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(190, 150)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(277, 185)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {lblNames, lblValues, cmdOK})
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProperties"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "LCU Configuration"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
