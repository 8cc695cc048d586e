<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogEdit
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtLimit = New System.Windows.Forms.TextBox()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.cboChannel = New System.Windows.Forms.ComboBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.optUnder = New System.Windows.Forms.RadioButton()
		Me.optOver = New System.Windows.Forms.RadioButton()
		Me.lblThreshold = New System.Windows.Forms.Label()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtLimit
		'
		Me.txtLimit.AcceptsReturn = True
		Me.txtLimit.BackColor = System.Drawing.SystemColors.Window
		Me.txtLimit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLimit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLimit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLimit.Location = New System.Drawing.Point(13, 46)
		Me.txtLimit.MaxLength = 0
		Me.txtLimit.Name = "txtLimit"
		Me.txtLimit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLimit.Size = New System.Drawing.Size(95, 20)
		Me.txtLimit.TabIndex = 8
		Me.txtLimit.Text = "Text5"
		Me.ToolTip1.SetToolTip(Me.txtLimit, "Alarm Upper Limit")
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(178, 166)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(97, 166)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.cboChannel)
		Me.GroupBox1.Location = New System.Drawing.Point(11, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(243, 60)
		Me.GroupBox1.TabIndex = 9
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Channel"
		'
		'cboChannel
		'
		Me.cboChannel.BackColor = System.Drawing.SystemColors.Window
		Me.cboChannel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboChannel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboChannel.Location = New System.Drawing.Point(13, 19)
		Me.cboChannel.Name = "cboChannel"
		Me.cboChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboChannel.Size = New System.Drawing.Size(211, 22)
		Me.cboChannel.TabIndex = 9
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.optUnder)
		Me.GroupBox2.Controls.Add(Me.optOver)
		Me.GroupBox2.Controls.Add(Me.txtLimit)
		Me.GroupBox2.Controls.Add(Me.lblThreshold)
		Me.GroupBox2.Location = New System.Drawing.Point(11, 78)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(243, 81)
		Me.GroupBox2.TabIndex = 10
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Limits"
		'
		'optUnder
		'
		Me.optUnder.BackColor = System.Drawing.SystemColors.Control
		Me.optUnder.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnder.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnder.Location = New System.Drawing.Point(167, 26)
		Me.optUnder.Name = "optUnder"
		Me.optUnder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnder.Size = New System.Drawing.Size(66, 17)
		Me.optUnder.TabIndex = 9
		Me.optUnder.TabStop = True
		Me.optUnder.Text = "Under"
		Me.optUnder.UseVisualStyleBackColor = False
		'
		'optOver
		'
		Me.optOver.BackColor = System.Drawing.SystemColors.Control
		Me.optOver.Cursor = System.Windows.Forms.Cursors.Default
		Me.optOver.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOver.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOver.Location = New System.Drawing.Point(167, 49)
		Me.optOver.Name = "optOver"
		Me.optOver.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optOver.Size = New System.Drawing.Size(57, 17)
		Me.optOver.TabIndex = 10
		Me.optOver.TabStop = True
		Me.optOver.Text = "Over"
		Me.optOver.UseVisualStyleBackColor = False
		'
		'lblThreshold
		'
		Me.lblThreshold.BackColor = System.Drawing.SystemColors.Control
		Me.lblThreshold.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblThreshold.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblThreshold.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblThreshold.Location = New System.Drawing.Point(10, 26)
		Me.lblThreshold.Name = "lblThreshold"
		Me.lblThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblThreshold.Size = New System.Drawing.Size(65, 17)
		Me.lblThreshold.TabIndex = 11
		Me.lblThreshold.Text = "&Threshold :"
		'
		'frmLogEdit
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(271, 201)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLogEdit"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Edit Logbook"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents cboChannel As System.Windows.Forms.ComboBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents optUnder As System.Windows.Forms.RadioButton
	Public WithEvents optOver As System.Windows.Forms.RadioButton
	Public WithEvents txtLimit As System.Windows.Forms.TextBox
	Public WithEvents lblThreshold As System.Windows.Forms.Label
#End Region 
End Class
