<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFilters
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
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents cboType As System.Windows.Forms.ComboBox
	Public WithEvents lblPoints As System.Windows.Forms.Label
	Public WithEvents txtPoints As System.Windows.Forms.TextBox
	Public WithEvents lblWindow As System.Windows.Forms.Label
	Public WithEvents cboWindow As System.Windows.Forms.ComboBox
	Public WithEvents lblKernel As System.Windows.Forms.Label
	Public WithEvents txtKernel As System.Windows.Forms.TextBox
	Public WithEvents lblLow As System.Windows.Forms.Label
	Public WithEvents txtLow As System.Windows.Forms.TextBox
	Public WithEvents lblHigh As System.Windows.Forms.Label
	Public WithEvents txtHigh As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblType = New System.Windows.Forms.Label
		Me.cboType = New System.Windows.Forms.ComboBox
		Me.lblPoints = New System.Windows.Forms.Label
		Me.txtPoints = New System.Windows.Forms.TextBox
		Me.lblWindow = New System.Windows.Forms.Label
		Me.cboWindow = New System.Windows.Forms.ComboBox
		Me.lblKernel = New System.Windows.Forms.Label
		Me.txtKernel = New System.Windows.Forms.TextBox
		Me.lblLow = New System.Windows.Forms.Label
		Me.txtLow = New System.Windows.Forms.TextBox
		Me.lblHigh = New System.Windows.Forms.Label
		Me.txtHigh = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblType.Location = New System.Drawing.Point(8, 11)
		Me.lblType.Name = "lblType"
		Me.lblType.Size = New System.Drawing.Size(100, 14)
		Me.lblType.TabIndex = 0
		Me.lblType.Text = "Filter &Type :"
		Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboType.Location = New System.Drawing.Point(112, 8)
		Me.cboType.Name = "cboType"
		Me.cboType.Size = New System.Drawing.Size(130, 21)
		Me.cboType.TabIndex = 1
		Me.lblPoints.Location = New System.Drawing.Point(8, 38)
		Me.lblPoints.Name = "lblPoints"
		Me.lblPoints.Size = New System.Drawing.Size(100, 14)
		Me.lblPoints.TabIndex = 2
		Me.lblPoints.Text = "Smooth &Points :"
		Me.txtPoints.Location = New System.Drawing.Point(112, 35)
		Me.txtPoints.Name = "txtPoints"
		Me.txtPoints.Size = New System.Drawing.Size(60, 20)
		Me.txtPoints.TabIndex = 3
		Me.lblWindow.Location = New System.Drawing.Point(8, 65)
		Me.lblWindow.Name = "lblWindow"
		Me.lblWindow.Size = New System.Drawing.Size(100, 14)
		Me.lblWindow.TabIndex = 4
		Me.lblWindow.Text = "&Window :"
		Me.cboWindow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboWindow.Location = New System.Drawing.Point(112, 62)
		Me.cboWindow.Name = "cboWindow"
		Me.cboWindow.Size = New System.Drawing.Size(130, 21)
		Me.cboWindow.TabIndex = 5
		Me.lblKernel.Location = New System.Drawing.Point(8, 92)
		Me.lblKernel.Name = "lblKernel"
		Me.lblKernel.Size = New System.Drawing.Size(100, 14)
		Me.lblKernel.TabIndex = 6
		Me.lblKernel.Text = "&Kernel (10-200) :"
		Me.txtKernel.Location = New System.Drawing.Point(112, 89)
		Me.txtKernel.Name = "txtKernel"
		Me.txtKernel.Size = New System.Drawing.Size(60, 20)
		Me.txtKernel.TabIndex = 7
		Me.lblLow.Location = New System.Drawing.Point(8, 119)
		Me.lblLow.Name = "lblLow"
		Me.lblLow.Size = New System.Drawing.Size(100, 14)
		Me.lblLow.TabIndex = 8
		Me.lblLow.Text = "&Low Cut-off (Hz) :"
		Me.txtLow.Location = New System.Drawing.Point(112, 116)
		Me.txtLow.Name = "txtLow"
		Me.txtLow.Size = New System.Drawing.Size(60, 20)
		Me.txtLow.TabIndex = 9
		Me.lblHigh.Location = New System.Drawing.Point(8, 146)
		Me.lblHigh.Name = "lblHigh"
		Me.lblHigh.Size = New System.Drawing.Size(100, 14)
		Me.lblHigh.TabIndex = 10
		Me.lblHigh.Text = "&High Cut-off (Hz) :"
		Me.txtHigh.Location = New System.Drawing.Point(112, 143)
		Me.txtHigh.Name = "txtHigh"
		Me.txtHigh.Size = New System.Drawing.Size(60, 20)
		Me.txtHigh.TabIndex = 11
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdOK.Location = New System.Drawing.Point(86, 176)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 12
		Me.cmdOK.Text = "OK"
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdCancel.Location = New System.Drawing.Point(167, 176)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 13
		Me.cmdCancel.Text = "Cancel"
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(250, 207)
		Me.Controls.Add(lblType)
		Me.Controls.Add(cboType)
		Me.Controls.Add(lblPoints)
		Me.Controls.Add(txtPoints)
		Me.Controls.Add(lblWindow)
		Me.Controls.Add(cboWindow)
		Me.Controls.Add(lblKernel)
		Me.Controls.Add(txtKernel)
		Me.Controls.Add(lblLow)
		Me.Controls.Add(txtLow)
		Me.Controls.Add(lblHigh)
		Me.Controls.Add(txtHigh)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFilters"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Filter"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
