<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChlRates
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
	Public WithEvents optRates5 As System.Windows.Forms.RadioButton
	Public WithEvents optRates6 As System.Windows.Forms.RadioButton
	Public WithEvents optRates7 As System.Windows.Forms.RadioButton
	Public WithEvents optRates8 As System.Windows.Forms.RadioButton
	Public WithEvents optRates9 As System.Windows.Forms.RadioButton
	Public WithEvents optRates4 As System.Windows.Forms.RadioButton
	Public WithEvents optRates3 As System.Windows.Forms.RadioButton
	Public WithEvents optRates2 As System.Windows.Forms.RadioButton
	Public WithEvents optRates1 As System.Windows.Forms.RadioButton
	Public WithEvents optRates0 As System.Windows.Forms.RadioButton
	Public WithEvents optRates10 As System.Windows.Forms.RadioButton
	Public WithEvents fraRates As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraRates = New System.Windows.Forms.GroupBox()
        Me.optRates5 = New System.Windows.Forms.RadioButton()
        Me.optRates6 = New System.Windows.Forms.RadioButton()
        Me.optRates7 = New System.Windows.Forms.RadioButton()
        Me.optRates8 = New System.Windows.Forms.RadioButton()
        Me.optRates9 = New System.Windows.Forms.RadioButton()
        Me.optRates4 = New System.Windows.Forms.RadioButton()
        Me.optRates3 = New System.Windows.Forms.RadioButton()
        Me.optRates2 = New System.Windows.Forms.RadioButton()
        Me.optRates1 = New System.Windows.Forms.RadioButton()
        Me.optRates0 = New System.Windows.Forms.RadioButton()
        Me.optRates10 = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.fraRates.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraRates
        '
        Me.fraRates.BackColor = System.Drawing.SystemColors.Control
        Me.fraRates.Controls.Add(Me.optRates5)
        Me.fraRates.Controls.Add(Me.optRates6)
        Me.fraRates.Controls.Add(Me.optRates7)
        Me.fraRates.Controls.Add(Me.optRates8)
        Me.fraRates.Controls.Add(Me.optRates9)
        Me.fraRates.Controls.Add(Me.optRates4)
        Me.fraRates.Controls.Add(Me.optRates3)
        Me.fraRates.Controls.Add(Me.optRates2)
        Me.fraRates.Controls.Add(Me.optRates1)
        Me.fraRates.Controls.Add(Me.optRates0)
        Me.fraRates.Controls.Add(Me.optRates10)
        Me.fraRates.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRates.Location = New System.Drawing.Point(12, 12)
        Me.fraRates.Name = "fraRates"
        Me.fraRates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRates.Size = New System.Drawing.Size(130, 295)
        Me.fraRates.TabIndex = 13
        Me.fraRates.TabStop = False
        Me.fraRates.Text = "Sample Rate"
        '
        'optRates5
        '
        Me.optRates5.BackColor = System.Drawing.SystemColors.Control
        Me.optRates5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates5.Location = New System.Drawing.Point(8, 144)
        Me.optRates5.Name = "optRates5"
        Me.optRates5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates5.Size = New System.Drawing.Size(57, 18)
        Me.optRates5.TabIndex = 5
        Me.optRates5.TabStop = True
        Me.optRates5.Tag = "5"
        Me.optRates5.Text = "20Hz"
        Me.optRates5.UseVisualStyleBackColor = False
        '
        'optRates6
        '
        Me.optRates6.BackColor = System.Drawing.SystemColors.Control
        Me.optRates6.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates6.Location = New System.Drawing.Point(8, 168)
        Me.optRates6.Name = "optRates6"
        Me.optRates6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates6.Size = New System.Drawing.Size(57, 18)
        Me.optRates6.TabIndex = 6
        Me.optRates6.TabStop = True
        Me.optRates6.Tag = "4"
        Me.optRates6.Text = "50Hz"
        Me.optRates6.UseVisualStyleBackColor = False
        '
        'optRates7
        '
        Me.optRates7.BackColor = System.Drawing.SystemColors.Control
        Me.optRates7.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates7.Location = New System.Drawing.Point(8, 192)
        Me.optRates7.Name = "optRates7"
        Me.optRates7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates7.Size = New System.Drawing.Size(57, 18)
        Me.optRates7.TabIndex = 7
        Me.optRates7.TabStop = True
        Me.optRates7.Tag = "3"
        Me.optRates7.Text = "100Hz"
        Me.optRates7.UseVisualStyleBackColor = False
        '
        'optRates8
        '
        Me.optRates8.BackColor = System.Drawing.SystemColors.Control
        Me.optRates8.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates8.Location = New System.Drawing.Point(8, 216)
        Me.optRates8.Name = "optRates8"
        Me.optRates8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates8.Size = New System.Drawing.Size(57, 18)
        Me.optRates8.TabIndex = 8
        Me.optRates8.TabStop = True
        Me.optRates8.Tag = "2"
        Me.optRates8.Text = "200Hz"
        Me.optRates8.UseVisualStyleBackColor = False
        '
        'optRates9
        '
        Me.optRates9.BackColor = System.Drawing.SystemColors.Control
        Me.optRates9.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates9.Location = New System.Drawing.Point(8, 240)
        Me.optRates9.Name = "optRates9"
        Me.optRates9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates9.Size = New System.Drawing.Size(57, 18)
        Me.optRates9.TabIndex = 9
        Me.optRates9.TabStop = True
        Me.optRates9.Tag = "1"
        Me.optRates9.Text = "500Hz"
        Me.optRates9.UseVisualStyleBackColor = False
        '
        'optRates4
        '
        Me.optRates4.BackColor = System.Drawing.SystemColors.Control
        Me.optRates4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates4.Location = New System.Drawing.Point(8, 120)
        Me.optRates4.Name = "optRates4"
        Me.optRates4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates4.Size = New System.Drawing.Size(57, 18)
        Me.optRates4.TabIndex = 4
        Me.optRates4.TabStop = True
        Me.optRates4.Tag = "6"
        Me.optRates4.Text = "10Hz"
        Me.optRates4.UseVisualStyleBackColor = False
        '
        'optRates3
        '
        Me.optRates3.BackColor = System.Drawing.SystemColors.Control
        Me.optRates3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates3.Location = New System.Drawing.Point(8, 96)
        Me.optRates3.Name = "optRates3"
        Me.optRates3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates3.Size = New System.Drawing.Size(57, 18)
        Me.optRates3.TabIndex = 3
        Me.optRates3.TabStop = True
        Me.optRates3.Tag = "7"
        Me.optRates3.Text = "5Hz"
        Me.optRates3.UseVisualStyleBackColor = False
        '
        'optRates2
        '
        Me.optRates2.BackColor = System.Drawing.SystemColors.Control
        Me.optRates2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates2.Location = New System.Drawing.Point(8, 72)
        Me.optRates2.Name = "optRates2"
        Me.optRates2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates2.Size = New System.Drawing.Size(57, 18)
        Me.optRates2.TabIndex = 2
        Me.optRates2.TabStop = True
        Me.optRates2.Tag = "8"
        Me.optRates2.Text = "2Hz"
        Me.optRates2.UseVisualStyleBackColor = False
        '
        'optRates1
        '
        Me.optRates1.BackColor = System.Drawing.SystemColors.Control
        Me.optRates1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates1.Location = New System.Drawing.Point(8, 48)
        Me.optRates1.Name = "optRates1"
        Me.optRates1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates1.Size = New System.Drawing.Size(57, 18)
        Me.optRates1.TabIndex = 1
        Me.optRates1.TabStop = True
        Me.optRates1.Tag = "9"
        Me.optRates1.Text = "1Hz"
        Me.optRates1.UseVisualStyleBackColor = False
        '
        'optRates0
        '
        Me.optRates0.BackColor = System.Drawing.SystemColors.Control
        Me.optRates0.Checked = True
        Me.optRates0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates0.Location = New System.Drawing.Point(8, 24)
        Me.optRates0.Name = "optRates0"
        Me.optRates0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates0.Size = New System.Drawing.Size(57, 18)
        Me.optRates0.TabIndex = 0
        Me.optRates0.TabStop = True
        Me.optRates0.Tag = "255"
        Me.optRates0.Text = "Off"
        Me.optRates0.UseVisualStyleBackColor = False
        '
        'optRates10
        '
        Me.optRates10.BackColor = System.Drawing.SystemColors.Control
        Me.optRates10.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRates10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRates10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRates10.Location = New System.Drawing.Point(8, 264)
        Me.optRates10.Name = "optRates10"
        Me.optRates10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRates10.Size = New System.Drawing.Size(67, 18)
        Me.optRates10.TabIndex = 10
        Me.optRates10.TabStop = True
        Me.optRates10.Tag = "0"
        Me.optRates10.Text = "1000Hz"
        Me.optRates10.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(158, 48)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 12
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
        Me.cmdOK.Location = New System.Drawing.Point(158, 19)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmChlRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(249, 320)
        Me.Controls.Add(Me.fraRates)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChlRates"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Channel"
        Me.fraRates.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
