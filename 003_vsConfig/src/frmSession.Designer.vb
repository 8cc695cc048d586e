<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSession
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
	Public WithEvents lblSession As System.Windows.Forms.Label
	Public WithEvents txtSession As System.Windows.Forms.TextBox
	Public WithEvents lblOuting As System.Windows.Forms.Label
	Public WithEvents txtOuting As System.Windows.Forms.TextBox
	Public WithEvents lblPaceLaps As System.Windows.Forms.Label
	Public WithEvents txtPaceLaps As System.Windows.Forms.TextBox
	Public WithEvents lblLaps As System.Windows.Forms.Label
	Public WithEvents txtLaps As System.Windows.Forms.TextBox
	Public WithEvents lblTotalLaps As System.Windows.Forms.Label
	Public WithEvents txtTotalLaps As System.Windows.Forms.TextBox
	Public WithEvents lblDistance As System.Windows.Forms.Label
	Public WithEvents txtDistance As System.Windows.Forms.TextBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblSession = New System.Windows.Forms.Label
		Me.txtSession = New System.Windows.Forms.TextBox
		Me.lblOuting = New System.Windows.Forms.Label
		Me.txtOuting = New System.Windows.Forms.TextBox
		Me.lblPaceLaps = New System.Windows.Forms.Label
		Me.txtPaceLaps = New System.Windows.Forms.TextBox
		Me.lblLaps = New System.Windows.Forms.Label
		Me.txtLaps = New System.Windows.Forms.TextBox
		Me.lblTotalLaps = New System.Windows.Forms.Label
		Me.txtTotalLaps = New System.Windows.Forms.TextBox
		Me.lblDistance = New System.Windows.Forms.Label
		Me.txtDistance = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblSession.Location = New System.Drawing.Point(12, 15)
		Me.lblSession.Size = New System.Drawing.Size(90, 17)
		Me.lblSession.Text = "&Session :"
		Me.txtSession.Location = New System.Drawing.Point(110, 12)
		Me.txtSession.Size = New System.Drawing.Size(80, 20)
		Me.txtSession.TabIndex = 0
		Me.lblOuting.Location = New System.Drawing.Point(12, 41)
		Me.lblOuting.Size = New System.Drawing.Size(90, 17)
		Me.lblOuting.Text = "&Outing :"
		Me.txtOuting.Location = New System.Drawing.Point(110, 38)
		Me.txtOuting.Size = New System.Drawing.Size(80, 20)
		Me.txtOuting.TabIndex = 1
		Me.lblPaceLaps.Location = New System.Drawing.Point(12, 67)
		Me.lblPaceLaps.Size = New System.Drawing.Size(90, 17)
		Me.lblPaceLaps.Text = "&Pace laps :"
		Me.txtPaceLaps.Location = New System.Drawing.Point(110, 64)
		Me.txtPaceLaps.Size = New System.Drawing.Size(80, 20)
		Me.txtPaceLaps.TabIndex = 2
		Me.lblLaps.Location = New System.Drawing.Point(12, 93)
		Me.lblLaps.Size = New System.Drawing.Size(90, 17)
		Me.lblLaps.Text = "Laps :"
		Me.txtLaps.Location = New System.Drawing.Point(110, 90)
		Me.txtLaps.ReadOnly = True
		Me.txtLaps.Size = New System.Drawing.Size(80, 20)
		Me.txtLaps.TabStop = False
		Me.lblTotalLaps.Location = New System.Drawing.Point(12, 119)
		Me.lblTotalLaps.Size = New System.Drawing.Size(90, 17)
		Me.lblTotalLaps.Text = "Total laps :"
		Me.txtTotalLaps.Location = New System.Drawing.Point(110, 116)
		Me.txtTotalLaps.ReadOnly = True
		Me.txtTotalLaps.Size = New System.Drawing.Size(80, 20)
		Me.txtTotalLaps.TabStop = False
		Me.lblDistance.Location = New System.Drawing.Point(12, 145)
		Me.lblDistance.Size = New System.Drawing.Size(90, 17)
		Me.lblDistance.Text = "Distance :"
		Me.txtDistance.Location = New System.Drawing.Point(110, 142)
		Me.txtDistance.ReadOnly = True
		Me.txtDistance.Size = New System.Drawing.Size(80, 20)
		Me.txtDistance.TabStop = False
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(34, 178)
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 3
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(115, 178)
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdSave
		Me.CancelButton = Me.cmdCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(204, 213)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {lblSession, txtSession, lblOuting, txtOuting, lblPaceLaps, txtPaceLaps, lblLaps, txtLaps, lblTotalLaps, txtTotalLaps, lblDistance, txtDistance, cmdSave, cmdCancel})
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSession"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Session Data"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
