<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLCDDisplay
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.optPage3 = New System.Windows.Forms.RadioButton()
		Me.optPage0 = New System.Windows.Forms.RadioButton()
		Me.optPage1 = New System.Windows.Forms.RadioButton()
		Me.optPage2 = New System.Windows.Forms.RadioButton()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.gbxDash = New System.Windows.Forms.GroupBox()
		Me.lblChannel5 = New System.Windows.Forms.Label()
		Me.SevenSegmentAnalog6 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.SevenSegmentAnalog5 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.SevenSegmentAnalog4 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.SevenSegmentAnalog3 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.SevenSegmentAnalog2 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.SevenSegmentAnalog1 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
		Me.lblChannel0 = New System.Windows.Forms.Label()
		Me.lblChannel1 = New System.Windows.Forms.Label()
		Me.lblChannel2 = New System.Windows.Forms.Label()
		Me.lblChannel3 = New System.Windows.Forms.Label()
		Me.lblChannel4 = New System.Windows.Forms.Label()
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.ChannelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuGearChannel = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuRPMChannel = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuChangePage = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuRace = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWarmUp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuQualify = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuShiftLamps = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuNeutral = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuNone = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuGreen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuYellow = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOrange = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuRed = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuAlarms = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuTimeFormat = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuStandard = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTruncated = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSatellites = New System.Windows.Forms.ToolStripMenuItem()
		Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.txtShift = New System.Windows.Forms.TextBox()
		Me.cboRPM = New System.Windows.Forms.ComboBox()
		Me.lblShift = New System.Windows.Forms.Label()
		Me.lblMax = New System.Windows.Forms.Label()
		Me.Frame2.SuspendLayout()
		Me.gbxDash.SuspendLayout()
		Me.MenuStrip1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.optPage3)
		Me.Frame2.Controls.Add(Me.optPage0)
		Me.Frame2.Controls.Add(Me.optPage1)
		Me.Frame2.Controls.Add(Me.optPage2)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.Location = New System.Drawing.Point(503, 39)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(183, 113)
		Me.Frame2.TabIndex = 35
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Page"
		'
		'optPage3
		'
		Me.optPage3.BackColor = System.Drawing.Color.Transparent
		Me.optPage3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage3.Location = New System.Drawing.Point(8, 85)
		Me.optPage3.Name = "optPage3"
		Me.optPage3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage3.Size = New System.Drawing.Size(73, 17)
		Me.optPage3.TabIndex = 46
		Me.optPage3.TabStop = True
		Me.optPage3.Tag = "3"
		Me.optPage3.Text = "Qualify"
		Me.optPage3.UseVisualStyleBackColor = False
		'
		'optPage0
		'
		Me.optPage0.BackColor = System.Drawing.Color.Transparent
		Me.optPage0.Checked = True
		Me.optPage0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage0.Location = New System.Drawing.Point(8, 16)
		Me.optPage0.Name = "optPage0"
		Me.optPage0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage0.Size = New System.Drawing.Size(73, 17)
		Me.optPage0.TabIndex = 35
		Me.optPage0.TabStop = True
		Me.optPage0.Tag = "0"
		Me.optPage0.Text = "Race"
		Me.optPage0.UseVisualStyleBackColor = False
		'
		'optPage1
		'
		Me.optPage1.BackColor = System.Drawing.Color.Transparent
		Me.optPage1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage1.Location = New System.Drawing.Point(8, 39)
		Me.optPage1.Name = "optPage1"
		Me.optPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage1.Size = New System.Drawing.Size(73, 17)
		Me.optPage1.TabIndex = 36
		Me.optPage1.TabStop = True
		Me.optPage1.Tag = "1"
		Me.optPage1.Text = "Warm up"
		Me.optPage1.UseVisualStyleBackColor = False
		'
		'optPage2
		'
		Me.optPage2.BackColor = System.Drawing.Color.Transparent
		Me.optPage2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPage2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPage2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPage2.Location = New System.Drawing.Point(8, 62)
		Me.optPage2.Name = "optPage2"
		Me.optPage2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPage2.Size = New System.Drawing.Size(73, 17)
		Me.optPage2.TabIndex = 37
		Me.optPage2.TabStop = True
		Me.optPage2.Tag = "2"
		Me.optPage2.Text = "System"
		Me.optPage2.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(611, 277)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 71
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'cmdSave
		'
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(530, 277)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 70
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'gbxDash
		'
		Me.gbxDash.Controls.Add(Me.lblChannel5)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog6)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog5)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog4)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog3)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog2)
		Me.gbxDash.Controls.Add(Me.SevenSegmentAnalog1)
		Me.gbxDash.Controls.Add(Me.lblChannel0)
		Me.gbxDash.Controls.Add(Me.lblChannel1)
		Me.gbxDash.Controls.Add(Me.lblChannel2)
		Me.gbxDash.Controls.Add(Me.lblChannel3)
		Me.gbxDash.Controls.Add(Me.lblChannel4)
		Me.gbxDash.Location = New System.Drawing.Point(12, 39)
		Me.gbxDash.Name = "gbxDash"
		Me.gbxDash.Size = New System.Drawing.Size(476, 222)
		Me.gbxDash.TabIndex = 72
		Me.gbxDash.TabStop = False
		Me.gbxDash.Text = "Dash"
		'
		'lblChannel5
		'
		Me.lblChannel5.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel5.Location = New System.Drawing.Point(25, 100)
		Me.lblChannel5.Name = "lblChannel5"
		Me.lblChannel5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel5.Size = New System.Drawing.Size(82, 17)
		Me.lblChannel5.TabIndex = 38
		Me.lblChannel5.Text = "Label1"
		Me.lblChannel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'SevenSegmentAnalog6
		'
		Me.SevenSegmentAnalog6.LoadingBegin()
		Me.SevenSegmentAnalog6.DigitCount = 4
		Me.SevenSegmentAnalog6.Location = New System.Drawing.Point(18, 120)
		Me.SevenSegmentAnalog6.Name = "SevenSegmentAnalog6"
		Me.SevenSegmentAnalog6.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog6.ShowSign = False
		Me.SevenSegmentAnalog6.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog6.Tag = "5"
		Me.SevenSegmentAnalog6.LoadingEnd()
		'
		'SevenSegmentAnalog5
		'
		Me.SevenSegmentAnalog5.LoadingBegin()
		Me.SevenSegmentAnalog5.DigitCount = 4
		Me.SevenSegmentAnalog5.Location = New System.Drawing.Point(321, 120)
		Me.SevenSegmentAnalog5.Name = "SevenSegmentAnalog5"
		Me.SevenSegmentAnalog5.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog5.ShowSign = False
		Me.SevenSegmentAnalog5.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog5.Tag = "4"
		Me.SevenSegmentAnalog5.LoadingEnd()
		'
		'SevenSegmentAnalog4
		'
		Me.SevenSegmentAnalog4.LoadingBegin()
		Me.SevenSegmentAnalog4.DigitCount = 4
		Me.SevenSegmentAnalog4.Location = New System.Drawing.Point(321, 48)
		Me.SevenSegmentAnalog4.Name = "SevenSegmentAnalog4"
		Me.SevenSegmentAnalog4.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog4.ShowSign = False
		Me.SevenSegmentAnalog4.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog4.Tag = "3"
		Me.SevenSegmentAnalog4.LoadingEnd()
		'
		'SevenSegmentAnalog3
		'
		Me.SevenSegmentAnalog3.LoadingBegin()
		Me.SevenSegmentAnalog3.DigitCount = 4
		Me.SevenSegmentAnalog3.Location = New System.Drawing.Point(18, 48)
		Me.SevenSegmentAnalog3.Name = "SevenSegmentAnalog3"
		Me.SevenSegmentAnalog3.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog3.ShowSign = False
		Me.SevenSegmentAnalog3.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog3.Tag = "2"
		Me.SevenSegmentAnalog3.LoadingEnd()
		'
		'SevenSegmentAnalog2
		'
		Me.SevenSegmentAnalog2.LoadingBegin()
		Me.SevenSegmentAnalog2.DigitCount = 4
		Me.SevenSegmentAnalog2.Location = New System.Drawing.Point(169, 48)
		Me.SevenSegmentAnalog2.Name = "SevenSegmentAnalog2"
		Me.SevenSegmentAnalog2.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog2.ShowSign = False
		Me.SevenSegmentAnalog2.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog2.Tag = "1"
		Me.SevenSegmentAnalog2.LoadingEnd()
		'
		'SevenSegmentAnalog1
		'
		Me.SevenSegmentAnalog1.LoadingBegin()
		Me.SevenSegmentAnalog1.DigitCount = 4
		Me.SevenSegmentAnalog1.Location = New System.Drawing.Point(169, 122)
		Me.SevenSegmentAnalog1.Name = "SevenSegmentAnalog1"
		Me.SevenSegmentAnalog1.Segment.ColorOn = System.Drawing.Color.Red
		Me.SevenSegmentAnalog1.ShowSign = False
		Me.SevenSegmentAnalog1.Size = New System.Drawing.Size(133, 49)
		Me.SevenSegmentAnalog1.Tag = "0"
		Me.SevenSegmentAnalog1.LoadingEnd()
		'
		'lblChannel0
		'
		Me.lblChannel0.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel0.Location = New System.Drawing.Point(181, 100)
		Me.lblChannel0.Name = "lblChannel0"
		Me.lblChannel0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel0.Size = New System.Drawing.Size(97, 17)
		Me.lblChannel0.TabIndex = 28
		Me.lblChannel0.Text = "Label1"
		Me.lblChannel0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel1
		'
		Me.lblChannel1.AutoSize = True
		Me.lblChannel1.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChannel1.Location = New System.Drawing.Point(181, 31)
		Me.lblChannel1.Name = "lblChannel1"
		Me.lblChannel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel1.Size = New System.Drawing.Size(39, 14)
		Me.lblChannel1.TabIndex = 29
		Me.lblChannel1.Text = "Label1"
		Me.lblChannel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel2
		'
		Me.lblChannel2.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel2.Location = New System.Drawing.Point(15, 31)
		Me.lblChannel2.Name = "lblChannel2"
		Me.lblChannel2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel2.Size = New System.Drawing.Size(52, 17)
		Me.lblChannel2.TabIndex = 30
		Me.lblChannel2.Text = "Label1"
		Me.lblChannel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblChannel3
		'
		Me.lblChannel3.AutoSize = True
		Me.lblChannel3.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblChannel3.Location = New System.Drawing.Point(338, 31)
		Me.lblChannel3.Name = "lblChannel3"
		Me.lblChannel3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel3.Size = New System.Drawing.Size(39, 14)
		Me.lblChannel3.TabIndex = 31
		Me.lblChannel3.Text = "Label1"
		Me.lblChannel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblChannel4
		'
		Me.lblChannel4.BackColor = System.Drawing.Color.Transparent
		Me.lblChannel4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannel4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannel4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannel4.Location = New System.Drawing.Point(338, 100)
		Me.lblChannel4.Name = "lblChannel4"
		Me.lblChannel4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannel4.Size = New System.Drawing.Size(82, 17)
		Me.lblChannel4.TabIndex = 33
		Me.lblChannel4.Text = "Label1"
		Me.lblChannel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelsToolStripMenuItem, Me.SetupToolStripMenuItem, Me.HelpToolStripMenuItem})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(707, 24)
		Me.MenuStrip1.TabIndex = 73
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'ChannelsToolStripMenuItem
		'
		Me.ChannelsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGearChannel, Me.mnuRPMChannel, Me.ToolStripSeparator2, Me.mnuChangePage, Me.ToolStripSeparator3, Me.mnuExit})
		Me.ChannelsToolStripMenuItem.Name = "ChannelsToolStripMenuItem"
		Me.ChannelsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
		Me.ChannelsToolStripMenuItem.Text = "Channels"
		'
		'mnuGearChannel
		'
		Me.mnuGearChannel.Image = My.Resources.Resources.services
		Me.mnuGearChannel.Name = "mnuGearChannel"
		Me.mnuGearChannel.Size = New System.Drawing.Size(146, 22)
		Me.mnuGearChannel.Text = "Gear Channel"
		'
		'mnuRPMChannel
		'
		Me.mnuRPMChannel.Enabled = False
		Me.mnuRPMChannel.Name = "mnuRPMChannel"
		Me.mnuRPMChannel.Size = New System.Drawing.Size(146, 22)
		Me.mnuRPMChannel.Text = "RPM Channel"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(143, 6)
		'
		'mnuChangePage
		'
		Me.mnuChangePage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRace, Me.mnuWarmUp, Me.mnuSystem, Me.mnuQualify})
		Me.mnuChangePage.Image = My.Resources.Resources.copy
		Me.mnuChangePage.Name = "mnuChangePage"
		Me.mnuChangePage.Size = New System.Drawing.Size(146, 22)
		Me.mnuChangePage.Text = "Change Page"
		'
		'mnuRace
		'
		Me.mnuRace.Name = "mnuRace"
		Me.mnuRace.Size = New System.Drawing.Size(124, 22)
		Me.mnuRace.Tag = "0"
		Me.mnuRace.Text = "Race"
		'
		'mnuWarmUp
		'
		Me.mnuWarmUp.Name = "mnuWarmUp"
		Me.mnuWarmUp.Size = New System.Drawing.Size(124, 22)
		Me.mnuWarmUp.Tag = "1"
		Me.mnuWarmUp.Text = "Warm Up"
		'
		'mnuSystem
		'
		Me.mnuSystem.Name = "mnuSystem"
		Me.mnuSystem.Size = New System.Drawing.Size(124, 22)
		Me.mnuSystem.Tag = "2"
		Me.mnuSystem.Text = "System"
		'
		'mnuQualify
		'
		Me.mnuQualify.Name = "mnuQualify"
		Me.mnuQualify.Size = New System.Drawing.Size(124, 22)
		Me.mnuQualify.Tag = "3"
		Me.mnuQualify.Text = "Qualify"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
		Me.mnuExit.Size = New System.Drawing.Size(146, 22)
		Me.mnuExit.Text = "Exit"
		'
		'SetupToolStripMenuItem
		'
		Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShiftLamps, Me.mnuNeutral, Me.ToolStripSeparator4, Me.mnuAlarms, Me.ToolStripSeparator5, Me.mnuTimeFormat, Me.mnuSatellites})
		Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
		Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
		Me.SetupToolStripMenuItem.Text = "Setup"
		'
		'mnuShiftLamps
		'
		Me.mnuShiftLamps.Image = My.Resources.Resources.IAC
		Me.mnuShiftLamps.Name = "mnuShiftLamps"
		Me.mnuShiftLamps.Size = New System.Drawing.Size(146, 22)
		Me.mnuShiftLamps.Text = "Shift Lamps"
		'
		'mnuNeutral
		'
		Me.mnuNeutral.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNone, Me.ToolStripSeparator7, Me.mnuGreen, Me.mnuYellow, Me.mnuOrange, Me.mnuRed})
		Me.mnuNeutral.Name = "mnuNeutral"
		Me.mnuNeutral.Size = New System.Drawing.Size(146, 22)
		Me.mnuNeutral.Text = "Neutral Lamp"
		'
		'mnuNone
		'
		Me.mnuNone.Name = "mnuNone"
		Me.mnuNone.Size = New System.Drawing.Size(113, 22)
		Me.mnuNone.Tag = "0"
		Me.mnuNone.Text = "None"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(110, 6)
		'
		'mnuGreen
		'
		Me.mnuGreen.Name = "mnuGreen"
		Me.mnuGreen.Size = New System.Drawing.Size(113, 22)
		Me.mnuGreen.Tag = "1"
		Me.mnuGreen.Text = "Green"
		'
		'mnuYellow
		'
		Me.mnuYellow.Name = "mnuYellow"
		Me.mnuYellow.Size = New System.Drawing.Size(113, 22)
		Me.mnuYellow.Tag = "2"
		Me.mnuYellow.Text = "Yellow"
		'
		'mnuOrange
		'
		Me.mnuOrange.Name = "mnuOrange"
		Me.mnuOrange.Size = New System.Drawing.Size(113, 22)
		Me.mnuOrange.Tag = "3"
		Me.mnuOrange.Text = "Orange"
		'
		'mnuRed
		'
		Me.mnuRed.Name = "mnuRed"
		Me.mnuRed.Size = New System.Drawing.Size(113, 22)
		Me.mnuRed.Tag = "4"
		Me.mnuRed.Text = "Red"
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(143, 6)
		'
		'mnuAlarms
		'
		Me.mnuAlarms.Image = My.Resources.Resources.eventlogWarn
		Me.mnuAlarms.Name = "mnuAlarms"
		Me.mnuAlarms.Size = New System.Drawing.Size(146, 22)
		Me.mnuAlarms.Text = "Alarms"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(143, 6)
		'
		'mnuTimeFormat
		'
		Me.mnuTimeFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStandard, Me.mnuTruncated})
		Me.mnuTimeFormat.Image = My.Resources.Resources.stopwatch
		Me.mnuTimeFormat.Name = "mnuTimeFormat"
		Me.mnuTimeFormat.Size = New System.Drawing.Size(146, 22)
		Me.mnuTimeFormat.Text = "Time Format"
		'
		'mnuStandard
		'
		Me.mnuStandard.Name = "mnuStandard"
		Me.mnuStandard.Size = New System.Drawing.Size(165, 22)
		Me.mnuStandard.Text = "Standard (000.00)"
		'
		'mnuTruncated
		'
		Me.mnuTruncated.Name = "mnuTruncated"
		Me.mnuTruncated.Size = New System.Drawing.Size(165, 22)
		Me.mnuTruncated.Text = "Truncated (00.00)"
		'
		'mnuSatellites
		'
		Me.mnuSatellites.Name = "mnuSatellites"
		Me.mnuSatellites.Size = New System.Drawing.Size(146, 22)
		Me.mnuSatellites.Text = "Satellites"
		'
		'HelpToolStripMenuItem
		'
		Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.ToolStripSeparator6, Me.mnuAbout})
		Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
		Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
		Me.HelpToolStripMenuItem.Text = "Help"
		'
		'mnuContents
		'
		Me.mnuContents.Image = My.Resources.Resources.contents
		Me.mnuContents.Name = "mnuContents"
		Me.mnuContents.Size = New System.Drawing.Size(122, 22)
		Me.mnuContents.Text = "Contents"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(119, 6)
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuAbout.Text = "About"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtShift)
		Me.GroupBox1.Controls.Add(Me.cboRPM)
		Me.GroupBox1.Controls.Add(Me.lblShift)
		Me.GroupBox1.Controls.Add(Me.lblMax)
		Me.GroupBox1.Location = New System.Drawing.Point(503, 165)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(183, 96)
		Me.GroupBox1.TabIndex = 74
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "RPM Graph"
		'
		'txtShift
		'
		Me.txtShift.Location = New System.Drawing.Point(83, 54)
		Me.txtShift.Name = "txtShift"
		Me.txtShift.Size = New System.Drawing.Size(82, 20)
		Me.txtShift.TabIndex = 35
		'
		'cboRPM
		'
		Me.cboRPM.FormattingEnabled = True
		Me.cboRPM.Location = New System.Drawing.Point(83, 24)
		Me.cboRPM.Name = "cboRPM"
		Me.cboRPM.Size = New System.Drawing.Size(82, 21)
		Me.cboRPM.TabIndex = 34
		'
		'lblShift
		'
		Me.lblShift.AutoSize = True
		Me.lblShift.BackColor = System.Drawing.Color.Transparent
		Me.lblShift.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShift.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShift.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShift.Location = New System.Drawing.Point(10, 60)
		Me.lblShift.Name = "lblShift"
		Me.lblShift.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShift.Size = New System.Drawing.Size(65, 14)
		Me.lblShift.TabIndex = 33
		Me.lblShift.Text = "Shift Pointer"
		Me.lblShift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblMax
		'
		Me.lblMax.AutoSize = True
		Me.lblMax.BackColor = System.Drawing.Color.Transparent
		Me.lblMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMax.Location = New System.Drawing.Point(10, 27)
		Me.lblMax.Name = "lblMax"
		Me.lblMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMax.Size = New System.Drawing.Size(51, 14)
		Me.lblMax.TabIndex = 32
		Me.lblMax.Text = "Max RPM"
		Me.lblMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmLCDDisplay
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(707, 317)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Controls.Add(Me.gbxDash)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.Frame2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLCDDisplay"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "LCD Display"
		Me.Frame2.ResumeLayout(False)
		Me.gbxDash.ResumeLayout(False)
		Me.gbxDash.PerformLayout()
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optPage3 As System.Windows.Forms.RadioButton
	Public WithEvents optPage0 As System.Windows.Forms.RadioButton
	Public WithEvents optPage1 As System.Windows.Forms.RadioButton
	Public WithEvents optPage2 As System.Windows.Forms.RadioButton
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents gbxDash As System.Windows.Forms.GroupBox
	Friend WithEvents SevenSegmentAnalog4 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Friend WithEvents SevenSegmentAnalog3 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Friend WithEvents SevenSegmentAnalog2 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Friend WithEvents SevenSegmentAnalog1 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Public WithEvents lblChannel0 As System.Windows.Forms.Label
	Public WithEvents lblChannel1 As System.Windows.Forms.Label
	Public WithEvents lblChannel2 As System.Windows.Forms.Label
	Public WithEvents lblChannel3 As System.Windows.Forms.Label
	Public WithEvents lblChannel4 As System.Windows.Forms.Label
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
	Friend WithEvents ChannelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuGearChannel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuRPMChannel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuChangePage As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuRace As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuWarmUp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSystem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuQualify As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuShiftLamps As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuNeutral As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuNone As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuGreen As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuYellow As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuOrange As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuRed As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuAlarms As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuTimeFormat As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuStandard As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuTruncated As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSatellites As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents lblChannel5 As System.Windows.Forms.Label
	Friend WithEvents SevenSegmentAnalog6 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Friend WithEvents SevenSegmentAnalog5 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents txtShift As System.Windows.Forms.TextBox
	Friend WithEvents cboRPM As System.Windows.Forms.ComboBox
	Public WithEvents lblShift As System.Windows.Forms.Label
	Public WithEvents lblMax As System.Windows.Forms.Label
#End Region
End Class
