<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSubset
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
	Public WithEvents chkLogBook As System.Windows.Forms.CheckBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lstChannel As System.Windows.Forms.ListBox
	Public WithEvents lblChannels As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.chkLogBook = New System.Windows.Forms.CheckBox()
        Me.lstChannel = New System.Windows.Forms.ListBox()
        Me.lblChannels = New System.Windows.Forms.Label()
        Me.CMDialog1Browse = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(223, 333)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel")
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(137, 333)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.cmdOK, "OK")
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'chkLogBook
        '
        Me.chkLogBook.BackColor = System.Drawing.SystemColors.Control
        Me.chkLogBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLogBook.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogBook.Location = New System.Drawing.Point(26, 333)
        Me.chkLogBook.Name = "chkLogBook"
        Me.chkLogBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLogBook.Size = New System.Drawing.Size(105, 17)
        Me.chkLogBook.TabIndex = 4
        Me.chkLogBook.Text = "Engine Logbook"
        Me.chkLogBook.UseVisualStyleBackColor = False
        '
        'lstChannel
        '
        Me.lstChannel.BackColor = System.Drawing.SystemColors.Window
        Me.lstChannel.ColumnWidth = 97
        Me.lstChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChannel.ItemHeight = 14
        Me.lstChannel.Location = New System.Drawing.Point(12, 85)
        Me.lstChannel.MultiColumn = True
        Me.lstChannel.Name = "lstChannel"
        Me.lstChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstChannel.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstChannel.Size = New System.Drawing.Size(286, 228)
        Me.lstChannel.TabIndex = 0
        '
        'lblChannels
        '
        Me.lblChannels.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannels.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannels.Location = New System.Drawing.Point(12, 101)
        Me.lblChannels.Name = "lblChannels"
        Me.lblChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannels.Size = New System.Drawing.Size(153, 17)
        Me.lblChannels.TabIndex = 3
        Me.lblChannels.Text = "&Available Groups :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Destination"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(12, 32)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(246, 20)
        Me.txtPath.TabIndex = 7
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(274, 32)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(24, 22)
        Me.cmdPath.TabIndex = 8
        Me.cmdPath.Text = "..."
        Me.cmdPath.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 14)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Channels"
        '
        'frmSubset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(313, 371)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdPath)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkLogBook)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lstChannel)
        Me.Controls.Add(Me.lblChannels)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(277, 234)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubset"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export Subset"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMDialog1Browse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region
End Class
