<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmUserSplits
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
	Public WithEvents grdSplits As System.Windows.Forms.DataGridView
	Public WithEvents colSplit As System.Windows.Forms.DataGridViewTextBoxColumn
	Public WithEvents colDistance As System.Windows.Forms.DataGridViewTextBoxColumn
	Public WithEvents lblLength As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.grdSplits = New System.Windows.Forms.DataGridView
		Me.colSplit = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colDistance = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.lblLength = New System.Windows.Forms.Label
		CType(Me.grdSplits, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(144, 263)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(63, 263)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.grdSplits.AllowUserToAddRows = False
		Me.grdSplits.AllowUserToDeleteRows = False
		Me.grdSplits.AllowUserToResizeRows = False
		Me.grdSplits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSplit, Me.colDistance})
		Me.grdSplits.Location = New System.Drawing.Point(8, 28)
		Me.grdSplits.Name = "grdSplits"
		Me.grdSplits.RowHeadersVisible = False
		Me.grdSplits.Size = New System.Drawing.Size(211, 225)
		Me.grdSplits.TabIndex = 0
		Me.colSplit.HeaderText = "Split"
		Me.colSplit.Name = "colSplit"
		Me.colSplit.ReadOnly = True
		Me.colSplit.Width = 50
		Me.colDistance.HeaderText = "End Distance"
		Me.colDistance.Name = "colDistance"
		Me.colDistance.Width = 140
		Me.lblLength.Location = New System.Drawing.Point(8, 8)
		Me.lblLength.Name = "lblLength"
		Me.lblLength.Size = New System.Drawing.Size(211, 17)
		Me.lblLength.TabIndex = 3
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(227, 298)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(grdSplits)
		Me.Controls.Add(lblLength)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUserSplits"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "User Splits"
		CType(Me.grdSplits, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
