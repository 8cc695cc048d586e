<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEditReports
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
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents cboType As System.Windows.Forms.ComboBox
	Public WithEvents lstChannels As System.Windows.Forms.ListBox
	Public WithEvents lblChannel As System.Windows.Forms.Label
	Public WithEvents cboChannel As System.Windows.Forms.ComboBox
	Public WithEvents lblMethod As System.Windows.Forms.Label
	Public WithEvents cboMethod As System.Windows.Forms.ComboBox
	Public WithEvents lblWhere As System.Windows.Forms.Label
	Public WithEvents cboWhere As System.Windows.Forms.ComboBox
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents cmdChange As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblName = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.lblType = New System.Windows.Forms.Label
		Me.cboType = New System.Windows.Forms.ComboBox
		Me.lstChannels = New System.Windows.Forms.ListBox
		Me.lblChannel = New System.Windows.Forms.Label
		Me.cboChannel = New System.Windows.Forms.ComboBox
		Me.lblMethod = New System.Windows.Forms.Label
		Me.cboMethod = New System.Windows.Forms.ComboBox
		Me.lblWhere = New System.Windows.Forms.Label
		Me.cboWhere = New System.Windows.Forms.ComboBox
		Me.cmdAdd = New System.Windows.Forms.Button
		Me.cmdChange = New System.Windows.Forms.Button
		Me.cmdDelete = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblName.Location = New System.Drawing.Point(8, 11)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(80, 14)
		Me.lblName.TabIndex = 0
		Me.lblName.Text = "Report &Name :"
		Me.txtName.MaxLength = 40
		Me.txtName.Location = New System.Drawing.Point(90, 8)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(250, 20)
		Me.txtName.TabIndex = 1
		Me.lblType.Location = New System.Drawing.Point(8, 37)
		Me.lblType.Name = "lblType"
		Me.lblType.Size = New System.Drawing.Size(80, 14)
		Me.lblType.TabIndex = 2
		Me.lblType.Text = "&Type :"
		Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboType.Location = New System.Drawing.Point(90, 34)
		Me.cboType.Name = "cboType"
		Me.cboType.Size = New System.Drawing.Size(130, 21)
		Me.cboType.TabIndex = 3
		Me.lstChannels.Location = New System.Drawing.Point(8, 64)
		Me.lstChannels.Name = "lstChannels"
		Me.lstChannels.Size = New System.Drawing.Size(332, 160)
		Me.lstChannels.TabIndex = 4
		Me.lblChannel.Location = New System.Drawing.Point(8, 235)
		Me.lblChannel.Name = "lblChannel"
		Me.lblChannel.Size = New System.Drawing.Size(80, 14)
		Me.lblChannel.TabIndex = 5
		Me.lblChannel.Text = "&Channel :"
		Me.cboChannel.MaxLength = 16
		Me.cboChannel.Location = New System.Drawing.Point(90, 232)
		Me.cboChannel.Name = "cboChannel"
		Me.cboChannel.Size = New System.Drawing.Size(165, 21)
		Me.cboChannel.TabIndex = 6
		Me.lblMethod.Location = New System.Drawing.Point(8, 261)
		Me.lblMethod.Name = "lblMethod"
		Me.lblMethod.Size = New System.Drawing.Size(80, 14)
		Me.lblMethod.TabIndex = 7
		Me.lblMethod.Text = "&Method :"
		Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMethod.Location = New System.Drawing.Point(90, 258)
		Me.cboMethod.Name = "cboMethod"
		Me.cboMethod.Size = New System.Drawing.Size(165, 21)
		Me.cboMethod.TabIndex = 8
		Me.lblWhere.Location = New System.Drawing.Point(8, 287)
		Me.lblWhere.Name = "lblWhere"
		Me.lblWhere.Size = New System.Drawing.Size(80, 14)
		Me.lblWhere.TabIndex = 9
		Me.lblWhere.Text = "&Where :"
		Me.cboWhere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboWhere.Location = New System.Drawing.Point(90, 284)
		Me.cboWhere.Name = "cboWhere"
		Me.cboWhere.Size = New System.Drawing.Size(165, 21)
		Me.cboWhere.TabIndex = 10
		Me.cmdAdd.UseVisualStyleBackColor = True
		Me.cmdAdd.Location = New System.Drawing.Point(265, 231)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
		Me.cmdAdd.TabIndex = 11
		Me.cmdAdd.Text = "&Add"
		Me.cmdChange.UseVisualStyleBackColor = True
		Me.cmdChange.Location = New System.Drawing.Point(265, 257)
		Me.cmdChange.Name = "cmdChange"
		Me.cmdChange.Size = New System.Drawing.Size(75, 23)
		Me.cmdChange.TabIndex = 12
		Me.cmdChange.Text = "C&hange"
		Me.cmdDelete.UseVisualStyleBackColor = True
		Me.cmdDelete.Location = New System.Drawing.Point(265, 283)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
		Me.cmdDelete.TabIndex = 13
		Me.cmdDelete.Text = "&Delete"
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdOK.Location = New System.Drawing.Point(184, 318)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 14
		Me.cmdOK.Text = "OK"
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdCancel.Location = New System.Drawing.Point(265, 318)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 15
		Me.cmdCancel.Text = "Cancel"
		Me.CancelButton = Me.cmdCancel
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(348, 349)
		Me.Controls.Add(lblName)
		Me.Controls.Add(txtName)
		Me.Controls.Add(lblType)
		Me.Controls.Add(cboType)
		Me.Controls.Add(lstChannels)
		Me.Controls.Add(lblChannel)
		Me.Controls.Add(cboChannel)
		Me.Controls.Add(lblMethod)
		Me.Controls.Add(cboMethod)
		Me.Controls.Add(lblWhere)
		Me.Controls.Add(cboWhere)
		Me.Controls.Add(cmdAdd)
		Me.Controls.Add(cmdChange)
		Me.Controls.Add(cmdDelete)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEditReports"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Edit Report"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
