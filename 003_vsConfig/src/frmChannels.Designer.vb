<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmChannels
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
	Public WithEvents lstChannels As System.Windows.Forms.ListBox
	Public WithEvents lblChannels As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lstChannels = New System.Windows.Forms.ListBox()
        Me.lblChannels = New System.Windows.Forms.Label()
        Me.stbFilter1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stbFilter = New System.Windows.Forms.StatusStrip()
        Me.stbFilter2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stbFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(216, 56)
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
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(216, 24)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lstChannels
        '
        Me.lstChannels.BackColor = System.Drawing.SystemColors.Window
        Me.lstChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstChannels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChannels.ItemHeight = 14
        Me.lstChannels.Location = New System.Drawing.Point(8, 24)
        Me.lstChannels.Name = "lstChannels"
        Me.lstChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstChannels.Size = New System.Drawing.Size(193, 284)
        Me.lstChannels.TabIndex = 0
        '
        'lblChannels
        '
        Me.lblChannels.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannels.Location = New System.Drawing.Point(8, 8)
        Me.lblChannels.Name = "lblChannels"
        Me.lblChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannels.Size = New System.Drawing.Size(153, 17)
        Me.lblChannels.TabIndex = 1
        Me.lblChannels.Text = "&Available Channels :"
        '
        'stbFilter1
        '
        Me.stbFilter1.AutoSize = False
        Me.stbFilter1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbFilter1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbFilter1.Enabled = False
        Me.stbFilter1.Margin = New System.Windows.Forms.Padding(0)
        Me.stbFilter1.Name = "stbFilter1"
        Me.stbFilter1.Size = New System.Drawing.Size(96, 23)
        Me.stbFilter1.Text = "Filter :"
        Me.stbFilter1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stbFilter
        '
        Me.stbFilter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stbFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbFilter1, Me.stbFilter2})
        Me.stbFilter.Location = New System.Drawing.Point(0, 321)
        Me.stbFilter.Name = "stbFilter"
        Me.stbFilter.Size = New System.Drawing.Size(306, 23)
        Me.stbFilter.TabIndex = 4
        '
        'stbFilter2
        '
        Me.stbFilter2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbFilter2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbFilter2.Name = "stbFilter2"
        Me.stbFilter2.Size = New System.Drawing.Size(195, 18)
        Me.stbFilter2.Spring = True
        Me.stbFilter2.Text = "(None)"
        Me.stbFilter2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmChannels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(306, 344)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lstChannels)
        Me.Controls.Add(Me.stbFilter)
        Me.Controls.Add(Me.lblChannels)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChannels"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Channel"
        Me.stbFilter.ResumeLayout(False)
        Me.stbFilter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents stbFilter1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stbFilter As System.Windows.Forms.StatusStrip
    Friend WithEvents stbFilter2 As System.Windows.Forms.ToolStripStatusLabel
#End Region 
End Class
