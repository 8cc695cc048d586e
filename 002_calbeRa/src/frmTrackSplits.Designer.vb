<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackSplits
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
	Public WithEvents cmdClear As System.Windows.Forms.Button
	Public WithEvents cmdRestore As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents mnuSaveSplits As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAddSplit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuClearSplit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepRestore As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuRestore As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdClear = New System.Windows.Forms.Button
    Me.cmdRestore = New System.Windows.Forms.Button
    Me.cmdAdd = New System.Windows.Forms.Button
    Me.cmdSave = New System.Windows.Forms.Button
    Me.cmdCancel = New System.Windows.Forms.Button
    Me.MainMenu1 = New System.Windows.Forms.MenuStrip
    Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSaveSplits = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
    Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
    Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuAddSplit = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuClearSplit = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSepRestore = New System.Windows.Forms.ToolStripSeparator
    Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
    Me.picTrkSplit = New System.Windows.Forms.PictureBox
    Me.lblLat = New System.Windows.Forms.Label
    Me.lblLong = New System.Windows.Forms.Label
    Me.lblData = New System.Windows.Forms.Label
    Me.mnuSplits = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.mnuEditSplit = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuDeleteSplit = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem
    Me.MainMenu1.SuspendLayout()
    CType(Me.picTrkSplit, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.mnuSplits.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdClear
    '
    Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
    Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdClear.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdClear.Location = New System.Drawing.Point(89, 439)
    Me.cmdClear.Name = "cmdClear"
    Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdClear.Size = New System.Drawing.Size(75, 23)
    Me.cmdClear.TabIndex = 1
    Me.cmdClear.Text = "Clear All"
    Me.ToolTip1.SetToolTip(Me.cmdClear, "Clear All")
    Me.cmdClear.UseVisualStyleBackColor = True
    '
    'cmdRestore
    '
    Me.cmdRestore.BackColor = System.Drawing.SystemColors.Control
    Me.cmdRestore.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdRestore.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdRestore.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdRestore.Location = New System.Drawing.Point(170, 439)
    Me.cmdRestore.Name = "cmdRestore"
    Me.cmdRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdRestore.Size = New System.Drawing.Size(75, 23)
    Me.cmdRestore.TabIndex = 2
    Me.cmdRestore.Text = "Restore"
    Me.ToolTip1.SetToolTip(Me.cmdRestore, "Restore Splits")
    Me.cmdRestore.UseVisualStyleBackColor = True
    '
    'cmdAdd
    '
    Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAdd.Location = New System.Drawing.Point(8, 439)
    Me.cmdAdd.Name = "cmdAdd"
    Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
    Me.cmdAdd.TabIndex = 0
    Me.cmdAdd.Text = "Add"
    Me.ToolTip1.SetToolTip(Me.cmdAdd, "Add Split")
    Me.cmdAdd.UseVisualStyleBackColor = True
    '
    'cmdSave
    '
    Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSave.Location = New System.Drawing.Point(363, 439)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdSave.Size = New System.Drawing.Size(75, 23)
    Me.cmdSave.TabIndex = 3
    Me.cmdSave.Text = "Save"
    Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Splits")
    Me.cmdSave.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel.Location = New System.Drawing.Point(444, 439)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancel.TabIndex = 4
    Me.cmdCancel.Text = "Cancel"
    Me.ToolTip1.SetToolTip(Me.cmdCancel, "Exit")
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'MainMenu1
    '
    Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuHelp})
    Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
    Me.MainMenu1.Name = "MainMenu1"
    Me.MainMenu1.Size = New System.Drawing.Size(531, 24)
    Me.MainMenu1.TabIndex = 6
    '
    'mnuFile
    '
    Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveSplits, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuExit})
    Me.mnuFile.Name = "mnuFile"
    Me.mnuFile.Size = New System.Drawing.Size(35, 20)
    Me.mnuFile.Text = "&File"
    '
    'mnuSaveSplits
    '
    Me.mnuSaveSplits.Image = Global.calbeRa.My.Resources.Resources.save
    Me.mnuSaveSplits.Name = "mnuSaveSplits"
    Me.mnuSaveSplits.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    Me.mnuSaveSplits.Size = New System.Drawing.Size(175, 22)
    Me.mnuSaveSplits.Text = "&Save Splits"
    '
    'mnuSepPrint
    '
    Me.mnuSepPrint.Name = "mnuSepPrint"
    Me.mnuSepPrint.Size = New System.Drawing.Size(172, 6)
    '
    'mnuPrintSetup
    '
    Me.mnuPrintSetup.Name = "mnuPrintSetup"
    Me.mnuPrintSetup.Size = New System.Drawing.Size(175, 22)
    Me.mnuPrintSetup.Text = "Print Set&up"
    '
    'mnuPrint
    '
    Me.mnuPrint.Image = Global.calbeRa.My.Resources.Resources.print
    Me.mnuPrint.Name = "mnuPrint"
    Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
    Me.mnuPrint.Size = New System.Drawing.Size(175, 22)
    Me.mnuPrint.Text = "&Print"
    '
    'mnuSepExit
    '
    Me.mnuSepExit.Name = "mnuSepExit"
    Me.mnuSepExit.Size = New System.Drawing.Size(172, 6)
    '
    'mnuExit
    '
    Me.mnuExit.Name = "mnuExit"
    Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
    Me.mnuExit.Size = New System.Drawing.Size(175, 22)
    Me.mnuExit.Text = "E&xit"
    '
    'mnuEdit
    '
    Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddSplit, Me.mnuClearSplit, Me.mnuSepRestore, Me.mnuRestore})
    Me.mnuEdit.Name = "mnuEdit"
    Me.mnuEdit.Size = New System.Drawing.Size(37, 20)
    Me.mnuEdit.Text = "&Edit"
    '
    'mnuAddSplit
    '
    Me.mnuAddSplit.Image = Global.calbeRa.My.Resources.Resources.insert
    Me.mnuAddSplit.Name = "mnuAddSplit"
    Me.mnuAddSplit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.mnuAddSplit.Size = New System.Drawing.Size(190, 22)
    Me.mnuAddSplit.Text = "&Add New Split"
    '
    'mnuClearSplit
    '
    Me.mnuClearSplit.Name = "mnuClearSplit"
    Me.mnuClearSplit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
    Me.mnuClearSplit.Size = New System.Drawing.Size(190, 22)
    Me.mnuClearSplit.Text = "&Clear All"
    '
    'mnuSepRestore
    '
    Me.mnuSepRestore.Name = "mnuSepRestore"
    Me.mnuSepRestore.Size = New System.Drawing.Size(187, 6)
    '
    'mnuRestore
    '
    Me.mnuRestore.Name = "mnuRestore"
    Me.mnuRestore.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
    Me.mnuRestore.Size = New System.Drawing.Size(190, 22)
    Me.mnuRestore.Text = "&Restore Splits"
    '
    'mnuHelp
    '
    Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.ToolStripSeparator1, Me.mnuAbout})
    Me.mnuHelp.Name = "mnuHelp"
    Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
    Me.mnuHelp.Text = "&Help"
    '
    'mnuContents
    '
    Me.mnuContents.Image = Global.calbeRa.My.Resources.Resources.contents
    Me.mnuContents.Name = "mnuContents"
    Me.mnuContents.Size = New System.Drawing.Size(129, 22)
    Me.mnuContents.Text = "Contents"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
    '
    'mnuAbout
    '
    Me.mnuAbout.Name = "mnuAbout"
    Me.mnuAbout.Size = New System.Drawing.Size(129, 22)
    Me.mnuAbout.Text = "&About"
    '
    'picTrkSplit
    '
    Me.picTrkSplit.BackColor = System.Drawing.SystemColors.Window
    Me.picTrkSplit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.picTrkSplit.Location = New System.Drawing.Point(8, 32)
    Me.picTrkSplit.Name = "picTrkSplit"
    Me.picTrkSplit.Size = New System.Drawing.Size(511, 392)
    Me.picTrkSplit.TabIndex = 25
    Me.picTrkSplit.TabStop = False
    '
    'lblLat
    '
    Me.lblLat.BackColor = System.Drawing.SystemColors.Window
    Me.lblLat.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblLat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLat.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblLat.Location = New System.Drawing.Point(22, 61)
    Me.lblLat.Name = "lblLat"
    Me.lblLat.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblLat.Size = New System.Drawing.Size(121, 17)
    Me.lblLat.TabIndex = 28
    Me.lblLat.Text = "Lat"
    '
    'lblLong
    '
    Me.lblLong.BackColor = System.Drawing.SystemColors.Window
    Me.lblLong.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblLong.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLong.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblLong.Location = New System.Drawing.Point(22, 77)
    Me.lblLong.Name = "lblLong"
    Me.lblLong.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblLong.Size = New System.Drawing.Size(121, 17)
    Me.lblLong.TabIndex = 27
    Me.lblLong.Text = "Long"
    '
    'lblData
    '
    Me.lblData.BackColor = System.Drawing.SystemColors.Window
    Me.lblData.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblData.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblData.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblData.Location = New System.Drawing.Point(22, 45)
    Me.lblData.Name = "lblData"
    Me.lblData.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblData.Size = New System.Drawing.Size(121, 17)
    Me.lblData.TabIndex = 26
    Me.lblData.Text = "Distance"
    '
    'mnuSplits
    '
    Me.mnuSplits.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditSplit, Me.mnuDeleteSplit, Me.ToolStripSeparator2, Me.mnuCancel})
    Me.mnuSplits.Name = "mnuSplits"
    Me.mnuSplits.Size = New System.Drawing.Size(118, 76)
    '
    'mnuEditSplit
    '
    Me.mnuEditSplit.Name = "mnuEditSplit"
    Me.mnuEditSplit.Size = New System.Drawing.Size(117, 22)
    Me.mnuEditSplit.Text = "&Edit"
    '
    'mnuDeleteSplit
    '
    Me.mnuDeleteSplit.Image = Global.calbeRa.My.Resources.Resources.delete
    Me.mnuDeleteSplit.Name = "mnuDeleteSplit"
    Me.mnuDeleteSplit.Size = New System.Drawing.Size(117, 22)
    Me.mnuDeleteSplit.Text = "&Delete"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(114, 6)
    '
    'mnuCancel
    '
    Me.mnuCancel.Name = "mnuCancel"
    Me.mnuCancel.Size = New System.Drawing.Size(117, 22)
    Me.mnuCancel.Text = "Cancel"
    '
    'frmTrackSplits
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(531, 471)
    Me.Controls.Add(Me.MainMenu1)
    Me.Controls.Add(Me.lblLat)
    Me.Controls.Add(Me.lblLong)
    Me.Controls.Add(Me.lblData)
    Me.Controls.Add(Me.cmdClear)
    Me.Controls.Add(Me.cmdRestore)
    Me.Controls.Add(Me.cmdAdd)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.picTrkSplit)
    Me.Controls.Add(Me.cmdCancel)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(140, 221)
    Me.MinimizeBox = False
    Me.Name = "frmTrackSplits"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Create/Edit Splits"
    Me.MainMenu1.ResumeLayout(False)
    Me.MainMenu1.PerformLayout()
    CType(Me.picTrkSplit, System.ComponentModel.ISupportInitialize).EndInit()
    Me.mnuSplits.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
	Friend WithEvents picTrkSplit As System.Windows.Forms.PictureBox
  Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents lblLat As System.Windows.Forms.Label
	Public WithEvents lblLong As System.Windows.Forms.Label
	Public WithEvents lblData As System.Windows.Forms.Label
	Friend WithEvents mnuSplits As System.Windows.Forms.ContextMenuStrip
	Public WithEvents mnuEditSplit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuDeleteSplit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
