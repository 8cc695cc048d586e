<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQualifying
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
    Public WithEvents lstSplits As System.Windows.Forms.ListBox
    Public WithEvents cmdDistance As System.Windows.Forms.Button
    Public WithEvents optDistance As System.Windows.Forms.RadioButton
    Public WithEvents optSoft As System.Windows.Forms.RadioButton
    Public WithEvents optSplit As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtComment As System.Windows.Forms.TextBox
    Public WithEvents lblLap As System.Windows.Forms.Label
    Public WithEvents lblOuting As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents _lblDate_0 As System.Windows.Forms.Label
    Public WithEvents lblComment As System.Windows.Forms.Label
    Public WithEvents _lblLap_0 As System.Windows.Forms.Label
    Public WithEvents _lblOuting_0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstSplits = New System.Windows.Forms.ListBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmdDistance = New System.Windows.Forms.Button()
        Me.optDistance = New System.Windows.Forms.RadioButton()
        Me.optSoft = New System.Windows.Forms.RadioButton()
        Me.optSplit = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblLap = New System.Windows.Forms.Label()
        Me.lblOuting = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me._lblDate_0 = New System.Windows.Forms.Label()
        Me.lblComment = New System.Windows.Forms.Label()
        Me._lblLap_0 = New System.Windows.Forms.Label()
        Me._lblOuting_0 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstSplits
        '
        Me.lstSplits.BackColor = System.Drawing.SystemColors.Window
        Me.lstSplits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSplits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSplits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSplits.ItemHeight = 14
        Me.lstSplits.Location = New System.Drawing.Point(181, 16)
        Me.lstSplits.Name = "lstSplits"
        Me.lstSplits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSplits.Size = New System.Drawing.Size(113, 102)
        Me.lstSplits.TabIndex = 7
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdDistance)
        Me.Frame2.Controls.Add(Me.optDistance)
        Me.Frame2.Controls.Add(Me.optSoft)
        Me.Frame2.Controls.Add(Me.optSplit)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(8, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(161, 113)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Sections"
        '
        'cmdDistance
        '
        Me.cmdDistance.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDistance.Location = New System.Drawing.Point(128, 67)
        Me.cmdDistance.Name = "cmdDistance"
        Me.cmdDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDistance.Size = New System.Drawing.Size(20, 20)
        Me.cmdDistance.TabIndex = 6
        Me.cmdDistance.Text = "..."
        Me.cmdDistance.UseVisualStyleBackColor = True
        '
        'optDistance
        '
        Me.optDistance.BackColor = System.Drawing.SystemColors.Control
        Me.optDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDistance.Enabled = False
        Me.optDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDistance.Location = New System.Drawing.Point(16, 72)
        Me.optDistance.Name = "optDistance"
        Me.optDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDistance.Size = New System.Drawing.Size(105, 17)
        Me.optDistance.TabIndex = 5
        Me.optDistance.TabStop = True
        Me.optDistance.Text = "&User Distances"
        Me.optDistance.UseVisualStyleBackColor = False
        '
        'optSoft
        '
        Me.optSoft.BackColor = System.Drawing.SystemColors.Control
        Me.optSoft.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSoft.Enabled = False
        Me.optSoft.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSoft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSoft.Location = New System.Drawing.Point(16, 48)
        Me.optSoft.Name = "optSoft"
        Me.optSoft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSoft.Size = New System.Drawing.Size(105, 17)
        Me.optSoft.TabIndex = 4
        Me.optSoft.TabStop = True
        Me.optSoft.Text = "&Soft Splits"
        Me.optSoft.UseVisualStyleBackColor = False
        '
        'optSplit
        '
        Me.optSplit.BackColor = System.Drawing.SystemColors.Control
        Me.optSplit.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSplit.Enabled = False
        Me.optSplit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSplit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSplit.Location = New System.Drawing.Point(16, 24)
        Me.optSplit.Name = "optSplit"
        Me.optSplit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSplit.Size = New System.Drawing.Size(105, 17)
        Me.optSplit.TabIndex = 3
        Me.optSplit.TabStop = True
        Me.optSplit.Text = "Split &Beacons "
        Me.optSplit.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtComment)
        Me.Frame1.Controls.Add(Me.lblLap)
        Me.Frame1.Controls.Add(Me.lblOuting)
        Me.Frame1.Controls.Add(Me.lblDate)
        Me.Frame1.Controls.Add(Me._lblDate_0)
        Me.Frame1.Controls.Add(Me.lblComment)
        Me.Frame1.Controls.Add(Me._lblLap_0)
        Me.Frame1.Controls.Add(Me._lblOuting_0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(8, 128)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(289, 145)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Selected Lap"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(8, 112)
        Me.txtComment.MaxLength = 32
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.Size = New System.Drawing.Size(257, 20)
        Me.txtComment.TabIndex = 9
        '
        'lblLap
        '
        Me.lblLap.BackColor = System.Drawing.SystemColors.Control
        Me.lblLap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLap.Location = New System.Drawing.Point(64, 72)
        Me.lblLap.Name = "lblLap"
        Me.lblLap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLap.Size = New System.Drawing.Size(217, 17)
        Me.lblLap.TabIndex = 16
        Me.lblLap.Text = "Lap :"
        '
        'lblOuting
        '
        Me.lblOuting.BackColor = System.Drawing.SystemColors.Control
        Me.lblOuting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOuting.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOuting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOuting.Location = New System.Drawing.Point(64, 48)
        Me.lblOuting.Name = "lblOuting"
        Me.lblOuting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOuting.Size = New System.Drawing.Size(217, 17)
        Me.lblOuting.TabIndex = 15
        Me.lblOuting.Text = "Outing :"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(64, 24)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(217, 17)
        Me.lblDate.TabIndex = 14
        Me.lblDate.Text = "Date :"
        '
        '_lblDate_0
        '
        Me._lblDate_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDate_0.Location = New System.Drawing.Point(8, 24)
        Me._lblDate_0.Name = "_lblDate_0"
        Me._lblDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDate_0.Size = New System.Drawing.Size(49, 17)
        Me._lblDate_0.TabIndex = 13
        Me._lblDate_0.Text = "Date :"
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.SystemColors.Control
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComment.Location = New System.Drawing.Point(8, 96)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(65, 17)
        Me.lblComment.TabIndex = 12
        Me.lblComment.Text = "Comment :"
        '
        '_lblLap_0
        '
        Me._lblLap_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLap_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLap_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLap_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLap_0.Location = New System.Drawing.Point(8, 72)
        Me._lblLap_0.Name = "_lblLap_0"
        Me._lblLap_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLap_0.Size = New System.Drawing.Size(49, 17)
        Me._lblLap_0.TabIndex = 11
        Me._lblLap_0.Text = "Lap :"
        '
        '_lblOuting_0
        '
        Me._lblOuting_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblOuting_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOuting_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblOuting_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblOuting_0.Location = New System.Drawing.Point(8, 48)
        Me._lblOuting_0.Name = "_lblOuting_0"
        Me._lblOuting_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOuting_0.Size = New System.Drawing.Size(49, 17)
        Me._lblOuting_0.TabIndex = 10
        Me._lblOuting_0.Text = "Outing :"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Enabled = False
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(144, 286)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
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
        Me.cmdCancel.Location = New System.Drawing.Point(224, 286)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmQualifying
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(311, 320)
        Me.Controls.Add(Me.lstSplits)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQualifying"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Qualifying Mode"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
