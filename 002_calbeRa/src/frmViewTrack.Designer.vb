<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmViewTrack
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
	Public WithEvents picTrack As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.picTrack = New System.Windows.Forms.PictureBox
		CType(Me.picTrack, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.picTrack.BackColor = System.Drawing.Color.White
		Me.picTrack.Dock = System.Windows.Forms.DockStyle.Fill
		Me.picTrack.Location = New System.Drawing.Point(0, 0)
		Me.picTrack.Name = "picTrack"
		Me.picTrack.Size = New System.Drawing.Size(242, 223)
		Me.picTrack.TabIndex = 0
		Me.picTrack.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(242, 223)
		Me.Controls.Add(picTrack)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
		Me.Name = "frmViewTrack"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Track"
		CType(Me.picTrack, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
