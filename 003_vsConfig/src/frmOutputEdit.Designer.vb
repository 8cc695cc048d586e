<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOutputEdit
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
	Public WithEvents chkEnable As System.Windows.Forms.CheckBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtThreshold = New System.Windows.Forms.TextBox
        Me.txtRPM = New System.Windows.Forms.TextBox
        Me.chkEnable = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.gbxCondition = New System.Windows.Forms.GroupBox
        Me.btn4 = New System.Windows.Forms.RadioButton
        Me.btn3 = New System.Windows.Forms.RadioButton
        Me.btn2 = New System.Windows.Forms.RadioButton
        Me.btn1 = New System.Windows.Forms.RadioButton
        Me.gbxChannel = New System.Windows.Forms.GroupBox
        Me.txtChannel = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboOut = New System.Windows.Forms.ComboBox
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.chkRPM = New System.Windows.Forms.CheckBox
        Me.lblOut = New System.Windows.Forms.Label
        Me.lblThreshold = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbxCondition.SuspendLayout()
        Me.gbxChannel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtThreshold
        '
        Me.txtThreshold.AcceptsReturn = True
        Me.txtThreshold.BackColor = System.Drawing.SystemColors.Window
        Me.txtThreshold.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThreshold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThreshold.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThreshold.Location = New System.Drawing.Point(97, 22)
        Me.txtThreshold.MaxLength = 0
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThreshold.Size = New System.Drawing.Size(74, 20)
        Me.txtThreshold.TabIndex = 23
        Me.txtThreshold.Text = "Text5"
        Me.ToolTip1.SetToolTip(Me.txtThreshold, "Alarm Upper Limit")
        '
        'txtRPM
        '
        Me.txtRPM.AcceptsReturn = True
        Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRPM.Location = New System.Drawing.Point(97, 106)
        Me.txtRPM.MaxLength = 0
        Me.txtRPM.Name = "txtRPM"
        Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRPM.Size = New System.Drawing.Size(74, 20)
        Me.txtRPM.TabIndex = 24
        Me.txtRPM.Text = "Text3"
        Me.ToolTip1.SetToolTip(Me.txtRPM, "Alarm Adjustment")
        '
        'chkEnable
        '
        Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
        Me.chkEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEnable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnable.Location = New System.Drawing.Point(39, 264)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnable.Size = New System.Drawing.Size(89, 17)
        Me.chkEnable.TabIndex = 13
        Me.chkEnable.Text = "&Enable Output"
        Me.chkEnable.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(265, 264)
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
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(184, 264)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'gbxCondition
        '
        Me.gbxCondition.Controls.Add(Me.btn4)
        Me.gbxCondition.Controls.Add(Me.btn3)
        Me.gbxCondition.Controls.Add(Me.btn2)
        Me.gbxCondition.Controls.Add(Me.btn1)
        Me.gbxCondition.Location = New System.Drawing.Point(210, 80)
        Me.gbxCondition.Name = "gbxCondition"
        Me.gbxCondition.Size = New System.Drawing.Size(130, 164)
        Me.gbxCondition.TabIndex = 16
        Me.gbxCondition.TabStop = False
        Me.gbxCondition.Text = "Condition"
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.SystemColors.Control
        Me.btn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn4.Location = New System.Drawing.Point(15, 95)
        Me.btn4.Name = "btn4"
        Me.btn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn4.Size = New System.Drawing.Size(97, 17)
        Me.btn4.TabIndex = 14
        Me.btn4.TabStop = True
        Me.btn4.Text = "&Not Equal To"
        Me.btn4.UseVisualStyleBackColor = False
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.SystemColors.Control
        Me.btn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn3.Location = New System.Drawing.Point(15, 71)
        Me.btn3.Name = "btn3"
        Me.btn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn3.Size = New System.Drawing.Size(97, 17)
        Me.btn3.TabIndex = 13
        Me.btn3.TabStop = True
        Me.btn3.Text = "&Equal To"
        Me.btn3.UseVisualStyleBackColor = False
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.SystemColors.Control
        Me.btn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn2.Location = New System.Drawing.Point(15, 46)
        Me.btn2.Name = "btn2"
        Me.btn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn2.Size = New System.Drawing.Size(97, 17)
        Me.btn2.TabIndex = 11
        Me.btn2.TabStop = True
        Me.btn2.Text = "&Less Than"
        Me.btn2.UseVisualStyleBackColor = False
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.SystemColors.Control
        Me.btn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn1.Location = New System.Drawing.Point(15, 23)
        Me.btn1.Name = "btn1"
        Me.btn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn1.Size = New System.Drawing.Size(97, 17)
        Me.btn1.TabIndex = 10
        Me.btn1.TabStop = True
        Me.btn1.Text = "&Greater Than"
        Me.btn1.UseVisualStyleBackColor = False
        '
        'gbxChannel
        '
        Me.gbxChannel.Controls.Add(Me.txtChannel)
        Me.gbxChannel.Controls.Add(Me.cmdBrowse)
        Me.gbxChannel.Location = New System.Drawing.Point(12, 12)
        Me.gbxChannel.Name = "gbxChannel"
        Me.gbxChannel.Size = New System.Drawing.Size(328, 60)
        Me.gbxChannel.TabIndex = 17
        Me.gbxChannel.TabStop = False
        Me.gbxChannel.Text = "Channel"
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(13, 29)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.ReadOnly = True
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(263, 20)
        Me.txtChannel.TabIndex = 4
        Me.txtChannel.Text = "Text1"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowse.Location = New System.Drawing.Point(288, 29)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowse.Size = New System.Drawing.Size(22, 20)
        Me.cmdBrowse.TabIndex = 5
        Me.cmdBrowse.TabStop = False
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboOut)
        Me.GroupBox1.Controls.Add(Me.txtThreshold)
        Me.GroupBox1.Controls.Add(Me.txtMask)
        Me.GroupBox1.Controls.Add(Me.txtRPM)
        Me.GroupBox1.Controls.Add(Me.chkRPM)
        Me.GroupBox1.Controls.Add(Me.lblOut)
        Me.GroupBox1.Controls.Add(Me.lblThreshold)
        Me.GroupBox1.Controls.Add(Me.lblMask)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(181, 166)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Output"
        '
        'cboOut
        '
        Me.cboOut.BackColor = System.Drawing.SystemColors.Window
        Me.cboOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOut.Location = New System.Drawing.Point(73, 132)
        Me.cboOut.Name = "cboOut"
        Me.cboOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOut.Size = New System.Drawing.Size(98, 22)
        Me.cboOut.TabIndex = 27
        '
        'txtMask
        '
        Me.txtMask.AcceptsReturn = True
        Me.txtMask.BackColor = System.Drawing.SystemColors.Window
        Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMask.Location = New System.Drawing.Point(97, 48)
        Me.txtMask.MaxLength = 0
        Me.txtMask.Name = "txtMask"
        Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMask.Size = New System.Drawing.Size(74, 20)
        Me.txtMask.TabIndex = 26
        Me.txtMask.Text = "Text1"
        '
        'chkRPM
        '
        Me.chkRPM.BackColor = System.Drawing.SystemColors.Control
        Me.chkRPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRPM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRPM.Location = New System.Drawing.Point(17, 83)
        Me.chkRPM.Name = "chkRPM"
        Me.chkRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRPM.Size = New System.Drawing.Size(137, 17)
        Me.chkRPM.TabIndex = 25
        Me.chkRPM.Text = "RPM &Qualified"
        Me.chkRPM.UseVisualStyleBackColor = False
        '
        'lblOut
        '
        Me.lblOut.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOut.Location = New System.Drawing.Point(12, 135)
        Me.lblOut.Name = "lblOut"
        Me.lblOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut.Size = New System.Drawing.Size(65, 17)
        Me.lblOut.TabIndex = 31
        Me.lblOut.Text = "Output :"
        '
        'lblThreshold
        '
        Me.lblThreshold.BackColor = System.Drawing.SystemColors.Control
        Me.lblThreshold.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThreshold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThreshold.Location = New System.Drawing.Point(12, 25)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThreshold.Size = New System.Drawing.Size(65, 17)
        Me.lblThreshold.TabIndex = 30
        Me.lblThreshold.Text = "&Threshold :"
        '
        'lblMask
        '
        Me.lblMask.BackColor = System.Drawing.SystemColors.Control
        Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMask.Location = New System.Drawing.Point(12, 51)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMask.Size = New System.Drawing.Size(65, 17)
        Me.lblMask.TabIndex = 29
        Me.lblMask.Text = "&MaskTime :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "&RPM Limit :"
        '
        'frmOutputEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(355, 301)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbxChannel)
        Me.Controls.Add(Me.gbxCondition)
        Me.Controls.Add(Me.chkEnable)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutputEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Outputs"
        Me.gbxCondition.ResumeLayout(False)
        Me.gbxChannel.ResumeLayout(False)
        Me.gbxChannel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxCondition As System.Windows.Forms.GroupBox
    Public WithEvents btn4 As System.Windows.Forms.RadioButton
    Public WithEvents btn3 As System.Windows.Forms.RadioButton
    Public WithEvents btn2 As System.Windows.Forms.RadioButton
    Public WithEvents btn1 As System.Windows.Forms.RadioButton
    Friend WithEvents gbxChannel As System.Windows.Forms.GroupBox
    Public WithEvents txtChannel As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cboOut As System.Windows.Forms.ComboBox
    Public WithEvents txtThreshold As System.Windows.Forms.TextBox
    Public WithEvents txtMask As System.Windows.Forms.TextBox
    Public WithEvents txtRPM As System.Windows.Forms.TextBox
    Public WithEvents chkRPM As System.Windows.Forms.CheckBox
    Public WithEvents lblOut As System.Windows.Forms.Label
    Public WithEvents lblThreshold As System.Windows.Forms.Label
    Public WithEvents lblMask As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
