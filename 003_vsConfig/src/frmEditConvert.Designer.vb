<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditConvert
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
	Public WithEvents _stbConvert_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stbConvert As System.Windows.Forms.StatusStrip
	Public WithEvents lvwConvert As System.Windows.Forms.ListView
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCreate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEditor As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepDelete As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditConvert))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.stbConvert = New System.Windows.Forms.StatusStrip
		Me._stbConvert_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.lvwConvert = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.Line1 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
		Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCreate = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditor = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepDelete = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.stbConvert.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'stbConvert
		'
		Me.stbConvert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stbConvert.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stbConvert_Panel1})
		Me.stbConvert.Location = New System.Drawing.Point(0, 367)
		Me.stbConvert.Name = "stbConvert"
		Me.stbConvert.Size = New System.Drawing.Size(402, 22)
		Me.stbConvert.TabIndex = 1
		'
		'_stbConvert_Panel1
		'
		Me._stbConvert_Panel1.AutoSize = False
		Me._stbConvert_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._stbConvert_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._stbConvert_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._stbConvert_Panel1.Name = "_stbConvert_Panel1"
		Me._stbConvert_Panel1.Size = New System.Drawing.Size(387, 22)
		Me._stbConvert_Panel1.Spring = True
		Me._stbConvert_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lvwConvert
		'
		Me.lvwConvert.BackColor = System.Drawing.SystemColors.Window
		Me.lvwConvert.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
		Me.lvwConvert.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvwConvert.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvwConvert.FullRowSelect = True
		Me.lvwConvert.GridLines = True
		Me.lvwConvert.Location = New System.Drawing.Point(0, 27)
		Me.lvwConvert.Name = "lvwConvert"
		Me.lvwConvert.Size = New System.Drawing.Size(401, 342)
		Me.lvwConvert.SmallImageList = Me.ImageList1
		Me.lvwConvert.TabIndex = 0
		Me.lvwConvert.UseCompatibleStateImageBehavior = False
		Me.lvwConvert.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Channel"
		Me.ColumnHeader1.Width = 160
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "EFI Name"
		Me.ColumnHeader2.Width = 160
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Rate"
		Me.ColumnHeader3.Width = 55
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "")
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.Line1.Location = New System.Drawing.Point(0, 0)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(584, 1)
		Me.Line1.TabIndex = 2
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.White
		Me.Line2.Location = New System.Drawing.Point(0, 1)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(584, 1)
		Me.Line2.TabIndex = 3
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(402, 24)
		Me.MainMenu1.TabIndex = 4
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(35, 20)
		Me.mnuFile.Text = "&File"
		'
		'mnuSave
		'
		Me.mnuSave.Image = My.Resources.Resources.save
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.mnuSave.Size = New System.Drawing.Size(192, 22)
		Me.mnuSave.Text = "&Save Changes"
		'
		'mnuSepPrint
		'
		Me.mnuSepPrint.Name = "mnuSepPrint"
		Me.mnuSepPrint.Size = New System.Drawing.Size(189, 6)
		'
		'mnuPrintSetup
		'
		Me.mnuPrintSetup.Image = My.Resources.Resources.print_setup
		Me.mnuPrintSetup.Name = "mnuPrintSetup"
		Me.mnuPrintSetup.Size = New System.Drawing.Size(192, 22)
		Me.mnuPrintSetup.Text = "Print Set&up"
		'
		'mnuPrint
		'
		Me.mnuPrint.Image = My.Resources.Resources.print
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
		Me.mnuPrint.Size = New System.Drawing.Size(192, 22)
		Me.mnuPrint.Text = "&Print"
		'
		'mnuSepExit
		'
		Me.mnuSepExit.Name = "mnuSepExit"
		Me.mnuSepExit.Size = New System.Drawing.Size(189, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
		Me.mnuExit.Size = New System.Drawing.Size(192, 22)
		Me.mnuExit.Text = "E&xit"
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreate, Me.mnuEditor, Me.mnuSepDelete, Me.mnuDelete})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(37, 20)
		Me.mnuEdit.Text = "&Edit"
		'
		'mnuCreate
		'
		Me.mnuCreate.Image = My.Resources.Resources.new_edit
		Me.mnuCreate.Name = "mnuCreate"
		Me.mnuCreate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.mnuCreate.Size = New System.Drawing.Size(157, 22)
		Me.mnuCreate.Text = "&Create"
		'
		'mnuEditor
		'
		Me.mnuEditor.Name = "mnuEditor"
		Me.mnuEditor.Size = New System.Drawing.Size(157, 22)
		Me.mnuEditor.Text = "&Edit"
		'
		'mnuSepDelete
		'
		Me.mnuSepDelete.Name = "mnuSepDelete"
		Me.mnuSepDelete.Size = New System.Drawing.Size(154, 6)
		'
		'mnuDelete
		'
		Me.mnuDelete.Image = My.Resources.Resources.delete
		Me.mnuDelete.Name = "mnuDelete"
		Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
		Me.mnuDelete.Size = New System.Drawing.Size(157, 22)
		Me.mnuDelete.Text = "&Delete"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.ToolStripSeparator1, Me.mnuAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
		Me.mnuHelp.Text = "&Help"
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
		Me.mnuAbout.Text = "&About"
		'
		'mnuContents
		'
		Me.mnuContents.Image = My.Resources.Resources.contents
		Me.mnuContents.Name = "mnuContents"
		Me.mnuContents.Size = New System.Drawing.Size(152, 22)
		Me.mnuContents.Text = "Contents"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
		'
		'frmEditConvert
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(402, 389)
		Me.Controls.Add(Me.stbConvert)
		Me.Controls.Add(Me.lvwConvert)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 41)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEditConvert"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Edit Convert"
		Me.stbConvert.ResumeLayout(False)
		Me.stbConvert.PerformLayout()
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
