<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSysSpeed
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
	Public WithEvents cboECU As System.Windows.Forms.ComboBox
	Public WithEvents chkSpeed7 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed6 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed5 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed4 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed3 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed2 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed1 As System.Windows.Forms.CheckBox
	Public WithEvents chkSpeed0 As System.Windows.Forms.CheckBox
	Public WithEvents fraInputs As System.Windows.Forms.GroupBox
	Public WithEvents optSpeed3 As System.Windows.Forms.RadioButton
	Public WithEvents optSpeed2 As System.Windows.Forms.RadioButton
	Public WithEvents optSpeed1 As System.Windows.Forms.RadioButton
	Public WithEvents optSpeed0 As System.Windows.Forms.RadioButton
	Public WithEvents fraMode As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblECU As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboECU = New System.Windows.Forms.ComboBox()
        Me.fraInputs = New System.Windows.Forms.GroupBox()
        Me.chkSpeed7 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed6 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed5 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed4 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed3 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed2 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed1 = New System.Windows.Forms.CheckBox()
        Me.chkSpeed0 = New System.Windows.Forms.CheckBox()
        Me.fraMode = New System.Windows.Forms.GroupBox()
        Me.optSpeed3 = New System.Windows.Forms.RadioButton()
        Me.optSpeed2 = New System.Windows.Forms.RadioButton()
        Me.optSpeed1 = New System.Windows.Forms.RadioButton()
        Me.optSpeed0 = New System.Windows.Forms.RadioButton()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblECU = New System.Windows.Forms.Label()
        Me.fraInputs.SuspendLayout()
        Me.fraMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboECU
        '
        Me.cboECU.BackColor = System.Drawing.SystemColors.Window
        Me.cboECU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboECU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboECU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboECU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboECU.Location = New System.Drawing.Point(144, 176)
        Me.cboECU.Name = "cboECU"
        Me.cboECU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboECU.Size = New System.Drawing.Size(193, 22)
        Me.cboECU.TabIndex = 16
        '
        'fraInputs
        '
        Me.fraInputs.BackColor = System.Drawing.SystemColors.Control
        Me.fraInputs.Controls.Add(Me.chkSpeed7)
        Me.fraInputs.Controls.Add(Me.chkSpeed6)
        Me.fraInputs.Controls.Add(Me.chkSpeed5)
        Me.fraInputs.Controls.Add(Me.chkSpeed4)
        Me.fraInputs.Controls.Add(Me.chkSpeed3)
        Me.fraInputs.Controls.Add(Me.chkSpeed2)
        Me.fraInputs.Controls.Add(Me.chkSpeed1)
        Me.fraInputs.Controls.Add(Me.chkSpeed0)
        Me.fraInputs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInputs.Location = New System.Drawing.Point(8, 8)
        Me.fraInputs.Name = "fraInputs"
        Me.fraInputs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInputs.Size = New System.Drawing.Size(121, 217)
        Me.fraInputs.TabIndex = 14
        Me.fraInputs.TabStop = False
        Me.fraInputs.Text = "Active Inputs"
        '
        'chkSpeed7
        '
        Me.chkSpeed7.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed7.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed7.Enabled = False
        Me.chkSpeed7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed7.Location = New System.Drawing.Point(8, 168)
        Me.chkSpeed7.Name = "chkSpeed7"
        Me.chkSpeed7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed7.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed7.TabIndex = 6
        Me.chkSpeed7.Text = "Digital 7"
        Me.chkSpeed7.UseVisualStyleBackColor = False
        '
        'chkSpeed6
        '
        Me.chkSpeed6.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed6.Enabled = False
        Me.chkSpeed6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed6.Location = New System.Drawing.Point(8, 192)
        Me.chkSpeed6.Name = "chkSpeed6"
        Me.chkSpeed6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed6.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed6.TabIndex = 7
        Me.chkSpeed6.Text = "Digital 8"
        Me.chkSpeed6.UseVisualStyleBackColor = False
        '
        'chkSpeed5
        '
        Me.chkSpeed5.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed5.Enabled = False
        Me.chkSpeed5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed5.Location = New System.Drawing.Point(8, 144)
        Me.chkSpeed5.Name = "chkSpeed5"
        Me.chkSpeed5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed5.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed5.TabIndex = 5
        Me.chkSpeed5.Text = "Digital 6"
        Me.chkSpeed5.UseVisualStyleBackColor = False
        '
        'chkSpeed4
        '
        Me.chkSpeed4.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed4.Enabled = False
        Me.chkSpeed4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed4.Location = New System.Drawing.Point(8, 120)
        Me.chkSpeed4.Name = "chkSpeed4"
        Me.chkSpeed4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed4.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed4.TabIndex = 4
        Me.chkSpeed4.Text = "Digital 5"
        Me.chkSpeed4.UseVisualStyleBackColor = False
        '
        'chkSpeed3
        '
        Me.chkSpeed3.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed3.Location = New System.Drawing.Point(8, 96)
        Me.chkSpeed3.Name = "chkSpeed3"
        Me.chkSpeed3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed3.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed3.TabIndex = 3
        Me.chkSpeed3.Text = "Digital 4"
        Me.chkSpeed3.UseVisualStyleBackColor = False
        '
        'chkSpeed2
        '
        Me.chkSpeed2.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed2.Location = New System.Drawing.Point(8, 72)
        Me.chkSpeed2.Name = "chkSpeed2"
        Me.chkSpeed2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed2.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed2.TabIndex = 2
        Me.chkSpeed2.Text = "Digital 3"
        Me.chkSpeed2.UseVisualStyleBackColor = False
        '
        'chkSpeed1
        '
        Me.chkSpeed1.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed1.Location = New System.Drawing.Point(8, 48)
        Me.chkSpeed1.Name = "chkSpeed1"
        Me.chkSpeed1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed1.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed1.TabIndex = 1
        Me.chkSpeed1.Text = "Digital 2"
        Me.chkSpeed1.UseVisualStyleBackColor = False
        '
        'chkSpeed0
        '
        Me.chkSpeed0.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpeed0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpeed0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpeed0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpeed0.Location = New System.Drawing.Point(8, 24)
        Me.chkSpeed0.Name = "chkSpeed0"
        Me.chkSpeed0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpeed0.Size = New System.Drawing.Size(105, 17)
        Me.chkSpeed0.TabIndex = 0
        Me.chkSpeed0.Text = "Digital 1"
        Me.chkSpeed0.UseVisualStyleBackColor = False
        '
        'fraMode
        '
        Me.fraMode.BackColor = System.Drawing.SystemColors.Control
        Me.fraMode.Controls.Add(Me.optSpeed3)
        Me.fraMode.Controls.Add(Me.optSpeed2)
        Me.fraMode.Controls.Add(Me.optSpeed1)
        Me.fraMode.Controls.Add(Me.optSpeed0)
        Me.fraMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMode.Location = New System.Drawing.Point(136, 8)
        Me.fraMode.Name = "fraMode"
        Me.fraMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMode.Size = New System.Drawing.Size(121, 129)
        Me.fraMode.TabIndex = 13
        Me.fraMode.TabStop = False
        Me.fraMode.Text = "Mode"
        '
        'optSpeed3
        '
        Me.optSpeed3.BackColor = System.Drawing.SystemColors.Control
        Me.optSpeed3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSpeed3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpeed3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpeed3.Location = New System.Drawing.Point(8, 96)
        Me.optSpeed3.Name = "optSpeed3"
        Me.optSpeed3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSpeed3.Size = New System.Drawing.Size(89, 17)
        Me.optSpeed3.TabIndex = 15
        Me.optSpeed3.TabStop = True
        Me.optSpeed3.Text = "ECU Channel"
        Me.optSpeed3.UseVisualStyleBackColor = False
        '
        'optSpeed2
        '
        Me.optSpeed2.BackColor = System.Drawing.SystemColors.Control
        Me.optSpeed2.Checked = True
        Me.optSpeed2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSpeed2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpeed2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpeed2.Location = New System.Drawing.Point(8, 72)
        Me.optSpeed2.Name = "optSpeed2"
        Me.optSpeed2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSpeed2.Size = New System.Drawing.Size(73, 17)
        Me.optSpeed2.TabIndex = 10
        Me.optSpeed2.TabStop = True
        Me.optSpeed2.Text = "Average"
        Me.optSpeed2.UseVisualStyleBackColor = False
        '
        'optSpeed1
        '
        Me.optSpeed1.BackColor = System.Drawing.SystemColors.Control
        Me.optSpeed1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSpeed1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpeed1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpeed1.Location = New System.Drawing.Point(8, 48)
        Me.optSpeed1.Name = "optSpeed1"
        Me.optSpeed1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSpeed1.Size = New System.Drawing.Size(73, 17)
        Me.optSpeed1.TabIndex = 9
        Me.optSpeed1.TabStop = True
        Me.optSpeed1.Text = "Maximum"
        Me.optSpeed1.UseVisualStyleBackColor = False
        '
        'optSpeed0
        '
        Me.optSpeed0.BackColor = System.Drawing.SystemColors.Control
        Me.optSpeed0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSpeed0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpeed0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpeed0.Location = New System.Drawing.Point(8, 24)
        Me.optSpeed0.Name = "optSpeed0"
        Me.optSpeed0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSpeed0.Size = New System.Drawing.Size(73, 17)
        Me.optSpeed0.TabIndex = 8
        Me.optSpeed0.TabStop = True
        Me.optSpeed0.Text = "Minimum"
        Me.optSpeed0.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(272, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(272, 48)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblECU
        '
        Me.lblECU.BackColor = System.Drawing.SystemColors.Control
        Me.lblECU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblECU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblECU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblECU.Location = New System.Drawing.Point(144, 160)
        Me.lblECU.Name = "lblECU"
        Me.lblECU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblECU.Size = New System.Drawing.Size(169, 17)
        Me.lblECU.TabIndex = 17
        Me.lblECU.Text = "&System Speed:"
        '
        'frmSysSpeed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(354, 235)
        Me.Controls.Add(Me.cboECU)
        Me.Controls.Add(Me.fraInputs)
        Me.Controls.Add(Me.fraMode)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblECU)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSysSpeed"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Speed"
        Me.fraInputs.ResumeLayout(False)
        Me.fraMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
