<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarms
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarms))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtSpeed = New System.Windows.Forms.TextBox
		Me.txtDelay = New System.Windows.Forms.TextBox
		Me.txtRPM = New System.Windows.Forms.TextBox
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		Me.gbxRPM = New System.Windows.Forms.GroupBox
		Me.lblSpeed = New System.Windows.Forms.Label
		Me.lblTime = New System.Windows.Forms.Label
		Me.lblRPM = New System.Windows.Forms.Label
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.lvwAlarm = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.gbxRPM.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.SuspendLayout()
		Me.txtSpeed.AcceptsReturn = True
		Me.txtSpeed.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSpeed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpeed.Location = New System.Drawing.Point(111, 40)
		Me.txtSpeed.MaxLength = 0
		Me.txtSpeed.Name = "txtSpeed"
		Me.txtSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSpeed.Size = New System.Drawing.Size(48, 20)
		Me.txtSpeed.TabIndex = 1
		Me.txtSpeed.Text = "Text2"
		Me.ToolTip1.SetToolTip(Me.txtSpeed, "Alarm Speed Limit")
		Me.txtDelay.AcceptsReturn = True
		Me.txtDelay.BackColor = System.Drawing.SystemColors.Window
		Me.txtDelay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDelay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDelay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDelay.Location = New System.Drawing.Point(111, 64)
		Me.txtDelay.MaxLength = 0
		Me.txtDelay.Name = "txtDelay"
		Me.txtDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDelay.Size = New System.Drawing.Size(48, 20)
		Me.txtDelay.TabIndex = 2
		Me.txtDelay.Text = "Text2"
		Me.ToolTip1.SetToolTip(Me.txtDelay, "Alarm Time Delay")
		Me.txtRPM.AcceptsReturn = True
		Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
		Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRPM.Location = New System.Drawing.Point(111, 16)
		Me.txtRPM.MaxLength = 0
		Me.txtRPM.Name = "txtRPM"
		Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRPM.Size = New System.Drawing.Size(48, 20)
		Me.txtRPM.TabIndex = 0
		Me.txtRPM.Text = "Text1"
		Me.ToolTip1.SetToolTip(Me.txtRPM, "Alarm RPM Limit")
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "Sensor.ico")
		Me.ImageList1.Images.SetKeyName(1, "DIGITAL.ico")
		Me.ImageList1.Images.SetKeyName(2, "Group.ico")
		Me.ImageList1.Images.SetKeyName(3, "ECU-CAL.ico")
		Me.ImageList1.Images.SetKeyName(4, "math.ico")
		Me.ImageList1.Images.SetKeyName(5, "Telemetry.ico")
		Me.ImageList1.Images.SetKeyName(6, "")
		Me.gbxRPM.BackColor = System.Drawing.Color.Transparent
		Me.gbxRPM.Controls.Add(Me.txtSpeed)
		Me.gbxRPM.Controls.Add(Me.txtDelay)
		Me.gbxRPM.Controls.Add(Me.txtRPM)
		Me.gbxRPM.Controls.Add(Me.lblSpeed)
		Me.gbxRPM.Controls.Add(Me.lblTime)
		Me.gbxRPM.Controls.Add(Me.lblRPM)
		Me.gbxRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbxRPM.Location = New System.Drawing.Point(16, 16)
		Me.gbxRPM.Name = "gbxRPM"
		Me.gbxRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxRPM.Size = New System.Drawing.Size(174, 97)
		Me.gbxRPM.TabIndex = 6
		Me.gbxRPM.TabStop = False
		Me.gbxRPM.Text = "Enable Conditions"
		Me.lblSpeed.BackColor = System.Drawing.Color.Transparent
		Me.lblSpeed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSpeed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSpeed.Location = New System.Drawing.Point(8, 43)
		Me.lblSpeed.Name = "lblSpeed"
		Me.lblSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSpeed.Size = New System.Drawing.Size(100, 17)
		Me.lblSpeed.TabIndex = 8
		Me.lblSpeed.Text = "OR if &Speed    >"
		Me.lblTime.BackColor = System.Drawing.Color.Transparent
		Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTime.Location = New System.Drawing.Point(8, 67)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTime.Size = New System.Drawing.Size(100, 17)
		Me.lblTime.TabIndex = 7
		Me.lblTime.Text = "&Active after (sec) :"
		Me.lblRPM.BackColor = System.Drawing.Color.Transparent
		Me.lblRPM.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRPM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRPM.Location = New System.Drawing.Point(8, 19)
		Me.lblRPM.Name = "lblRPM"
		Me.lblRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRPM.Size = New System.Drawing.Size(97, 17)
		Me.lblRPM.TabIndex = 6
		Me.lblRPM.Text = "Active if &RPM  > "
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(396, 397)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 43
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(477, 397)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 42
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Location = New System.Drawing.Point(12, 12)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(540, 373)
		Me.TabControl1.TabIndex = 44
		Me.TabPage1.Controls.Add(Me.lvwAlarm)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(532, 346)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Alarms"
		Me.TabPage1.UseVisualStyleBackColor = True
		Me.lvwAlarm.BackColor = System.Drawing.SystemColors.Window
		Me.lvwAlarm.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
		Me.lvwAlarm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvwAlarm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvwAlarm.FullRowSelect = True
		Me.lvwAlarm.GridLines = True
		Me.lvwAlarm.Location = New System.Drawing.Point(6, 15)
		Me.lvwAlarm.Name = "lvwAlarm"
		Me.lvwAlarm.Size = New System.Drawing.Size(515, 311)
		Me.lvwAlarm.SmallImageList = Me.ImageList1
		Me.lvwAlarm.TabIndex = 8
		Me.lvwAlarm.UseCompatibleStateImageBehavior = False
		Me.lvwAlarm.View = System.Windows.Forms.View.Details
		Me.ColumnHeader1.Text = "Channels"
		Me.ColumnHeader1.Width = 140
		Me.ColumnHeader2.Text = "Text"
		Me.ColumnHeader2.Width = 70
		Me.ColumnHeader3.Text = "Limit"
		Me.ColumnHeader3.Width = 50
		Me.ColumnHeader4.Text = "Adjust"
		Me.ColumnHeader4.Width = 50
		Me.ColumnHeader5.Text = "Auto"
		Me.ColumnHeader5.Width = 40
		Me.ColumnHeader6.Text = "Mask"
		Me.ColumnHeader6.Width = 50
		Me.ColumnHeader7.Text = "Mode"
		Me.ColumnHeader7.Width = 50
		Me.ColumnHeader8.Text = "State"
		Me.ColumnHeader8.Width = 40
		Me.TabPage2.Controls.Add(Me.gbxRPM)
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(532, 346)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Enable"
		Me.TabPage2.UseVisualStyleBackColor = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(565, 432)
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
		Me.Name = "frmAlarms"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "System Alarms"
		Me.gbxRPM.ResumeLayout(False)
		Me.gbxRPM.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents gbxRPM As System.Windows.Forms.GroupBox
	Public WithEvents txtSpeed As System.Windows.Forms.TextBox
	Public WithEvents txtDelay As System.Windows.Forms.TextBox
	Public WithEvents txtRPM As System.Windows.Forms.TextBox
	Public WithEvents lblSpeed As System.Windows.Forms.Label
	Public WithEvents lblTime As System.Windows.Forms.Label
	Public WithEvents lblRPM As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lvwAlarm As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
#End Region 
End Class
