<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEditMath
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
	Public WithEvents cmdChannel As System.Windows.Forms.Button
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents stbMath As System.Windows.Forms.StatusStrip
	Public WithEvents txtMath As System.Windows.Forms.TextBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents lstFunction3 As System.Windows.Forms.ListBox
	Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
	Public WithEvents lstFunction2 As System.Windows.Forms.ListBox
	Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
	Public WithEvents lstFunction1 As System.Windows.Forms.ListBox
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents lstFunction0 As System.Windows.Forms.ListBox
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents _lblMath_0 As System.Windows.Forms.Label
	Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepImport As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDefineNew As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelectChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepNext As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuNextChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPreviousChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepDelete As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuChannels As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuMathString As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuRename As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepChannels As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnuEditFunctions_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEditFunctions_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEditFunctions_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuEditFunctions_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepValidate As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuValidate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdChannel = New System.Windows.Forms.Button
		Me.txtChannel = New System.Windows.Forms.TextBox
		Me.stbMath = New System.Windows.Forms.StatusStrip
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.txtMath = New System.Windows.Forms.TextBox
		Me._Frame1_3 = New System.Windows.Forms.GroupBox
		Me.lstFunction3 = New System.Windows.Forms.ListBox
		Me._Frame1_2 = New System.Windows.Forms.GroupBox
		Me.lstFunction2 = New System.Windows.Forms.ListBox
		Me._Frame1_1 = New System.Windows.Forms.GroupBox
		Me.lstFunction1 = New System.Windows.Forms.ListBox
		Me._Frame1_0 = New System.Windows.Forms.GroupBox
		Me.lstFunction0 = New System.Windows.Forms.ListBox
		Me._lblMath_0 = New System.Windows.Forms.Label
		Me._mnuEditFunctions_0 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEditFunctions_2 = New System.Windows.Forms.ToolStripMenuItem
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepImport = New System.Windows.Forms.ToolStripSeparator
		Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
		Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuChannels = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDefineNew = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSelectChannel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepNext = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNextChannel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPreviousChannel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepDelete = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMathString = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRename = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepChannels = New System.Windows.Forms.ToolStripSeparator
		Me._mnuEditFunctions_1 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEditFunctions_3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepValidate = New System.Windows.Forms.ToolStripSeparator
		Me.mnuValidate = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
		Me.stbMath.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me._Frame1_3.SuspendLayout()
		Me._Frame1_2.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdChannel
		'
		Me.cmdChannel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdChannel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdChannel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdChannel.Location = New System.Drawing.Point(316, 39)
		Me.cmdChannel.Name = "cmdChannel"
		Me.cmdChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdChannel.Size = New System.Drawing.Size(21, 20)
		Me.cmdChannel.TabIndex = 13
		Me.cmdChannel.Text = "..."
		Me.cmdChannel.UseVisualStyleBackColor = True
		'
		'txtChannel
		'
		Me.txtChannel.AcceptsReturn = True
		Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
		Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChannel.Enabled = False
		Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChannel.Location = New System.Drawing.Point(348, 38)
		Me.txtChannel.MaxLength = 0
		Me.txtChannel.Name = "txtChannel"
		Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChannel.Size = New System.Drawing.Size(233, 20)
		Me.txtChannel.TabIndex = 12
		Me.txtChannel.Text = "Text1"
		'
		'stbMath
		'
		Me.stbMath.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stbMath.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
		Me.stbMath.Location = New System.Drawing.Point(0, 405)
		Me.stbMath.Name = "stbMath"
		Me.stbMath.Size = New System.Drawing.Size(600, 22)
		Me.stbMath.TabIndex = 11
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.AutoSize = False
		Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(0)
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 22)
		Me.ToolStripStatusLabel1.Text = "ID"
		Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ToolStripStatusLabel2
		'
		Me.ToolStripStatusLabel2.AutoSize = False
		Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel2.Margin = New System.Windows.Forms.Padding(0)
		Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
		Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(150, 22)
		Me.ToolStripStatusLabel2.Text = "Name"
		Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ToolStripStatusLabel3
		'
		Me.ToolStripStatusLabel3.AutoSize = False
		Me.ToolStripStatusLabel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.ToolStripStatusLabel3.Margin = New System.Windows.Forms.Padding(0)
		Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
		Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(375, 22)
		Me.ToolStripStatusLabel3.Spring = True
		Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.txtMath)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame5.Location = New System.Drawing.Point(8, 63)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(580, 121)
		Me.Frame5.TabIndex = 0
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Math String"
		'
		'txtMath
		'
		Me.txtMath.AcceptsReturn = True
		Me.txtMath.BackColor = System.Drawing.SystemColors.Window
		Me.txtMath.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMath.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMath.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMath.Location = New System.Drawing.Point(6, 16)
		Me.txtMath.MaxLength = 0
		Me.txtMath.Multiline = True
		Me.txtMath.Name = "txtMath"
		Me.txtMath.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtMath.Size = New System.Drawing.Size(567, 97)
		Me.txtMath.TabIndex = 1
		Me.txtMath.Text = "Text1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'_Frame1_3
		'
		Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_3.Controls.Add(Me.lstFunction3)
		Me._Frame1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_3.ForeColor = System.Drawing.SystemColors.Highlight
		Me._Frame1_3.Location = New System.Drawing.Point(416, 191)
		Me._Frame1_3.Name = "_Frame1_3"
		Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_3.Size = New System.Drawing.Size(173, 197)
		Me._Frame1_3.TabIndex = 8
		Me._Frame1_3.TabStop = False
		Me._Frame1_3.Text = "Constants"
		'
		'lstFunction3
		'
		Me.lstFunction3.BackColor = System.Drawing.SystemColors.Window
		Me.lstFunction3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFunction3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFunction3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFunction3.ItemHeight = 14
		Me.lstFunction3.Location = New System.Drawing.Point(6, 16)
		Me.lstFunction3.Name = "lstFunction3"
		Me.lstFunction3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFunction3.Size = New System.Drawing.Size(161, 172)
		Me.lstFunction3.TabIndex = 9
		'
		'_Frame1_2
		'
		Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_2.Controls.Add(Me.lstFunction2)
		Me._Frame1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_2.ForeColor = System.Drawing.SystemColors.Highlight
		Me._Frame1_2.Location = New System.Drawing.Point(320, 191)
		Me._Frame1_2.Name = "_Frame1_2"
		Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_2.Size = New System.Drawing.Size(93, 197)
		Me._Frame1_2.TabIndex = 6
		Me._Frame1_2.TabStop = False
		Me._Frame1_2.Text = "Operators"
		'
		'lstFunction2
		'
		Me.lstFunction2.BackColor = System.Drawing.SystemColors.Window
		Me.lstFunction2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFunction2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFunction2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFunction2.ItemHeight = 14
		Me.lstFunction2.Location = New System.Drawing.Point(6, 16)
		Me.lstFunction2.Name = "lstFunction2"
		Me.lstFunction2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFunction2.Size = New System.Drawing.Size(81, 172)
		Me.lstFunction2.TabIndex = 7
		'
		'_Frame1_1
		'
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me.lstFunction1)
		Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.Highlight
		Me._Frame1_1.Location = New System.Drawing.Point(200, 191)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(117, 197)
		Me._Frame1_1.TabIndex = 4
		Me._Frame1_1.TabStop = False
		Me._Frame1_1.Text = "Functions"
		'
		'lstFunction1
		'
		Me.lstFunction1.BackColor = System.Drawing.SystemColors.Window
		Me.lstFunction1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFunction1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFunction1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFunction1.ItemHeight = 14
		Me.lstFunction1.Location = New System.Drawing.Point(5, 16)
		Me.lstFunction1.Name = "lstFunction1"
		Me.lstFunction1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFunction1.Size = New System.Drawing.Size(105, 172)
		Me.lstFunction1.TabIndex = 5
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me.lstFunction0)
		Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.Highlight
		Me._Frame1_0.Location = New System.Drawing.Point(8, 191)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(189, 197)
		Me._Frame1_0.TabIndex = 2
		Me._Frame1_0.TabStop = False
		Me._Frame1_0.Text = "Channels"
		'
		'lstFunction0
		'
		Me.lstFunction0.BackColor = System.Drawing.SystemColors.Window
		Me.lstFunction0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFunction0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFunction0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFunction0.ItemHeight = 14
		Me.lstFunction0.Location = New System.Drawing.Point(5, 16)
		Me.lstFunction0.Name = "lstFunction0"
		Me.lstFunction0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFunction0.Size = New System.Drawing.Size(177, 172)
		Me.lstFunction0.TabIndex = 3
		'
		'_lblMath_0
		'
		Me._lblMath_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblMath_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMath_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMath_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblMath_0.Location = New System.Drawing.Point(220, 41)
		Me._lblMath_0.Name = "_lblMath_0"
		Me._lblMath_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMath_0.Size = New System.Drawing.Size(81, 17)
		Me._lblMath_0.TabIndex = 10
		Me._lblMath_0.Text = "Channel Name :"
		'
		'_mnuEditFunctions_0
		'
		Me._mnuEditFunctions_0.Name = "_mnuEditFunctions_0"
		Me._mnuEditFunctions_0.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
		Me._mnuEditFunctions_0.Size = New System.Drawing.Size(181, 22)
		Me._mnuEditFunctions_0.Text = "&Channels"
		'
		'_mnuEditFunctions_2
		'
		Me._mnuEditFunctions_2.Image = My.Resources.Resources._operator
		Me._mnuEditFunctions_2.Name = "_mnuEditFunctions_2"
		Me._mnuEditFunctions_2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
		Me._mnuEditFunctions_2.Size = New System.Drawing.Size(181, 22)
		Me._mnuEditFunctions_2.Text = "&Operators"
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuChannels, Me.mnuEdit, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(600, 24)
		Me.MainMenu1.TabIndex = 16
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuSepImport, Me.mnuImport, Me.mnuExport, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "&File"
		'
		'mnuSave
		'
		Me.mnuSave.Image = My.Resources.Resources.save_all
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.mnuSave.Size = New System.Drawing.Size(187, 22)
		Me.mnuSave.Text = "&Save Changes"
		'
		'mnuSepImport
		'
		Me.mnuSepImport.Name = "mnuSepImport"
		Me.mnuSepImport.Size = New System.Drawing.Size(184, 6)
		'
		'mnuImport
		'
		Me.mnuImport.Name = "mnuImport"
		Me.mnuImport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
		Me.mnuImport.Size = New System.Drawing.Size(187, 22)
		Me.mnuImport.Text = "&Import"
		'
		'mnuExport
		'
		Me.mnuExport.Image = My.Resources.Resources.send
		Me.mnuExport.Name = "mnuExport"
		Me.mnuExport.Size = New System.Drawing.Size(187, 22)
		Me.mnuExport.Text = "&Export"
		'
		'mnuSepPrint
		'
		Me.mnuSepPrint.Name = "mnuSepPrint"
		Me.mnuSepPrint.Size = New System.Drawing.Size(184, 6)
		'
		'mnuPrintSetup
		'
		Me.mnuPrintSetup.Image = My.Resources.Resources.print_setup
		Me.mnuPrintSetup.Name = "mnuPrintSetup"
		Me.mnuPrintSetup.Size = New System.Drawing.Size(187, 22)
		Me.mnuPrintSetup.Text = "Print Set&up"
		'
		'mnuPrint
		'
		Me.mnuPrint.Image = My.Resources.Resources.print
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
		Me.mnuPrint.Size = New System.Drawing.Size(187, 22)
		Me.mnuPrint.Text = "&Print"
		'
		'mnuSepExit
		'
		Me.mnuSepExit.Name = "mnuSepExit"
		Me.mnuSepExit.Size = New System.Drawing.Size(184, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
		Me.mnuExit.Size = New System.Drawing.Size(187, 22)
		Me.mnuExit.Text = "E&xit"
		'
		'mnuChannels
		'
		Me.mnuChannels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDefineNew, Me.mnuSelectChannel, Me.mnuSepNext, Me.mnuNextChannel, Me.mnuPreviousChannel, Me.mnuSepDelete, Me.mnuDelete})
		Me.mnuChannels.Name = "mnuChannels"
		Me.mnuChannels.Size = New System.Drawing.Size(68, 20)
		Me.mnuChannels.Text = "&Channels"
		'
		'mnuDefineNew
		'
		Me.mnuDefineNew.Image = My.Resources.Resources._NEW
		Me.mnuDefineNew.Name = "mnuDefineNew"
		Me.mnuDefineNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.mnuDefineNew.Size = New System.Drawing.Size(224, 22)
		Me.mnuDefineNew.Text = "&Create New Channel"
		'
		'mnuSelectChannel
		'
		Me.mnuSelectChannel.Image = My.Resources.Resources.chl_add
		Me.mnuSelectChannel.Name = "mnuSelectChannel"
		Me.mnuSelectChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
		Me.mnuSelectChannel.Size = New System.Drawing.Size(224, 22)
		Me.mnuSelectChannel.Text = "&Select .."
		'
		'mnuSepNext
		'
		Me.mnuSepNext.Name = "mnuSepNext"
		Me.mnuSepNext.Size = New System.Drawing.Size(221, 6)
		'
		'mnuNextChannel
		'
		Me.mnuNextChannel.Name = "mnuNextChannel"
		Me.mnuNextChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.mnuNextChannel.Size = New System.Drawing.Size(224, 22)
		Me.mnuNextChannel.Text = "&Next Channel"
		'
		'mnuPreviousChannel
		'
		Me.mnuPreviousChannel.Name = "mnuPreviousChannel"
		Me.mnuPreviousChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
		Me.mnuPreviousChannel.Size = New System.Drawing.Size(224, 22)
		Me.mnuPreviousChannel.Text = "&Previous Channel"
		'
		'mnuSepDelete
		'
		Me.mnuSepDelete.Name = "mnuSepDelete"
		Me.mnuSepDelete.Size = New System.Drawing.Size(221, 6)
		'
		'mnuDelete
		'
		Me.mnuDelete.Image = My.Resources.Resources.delete
		Me.mnuDelete.Name = "mnuDelete"
		Me.mnuDelete.Size = New System.Drawing.Size(224, 22)
		Me.mnuDelete.Text = "&Delete"
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMathString, Me.mnuRename, Me.mnuSepChannels, Me._mnuEditFunctions_0, Me._mnuEditFunctions_1, Me._mnuEditFunctions_2, Me._mnuEditFunctions_3, Me.mnuSepValidate, Me.mnuValidate})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
		Me.mnuEdit.Text = "&Edit"
		'
		'mnuMathString
		'
		Me.mnuMathString.Name = "mnuMathString"
		Me.mnuMathString.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
		Me.mnuMathString.Size = New System.Drawing.Size(181, 22)
		Me.mnuMathString.Text = "&Math String"
		'
		'mnuRename
		'
		Me.mnuRename.Image = My.Resources.Resources.rename
		Me.mnuRename.Name = "mnuRename"
		Me.mnuRename.Size = New System.Drawing.Size(181, 22)
		Me.mnuRename.Text = "&Rename"
		'
		'mnuSepChannels
		'
		Me.mnuSepChannels.Name = "mnuSepChannels"
		Me.mnuSepChannels.Size = New System.Drawing.Size(178, 6)
		'
		'_mnuEditFunctions_1
		'
		Me._mnuEditFunctions_1.Image = My.Resources.Resources.math
		Me._mnuEditFunctions_1.Name = "_mnuEditFunctions_1"
		Me._mnuEditFunctions_1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
		Me._mnuEditFunctions_1.Size = New System.Drawing.Size(181, 22)
		Me._mnuEditFunctions_1.Text = "&Functions"
		'
		'_mnuEditFunctions_3
		'
		Me._mnuEditFunctions_3.Image = My.Resources.Resources.constant
		Me._mnuEditFunctions_3.Name = "_mnuEditFunctions_3"
		Me._mnuEditFunctions_3.Size = New System.Drawing.Size(181, 22)
		Me._mnuEditFunctions_3.Text = "C&onstants"
		'
		'mnuSepValidate
		'
		Me.mnuSepValidate.Name = "mnuSepValidate"
		Me.mnuSepValidate.Size = New System.Drawing.Size(178, 6)
		'
		'mnuValidate
		'
		Me.mnuValidate.Name = "mnuValidate"
		Me.mnuValidate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
		Me.mnuValidate.Size = New System.Drawing.Size(181, 22)
		Me.mnuValidate.Text = "&Validate"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator1, Me.mnuAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "&Help"
		'
		'ContentsToolStripMenuItem
		'
		Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.contents
		Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
		Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
		Me.ContentsToolStripMenuItem.Text = "Contents"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(119, 6)
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuAbout.Text = "&About"
		'
		'frmEditMath
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(600, 427)
		Me.Controls.Add(Me.cmdChannel)
		Me.Controls.Add(Me.txtChannel)
		Me.Controls.Add(Me.stbMath)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me._Frame1_3)
		Me.Controls.Add(Me._Frame1_2)
		Me.Controls.Add(Me._Frame1_1)
		Me.Controls.Add(Me._Frame1_0)
		Me.Controls.Add(Me._lblMath_0)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 42)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEditMath"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Define Math Channels"
		Me.stbMath.ResumeLayout(False)
		Me.stbMath.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me._Frame1_3.ResumeLayout(False)
		Me._Frame1_2.ResumeLayout(False)
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame1_0.ResumeLayout(False)
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
