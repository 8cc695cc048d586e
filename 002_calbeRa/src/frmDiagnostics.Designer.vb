<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagnostics
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents lvwDiagnostics As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Public WithEvents lblEnd As System.Windows.Forms.Label
	Public WithEvents lblStart As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblName = New System.Windows.Forms.Label
		Me.lvwDiagnostics = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.lblEnd = New System.Windows.Forms.Label
		Me.lblStart = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.lblName.BackColor = System.Drawing.Color.White
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblName.Location = New System.Drawing.Point(12, 19)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(217, 17)
		Me.lblName.TabIndex = 3
		Me.lblName.Text = "Name"
		Me.lvwDiagnostics.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
		Me.lvwDiagnostics.GridLines = True
		Me.lvwDiagnostics.Location = New System.Drawing.Point(12, 77)
		Me.lvwDiagnostics.MultiSelect = False
		Me.lvwDiagnostics.Name = "lvwDiagnostics"
		Me.lvwDiagnostics.Size = New System.Drawing.Size(478, 215)
		Me.lvwDiagnostics.TabIndex = 51
		Me.lvwDiagnostics.UseCompatibleStateImageBehavior = False
		Me.lvwDiagnostics.View = System.Windows.Forms.View.Details
		Me.ColumnHeader1.Text = "Channel"
		Me.ColumnHeader1.Width = 200
		Me.ColumnHeader2.Text = "Value"
		Me.ColumnHeader2.Width = 150
		Me.ColumnHeader3.Text = "Count"
		Me.ColumnHeader3.Width = 80
		Me.lblEnd.BackColor = System.Drawing.Color.White
		Me.lblEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEnd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEnd.Location = New System.Drawing.Point(244, 48)
		Me.lblEnd.Name = "lblEnd"
		Me.lblEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEnd.Size = New System.Drawing.Size(225, 17)
		Me.lblEnd.TabIndex = 53
		Me.lblEnd.Text = "End"
		Me.lblStart.BackColor = System.Drawing.Color.White
		Me.lblStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStart.Location = New System.Drawing.Point(12, 48)
		Me.lblStart.Name = "lblStart"
		Me.lblStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStart.Size = New System.Drawing.Size(217, 17)
		Me.lblStart.TabIndex = 52
		Me.lblStart.Text = "Start"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(502, 308)
		Me.Controls.Add(lblEnd)
		Me.Controls.Add(lblStart)
		Me.Controls.Add(lvwDiagnostics)
		Me.Controls.Add(lblName)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDiagnostics"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "frmDiagnostics"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
