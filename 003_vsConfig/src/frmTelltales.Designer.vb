<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelltales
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
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelltales))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.gbxReset = New System.Windows.Forms.GroupBox
        Me.optReset_0 = New System.Windows.Forms.RadioButton
        Me.optReset_1 = New System.Windows.Forms.RadioButton
        Me.optReset_2 = New System.Windows.Forms.RadioButton
        Me.gbxQualify = New System.Windows.Forms.GroupBox
        Me.txtRPM = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.lblGuard = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lvwTell = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.gbxReset.SuspendLayout()
        Me.gbxQualify.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSpeed
        '
        Me.txtSpeed.AcceptsReturn = True
        Me.txtSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpeed.Location = New System.Drawing.Point(120, 43)
        Me.txtSpeed.MaxLength = 0
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpeed.Size = New System.Drawing.Size(61, 20)
        Me.txtSpeed.TabIndex = 3
        Me.txtSpeed.Text = "Text2"
        Me.ToolTip1.SetToolTip(Me.txtSpeed, "Alarm Time Delay")
        '
        'txtMask
        '
        Me.txtMask.AcceptsReturn = True
        Me.txtMask.BackColor = System.Drawing.SystemColors.Window
        Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMask.Location = New System.Drawing.Point(120, 67)
        Me.txtMask.MaxLength = 0
        Me.txtMask.Name = "txtMask"
        Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMask.Size = New System.Drawing.Size(61, 20)
        Me.txtMask.TabIndex = 4
        Me.txtMask.Text = "Text2"
        Me.ToolTip1.SetToolTip(Me.txtMask, "Alarm Time Delay")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Sensor.ico")
        Me.ImageList1.Images.SetKeyName(1, "DIGITAL.ico")
        Me.ImageList1.Images.SetKeyName(2, "Group.ico")
        Me.ImageList1.Images.SetKeyName(3, "ECU-CAL.ico")
        Me.ImageList1.Images.SetKeyName(4, "math.ico")
        Me.ImageList1.Images.SetKeyName(5, "Telemetry.ico")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'gbxReset
        '
        Me.gbxReset.BackColor = System.Drawing.Color.Transparent
        Me.gbxReset.Controls.Add(Me.optReset_0)
        Me.gbxReset.Controls.Add(Me.optReset_1)
        Me.gbxReset.Controls.Add(Me.optReset_2)
        Me.gbxReset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxReset.Location = New System.Drawing.Point(15, 118)
        Me.gbxReset.Name = "gbxReset"
        Me.gbxReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxReset.Size = New System.Drawing.Size(203, 96)
        Me.gbxReset.TabIndex = 14
        Me.gbxReset.TabStop = False
        Me.gbxReset.Text = "Reset Criteria"
        '
        'optReset_0
        '
        Me.optReset_0.BackColor = System.Drawing.Color.Transparent
        Me.optReset_0.Checked = True
        Me.optReset_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optReset_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optReset_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optReset_0.Location = New System.Drawing.Point(8, 22)
        Me.optReset_0.Name = "optReset_0"
        Me.optReset_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optReset_0.Size = New System.Drawing.Size(105, 17)
        Me.optReset_0.TabIndex = 5
        Me.optReset_0.TabStop = True
        Me.optReset_0.Text = "Every Outing"
        Me.optReset_0.UseVisualStyleBackColor = False
        '
        'optReset_1
        '
        Me.optReset_1.BackColor = System.Drawing.Color.Transparent
        Me.optReset_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optReset_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optReset_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optReset_1.Location = New System.Drawing.Point(8, 43)
        Me.optReset_1.Name = "optReset_1"
        Me.optReset_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optReset_1.Size = New System.Drawing.Size(105, 17)
        Me.optReset_1.TabIndex = 6
        Me.optReset_1.TabStop = True
        Me.optReset_1.Text = "Every Lap"
        Me.optReset_1.UseVisualStyleBackColor = False
        '
        'optReset_2
        '
        Me.optReset_2.BackColor = System.Drawing.Color.Transparent
        Me.optReset_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optReset_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optReset_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optReset_2.Location = New System.Drawing.Point(8, 64)
        Me.optReset_2.Name = "optReset_2"
        Me.optReset_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optReset_2.Size = New System.Drawing.Size(157, 17)
        Me.optReset_2.TabIndex = 7
        Me.optReset_2.TabStop = True
        Me.optReset_2.Text = "Every Outing && Lap"
        Me.optReset_2.UseVisualStyleBackColor = False
        '
        'gbxQualify
        '
        Me.gbxQualify.BackColor = System.Drawing.Color.Transparent
        Me.gbxQualify.Controls.Add(Me.txtRPM)
        Me.gbxQualify.Controls.Add(Me.txtSpeed)
        Me.gbxQualify.Controls.Add(Me.txtMask)
        Me.gbxQualify.Controls.Add(Me.Label1)
        Me.gbxQualify.Controls.Add(Me.lblSpeed)
        Me.gbxQualify.Controls.Add(Me.lblGuard)
        Me.gbxQualify.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxQualify.Location = New System.Drawing.Point(15, 15)
        Me.gbxQualify.Name = "gbxQualify"
        Me.gbxQualify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxQualify.Size = New System.Drawing.Size(203, 97)
        Me.gbxQualify.TabIndex = 13
        Me.gbxQualify.TabStop = False
        Me.gbxQualify.Text = "Qualify Conditions"
        '
        'txtRPM
        '
        Me.txtRPM.AcceptsReturn = True
        Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRPM.Location = New System.Drawing.Point(120, 17)
        Me.txtRPM.MaxLength = 0
        Me.txtRPM.Name = "txtRPM"
        Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRPM.Size = New System.Drawing.Size(61, 20)
        Me.txtRPM.TabIndex = 2
        Me.txtRPM.Text = "Text1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Active if &RPM  > "
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpeed.Location = New System.Drawing.Point(8, 43)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpeed.Size = New System.Drawing.Size(92, 17)
        Me.lblSpeed.TabIndex = 10
        Me.lblSpeed.Text = "OR if &Speed    >"
        '
        'lblGuard
        '
        Me.lblGuard.BackColor = System.Drawing.Color.Transparent
        Me.lblGuard.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuard.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuard.Location = New System.Drawing.Point(8, 67)
        Me.lblGuard.Name = "lblGuard"
        Me.lblGuard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuard.Size = New System.Drawing.Size(106, 17)
        Me.lblGuard.TabIndex = 9
        Me.lblGuard.Text = "&Active after (sec) :"
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(315, 337)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 43
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(396, 337)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 42
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(459, 310)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lvwTell)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(451, 283)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Telltales"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lvwTell
        '
        Me.lvwTell.BackColor = System.Drawing.SystemColors.Window
        Me.lvwTell.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvwTell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwTell.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwTell.FullRowSelect = True
        Me.lvwTell.GridLines = True
        Me.lvwTell.Location = New System.Drawing.Point(6, 16)
        Me.lvwTell.Name = "lvwTell"
        Me.lvwTell.Size = New System.Drawing.Size(435, 256)
        Me.lvwTell.SmallImageList = Me.ImageList1
        Me.lvwTell.TabIndex = 16
        Me.lvwTell.UseCompatibleStateImageBehavior = False
        Me.lvwTell.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Channel"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Units"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Type"
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Qual"
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "RPM"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "State"
        Me.ColumnHeader6.Width = 50
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gbxQualify)
        Me.TabPage2.Controls.Add(Me.gbxReset)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(451, 283)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Enable"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmTelltales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(483, 370)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelltales"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Tell-tales"
        Me.gbxReset.ResumeLayout(False)
        Me.gbxQualify.ResumeLayout(False)
        Me.gbxQualify.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents gbxReset As System.Windows.Forms.GroupBox
	Public WithEvents optReset_0 As System.Windows.Forms.RadioButton
	Public WithEvents optReset_1 As System.Windows.Forms.RadioButton
	Public WithEvents optReset_2 As System.Windows.Forms.RadioButton
	Public WithEvents gbxQualify As System.Windows.Forms.GroupBox
	Public WithEvents txtRPM As System.Windows.Forms.TextBox
	Public WithEvents txtSpeed As System.Windows.Forms.TextBox
	Public WithEvents txtMask As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblSpeed As System.Windows.Forms.Label
	Public WithEvents lblGuard As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lvwTell As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
#End Region
End Class
