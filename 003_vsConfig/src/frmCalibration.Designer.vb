<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalibration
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
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents cmdChannel As System.Windows.Forms.Button
	Public WithEvents txtScale As System.Windows.Forms.TextBox
	Public WithEvents txtOffset As System.Windows.Forms.TextBox
	Public WithEvents lblScale As System.Windows.Forms.Label
	Public WithEvents lblOffset As System.Windows.Forms.Label
	Public WithEvents fraScale As System.Windows.Forms.GroupBox
	Public WithEvents Timer2 As System.Windows.Forms.Timer
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents _stbCal_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbCal_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbCal_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbCal_Panel4 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbCal_Panel5 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbCal_Panel6 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stbCal As System.Windows.Forms.StatusStrip
	Public WithEvents lvwCalibration As System.Windows.Forms.ListView
	Public WithEvents _lblMath_0 As System.Windows.Forms.Label
	Public WithEvents mnuSaveChanges As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepCopy As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuCopyCalibration As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPasteCalibration As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepImport As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelectChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepNext As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuNextChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPreviousChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepPara As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuParameters As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuManualADC As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuChannel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuInsertValue As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepOffset As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuOffset As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuClearOffsets As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepType As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuInterpolation As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuLinear As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuQuadratic As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableHold As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScaleOffset As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCalibrationType As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepDel As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuEditValue As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDeleteCal As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepVolts As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnumVolts As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCalibrate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtChannel = New System.Windows.Forms.TextBox
        Me.cmdChannel = New System.Windows.Forms.Button
        Me.fraScale = New System.Windows.Forms.GroupBox
        Me.txtScale = New System.Windows.Forms.TextBox
        Me.txtOffset = New System.Windows.Forms.TextBox
        Me.lblScale = New System.Windows.Forms.Label
        Me.lblOffset = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.stbCal = New System.Windows.Forms.StatusStrip
        Me._stbCal_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbCal_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbCal_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbCal_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbCal_Panel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbCal_Panel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lvwCalibration = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me._lblMath_0 = New System.Windows.Forms.Label
        Me.mnuInterpolation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLinear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuadratic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableHold = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScaleOffset = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveChanges = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepCopy = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopyCalibration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPasteCalibration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepImport = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepNext = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNextChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPara = New System.Windows.Forms.ToolStripSeparator
        Me.mnuParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManualADC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalibrate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsertValue = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepOffset = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOffset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClearOffsets = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepType = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCalibrationType = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDel = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditValue = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteCal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepVolts = New System.Windows.Forms.ToolStripSeparator
        Me.mnumVolts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.lblCalType = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.picCalGraph = New System.Windows.Forms.PictureBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.fraScale.SuspendLayout()
        Me.stbCal.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        CType(Me.picCalGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(387, 32)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(233, 20)
        Me.txtChannel.TabIndex = 10
        Me.txtChannel.Text = "Text1"
        '
        'cmdChannel
        '
        Me.cmdChannel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChannel.Location = New System.Drawing.Point(352, 33)
        Me.cmdChannel.Name = "cmdChannel"
        Me.cmdChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChannel.Size = New System.Drawing.Size(22, 20)
        Me.cmdChannel.TabIndex = 9
        Me.cmdChannel.Text = "..."
        Me.cmdChannel.UseVisualStyleBackColor = True
        '
        'fraScale
        '
        Me.fraScale.BackColor = System.Drawing.SystemColors.Control
        Me.fraScale.Controls.Add(Me.txtScale)
        Me.fraScale.Controls.Add(Me.txtOffset)
        Me.fraScale.Controls.Add(Me.lblScale)
        Me.fraScale.Controls.Add(Me.lblOffset)
        Me.fraScale.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraScale.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraScale.Location = New System.Drawing.Point(8, 58)
        Me.fraScale.Name = "fraScale"
        Me.fraScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraScale.Size = New System.Drawing.Size(134, 113)
        Me.fraScale.TabIndex = 4
        Me.fraScale.TabStop = False
        Me.fraScale.Text = "Calibration"
        '
        'txtScale
        '
        Me.txtScale.AcceptsReturn = True
        Me.txtScale.BackColor = System.Drawing.SystemColors.Window
        Me.txtScale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtScale.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScale.Location = New System.Drawing.Point(56, 19)
        Me.txtScale.MaxLength = 0
        Me.txtScale.Name = "txtScale"
        Me.txtScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScale.Size = New System.Drawing.Size(65, 20)
        Me.txtScale.TabIndex = 6
        Me.txtScale.Text = "Text1"
        '
        'txtOffset
        '
        Me.txtOffset.AcceptsReturn = True
        Me.txtOffset.BackColor = System.Drawing.SystemColors.Window
        Me.txtOffset.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOffset.Location = New System.Drawing.Point(56, 43)
        Me.txtOffset.MaxLength = 0
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOffset.Size = New System.Drawing.Size(65, 20)
        Me.txtOffset.TabIndex = 5
        Me.txtOffset.Text = "Text2"
        '
        'lblScale
        '
        Me.lblScale.BackColor = System.Drawing.SystemColors.Control
        Me.lblScale.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScale.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScale.Location = New System.Drawing.Point(8, 21)
        Me.lblScale.Name = "lblScale"
        Me.lblScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScale.Size = New System.Drawing.Size(33, 17)
        Me.lblScale.TabIndex = 8
        Me.lblScale.Text = "&Scale :"
        '
        'lblOffset
        '
        Me.lblOffset.BackColor = System.Drawing.SystemColors.Control
        Me.lblOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOffset.Location = New System.Drawing.Point(8, 45)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOffset.Size = New System.Drawing.Size(41, 17)
        Me.lblOffset.TabIndex = 7
        Me.lblOffset.Text = "&Offset :"
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'stbCal
        '
        Me.stbCal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stbCal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stbCal_Panel1, Me._stbCal_Panel2, Me._stbCal_Panel3, Me._stbCal_Panel4, Me._stbCal_Panel5, Me._stbCal_Panel6})
        Me.stbCal.Location = New System.Drawing.Point(0, 409)
        Me.stbCal.Name = "stbCal"
        Me.stbCal.Size = New System.Drawing.Size(634, 22)
        Me.stbCal.TabIndex = 1
        '
        '_stbCal_Panel1
        '
        Me._stbCal_Panel1.AutoSize = False
        Me._stbCal_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel1.Name = "_stbCal_Panel1"
        Me._stbCal_Panel1.Size = New System.Drawing.Size(54, 22)
        Me._stbCal_Panel1.Text = "ID"
        Me._stbCal_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbCal_Panel2
        '
        Me._stbCal_Panel2.AutoSize = False
        Me._stbCal_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel2.Name = "_stbCal_Panel2"
        Me._stbCal_Panel2.Size = New System.Drawing.Size(77, 22)
        Me._stbCal_Panel2.Text = "Bits"
        Me._stbCal_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbCal_Panel3
        '
        Me._stbCal_Panel3.AutoSize = False
        Me._stbCal_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel3.Name = "_stbCal_Panel3"
        Me._stbCal_Panel3.Size = New System.Drawing.Size(77, 22)
        Me._stbCal_Panel3.Text = "mV"
        Me._stbCal_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbCal_Panel4
        '
        Me._stbCal_Panel4.AutoSize = False
        Me._stbCal_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel4.Name = "_stbCal_Panel4"
        Me._stbCal_Panel4.Size = New System.Drawing.Size(94, 22)
        Me._stbCal_Panel4.Text = "Offset"
        Me._stbCal_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbCal_Panel5
        '
        Me._stbCal_Panel5.AutoSize = False
        Me._stbCal_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel5.Name = "_stbCal_Panel5"
        Me._stbCal_Panel5.Size = New System.Drawing.Size(101, 22)
        Me._stbCal_Panel5.Text = "Type"
        Me._stbCal_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbCal_Panel6
        '
        Me._stbCal_Panel6.AutoSize = False
        Me._stbCal_Panel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._stbCal_Panel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbCal_Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me._stbCal_Panel6.Name = "_stbCal_Panel6"
        Me._stbCal_Panel6.Size = New System.Drawing.Size(216, 22)
        Me._stbCal_Panel6.Spring = True
        Me._stbCal_Panel6.Text = "Status"
        Me._stbCal_Panel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvwCalibration
        '
        Me.lvwCalibration.BackColor = System.Drawing.SystemColors.Window
        Me.lvwCalibration.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwCalibration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwCalibration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwCalibration.FullRowSelect = True
        Me.lvwCalibration.GridLines = True
        Me.lvwCalibration.Location = New System.Drawing.Point(8, 58)
        Me.lvwCalibration.Name = "lvwCalibration"
        Me.lvwCalibration.Size = New System.Drawing.Size(144, 336)
        Me.lvwCalibration.TabIndex = 2
        Me.lvwCalibration.UseCompatibleStateImageBehavior = False
        Me.lvwCalibration.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Bits"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        '
        '_lblMath_0
        '
        Me._lblMath_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblMath_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMath_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMath_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMath_0.Location = New System.Drawing.Point(253, 34)
        Me._lblMath_0.Name = "_lblMath_0"
        Me._lblMath_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMath_0.Size = New System.Drawing.Size(81, 17)
        Me._lblMath_0.TabIndex = 11
        Me._lblMath_0.Text = "Channel Name :"
        '
        'mnuInterpolation
        '
        Me.mnuInterpolation.Name = "mnuInterpolation"
        Me.mnuInterpolation.Size = New System.Drawing.Size(168, 22)
        Me.mnuInterpolation.Text = "Interpolation"
        '
        'mnuLinear
        '
        Me.mnuLinear.Name = "mnuLinear"
        Me.mnuLinear.Size = New System.Drawing.Size(168, 22)
        Me.mnuLinear.Text = "y = ax + b"
        '
        'mnuQuadratic
        '
        Me.mnuQuadratic.Name = "mnuQuadratic"
        Me.mnuQuadratic.Size = New System.Drawing.Size(168, 22)
        Me.mnuQuadratic.Text = "y = ax2 + bx + c"
        '
        'mnuTableHold
        '
        Me.mnuTableHold.Name = "mnuTableHold"
        Me.mnuTableHold.Size = New System.Drawing.Size(168, 22)
        Me.mnuTableHold.Text = "Table with hold"
        '
        'mnuScaleOffset
        '
        Me.mnuScaleOffset.Name = "mnuScaleOffset"
        Me.mnuScaleOffset.Size = New System.Drawing.Size(168, 22)
        Me.mnuScaleOffset.Text = "Scale/Offset"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuChannel, Me.mnuCalibrate, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(634, 24)
        Me.MainMenu1.TabIndex = 14
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveChanges, Me.mnuSepCopy, Me.mnuCopyCalibration, Me.mnuPasteCalibration, Me.mnuSepImport, Me.mnuImport, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuSaveChanges
        '
        Me.mnuSaveChanges.Image = My.Resources.Resources.save
        Me.mnuSaveChanges.Name = "mnuSaveChanges"
        Me.mnuSaveChanges.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveChanges.Size = New System.Drawing.Size(204, 22)
        Me.mnuSaveChanges.Text = "&Save Changes"
        '
        'mnuSepCopy
        '
        Me.mnuSepCopy.Name = "mnuSepCopy"
        Me.mnuSepCopy.Size = New System.Drawing.Size(201, 6)
        '
        'mnuCopyCalibration
        '
        Me.mnuCopyCalibration.Image = My.Resources.Resources.copy
        Me.mnuCopyCalibration.Name = "mnuCopyCalibration"
        Me.mnuCopyCalibration.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopyCalibration.Size = New System.Drawing.Size(204, 22)
        Me.mnuCopyCalibration.Text = "&Copy Calibration"
        '
        'mnuPasteCalibration
        '
        Me.mnuPasteCalibration.Enabled = False
        Me.mnuPasteCalibration.Name = "mnuPasteCalibration"
        Me.mnuPasteCalibration.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPasteCalibration.Size = New System.Drawing.Size(204, 22)
        Me.mnuPasteCalibration.Text = "Paste Calibration"
        '
        'mnuSepImport
        '
        Me.mnuSepImport.Name = "mnuSepImport"
        Me.mnuSepImport.Size = New System.Drawing.Size(201, 6)
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(204, 22)
        Me.mnuImport.Text = "&Import ..."
        '
        'mnuSepPrint
        '
        Me.mnuSepPrint.Name = "mnuSepPrint"
        Me.mnuSepPrint.Size = New System.Drawing.Size(201, 6)
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Image = My.Resources.Resources.print_setup
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Size = New System.Drawing.Size(204, 22)
        Me.mnuPrintSetup.Text = "Print &Setup"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = My.Resources.Resources.print
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(204, 22)
        Me.mnuPrint.Text = "&Print"
        '
        'mnuSepExit
        '
        Me.mnuSepExit.Name = "mnuSepExit"
        Me.mnuSepExit.Size = New System.Drawing.Size(201, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(204, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuChannel
        '
        Me.mnuChannel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectChannel, Me.mnuSepNext, Me.mnuNextChannel, Me.mnuPreviousChannel, Me.mnuSepPara, Me.mnuParameters, Me.mnuManualADC})
        Me.mnuChannel.Name = "mnuChannel"
        Me.mnuChannel.Size = New System.Drawing.Size(58, 20)
        Me.mnuChannel.Text = "&Channel"
        '
        'mnuSelectChannel
        '
        Me.mnuSelectChannel.Image = My.Resources.Resources.chl_add
        Me.mnuSelectChannel.Name = "mnuSelectChannel"
        Me.mnuSelectChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuSelectChannel.Size = New System.Drawing.Size(206, 22)
        Me.mnuSelectChannel.Text = "&Select Channel"
        '
        'mnuSepNext
        '
        Me.mnuSepNext.Name = "mnuSepNext"
        Me.mnuSepNext.Size = New System.Drawing.Size(203, 6)
        '
        'mnuNextChannel
        '
        Me.mnuNextChannel.Name = "mnuNextChannel"
        Me.mnuNextChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNextChannel.Size = New System.Drawing.Size(206, 22)
        Me.mnuNextChannel.Text = "&Next Channel"
        '
        'mnuPreviousChannel
        '
        Me.mnuPreviousChannel.Name = "mnuPreviousChannel"
        Me.mnuPreviousChannel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuPreviousChannel.Size = New System.Drawing.Size(206, 22)
        Me.mnuPreviousChannel.Text = "&Previous Channel"
        '
        'mnuSepPara
        '
        Me.mnuSepPara.Name = "mnuSepPara"
        Me.mnuSepPara.Size = New System.Drawing.Size(203, 6)
        '
        'mnuParameters
        '
        Me.mnuParameters.Image = My.Resources.Resources.PROP
        Me.mnuParameters.Name = "mnuParameters"
        Me.mnuParameters.Size = New System.Drawing.Size(206, 22)
        Me.mnuParameters.Text = "&Channel Parameters"
        '
        'mnuManualADC
        '
        Me.mnuManualADC.Name = "mnuManualADC"
        Me.mnuManualADC.Size = New System.Drawing.Size(206, 22)
        Me.mnuManualADC.Text = "Manual A&DC Count"
        '
        'mnuCalibrate
        '
        Me.mnuCalibrate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertValue, Me.mnuSepOffset, Me.mnuOffset, Me.mnuClearOffsets, Me.mnuSepType, Me.mnuCalibrationType, Me.mnuSepDel, Me.mnuEditValue, Me.mnuDeleteCal, Me.mnuSepVolts, Me.mnumVolts})
        Me.mnuCalibrate.Name = "mnuCalibrate"
        Me.mnuCalibrate.Size = New System.Drawing.Size(62, 20)
        Me.mnuCalibrate.Text = "Ca&librate"
        '
        'mnuInsertValue
        '
        Me.mnuInsertValue.Image = My.Resources.Resources.insert
        Me.mnuInsertValue.Name = "mnuInsertValue"
        Me.mnuInsertValue.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.mnuInsertValue.Size = New System.Drawing.Size(190, 22)
        Me.mnuInsertValue.Text = "&Insert Value"
        '
        'mnuSepOffset
        '
        Me.mnuSepOffset.Name = "mnuSepOffset"
        Me.mnuSepOffset.Size = New System.Drawing.Size(187, 6)
        '
        'mnuOffset
        '
        Me.mnuOffset.Image = My.Resources.Resources.constant
        Me.mnuOffset.Name = "mnuOffset"
        Me.mnuOffset.Size = New System.Drawing.Size(190, 22)
        Me.mnuOffset.Text = "Channel &Offset"
        '
        'mnuClearOffsets
        '
        Me.mnuClearOffsets.Name = "mnuClearOffsets"
        Me.mnuClearOffsets.Size = New System.Drawing.Size(190, 22)
        Me.mnuClearOffsets.Text = "&Clear All"
        '
        'mnuSepType
        '
        Me.mnuSepType.Name = "mnuSepType"
        Me.mnuSepType.Size = New System.Drawing.Size(187, 6)
        '
        'mnuCalibrationType
        '
        Me.mnuCalibrationType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInterpolation, Me.mnuLinear, Me.mnuQuadratic, Me.mnuTableHold, Me.mnuScaleOffset})
        Me.mnuCalibrationType.Image = My.Resources.Resources._operator
        Me.mnuCalibrationType.Name = "mnuCalibrationType"
        Me.mnuCalibrationType.Size = New System.Drawing.Size(190, 22)
        Me.mnuCalibrationType.Text = "Calibration &Type"
        '
        'mnuSepDel
        '
        Me.mnuSepDel.Name = "mnuSepDel"
        Me.mnuSepDel.Size = New System.Drawing.Size(187, 6)
        '
        'mnuEditValue
        '
        Me.mnuEditValue.Name = "mnuEditValue"
        Me.mnuEditValue.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuEditValue.Size = New System.Drawing.Size(190, 22)
        Me.mnuEditValue.Text = "&Edit Value"
        '
        'mnuDeleteCal
        '
        Me.mnuDeleteCal.Image = My.Resources.Resources.delete
        Me.mnuDeleteCal.Name = "mnuDeleteCal"
        Me.mnuDeleteCal.Size = New System.Drawing.Size(190, 22)
        Me.mnuDeleteCal.Text = "&Delete"
        '
        'mnuSepVolts
        '
        Me.mnuSepVolts.Name = "mnuSepVolts"
        Me.mnuSepVolts.Size = New System.Drawing.Size(187, 6)
        '
        'mnumVolts
        '
        Me.mnumVolts.Name = "mnumVolts"
        Me.mnumVolts.Size = New System.Drawing.Size(190, 22)
        Me.mnumVolts.Text = "X Axis mVolts"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator1, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.contents
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuAbout.Text = "&About"
        '
        'lblCalType
        '
        Me.lblCalType.BackColor = System.Drawing.SystemColors.Window
        Me.lblCalType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCalType.Location = New System.Drawing.Point(218, 71)
        Me.lblCalType.Name = "lblCalType"
        Me.lblCalType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalType.Size = New System.Drawing.Size(353, 17)
        Me.lblCalType.TabIndex = 16
        Me.lblCalType.Text = "Label1"
        '
        'PrintDocument1
        '
        '
        'picCalGraph
        '
        Me.picCalGraph.BackColor = System.Drawing.SystemColors.Window
        Me.picCalGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCalGraph.Location = New System.Drawing.Point(162, 58)
        Me.picCalGraph.Name = "picCalGraph"
        Me.picCalGraph.Size = New System.Drawing.Size(458, 336)
        Me.picCalGraph.TabIndex = 15
        Me.picCalGraph.TabStop = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'frmCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(634, 431)
        Me.Controls.Add(Me.lblCalType)
        Me.Controls.Add(Me.picCalGraph)
        Me.Controls.Add(Me.txtChannel)
        Me.Controls.Add(Me.cmdChannel)
        Me.Controls.Add(Me.fraScale)
        Me.Controls.Add(Me.stbCal)
        Me.Controls.Add(Me.lvwCalibration)
        Me.Controls.Add(Me._lblMath_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(96, 146)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalibration"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calibration Editor"
        Me.fraScale.ResumeLayout(False)
        Me.fraScale.PerformLayout()
        Me.stbCal.ResumeLayout(False)
        Me.stbCal.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.picCalGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picCalGraph As System.Windows.Forms.PictureBox
    Public WithEvents lblCalType As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
