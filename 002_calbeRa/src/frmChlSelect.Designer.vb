<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChlSelect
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
	Public WithEvents stbData1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stbData As System.Windows.Forms.StatusStrip
	Public WithEvents lstGroup As System.Windows.Forms.ListBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lstChannel As System.Windows.Forms.ListBox
	Public WithEvents lblMacro As System.Windows.Forms.Label
	Public WithEvents lblChannels As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdDel = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.stbData = New System.Windows.Forms.StatusStrip
		Me.stbData1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.stbData2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.lstGroup = New System.Windows.Forms.ListBox
		Me.lstChannel = New System.Windows.Forms.ListBox
		Me.lblMacro = New System.Windows.Forms.Label
		Me.lblChannels = New System.Windows.Forms.Label
		Me.stbData.SuspendLayout()
		Me.SuspendLayout()
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(385, 240)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "Save"
		Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Group")
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDel.Enabled = False
		Me.cmdDel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Location = New System.Drawing.Point(385, 275)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDel.Size = New System.Drawing.Size(75, 23)
		Me.cmdDel.TabIndex = 5
		Me.cmdDel.Text = "Delete"
		Me.ToolTip1.SetToolTip(Me.cmdDel, "Delete Group")
		Me.cmdDel.UseVisualStyleBackColor = True
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(385, 60)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "Close"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel")
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(385, 24)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "OK"
		Me.ToolTip1.SetToolTip(Me.cmdOK, "OK")
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.stbData.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stbData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbData1, Me.stbData2})
		Me.stbData.Location = New System.Drawing.Point(0, 415)
		Me.stbData.Name = "stbData"
		Me.stbData.Size = New System.Drawing.Size(479, 22)
		Me.stbData.TabIndex = 8
		Me.stbData1.AutoSize = False
		Me.stbData1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me.stbData1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stbData1.Margin = New System.Windows.Forms.Padding(0)
		Me.stbData1.Name = "stbData1"
		Me.stbData1.Size = New System.Drawing.Size(81, 22)
		Me.stbData1.Text = "Filter:"
		Me.stbData1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stbData2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me.stbData2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stbData2.Margin = New System.Windows.Forms.Padding(0)
		Me.stbData2.Name = "stbData2"
		Me.stbData2.Size = New System.Drawing.Size(383, 22)
		Me.stbData2.Spring = True
		Me.stbData2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lstGroup.BackColor = System.Drawing.SystemColors.Window
		Me.lstGroup.ColumnWidth = 121
		Me.lstGroup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstGroup.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstGroup.ItemHeight = 14
		Me.lstGroup.Location = New System.Drawing.Point(8, 240)
		Me.lstGroup.MultiColumn = True
		Me.lstGroup.Name = "lstGroup"
		Me.lstGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstGroup.Size = New System.Drawing.Size(357, 158)
		Me.lstGroup.TabIndex = 1
		Me.lstChannel.BackColor = System.Drawing.SystemColors.Window
		Me.lstChannel.ColumnWidth = 125
		Me.lstChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstChannel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstChannel.ItemHeight = 14
		Me.lstChannel.Location = New System.Drawing.Point(8, 24)
		Me.lstChannel.MultiColumn = True
		Me.lstChannel.Name = "lstChannel"
		Me.lstChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstChannel.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstChannel.Size = New System.Drawing.Size(357, 186)
		Me.lstChannel.TabIndex = 0
		Me.lblMacro.BackColor = System.Drawing.SystemColors.Control
		Me.lblMacro.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMacro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMacro.Location = New System.Drawing.Point(8, 224)
		Me.lblMacro.Name = "lblMacro"
		Me.lblMacro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMacro.Size = New System.Drawing.Size(137, 17)
		Me.lblMacro.TabIndex = 6
		Me.lblMacro.Text = "&Channel Groups :"
		Me.lblChannels.BackColor = System.Drawing.SystemColors.Control
		Me.lblChannels.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannels.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannels.Location = New System.Drawing.Point(8, 8)
		Me.lblChannels.Name = "lblChannels"
		Me.lblChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannels.Size = New System.Drawing.Size(153, 17)
		Me.lblChannels.TabIndex = 5
		Me.lblChannels.Text = "A&vailable Channels :"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(479, 437)
		Me.Controls.Add(Me.stbData)
		Me.Controls.Add(Me.lstGroup)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.lstChannel)
		Me.Controls.Add(Me.lblMacro)
		Me.Controls.Add(Me.lblChannels)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(277, 234)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmChlSelect"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Channel"
		Me.stbData.ResumeLayout(False)
		Me.stbData.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents stbData2 As System.Windows.Forms.ToolStripStatusLabel
#End Region
End Class
