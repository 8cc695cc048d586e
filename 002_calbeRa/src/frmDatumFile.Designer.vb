<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDatumFile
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
	Public WithEvents lstOutings As System.Windows.Forms.ListBox
	Public WithEvents lstLaps As System.Windows.Forms.ListBox
	Public WithEvents lblOutings As System.Windows.Forms.Label
	Public WithEvents lblLaps As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lstOutings = New System.Windows.Forms.ListBox
		Me.lstLaps = New System.Windows.Forms.ListBox
		Me.lblOutings = New System.Windows.Forms.Label
		Me.lblLaps = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(377, 263)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(296, 263)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 4
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.lstOutings.IntegralHeight = False
		Me.lstOutings.Location = New System.Drawing.Point(8, 24)
		Me.lstOutings.Name = "lstOutings"
		Me.lstOutings.Size = New System.Drawing.Size(250, 229)
		Me.lstOutings.TabIndex = 1
		Me.lstLaps.IntegralHeight = False
		Me.lstLaps.Location = New System.Drawing.Point(266, 24)
		Me.lstLaps.Name = "lstLaps"
		Me.lstLaps.Size = New System.Drawing.Size(186, 229)
		Me.lstLaps.TabIndex = 3
		Me.lblOutings.Location = New System.Drawing.Point(10, 8)
		Me.lblOutings.Name = "lblOutings"
		Me.lblOutings.Size = New System.Drawing.Size(150, 17)
		Me.lblOutings.TabIndex = 0
		Me.lblOutings.Text = "&Datum Outing :"
		Me.lblLaps.Location = New System.Drawing.Point(268, 8)
		Me.lblLaps.Name = "lblLaps"
		Me.lblLaps.Size = New System.Drawing.Size(150, 17)
		Me.lblLaps.TabIndex = 2
		Me.lblLaps.Text = "Datum &Lap :"
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(464, 298)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(lstOutings)
		Me.Controls.Add(lstLaps)
		Me.Controls.Add(lblOutings)
		Me.Controls.Add(lblLaps)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDatumFile"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Datum"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
