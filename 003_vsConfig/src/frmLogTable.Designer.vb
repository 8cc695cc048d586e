<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogTable))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditRates = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.gbxSwitch = New System.Windows.Forms.GroupBox
        Me._optSwitch_4 = New System.Windows.Forms.RadioButton
        Me._optSwitch_0 = New System.Windows.Forms.RadioButton
        Me._optSwitch_1 = New System.Windows.Forms.RadioButton
        Me._optSwitch_2 = New System.Windows.Forms.RadioButton
        Me._optSwitch_3 = New System.Windows.Forms.RadioButton
        Me.gbxStop = New System.Windows.Forms.GroupBox
        Me.txtStopSpeed = New System.Windows.Forms.TextBox
        Me.txtStopRPM = New System.Windows.Forms.TextBox
        Me._lblSpeed_1 = New System.Windows.Forms.Label
        Me._lblRPM_1 = New System.Windows.Forms.Label
        Me.gbxStart = New System.Windows.Forms.GroupBox
        Me.txtEnableRPM = New System.Windows.Forms.TextBox
        Me.txtEnableSpeed = New System.Windows.Forms.TextBox
        Me._lblRPM_0 = New System.Windows.Forms.Label
        Me._lblSpeed_0 = New System.Windows.Forms.Label
        Me.chkCyclic = New System.Windows.Forms.CheckBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblLogTime = New System.Windows.Forms.Label
        Me.lblEnabled = New System.Windows.Forms.Label
        Me.lblBand = New System.Windows.Forms.Label
        Me.DGMaps = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1.SuspendLayout()
        Me.gbxSwitch.SuspendLayout()
        Me.gbxStop.SuspendLayout()
        Me.gbxStart.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditRates, Me.ToolStripSeparator1, Me.mnuExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(148, 54)
        '
        'mnuEditRates
        '
        Me.mnuEditRates.Image = My.Resources.Resources.new_edit
        Me.mnuEditRates.Name = "mnuEditRates"
        Me.mnuEditRates.Size = New System.Drawing.Size(147, 22)
        Me.mnuEditRates.Text = "Edit Rates(s)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(147, 22)
        Me.mnuExit.Text = "Exit"
        '
        'gbxSwitch
        '
        Me.gbxSwitch.BackColor = System.Drawing.Color.Transparent
        Me.gbxSwitch.Controls.Add(Me._optSwitch_4)
        Me.gbxSwitch.Controls.Add(Me._optSwitch_0)
        Me.gbxSwitch.Controls.Add(Me._optSwitch_1)
        Me.gbxSwitch.Controls.Add(Me._optSwitch_2)
        Me.gbxSwitch.Controls.Add(Me._optSwitch_3)
        Me.gbxSwitch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxSwitch.Location = New System.Drawing.Point(232, 16)
        Me.gbxSwitch.Name = "gbxSwitch"
        Me.gbxSwitch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxSwitch.Size = New System.Drawing.Size(105, 153)
        Me.gbxSwitch.TabIndex = 19
        Me.gbxSwitch.TabStop = False
        Me.gbxSwitch.Text = "Switch &Activate"
        '
        '_optSwitch_4
        '
        Me._optSwitch_4.BackColor = System.Drawing.Color.Transparent
        Me._optSwitch_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSwitch_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSwitch_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSwitch_4.Location = New System.Drawing.Point(16, 120)
        Me._optSwitch_4.Name = "_optSwitch_4"
        Me._optSwitch_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSwitch_4.Size = New System.Drawing.Size(73, 17)
        Me._optSwitch_4.TabIndex = 21
        Me._optSwitch_4.TabStop = True
        Me._optSwitch_4.Text = "Switch 4"
        Me._optSwitch_4.UseVisualStyleBackColor = False
        '
        '_optSwitch_0
        '
        Me._optSwitch_0.BackColor = System.Drawing.Color.Transparent
        Me._optSwitch_0.Checked = True
        Me._optSwitch_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSwitch_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSwitch_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSwitch_0.Location = New System.Drawing.Point(16, 24)
        Me._optSwitch_0.Name = "_optSwitch_0"
        Me._optSwitch_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSwitch_0.Size = New System.Drawing.Size(73, 17)
        Me._optSwitch_0.TabIndex = 20
        Me._optSwitch_0.TabStop = True
        Me._optSwitch_0.Text = "Off"
        Me._optSwitch_0.UseVisualStyleBackColor = False
        '
        '_optSwitch_1
        '
        Me._optSwitch_1.BackColor = System.Drawing.Color.Transparent
        Me._optSwitch_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSwitch_1.Enabled = False
        Me._optSwitch_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSwitch_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSwitch_1.Location = New System.Drawing.Point(16, 48)
        Me._optSwitch_1.Name = "_optSwitch_1"
        Me._optSwitch_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSwitch_1.Size = New System.Drawing.Size(81, 17)
        Me._optSwitch_1.TabIndex = 19
        Me._optSwitch_1.TabStop = True
        Me._optSwitch_1.Text = "Switch 1"
        Me._optSwitch_1.UseVisualStyleBackColor = False
        '
        '_optSwitch_2
        '
        Me._optSwitch_2.BackColor = System.Drawing.Color.Transparent
        Me._optSwitch_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSwitch_2.Enabled = False
        Me._optSwitch_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSwitch_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSwitch_2.Location = New System.Drawing.Point(16, 72)
        Me._optSwitch_2.Name = "_optSwitch_2"
        Me._optSwitch_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSwitch_2.Size = New System.Drawing.Size(73, 17)
        Me._optSwitch_2.TabIndex = 18
        Me._optSwitch_2.TabStop = True
        Me._optSwitch_2.Text = "Switch 2"
        Me._optSwitch_2.UseVisualStyleBackColor = False
        '
        '_optSwitch_3
        '
        Me._optSwitch_3.BackColor = System.Drawing.Color.Transparent
        Me._optSwitch_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSwitch_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSwitch_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSwitch_3.Location = New System.Drawing.Point(16, 96)
        Me._optSwitch_3.Name = "_optSwitch_3"
        Me._optSwitch_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSwitch_3.Size = New System.Drawing.Size(73, 17)
        Me._optSwitch_3.TabIndex = 17
        Me._optSwitch_3.TabStop = True
        Me._optSwitch_3.Text = "Switch 3"
        Me._optSwitch_3.UseVisualStyleBackColor = False
        '
        'gbxStop
        '
        Me.gbxStop.BackColor = System.Drawing.Color.Transparent
        Me.gbxStop.Controls.Add(Me.txtStopSpeed)
        Me.gbxStop.Controls.Add(Me.txtStopRPM)
        Me.gbxStop.Controls.Add(Me._lblSpeed_1)
        Me.gbxStop.Controls.Add(Me._lblRPM_1)
        Me.gbxStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxStop.Location = New System.Drawing.Point(16, 95)
        Me.gbxStop.Name = "gbxStop"
        Me.gbxStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxStop.Size = New System.Drawing.Size(202, 73)
        Me.gbxStop.TabIndex = 18
        Me.gbxStop.TabStop = False
        Me.gbxStop.Text = "Stop &Conditions"
        '
        'txtStopSpeed
        '
        Me.txtStopSpeed.AcceptsReturn = True
        Me.txtStopSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtStopSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStopSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStopSpeed.Location = New System.Drawing.Point(111, 43)
        Me.txtStopSpeed.MaxLength = 0
        Me.txtStopSpeed.Name = "txtStopSpeed"
        Me.txtStopSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStopSpeed.Size = New System.Drawing.Size(81, 20)
        Me.txtStopSpeed.TabIndex = 7
        Me.txtStopSpeed.Text = "Text2"
        '
        'txtStopRPM
        '
        Me.txtStopRPM.AcceptsReturn = True
        Me.txtStopRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtStopRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStopRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStopRPM.Location = New System.Drawing.Point(111, 19)
        Me.txtStopRPM.MaxLength = 0
        Me.txtStopRPM.Name = "txtStopRPM"
        Me.txtStopRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStopRPM.Size = New System.Drawing.Size(81, 20)
        Me.txtStopRPM.TabIndex = 6
        Me.txtStopRPM.Text = "Text1"
        '
        '_lblSpeed_1
        '
        Me._lblSpeed_1.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSpeed_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSpeed_1.Location = New System.Drawing.Point(16, 48)
        Me._lblSpeed_1.Name = "_lblSpeed_1"
        Me._lblSpeed_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_1.Size = New System.Drawing.Size(89, 17)
        Me._lblSpeed_1.TabIndex = 15
        Me._lblSpeed_1.Text = "AND if &Speed   <"
        '
        '_lblRPM_1
        '
        Me._lblRPM_1.BackColor = System.Drawing.Color.Transparent
        Me._lblRPM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRPM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRPM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRPM_1.Location = New System.Drawing.Point(16, 24)
        Me._lblRPM_1.Name = "_lblRPM_1"
        Me._lblRPM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRPM_1.Size = New System.Drawing.Size(89, 17)
        Me._lblRPM_1.TabIndex = 14
        Me._lblRPM_1.Text = "Stop if &RPM      <"
        '
        'gbxStart
        '
        Me.gbxStart.BackColor = System.Drawing.Color.Transparent
        Me.gbxStart.Controls.Add(Me.txtEnableRPM)
        Me.gbxStart.Controls.Add(Me.txtEnableSpeed)
        Me.gbxStart.Controls.Add(Me._lblRPM_0)
        Me.gbxStart.Controls.Add(Me._lblSpeed_0)
        Me.gbxStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxStart.Location = New System.Drawing.Point(16, 16)
        Me.gbxStart.Name = "gbxStart"
        Me.gbxStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxStart.Size = New System.Drawing.Size(202, 73)
        Me.gbxStart.TabIndex = 17
        Me.gbxStart.TabStop = False
        Me.gbxStart.Text = "&Start Conditions"
        '
        'txtEnableRPM
        '
        Me.txtEnableRPM.AcceptsReturn = True
        Me.txtEnableRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnableRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnableRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnableRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnableRPM.Location = New System.Drawing.Point(111, 21)
        Me.txtEnableRPM.MaxLength = 0
        Me.txtEnableRPM.Name = "txtEnableRPM"
        Me.txtEnableRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnableRPM.Size = New System.Drawing.Size(81, 20)
        Me.txtEnableRPM.TabIndex = 4
        Me.txtEnableRPM.Text = "Text1"
        '
        'txtEnableSpeed
        '
        Me.txtEnableSpeed.AcceptsReturn = True
        Me.txtEnableSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnableSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnableSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnableSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnableSpeed.Location = New System.Drawing.Point(111, 45)
        Me.txtEnableSpeed.MaxLength = 0
        Me.txtEnableSpeed.Name = "txtEnableSpeed"
        Me.txtEnableSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnableSpeed.Size = New System.Drawing.Size(81, 20)
        Me.txtEnableSpeed.TabIndex = 5
        Me.txtEnableSpeed.Text = "Text2"
        '
        '_lblRPM_0
        '
        Me._lblRPM_0.BackColor = System.Drawing.Color.Transparent
        Me._lblRPM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRPM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRPM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRPM_0.Location = New System.Drawing.Point(16, 24)
        Me._lblRPM_0.Name = "_lblRPM_0"
        Me._lblRPM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRPM_0.Size = New System.Drawing.Size(89, 17)
        Me._lblRPM_0.TabIndex = 12
        Me._lblRPM_0.Text = "Start if &RPM      >"
        '
        '_lblSpeed_0
        '
        Me._lblSpeed_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSpeed_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSpeed_0.Location = New System.Drawing.Point(16, 48)
        Me._lblSpeed_0.Name = "_lblSpeed_0"
        Me._lblSpeed_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_0.Size = New System.Drawing.Size(89, 17)
        Me._lblSpeed_0.TabIndex = 11
        Me._lblSpeed_0.Text = "OR if &Speed      >"
        '
        'chkCyclic
        '
        Me.chkCyclic.AutoSize = True
        Me.chkCyclic.Location = New System.Drawing.Point(25, 185)
        Me.chkCyclic.Name = "chkCyclic"
        Me.chkCyclic.Size = New System.Drawing.Size(96, 18)
        Me.chkCyclic.TabIndex = 37
        Me.chkCyclic.Text = "Cyclic Logging"
        Me.chkCyclic.UseVisualStyleBackColor = True
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(25, 209)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(102, 18)
        Me.chkAuto.TabIndex = 38
        Me.chkAuto.Text = "Pit Stop Beacon"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(213, 453)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 41
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(294, 453)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 40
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
        Me.TabControl1.Size = New System.Drawing.Size(357, 426)
        Me.TabControl1.TabIndex = 42
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblLogTime)
        Me.TabPage1.Controls.Add(Me.lblEnabled)
        Me.TabPage1.Controls.Add(Me.lblBand)
        Me.TabPage1.Controls.Add(Me.DGMaps)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(349, 399)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Logger"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblLogTime
        '
        Me.lblLogTime.BackColor = System.Drawing.Color.Transparent
        Me.lblLogTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLogTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLogTime.Location = New System.Drawing.Point(16, 342)
        Me.lblLogTime.Name = "lblLogTime"
        Me.lblLogTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLogTime.Size = New System.Drawing.Size(314, 19)
        Me.lblLogTime.TabIndex = 43
        Me.lblLogTime.Text = "Log Time"
        '
        'lblEnabled
        '
        Me.lblEnabled.BackColor = System.Drawing.Color.Transparent
        Me.lblEnabled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnabled.Location = New System.Drawing.Point(177, 371)
        Me.lblEnabled.Name = "lblEnabled"
        Me.lblEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnabled.Size = New System.Drawing.Size(153, 17)
        Me.lblEnabled.TabIndex = 45
        Me.lblEnabled.Text = "Enabled"
        '
        'lblBand
        '
        Me.lblBand.BackColor = System.Drawing.Color.Transparent
        Me.lblBand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBand.Location = New System.Drawing.Point(16, 371)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBand.Size = New System.Drawing.Size(155, 17)
        Me.lblBand.TabIndex = 44
        Me.lblBand.Text = "Samples"
        '
        'DGMaps
        '
        Me.DGMaps.AllowUserToAddRows = False
        Me.DGMaps.AllowUserToDeleteRows = False
        Me.DGMaps.AllowUserToResizeColumns = False
        Me.DGMaps.AllowUserToResizeRows = False
        Me.DGMaps.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGMaps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGMaps.ColumnHeadersHeight = 20
        Me.DGMaps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGMaps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn, Me.Column1})
        Me.DGMaps.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGMaps.Location = New System.Drawing.Point(16, 16)
        Me.DGMaps.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.DGMaps.Name = "DGMaps"
        Me.DGMaps.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGMaps.RowHeadersWidth = 40
        Me.DGMaps.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGMaps.RowTemplate.Height = 16
        Me.DGMaps.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGMaps.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGMaps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGMaps.Size = New System.Drawing.Size(314, 311)
        Me.DGMaps.TabIndex = 37
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gbxStart)
        Me.TabPage2.Controls.Add(Me.gbxStop)
        Me.TabPage2.Controls.Add(Me.gbxSwitch)
        Me.TabPage2.Controls.Add(Me.chkAuto)
        Me.TabPage2.Controls.Add(Me.chkCyclic)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(349, 399)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Enable"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'XColumn
        '
        Me.XColumn.HeaderText = "Channel"
        Me.XColumn.Name = "XColumn"
        Me.XColumn.ReadOnly = True
        Me.XColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XColumn.Width = 180
        '
        'Column1
        '
        Me.Column1.HeaderText = "Rate"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 75
        '
        'frmLogTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(386, 487)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogTable"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Logging Table"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.gbxSwitch.ResumeLayout(False)
        Me.gbxStop.ResumeLayout(False)
        Me.gbxStop.PerformLayout()
        Me.gbxStart.ResumeLayout(False)
        Me.gbxStart.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents gbxSwitch As System.Windows.Forms.GroupBox
	Public WithEvents _optSwitch_4 As System.Windows.Forms.RadioButton
	Public WithEvents _optSwitch_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optSwitch_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optSwitch_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optSwitch_3 As System.Windows.Forms.RadioButton
	Public WithEvents gbxStop As System.Windows.Forms.GroupBox
    Public WithEvents txtStopSpeed As System.Windows.Forms.TextBox
    Public WithEvents txtStopRPM As System.Windows.Forms.TextBox
	Public WithEvents _lblSpeed_1 As System.Windows.Forms.Label
	Public WithEvents _lblRPM_1 As System.Windows.Forms.Label
	Public WithEvents gbxStart As System.Windows.Forms.GroupBox
    Public WithEvents txtEnableRPM As System.Windows.Forms.TextBox
    Public WithEvents txtEnableSpeed As System.Windows.Forms.TextBox
	Public WithEvents _lblRPM_0 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_0 As System.Windows.Forms.Label
    Friend WithEvents mnuEditRates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents chkCyclic As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lblLogTime As System.Windows.Forms.Label
    Public WithEvents lblEnabled As System.Windows.Forms.Label
    Public WithEvents lblBand As System.Windows.Forms.Label
    Friend WithEvents DGMaps As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents XColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region 
End Class
