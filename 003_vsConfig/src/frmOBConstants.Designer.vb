<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOBConstants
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
	Public WithEvents grdConstants As System.Windows.Forms.DataGridView
	Public WithEvents colLabel As System.Windows.Forms.DataGridViewTextBoxColumn
	Public WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.grdConstants = New System.Windows.Forms.DataGridView
		Me.colLabel = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn
		CType(Me.grdConstants, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(301, 277)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(220, 277)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.grdConstants.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLabel, Me.colValue})
		Me.grdConstants.Location = New System.Drawing.Point(8, 8)
		Me.grdConstants.Name = "grdConstants"
		Me.grdConstants.RowHeadersWidth = 24
		Me.grdConstants.Size = New System.Drawing.Size(368, 260)
		Me.grdConstants.TabIndex = 0
		Me.colLabel.HeaderText = "Constant"
		Me.colLabel.MaxInputLength = 32
		Me.colLabel.Name = "colLabel"
		Me.colLabel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colLabel.Width = 200
		Me.colValue.HeaderText = "Value"
		Me.colValue.Name = "colValue"
		Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colValue.Width = 120
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(388, 312)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(grdConstants)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOBConstants"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Onboard Constants"
		CType(Me.grdConstants, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
