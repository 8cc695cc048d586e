<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConvert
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
	Public WithEvents cboRate As System.Windows.Forms.ComboBox
	Public WithEvents cmdSkip As System.Windows.Forms.Button
	Public WithEvents lstChannels As System.Windows.Forms.ListBox
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblRate As System.Windows.Forms.Label
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents lblChannels As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboRate = New System.Windows.Forms.ComboBox
        Me.cmdSkip = New System.Windows.Forms.Button
        Me.lstChannels = New System.Windows.Forms.ListBox
        Me.txtChannel = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblRate = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblChannels = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cboRate
        '
        Me.cboRate.BackColor = System.Drawing.SystemColors.Window
        Me.cboRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRate.Location = New System.Drawing.Point(104, 48)
        Me.cboRate.Name = "cboRate"
        Me.cboRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRate.Size = New System.Drawing.Size(73, 22)
        Me.cboRate.TabIndex = 4
        '
        'cmdSkip
        '
        Me.cmdSkip.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSkip.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSkip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSkip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkip.Location = New System.Drawing.Point(72, 320)
        Me.cmdSkip.Name = "cmdSkip"
        Me.cmdSkip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSkip.Size = New System.Drawing.Size(75, 23)
        Me.cmdSkip.TabIndex = 1
        Me.cmdSkip.Text = "Skip"
        Me.cmdSkip.UseVisualStyleBackColor = True
        '
        'lstChannels
        '
        Me.lstChannels.BackColor = System.Drawing.SystemColors.Window
        Me.lstChannels.ColumnWidth = 149
        Me.lstChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstChannels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChannels.ItemHeight = 14
        Me.lstChannels.Location = New System.Drawing.Point(8, 96)
        Me.lstChannels.MultiColumn = True
        Me.lstChannels.Name = "lstChannels"
        Me.lstChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstChannels.Size = New System.Drawing.Size(297, 214)
        Me.lstChannels.TabIndex = 0
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(104, 16)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(201, 19)
        Me.txtChannel.TabIndex = 7
        Me.txtChannel.Text = "Text1"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(232, 320)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(152, 320)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblRate
        '
        Me.lblRate.BackColor = System.Drawing.SystemColors.Control
        Me.lblRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRate.Location = New System.Drawing.Point(8, 51)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRate.Size = New System.Drawing.Size(89, 17)
        Me.lblRate.TabIndex = 8
        Me.lblRate.Text = "Sample Rate :"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(10, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(81, 17)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Current Name :"
        '
        'lblChannels
        '
        Me.lblChannels.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannels.Location = New System.Drawing.Point(8, 80)
        Me.lblChannels.Name = "lblChannels"
        Me.lblChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannels.Size = New System.Drawing.Size(169, 17)
        Me.lblChannels.TabIndex = 5
        Me.lblChannels.Text = "&New Name :"
        '
        'frmConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(314, 352)
        Me.Controls.Add(Me.cboRate)
        Me.Controls.Add(Me.cmdSkip)
        Me.Controls.Add(Me.lstChannels)
        Me.Controls.Add(Me.txtChannel)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblChannels)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConvert"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Channel"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
