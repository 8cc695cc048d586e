<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackData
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
	Public WithEvents txtComment As System.Windows.Forms.TextBox
    Public WithEvents txtLength As System.Windows.Forms.TextBox
	Public WithEvents lblComment As System.Windows.Forms.Label
	Public WithEvents _lblTrack_1 As System.Windows.Forms.Label
	Public WithEvents lblUnits As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents txtMinLap As System.Windows.Forms.TextBox
    Public WithEvents txtCorrection As System.Windows.Forms.TextBox
	Public WithEvents lblMinLap As System.Windows.Forms.Label
	Public WithEvents lblCorrection As System.Windows.Forms.Label
	Public WithEvents fraTrack As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents optLapTime1 As System.Windows.Forms.RadioButton
    Public WithEvents optLapTime0 As System.Windows.Forms.RadioButton
    Public WithEvents fraLapTime As System.Windows.Forms.GroupBox
    Public WithEvents lblName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._lblTrack_1 = New System.Windows.Forms.Label
        Me.lblMinLap = New System.Windows.Forms.Label
        Me.lblCorrection = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.lblComment = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.fraTrack = New System.Windows.Forms.GroupBox
        Me.txtMinLap = New System.Windows.Forms.TextBox
        Me.txtCorrection = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraLapTime = New System.Windows.Forms.GroupBox
        Me.optLapTime1 = New System.Windows.Forms.RadioButton
        Me.optLapTime0 = New System.Windows.Forms.RadioButton
        Me.lblName = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Frame1.SuspendLayout()
        Me.fraTrack.SuspendLayout()
        Me.fraLapTime.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lblTrack_1
        '
        Me._lblTrack_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTrack_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrack_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTrack_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrack_1.Location = New System.Drawing.Point(8, 24)
        Me._lblTrack_1.Name = "_lblTrack_1"
        Me._lblTrack_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrack_1.Size = New System.Drawing.Size(89, 17)
        Me._lblTrack_1.TabIndex = 16
        Me._lblTrack_1.Text = "&Official Length :"
        Me.ToolTip1.SetToolTip(Me._lblTrack_1, "Track length")
        '
        'lblMinLap
        '
        Me.lblMinLap.BackColor = System.Drawing.SystemColors.Control
        Me.lblMinLap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMinLap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinLap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinLap.Location = New System.Drawing.Point(8, 45)
        Me.lblMinLap.Name = "lblMinLap"
        Me.lblMinLap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMinLap.Size = New System.Drawing.Size(89, 17)
        Me.lblMinLap.TabIndex = 12
        Me.lblMinLap.Text = "&Min Laptime : (sec)"
        Me.ToolTip1.SetToolTip(Me.lblMinLap, "Minimum Laptime")
        '
        'lblCorrection
        '
        Me.lblCorrection.BackColor = System.Drawing.SystemColors.Control
        Me.lblCorrection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCorrection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorrection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCorrection.Location = New System.Drawing.Point(8, 21)
        Me.lblCorrection.Name = "lblCorrection"
        Me.lblCorrection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCorrection.Size = New System.Drawing.Size(89, 17)
        Me.lblCorrection.TabIndex = 11
        Me.lblCorrection.Text = "&Correction : (%)"
        Me.ToolTip1.SetToolTip(Me.lblCorrection, "Distance correction")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtComment)
        Me.Frame1.Controls.Add(Me.txtLength)
        Me.Frame1.Controls.Add(Me.lblComment)
        Me.Frame1.Controls.Add(Me._lblTrack_1)
        Me.Frame1.Controls.Add(Me.lblUnits)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 77)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(288, 97)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Details"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(8, 64)
        Me.txtComment.MaxLength = 0
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.Size = New System.Drawing.Size(260, 20)
        Me.txtComment.TabIndex = 2
        Me.txtComment.Text = "Text1"
        '
        'txtLength
        '
        Me.txtLength.AcceptsReturn = True
        Me.txtLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLength.Location = New System.Drawing.Point(129, 21)
        Me.txtLength.MaxLength = 0
        Me.txtLength.Name = "txtLength"
        Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLength.Size = New System.Drawing.Size(57, 20)
        Me.txtLength.TabIndex = 1
        Me.txtLength.Text = "Text1"
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.SystemColors.Control
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComment.Location = New System.Drawing.Point(8, 48)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(137, 17)
        Me.lblComment.TabIndex = 17
        Me.lblComment.Text = "&Comment :"
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(192, 24)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(57, 17)
        Me.lblUnits.TabIndex = 15
        Me.lblUnits.Text = "Label1"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(96, 22)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(172, 20)
        Me.txtName.TabIndex = 0
        '
        'fraTrack
        '
        Me.fraTrack.BackColor = System.Drawing.SystemColors.Control
        Me.fraTrack.Controls.Add(Me.txtMinLap)
        Me.fraTrack.Controls.Add(Me.txtCorrection)
        Me.fraTrack.Controls.Add(Me.lblMinLap)
        Me.fraTrack.Controls.Add(Me.lblCorrection)
        Me.fraTrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTrack.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraTrack.Location = New System.Drawing.Point(12, 184)
        Me.fraTrack.Name = "fraTrack"
        Me.fraTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTrack.Size = New System.Drawing.Size(161, 77)
        Me.fraTrack.TabIndex = 10
        Me.fraTrack.TabStop = False
        Me.fraTrack.Text = "&Track"
        '
        'txtMinLap
        '
        Me.txtMinLap.AcceptsReturn = True
        Me.txtMinLap.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinLap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMinLap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinLap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMinLap.Location = New System.Drawing.Point(104, 43)
        Me.txtMinLap.MaxLength = 0
        Me.txtMinLap.Name = "txtMinLap"
        Me.txtMinLap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMinLap.Size = New System.Drawing.Size(49, 20)
        Me.txtMinLap.TabIndex = 4
        Me.txtMinLap.Text = "Text1"
        '
        'txtCorrection
        '
        Me.txtCorrection.AcceptsReturn = True
        Me.txtCorrection.BackColor = System.Drawing.SystemColors.Window
        Me.txtCorrection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCorrection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorrection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCorrection.Location = New System.Drawing.Point(104, 19)
        Me.txtCorrection.MaxLength = 0
        Me.txtCorrection.Name = "txtCorrection"
        Me.txtCorrection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCorrection.Size = New System.Drawing.Size(49, 20)
        Me.txtCorrection.TabIndex = 3
        Me.txtCorrection.Text = "Text1"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(141, 276)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 7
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
        Me.cmdCancel.Location = New System.Drawing.Point(225, 276)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'fraLapTime
        '
        Me.fraLapTime.BackColor = System.Drawing.SystemColors.Control
        Me.fraLapTime.Controls.Add(Me.optLapTime1)
        Me.fraLapTime.Controls.Add(Me.optLapTime0)
        Me.fraLapTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLapTime.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraLapTime.Location = New System.Drawing.Point(191, 184)
        Me.fraLapTime.Name = "fraLapTime"
        Me.fraLapTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLapTime.Size = New System.Drawing.Size(109, 77)
        Me.fraLapTime.TabIndex = 9
        Me.fraLapTime.TabStop = False
        Me.fraLapTime.Text = "&Lap Display"
        '
        'optLapTime1
        '
        Me.optLapTime1.BackColor = System.Drawing.SystemColors.Control
        Me.optLapTime1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLapTime1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapTime1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLapTime1.Location = New System.Drawing.Point(8, 42)
        Me.optLapTime1.Name = "optLapTime1"
        Me.optLapTime1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLapTime1.Size = New System.Drawing.Size(89, 28)
        Me.optLapTime1.TabIndex = 6
        Me.optLapTime1.TabStop = True
        Me.optLapTime1.Text = "&Avg Speed"
        Me.optLapTime1.UseVisualStyleBackColor = False
        '
        'optLapTime0
        '
        Me.optLapTime0.BackColor = System.Drawing.SystemColors.Control
        Me.optLapTime0.Checked = True
        Me.optLapTime0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLapTime0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapTime0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLapTime0.Location = New System.Drawing.Point(8, 19)
        Me.optLapTime0.Name = "optLapTime0"
        Me.optLapTime0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLapTime0.Size = New System.Drawing.Size(81, 27)
        Me.optLapTime0.TabIndex = 5
        Me.optLapTime0.TabStop = True
        Me.optLapTime0.Text = "&Lap Time"
        Me.optLapTime0.UseVisualStyleBackColor = False
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(8, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(73, 17)
        Me.lblName.TabIndex = 13
        Me.lblName.Text = "&Track Name :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 59)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Name"
        '
        'frmTrackData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(316, 311)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fraTrack)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraLapTime)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrackData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Track Data"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraTrack.ResumeLayout(False)
        Me.fraTrack.PerformLayout()
        Me.fraLapTime.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
#End Region 
End Class
