<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelemRates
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
	Public WithEvents optTelem10 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem9 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem8 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem5 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem6 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem7 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem4 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem3 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem2 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem1 As System.Windows.Forms.RadioButton
	Public WithEvents optTelem0 As System.Windows.Forms.RadioButton
	Public WithEvents _fraRates_2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._fraRates_2 = New System.Windows.Forms.GroupBox
        Me.optTelem10 = New System.Windows.Forms.RadioButton
        Me.optTelem9 = New System.Windows.Forms.RadioButton
        Me.optTelem8 = New System.Windows.Forms.RadioButton
        Me.optTelem5 = New System.Windows.Forms.RadioButton
        Me.optTelem6 = New System.Windows.Forms.RadioButton
        Me.optTelem7 = New System.Windows.Forms.RadioButton
        Me.optTelem4 = New System.Windows.Forms.RadioButton
        Me.optTelem3 = New System.Windows.Forms.RadioButton
        Me.optTelem2 = New System.Windows.Forms.RadioButton
        Me.optTelem1 = New System.Windows.Forms.RadioButton
        Me.optTelem0 = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._fraRates_2.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fraRates_2
        '
        Me._fraRates_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraRates_2.Controls.Add(Me.optTelem10)
        Me._fraRates_2.Controls.Add(Me.optTelem9)
        Me._fraRates_2.Controls.Add(Me.optTelem8)
        Me._fraRates_2.Controls.Add(Me.optTelem5)
        Me._fraRates_2.Controls.Add(Me.optTelem6)
        Me._fraRates_2.Controls.Add(Me.optTelem7)
        Me._fraRates_2.Controls.Add(Me.optTelem4)
        Me._fraRates_2.Controls.Add(Me.optTelem3)
        Me._fraRates_2.Controls.Add(Me.optTelem2)
        Me._fraRates_2.Controls.Add(Me.optTelem1)
        Me._fraRates_2.Controls.Add(Me.optTelem0)
        Me._fraRates_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraRates_2.Location = New System.Drawing.Point(8, 8)
        Me._fraRates_2.Name = "_fraRates_2"
        Me._fraRates_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraRates_2.Size = New System.Drawing.Size(118, 295)
        Me._fraRates_2.TabIndex = 13
        Me._fraRates_2.TabStop = False
        Me._fraRates_2.Text = "Sample Rate"
        '
        'optTelem10
        '
        Me.optTelem10.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem10.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem10.Enabled = False
        Me.optTelem10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem10.Location = New System.Drawing.Point(8, 264)
        Me.optTelem10.Name = "optTelem10"
        Me.optTelem10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem10.Size = New System.Drawing.Size(68, 18)
        Me.optTelem10.TabIndex = 10
        Me.optTelem10.TabStop = True
        Me.optTelem10.Tag = "0"
        Me.optTelem10.Text = "1000Hz"
        Me.optTelem10.UseVisualStyleBackColor = False
        '
        'optTelem9
        '
        Me.optTelem9.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem9.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem9.Enabled = False
        Me.optTelem9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem9.Location = New System.Drawing.Point(8, 240)
        Me.optTelem9.Name = "optTelem9"
        Me.optTelem9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem9.Size = New System.Drawing.Size(57, 18)
        Me.optTelem9.TabIndex = 9
        Me.optTelem9.TabStop = True
        Me.optTelem9.Tag = "1"
        Me.optTelem9.Text = "500Hz"
        Me.optTelem9.UseVisualStyleBackColor = False
        '
        'optTelem8
        '
        Me.optTelem8.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem8.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem8.Enabled = False
        Me.optTelem8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem8.Location = New System.Drawing.Point(8, 216)
        Me.optTelem8.Name = "optTelem8"
        Me.optTelem8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem8.Size = New System.Drawing.Size(57, 18)
        Me.optTelem8.TabIndex = 8
        Me.optTelem8.TabStop = True
        Me.optTelem8.Tag = "2"
        Me.optTelem8.Text = "200Hz"
        Me.optTelem8.UseVisualStyleBackColor = False
        '
        'optTelem5
        '
        Me.optTelem5.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem5.Location = New System.Drawing.Point(8, 144)
        Me.optTelem5.Name = "optTelem5"
        Me.optTelem5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem5.Size = New System.Drawing.Size(57, 18)
        Me.optTelem5.TabIndex = 5
        Me.optTelem5.TabStop = True
        Me.optTelem5.Tag = "5"
        Me.optTelem5.Text = "20Hz"
        Me.optTelem5.UseVisualStyleBackColor = False
        '
        'optTelem6
        '
        Me.optTelem6.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem6.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem6.Location = New System.Drawing.Point(8, 168)
        Me.optTelem6.Name = "optTelem6"
        Me.optTelem6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem6.Size = New System.Drawing.Size(57, 18)
        Me.optTelem6.TabIndex = 6
        Me.optTelem6.TabStop = True
        Me.optTelem6.Tag = "4"
        Me.optTelem6.Text = "50Hz"
        Me.optTelem6.UseVisualStyleBackColor = False
        '
        'optTelem7
        '
        Me.optTelem7.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem7.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem7.Location = New System.Drawing.Point(8, 192)
        Me.optTelem7.Name = "optTelem7"
        Me.optTelem7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem7.Size = New System.Drawing.Size(57, 18)
        Me.optTelem7.TabIndex = 7
        Me.optTelem7.TabStop = True
        Me.optTelem7.Tag = "3"
        Me.optTelem7.Text = "100Hz"
        Me.optTelem7.UseVisualStyleBackColor = False
        '
        'optTelem4
        '
        Me.optTelem4.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem4.Location = New System.Drawing.Point(8, 120)
        Me.optTelem4.Name = "optTelem4"
        Me.optTelem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem4.Size = New System.Drawing.Size(57, 18)
        Me.optTelem4.TabIndex = 4
        Me.optTelem4.TabStop = True
        Me.optTelem4.Tag = "6"
        Me.optTelem4.Text = "10Hz"
        Me.optTelem4.UseVisualStyleBackColor = False
        '
        'optTelem3
        '
        Me.optTelem3.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem3.Location = New System.Drawing.Point(8, 96)
        Me.optTelem3.Name = "optTelem3"
        Me.optTelem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem3.Size = New System.Drawing.Size(57, 18)
        Me.optTelem3.TabIndex = 3
        Me.optTelem3.TabStop = True
        Me.optTelem3.Tag = "7"
        Me.optTelem3.Text = "5Hz"
        Me.optTelem3.UseVisualStyleBackColor = False
        '
        'optTelem2
        '
        Me.optTelem2.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem2.Location = New System.Drawing.Point(8, 72)
        Me.optTelem2.Name = "optTelem2"
        Me.optTelem2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem2.Size = New System.Drawing.Size(57, 18)
        Me.optTelem2.TabIndex = 2
        Me.optTelem2.TabStop = True
        Me.optTelem2.Tag = "8"
        Me.optTelem2.Text = "2Hz"
        Me.optTelem2.UseVisualStyleBackColor = False
        '
        'optTelem1
        '
        Me.optTelem1.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem1.Location = New System.Drawing.Point(8, 48)
        Me.optTelem1.Name = "optTelem1"
        Me.optTelem1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem1.Size = New System.Drawing.Size(57, 18)
        Me.optTelem1.TabIndex = 1
        Me.optTelem1.TabStop = True
        Me.optTelem1.Tag = "9"
        Me.optTelem1.Text = "1Hz"
        Me.optTelem1.UseVisualStyleBackColor = False
        '
        'optTelem0
        '
        Me.optTelem0.BackColor = System.Drawing.SystemColors.Control
        Me.optTelem0.Checked = True
        Me.optTelem0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTelem0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelem0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTelem0.Location = New System.Drawing.Point(8, 24)
        Me.optTelem0.Name = "optTelem0"
        Me.optTelem0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTelem0.Size = New System.Drawing.Size(57, 18)
        Me.optTelem0.TabIndex = 0
        Me.optTelem0.TabStop = True
        Me.optTelem0.Tag = "255"
        Me.optTelem0.Text = "Off"
        Me.optTelem0.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(142, 49)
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
        Me.cmdOK.Location = New System.Drawing.Point(142, 17)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmTelemRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(232, 315)
        Me.Controls.Add(Me._fraRates_2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelemRates"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Channel"
        Me._fraRates_2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
