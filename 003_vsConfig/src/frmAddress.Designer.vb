<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAddress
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
	Public WithEvents lblAddress As System.Windows.Forms.Label
	Public WithEvents txtAddress As System.Windows.Forms.TextBox
	Public WithEvents lblBytes As System.Windows.Forms.Label
	Public WithEvents txtBytes As System.Windows.Forms.TextBox
	Public WithEvents lblValue As System.Windows.Forms.Label
	Public WithEvents txtValue As System.Windows.Forms.TextBox
	Public WithEvents cmdRead As System.Windows.Forms.Button
	Public WithEvents cmdWrite As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lstData As System.Windows.Forms.ListBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblAddress = New System.Windows.Forms.Label
		Me.txtAddress = New System.Windows.Forms.TextBox
		Me.lblBytes = New System.Windows.Forms.Label
		Me.txtBytes = New System.Windows.Forms.TextBox
		Me.lblValue = New System.Windows.Forms.Label
		Me.txtValue = New System.Windows.Forms.TextBox
		Me.cmdRead = New System.Windows.Forms.Button
		Me.cmdWrite = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.lstData = New System.Windows.Forms.ListBox
		Me.SuspendLayout()
		Me.lblAddress.Location = New System.Drawing.Point(12, 15)
		Me.lblAddress.Size = New System.Drawing.Size(80, 17)
		Me.lblAddress.Text = "Address (Hex) :"
		Me.txtAddress.Location = New System.Drawing.Point(95, 12)
		Me.txtAddress.Size = New System.Drawing.Size(60, 20)
		Me.txtAddress.TabIndex = 0
		Me.lblBytes.Location = New System.Drawing.Point(170, 15)
		Me.lblBytes.Size = New System.Drawing.Size(45, 17)
		Me.lblBytes.Text = "Bytes :"
		Me.txtBytes.Location = New System.Drawing.Point(215, 12)
		Me.txtBytes.Size = New System.Drawing.Size(40, 20)
		Me.txtBytes.TabIndex = 1
		Me.cmdRead.Location = New System.Drawing.Point(270, 10)
		Me.cmdRead.Size = New System.Drawing.Size(75, 23)
		Me.cmdRead.TabIndex = 2
		Me.cmdRead.Text = "&Read"
		Me.cmdRead.UseVisualStyleBackColor = True
		Me.lblValue.Location = New System.Drawing.Point(12, 44)
		Me.lblValue.Size = New System.Drawing.Size(80, 17)
		Me.lblValue.Text = "Value (Hex) :"
		Me.txtValue.Location = New System.Drawing.Point(95, 41)
		Me.txtValue.Size = New System.Drawing.Size(60, 20)
		Me.txtValue.TabIndex = 3
		Me.cmdWrite.Location = New System.Drawing.Point(270, 39)
		Me.cmdWrite.Size = New System.Drawing.Size(75, 23)
		Me.cmdWrite.TabIndex = 4
		Me.cmdWrite.Text = "&Write"
		Me.cmdWrite.UseVisualStyleBackColor = True
		Me.lstData.Font = New System.Drawing.Font("Courier New", 8!)
		Me.lstData.Location = New System.Drawing.Point(12, 72)
		Me.lstData.Size = New System.Drawing.Size(414, 290)
		Me.lstData.TabIndex = 5
		Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdClose.Location = New System.Drawing.Point(351, 372)
		Me.cmdClose.Size = New System.Drawing.Size(75, 23)
		Me.cmdClose.TabIndex = 6
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		Me.AcceptButton = Me.cmdRead
		Me.CancelButton = Me.cmdClose
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(438, 407)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {lblAddress, txtAddress, lblBytes, txtBytes, cmdRead, lblValue, txtValue, cmdWrite, lstData, cmdClose})
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAddress"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Read / Write Data"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
