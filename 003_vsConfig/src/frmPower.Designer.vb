<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPower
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.gbxPower = New System.Windows.Forms.GroupBox
Me.cboPower = New System.Windows.Forms.ComboBox
Me.lblPower = New System.Windows.Forms.Label
Me.cmdSave = New System.Windows.Forms.Button
Me.cmdCancel = New System.Windows.Forms.Button
Me.gbxPower.SuspendLayout()
Me.SuspendLayout()
'
'gbxPower
'
Me.gbxPower.BackColor = System.Drawing.SystemColors.Window
Me.gbxPower.Controls.Add(Me.cboPower)
Me.gbxPower.Controls.Add(Me.lblPower)
Me.gbxPower.Location = New System.Drawing.Point(12, 12)
Me.gbxPower.Name = "gbxPower"
Me.gbxPower.Size = New System.Drawing.Size(249, 86)
Me.gbxPower.TabIndex = 4
Me.gbxPower.TabStop = False
Me.gbxPower.Text = "Options"
'
'cboPower
'
Me.cboPower.BackColor = System.Drawing.SystemColors.Window
Me.cboPower.Cursor = System.Windows.Forms.Cursors.Default
Me.cboPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cboPower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cboPower.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboPower.Location = New System.Drawing.Point(15, 45)
Me.cboPower.Name = "cboPower"
Me.cboPower.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboPower.Size = New System.Drawing.Size(204, 22)
Me.cboPower.TabIndex = 4
'
'lblPower
'
Me.lblPower.BackColor = System.Drawing.Color.Transparent
Me.lblPower.Cursor = System.Windows.Forms.Cursors.Default
Me.lblPower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblPower.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblPower.Location = New System.Drawing.Point(15, 25)
Me.lblPower.Name = "lblPower"
Me.lblPower.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblPower.Size = New System.Drawing.Size(129, 17)
Me.lblPower.TabIndex = 5
Me.lblPower.Text = "&Disable sensor power :"
'
'cmdSave
'
Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
Me.cmdSave.Location = New System.Drawing.Point(105, 115)
Me.cmdSave.Name = "cmdSave"
Me.cmdSave.Size = New System.Drawing.Size(75, 23)
Me.cmdSave.TabIndex = 45
Me.cmdSave.Text = "Save"
Me.cmdSave.UseVisualStyleBackColor = True
'
'cmdCancel
'
Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdCancel.Location = New System.Drawing.Point(186, 115)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
Me.cmdCancel.TabIndex = 44
Me.cmdCancel.Text = "Cancel"
Me.cmdCancel.UseVisualStyleBackColor = True
'
'frmPower
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(278, 152)
Me.Controls.Add(Me.cmdSave)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.gbxPower)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmPower"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "Power Options"
Me.gbxPower.ResumeLayout(False)
Me.ResumeLayout(False)

End Sub
	Friend WithEvents gbxPower As System.Windows.Forms.GroupBox
	Public WithEvents cboPower As System.Windows.Forms.ComboBox
	Public WithEvents lblPower As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
#End Region 
End Class
