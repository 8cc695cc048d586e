<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPower4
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
	Friend WithEvents gbxPower As System.Windows.Forms.GroupBox
	Public WithEvents cboPower As System.Windows.Forms.ComboBox
	Public WithEvents lblPower As System.Windows.Forms.Label
	Friend WithEvents gbxSave As System.Windows.Forms.GroupBox
	Friend WithEvents lblSave0 As System.Windows.Forms.Label
	Friend WithEvents cboSave0 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSave1 As System.Windows.Forms.Label
	Friend WithEvents cboSave1 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSave2 As System.Windows.Forms.Label
	Friend WithEvents cboSave2 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSave3 As System.Windows.Forms.Label
	Friend WithEvents cboSave3 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSave4 As System.Windows.Forms.Label
	Friend WithEvents cboSave4 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSave5 As System.Windows.Forms.Label
	Friend WithEvents cboSave5 As System.Windows.Forms.ComboBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.gbxPower = New System.Windows.Forms.GroupBox
		Me.cboPower = New System.Windows.Forms.ComboBox
		Me.lblPower = New System.Windows.Forms.Label
		Me.gbxSave = New System.Windows.Forms.GroupBox
		Me.lblSave0 = New System.Windows.Forms.Label
		Me.cboSave0 = New System.Windows.Forms.ComboBox
		Me.lblSave1 = New System.Windows.Forms.Label
		Me.cboSave1 = New System.Windows.Forms.ComboBox
		Me.lblSave2 = New System.Windows.Forms.Label
		Me.cboSave2 = New System.Windows.Forms.ComboBox
		Me.lblSave3 = New System.Windows.Forms.Label
		Me.cboSave3 = New System.Windows.Forms.ComboBox
		Me.lblSave4 = New System.Windows.Forms.Label
		Me.cboSave4 = New System.Windows.Forms.ComboBox
		Me.lblSave5 = New System.Windows.Forms.Label
		Me.cboSave5 = New System.Windows.Forms.ComboBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.gbxPower.SuspendLayout()
		Me.gbxSave.SuspendLayout()
		Me.SuspendLayout()
		Me.gbxPower.Controls.Add(Me.cboPower)
		Me.gbxPower.Controls.Add(Me.lblPower)
		Me.gbxPower.Location = New System.Drawing.Point(12, 12)
		Me.gbxPower.Name = "gbxPower"
		Me.gbxPower.Size = New System.Drawing.Size(249, 76)
		Me.gbxPower.TabIndex = 0
		Me.gbxPower.TabStop = False
		Me.gbxPower.Text = "Options"
		Me.lblPower.Location = New System.Drawing.Point(15, 20)
		Me.lblPower.Name = "lblPower"
		Me.lblPower.Size = New System.Drawing.Size(129, 17)
		Me.lblPower.Text = "&Disable sensor power :"
		Me.cboPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPower.Location = New System.Drawing.Point(15, 40)
		Me.cboPower.Name = "cboPower"
		Me.cboPower.Size = New System.Drawing.Size(219, 22)
		Me.cboPower.TabIndex = 0
		Me.gbxSave.Controls.Add(Me.lblSave0)
		Me.gbxSave.Controls.Add(Me.cboSave0)
		Me.gbxSave.Controls.Add(Me.lblSave1)
		Me.gbxSave.Controls.Add(Me.cboSave1)
		Me.gbxSave.Controls.Add(Me.lblSave2)
		Me.gbxSave.Controls.Add(Me.cboSave2)
		Me.gbxSave.Controls.Add(Me.lblSave3)
		Me.gbxSave.Controls.Add(Me.cboSave3)
		Me.gbxSave.Controls.Add(Me.lblSave4)
		Me.gbxSave.Controls.Add(Me.cboSave4)
		Me.gbxSave.Controls.Add(Me.lblSave5)
		Me.gbxSave.Controls.Add(Me.cboSave5)
		Me.gbxSave.Location = New System.Drawing.Point(12, 94)
		Me.gbxSave.Name = "gbxSave"
		Me.gbxSave.Size = New System.Drawing.Size(249, 192)
		Me.gbxSave.TabIndex = 1
		Me.gbxSave.TabStop = False
		Me.gbxSave.Text = "Power Save"
		Me.lblSave0.Location = New System.Drawing.Point(15, 23)
		Me.lblSave0.Name = "lblSave0"
		Me.lblSave0.Size = New System.Drawing.Size(80, 17)
		Me.lblSave0.Text = "Power save &1 :"
		Me.cboSave0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave0.Location = New System.Drawing.Point(100, 20)
		Me.cboSave0.Name = "cboSave0"
		Me.cboSave0.Size = New System.Drawing.Size(134, 22)
		Me.cboSave0.TabIndex = 0
		Me.lblSave1.Location = New System.Drawing.Point(15, 51)
		Me.lblSave1.Name = "lblSave1"
		Me.lblSave1.Size = New System.Drawing.Size(80, 17)
		Me.lblSave1.Text = "Power save &2 :"
		Me.cboSave1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave1.Location = New System.Drawing.Point(100, 48)
		Me.cboSave1.Name = "cboSave1"
		Me.cboSave1.Size = New System.Drawing.Size(134, 22)
		Me.cboSave1.TabIndex = 1
		Me.lblSave2.Location = New System.Drawing.Point(15, 79)
		Me.lblSave2.Name = "lblSave2"
		Me.lblSave2.Size = New System.Drawing.Size(80, 17)
		Me.lblSave2.Text = "Power save &3 :"
		Me.cboSave2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave2.Location = New System.Drawing.Point(100, 76)
		Me.cboSave2.Name = "cboSave2"
		Me.cboSave2.Size = New System.Drawing.Size(134, 22)
		Me.cboSave2.TabIndex = 2
		Me.lblSave3.Location = New System.Drawing.Point(15, 107)
		Me.lblSave3.Name = "lblSave3"
		Me.lblSave3.Size = New System.Drawing.Size(80, 17)
		Me.lblSave3.Text = "Power save &4 :"
		Me.cboSave3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave3.Location = New System.Drawing.Point(100, 104)
		Me.cboSave3.Name = "cboSave3"
		Me.cboSave3.Size = New System.Drawing.Size(134, 22)
		Me.cboSave3.TabIndex = 3
		Me.lblSave4.Location = New System.Drawing.Point(15, 135)
		Me.lblSave4.Name = "lblSave4"
		Me.lblSave4.Size = New System.Drawing.Size(80, 17)
		Me.lblSave4.Text = "Power save &5 :"
		Me.cboSave4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave4.Location = New System.Drawing.Point(100, 132)
		Me.cboSave4.Name = "cboSave4"
		Me.cboSave4.Size = New System.Drawing.Size(134, 22)
		Me.cboSave4.TabIndex = 4
		Me.lblSave5.Location = New System.Drawing.Point(15, 163)
		Me.lblSave5.Name = "lblSave5"
		Me.lblSave5.Size = New System.Drawing.Size(80, 17)
		Me.lblSave5.Text = "Power save &6 :"
		Me.cboSave5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSave5.Location = New System.Drawing.Point(100, 160)
		Me.cboSave5.Name = "cboSave5"
		Me.cboSave5.Size = New System.Drawing.Size(134, 22)
		Me.cboSave5.TabIndex = 5
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(105, 296)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 2
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(186, 296)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(278, 332)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.gbxSave)
		Me.Controls.Add(Me.gbxPower)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPower4"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Power Options"
		Me.gbxPower.ResumeLayout(False)
		Me.gbxSave.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
