Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.CMDialog1Color = New System.Windows.Forms.ColorDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.mnuChlMacro1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlMacro9 = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOutings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceOutings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepIMport = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEXport = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToServer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUserExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSubset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepRef = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRunData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDriveShaft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSparkAdvance = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSetup = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExportCalFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPass = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAddFolder = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddNewFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR9 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDistance = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrequencyPlot = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEntireOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepXY = New System.Windows.Forms.ToolStripSeparator
        Me.mnuXYPlots = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistogram = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu3DPlot = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNumericData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepTrack = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMeasure = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEventMarkers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepLog = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLogBook = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiagnostics = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChlData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepMath = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDefineMath = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDefineConst = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPalette = New System.Windows.Forms.ToolStripSeparator
        Me.mnuColorPalette = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepCalEdit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCalEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuECUCalibration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCANCalibration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepZero = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOldZeroChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCurrentTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewMap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUnloadTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepBcn = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditBeacons = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBump = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBumpLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBumpRight = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShiftBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepQmode = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQualifyMode = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepData = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditSplits = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemove = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRemoveScalings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepOut = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFolders = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddFolders = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDelFolders = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteFolders = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepReplaceAllOut = New System.Windows.Forms.ToolStripSeparator
        Me.mnuReplaceAllOutings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDelOut = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteCurrentOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLaps = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNextLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAdd = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddLaps = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceCurrentLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDelLap = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteCurrentLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceCurrent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepReplaceAll = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddGlobalCh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceAllCh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceGlobalCh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepScalings = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChannelScalings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChannelParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTraceColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDelete = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteCurrent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteGlobalCh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAuto = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAutoUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnNewData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnTelemetryData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepZoom = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTileGraphs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectDatumLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMacros = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenGroupEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveNewGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChlMacro0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReportS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReportSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepHide = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHideLaps = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWireFrame = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNGK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepCRpt = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMemoryReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestoreAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLockLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseAllWindows = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepEmail = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEmailSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLicenseStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPurchaseProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAbout = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGoogleRemote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.stbMain = New System.Windows.Forms.StatusStrip
        Me.stbHelp = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbHelp2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.SplitMain = New System.Windows.Forms.SplitContainer
        Me.SplitFolder = New System.Windows.Forms.SplitContainer
        Me.tvwChannels = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabDetails = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.DGFolder = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tvwAvailable = New System.Windows.Forms.TreeView
        Me.SplitGraph = New System.Windows.Forms.SplitContainer
        Me.SplitCursor = New System.Windows.Forms.SplitContainer
        Me.lblStatistics = New System.Windows.Forms.Label
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.tabGraphs = New System.Windows.Forms.TabControl
        Me.mnuGraphs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuGraphSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGraphClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGraphCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGraphPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstMessages = New System.Windows.Forms.ListBox
        Me.Messages = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClearMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.tabFolder = New System.Windows.Forms.TabControl
        Me.mnuFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ssMessage = New System.Windows.Forms.StatusStrip
        Me.ssMessage1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuZoomTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndoLast = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuScrolLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScrollRight = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomIn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomCursor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSynchronizeOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGotoStart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGotoEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMoveMin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMoveMax = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsertBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZeroChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZeroShocks = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZeroGSensors = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.TimePlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DistanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FrequencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XYPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HistogramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.NumericToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrackWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.LogBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBGotoStart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.TSBGotoEnd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.mnuOuting = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddGlobalOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceGlobalOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOutingColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUndoOutingColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOutingProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutingHidden = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteOuting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLap = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceLap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuReplaceNextLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplacePrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddNextLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddPreviousLap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSetLapColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUndoLapColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteLap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatum = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectDatum = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatumLap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuKillDatum = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChannel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddGlobal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceAllChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceGlobal = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuScalings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChannelColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEvents = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteGlobal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCurrentAxis = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNextAxis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousAxis = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAxisScale = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAxisParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAxisColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAxisEvents = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAxisDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.mnuXYPlot = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectXAxis = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuXYLineFit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuXYCurveFit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuXYConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistoAxis = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNextHisto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreviousHisto = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHistoScale = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistoTime = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHistoScalings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistoParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistoColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHistoBins = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHistoDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTrackSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTRHiddenLabels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTRLabelPos = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTrackBands = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackEditBands = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTrackClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPlot3D = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu3DAxes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAxes0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAxes1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAxes2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGridLines = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaintGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuActiveSlice = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu3DConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAvailable = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToAvail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceCurrentAvail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddGlobalAvail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator
        Me.ScalingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.stbMain.SuspendLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitFolder.Panel1.SuspendLayout()
        Me.SplitFolder.Panel2.SuspendLayout()
        Me.SplitFolder.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DGFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitGraph.Panel1.SuspendLayout()
        Me.SplitGraph.Panel2.SuspendLayout()
        Me.SplitGraph.SuspendLayout()
        CType(Me.SplitCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCursor.Panel1.SuspendLayout()
        Me.SplitCursor.SuspendLayout()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGraphs.SuspendLayout()
        Me.mnuGraphs.SuspendLayout()
        Me.Messages.SuspendLayout()
        Me.tabFolder.SuspendLayout()
        Me.mnuFolder.SuspendLayout()
        Me.ssMessage.SuspendLayout()
        Me.mnuZoomTools.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.mnuOuting.SuspendLayout()
        Me.mnuLap.SuspendLayout()
        Me.mnuDatum.SuspendLayout()
        Me.mnuChannel.SuspendLayout()
        Me.mnuCurrentAxis.SuspendLayout()
        Me.mnuXYPlot.SuspendLayout()
        Me.mnuHistoAxis.SuspendLayout()
        Me.mnuTrackReport.SuspendLayout()
        Me.mnuPlot3D.SuspendLayout()
        Me.mnuAvailable.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'mnuChlMacro1
        '
        Me.mnuChlMacro1.Name = "mnuChlMacro1"
        Me.mnuChlMacro1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuChlMacro1.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro1.Tag = "1"
        Me.mnuChlMacro1.Text = "M2"
        Me.mnuChlMacro1.Visible = False
        '
        'mnuChlMacro2
        '
        Me.mnuChlMacro2.Name = "mnuChlMacro2"
        Me.mnuChlMacro2.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuChlMacro2.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro2.Tag = "2"
        Me.mnuChlMacro2.Text = "M3"
        Me.mnuChlMacro2.Visible = False
        '
        'mnuChlMacro3
        '
        Me.mnuChlMacro3.Name = "mnuChlMacro3"
        Me.mnuChlMacro3.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuChlMacro3.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro3.Tag = "3"
        Me.mnuChlMacro3.Text = "M4"
        Me.mnuChlMacro3.Visible = False
        '
        'mnuChlMacro4
        '
        Me.mnuChlMacro4.Name = "mnuChlMacro4"
        Me.mnuChlMacro4.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuChlMacro4.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro4.Tag = "4"
        Me.mnuChlMacro4.Text = "M5"
        Me.mnuChlMacro4.Visible = False
        '
        'mnuChlMacro5
        '
        Me.mnuChlMacro5.Name = "mnuChlMacro5"
        Me.mnuChlMacro5.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.mnuChlMacro5.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro5.Tag = "5"
        Me.mnuChlMacro5.Text = "M6"
        Me.mnuChlMacro5.Visible = False
        '
        'mnuChlMacro6
        '
        Me.mnuChlMacro6.Name = "mnuChlMacro6"
        Me.mnuChlMacro6.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuChlMacro6.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro6.Tag = "6"
        Me.mnuChlMacro6.Text = "M7"
        Me.mnuChlMacro6.Visible = False
        '
        'mnuChlMacro7
        '
        Me.mnuChlMacro7.Name = "mnuChlMacro7"
        Me.mnuChlMacro7.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuChlMacro7.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro7.Tag = "7"
        Me.mnuChlMacro7.Text = "M8"
        Me.mnuChlMacro7.Visible = False
        '
        'mnuChlMacro8
        '
        Me.mnuChlMacro8.Name = "mnuChlMacro8"
        Me.mnuChlMacro8.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuChlMacro8.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro8.Tag = "8"
        Me.mnuChlMacro8.Text = "M9"
        Me.mnuChlMacro8.Visible = False
        '
        'mnuChlMacro9
        '
        Me.mnuChlMacro9.Name = "mnuChlMacro9"
        Me.mnuChlMacro9.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.mnuChlMacro9.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro9.Tag = "9"
        Me.mnuChlMacro9.Text = "M10"
        Me.mnuChlMacro9.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuEdit, Me.mnuTrack, Me.mnuData, Me.mnuMacros, Me.mnuReportS, Me.mnuWindow, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(954, 24)
        Me.MainMenu1.TabIndex = 5
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddOutings, Me.mnuReplaceOutings, Me.mnuSepIMport, Me.mnuEXport, Me.mnuOptions, Me.mnuSepPass, Me.mnuPassword, Me.mnuSepAddFolder, Me.mnuAddNewFolder, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.ToolStripSeparator27, Me.mnuRecentFiles, Me.mnuSepExit, Me.mnuExit})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuAddOutings
        '
        Me.mnuAddOutings.Name = "mnuAddOutings"
        Me.mnuAddOutings.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuAddOutings.Size = New System.Drawing.Size(210, 22)
        Me.mnuAddOutings.Text = "&Add Outing(s)"
        '
        'mnuReplaceOutings
        '
        Me.mnuReplaceOutings.Image = My.Resources.Resources.Car
        Me.mnuReplaceOutings.Name = "mnuReplaceOutings"
        Me.mnuReplaceOutings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuReplaceOutings.Size = New System.Drawing.Size(210, 22)
        Me.mnuReplaceOutings.Text = "&Replace Outing"
        '
        'mnuSepIMport
        '
        Me.mnuSepIMport.Name = "mnuSepIMport"
        Me.mnuSepIMport.Size = New System.Drawing.Size(207, 6)
        '
        'mnuEXport
        '
        Me.mnuEXport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToServer, Me.ToolStripSeparator54, Me.mnuUserExport, Me.mnuSubset, Me.mnuSepRef, Me.mnuRunData, Me.mnuSepSetup, Me.mnuExportCalFile})
        Me.mnuEXport.Name = "mnuEXport"
        Me.mnuEXport.Size = New System.Drawing.Size(210, 22)
        Me.mnuEXport.Text = "&Export"
        '
        'ExportToServer
        '
        Me.ExportToServer.Image = My.Resources.Resources.send
        Me.ExportToServer.Name = "ExportToServer"
        Me.ExportToServer.Size = New System.Drawing.Size(134, 22)
        Me.ExportToServer.Text = "To Server ..."
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(131, 6)
        '
        'mnuUserExport
        '
        Me.mnuUserExport.Name = "mnuUserExport"
        Me.mnuUserExport.Size = New System.Drawing.Size(134, 22)
        Me.mnuUserExport.Text = "&User Export"
        '
        'mnuSubset
        '
        Me.mnuSubset.Name = "mnuSubset"
        Me.mnuSubset.Size = New System.Drawing.Size(134, 22)
        Me.mnuSubset.Text = "&Subset"
        '
        'mnuSepRef
        '
        Me.mnuSepRef.Name = "mnuSepRef"
        Me.mnuSepRef.Size = New System.Drawing.Size(131, 6)
        '
        'mnuRunData
        '
        Me.mnuRunData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDriveShaft, Me.mnuSparkAdvance})
        Me.mnuRunData.Image = My.Resources.Resources.groups
        Me.mnuRunData.Name = "mnuRunData"
        Me.mnuRunData.Size = New System.Drawing.Size(134, 22)
        Me.mnuRunData.Text = "Run Data"
        '
        'mnuDriveShaft
        '
        Me.mnuDriveShaft.Image = My.Resources.Resources.gear
        Me.mnuDriveShaft.Name = "mnuDriveShaft"
        Me.mnuDriveShaft.Size = New System.Drawing.Size(152, 22)
        Me.mnuDriveShaft.Text = "DriveShaft"
        '
        'mnuSparkAdvance
        '
        Me.mnuSparkAdvance.Name = "mnuSparkAdvance"
        Me.mnuSparkAdvance.Size = New System.Drawing.Size(152, 22)
        Me.mnuSparkAdvance.Text = "Spark Advance"
        '
        'mnuSepSetup
        '
        Me.mnuSepSetup.Name = "mnuSepSetup"
        Me.mnuSepSetup.Size = New System.Drawing.Size(131, 6)
        '
        'mnuExportCalFile
        '
        Me.mnuExportCalFile.Name = "mnuExportCalFile"
        Me.mnuExportCalFile.Size = New System.Drawing.Size(134, 22)
        Me.mnuExportCalFile.Text = "Setup &File"
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = My.Resources.Resources.options
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(210, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuSepPass
        '
        Me.mnuSepPass.Name = "mnuSepPass"
        Me.mnuSepPass.Size = New System.Drawing.Size(207, 6)
        '
        'mnuPassword
        '
        Me.mnuPassword.Image = My.Resources.Resources.user
        Me.mnuPassword.Name = "mnuPassword"
        Me.mnuPassword.Size = New System.Drawing.Size(210, 22)
        Me.mnuPassword.Text = "User &Login"
        '
        'mnuSepAddFolder
        '
        Me.mnuSepAddFolder.Name = "mnuSepAddFolder"
        Me.mnuSepAddFolder.Size = New System.Drawing.Size(207, 6)
        '
        'mnuAddNewFolder
        '
        Me.mnuAddNewFolder.Name = "mnuAddNewFolder"
        Me.mnuAddNewFolder.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuAddNewFolder.Size = New System.Drawing.Size(210, 22)
        Me.mnuAddNewFolder.Text = "Add New &Folder"
        '
        'mnuSepPrint
        '
        Me.mnuSepPrint.Name = "mnuSepPrint"
        Me.mnuSepPrint.Size = New System.Drawing.Size(207, 6)
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Image = My.Resources.Resources.print_setup
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Size = New System.Drawing.Size(210, 22)
        Me.mnuPrintSetup.Text = "Print Set&up"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = My.Resources.Resources.print
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(210, 22)
        Me.mnuPrint.Text = "&Print"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(207, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuR0, Me.mnuR1, Me.mnuR2, Me.mnuR3, Me.mnuR4, Me.mnuR5, Me.mnuR6, Me.mnuR7, Me.mnuR8, Me.mnuR9})
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(210, 22)
        Me.mnuRecentFiles.Text = "Recent Files"
        '
        'mnuR0
        '
        Me.mnuR0.Name = "mnuR0"
        Me.mnuR0.Size = New System.Drawing.Size(87, 22)
        Me.mnuR0.Tag = "0"
        Me.mnuR0.Text = "R0"
        '
        'mnuR1
        '
        Me.mnuR1.Name = "mnuR1"
        Me.mnuR1.Size = New System.Drawing.Size(87, 22)
        Me.mnuR1.Tag = "1"
        Me.mnuR1.Text = "R1"
        '
        'mnuR2
        '
        Me.mnuR2.Name = "mnuR2"
        Me.mnuR2.Size = New System.Drawing.Size(87, 22)
        Me.mnuR2.Tag = "2"
        Me.mnuR2.Text = "R2"
        '
        'mnuR3
        '
        Me.mnuR3.Name = "mnuR3"
        Me.mnuR3.Size = New System.Drawing.Size(87, 22)
        Me.mnuR3.Tag = "3"
        Me.mnuR3.Text = "R3"
        '
        'mnuR4
        '
        Me.mnuR4.Name = "mnuR4"
        Me.mnuR4.Size = New System.Drawing.Size(87, 22)
        Me.mnuR4.Tag = "4"
        Me.mnuR4.Text = "R4"
        '
        'mnuR5
        '
        Me.mnuR5.Name = "mnuR5"
        Me.mnuR5.Size = New System.Drawing.Size(87, 22)
        Me.mnuR5.Tag = "5"
        Me.mnuR5.Text = "R5"
        '
        'mnuR6
        '
        Me.mnuR6.Name = "mnuR6"
        Me.mnuR6.Size = New System.Drawing.Size(87, 22)
        Me.mnuR6.Tag = "6"
        Me.mnuR6.Text = "R6"
        '
        'mnuR7
        '
        Me.mnuR7.Name = "mnuR7"
        Me.mnuR7.Size = New System.Drawing.Size(87, 22)
        Me.mnuR7.Tag = "7"
        Me.mnuR7.Text = "R7"
        '
        'mnuR8
        '
        Me.mnuR8.Name = "mnuR8"
        Me.mnuR8.Size = New System.Drawing.Size(87, 22)
        Me.mnuR8.Tag = "8"
        Me.mnuR8.Text = "R8"
        '
        'mnuR9
        '
        Me.mnuR9.Name = "mnuR9"
        Me.mnuR9.Size = New System.Drawing.Size(87, 22)
        Me.mnuR9.Tag = "9"
        Me.mnuR9.Text = "R9"
        '
        'mnuSepExit
        '
        Me.mnuSepExit.Name = "mnuSepExit"
        Me.mnuSepExit.Size = New System.Drawing.Size(207, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(210, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraph, Me.mnuDistance, Me.mnuFrequencyPlot, Me.mnuEntireOuting, Me.mnuSepXY, Me.mnuXYPlots, Me.mnuHistogram, Me.mnu3DPlot, Me.mnuNumericData, Me.mnuSepTrack, Me.mnuShowTrack, Me.mnuMeasure, Me.mnuEventMarkers, Me.mnuSepLog, Me.mnuLogBook, Me.mnuDiagnostics})
        Me.mnuView.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuGraph
        '
        Me.mnuGraph.Image = My.Resources.Resources.timeplot
        Me.mnuGraph.Name = "mnuGraph"
        Me.mnuGraph.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuGraph.Size = New System.Drawing.Size(202, 22)
        Me.mnuGraph.Text = "&Time Plot"
        '
        'mnuDistance
        '
        Me.mnuDistance.Name = "mnuDistance"
        Me.mnuDistance.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuDistance.Size = New System.Drawing.Size(202, 22)
        Me.mnuDistance.Text = "&Distance Plot"
        '
        'mnuFrequencyPlot
        '
        Me.mnuFrequencyPlot.Image = My.Resources.Resources.freqplot
        Me.mnuFrequencyPlot.Name = "mnuFrequencyPlot"
        Me.mnuFrequencyPlot.Size = New System.Drawing.Size(202, 22)
        Me.mnuFrequencyPlot.Text = "&Frequency Plot"
        '
        'mnuEntireOuting
        '
        Me.mnuEntireOuting.Image = My.Resources.Resources.zoom_g
        Me.mnuEntireOuting.Name = "mnuEntireOuting"
        Me.mnuEntireOuting.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuEntireOuting.Size = New System.Drawing.Size(202, 22)
        Me.mnuEntireOuting.Text = "Entire &Outing"
        '
        'mnuSepXY
        '
        Me.mnuSepXY.Name = "mnuSepXY"
        Me.mnuSepXY.Size = New System.Drawing.Size(199, 6)
        '
        'mnuXYPlots
        '
        Me.mnuXYPlots.Image = My.Resources.Resources.xyplot
        Me.mnuXYPlots.Name = "mnuXYPlots"
        Me.mnuXYPlots.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuXYPlots.Size = New System.Drawing.Size(202, 22)
        Me.mnuXYPlots.Text = "&XY Plot"
        '
        'mnuHistogram
        '
        Me.mnuHistogram.Image = My.Resources.Resources.histoplot
        Me.mnuHistogram.Name = "mnuHistogram"
        Me.mnuHistogram.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuHistogram.Size = New System.Drawing.Size(202, 22)
        Me.mnuHistogram.Text = "&Histograms"
        '
        'mnu3DPlot
        '
        Me.mnu3DPlot.Enabled = False
        Me.mnu3DPlot.Name = "mnu3DPlot"
        Me.mnu3DPlot.Size = New System.Drawing.Size(202, 22)
        Me.mnu3DPlot.Text = "&3D Plot"
        '
        'mnuNumericData
        '
        Me.mnuNumericData.Image = My.Resources.Resources.numericplot
        Me.mnuNumericData.Name = "mnuNumericData"
        Me.mnuNumericData.Size = New System.Drawing.Size(202, 22)
        Me.mnuNumericData.Text = "&Numeric Data"
        '
        'mnuSepTrack
        '
        Me.mnuSepTrack.Name = "mnuSepTrack"
        Me.mnuSepTrack.Size = New System.Drawing.Size(199, 6)
        '
        'mnuShowTrack
        '
        Me.mnuShowTrack.Image = My.Resources.Resources.TRACK
        Me.mnuShowTrack.Name = "mnuShowTrack"
        Me.mnuShowTrack.Size = New System.Drawing.Size(202, 22)
        Me.mnuShowTrack.Text = "Track &Window"
        '
        'mnuMeasure
        '
        Me.mnuMeasure.Image = My.Resources.Resources.measure
        Me.mnuMeasure.Name = "mnuMeasure"
        Me.mnuMeasure.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuMeasure.Size = New System.Drawing.Size(202, 22)
        Me.mnuMeasure.Text = "&Measure Cursor"
        '
        'mnuEventMarkers
        '
        Me.mnuEventMarkers.Name = "mnuEventMarkers"
        Me.mnuEventMarkers.Size = New System.Drawing.Size(202, 22)
        Me.mnuEventMarkers.Text = "&Event Markers"
        '
        'mnuSepLog
        '
        Me.mnuSepLog.Name = "mnuSepLog"
        Me.mnuSepLog.Size = New System.Drawing.Size(199, 6)
        '
        'mnuLogBook
        '
        Me.mnuLogBook.Image = My.Resources.Resources.Library
        Me.mnuLogBook.Name = "mnuLogBook"
        Me.mnuLogBook.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuLogBook.Size = New System.Drawing.Size(202, 22)
        Me.mnuLogBook.Text = "Log &Book"
        Me.mnuLogBook.Visible = False
        '
        'mnuDiagnostics
        '
        Me.mnuDiagnostics.Name = "mnuDiagnostics"
        Me.mnuDiagnostics.Size = New System.Drawing.Size(202, 22)
        Me.mnuDiagnostics.Text = "Diagnostics"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChlData, Me.mnuEditOuting, Me.mnuSepMath, Me.mnuDefineMath, Me.mnuDefineConst, Me.mnuSepPalette, Me.mnuColorPalette, Me.mnuSepCalEdit, Me.mnuCalEdit, Me.mnuECUCalibration, Me.mnuCANCalibration, Me.mnuSepZero, Me.mnuOldZeroChannels})
        Me.mnuEdit.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuChlData
        '
        Me.mnuChlData.Image = My.Resources.Resources.chledit
        Me.mnuChlData.Name = "mnuChlData"
        Me.mnuChlData.Size = New System.Drawing.Size(191, 22)
        Me.mnuChlData.Text = "Channel &Properties"
        '
        'mnuEditOuting
        '
        Me.mnuEditOuting.Name = "mnuEditOuting"
        Me.mnuEditOuting.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuEditOuting.Size = New System.Drawing.Size(191, 22)
        Me.mnuEditOuting.Text = "&Outing Info..."
        '
        'mnuSepMath
        '
        Me.mnuSepMath.Name = "mnuSepMath"
        Me.mnuSepMath.Size = New System.Drawing.Size(188, 6)
        '
        'mnuDefineMath
        '
        Me.mnuDefineMath.Image = My.Resources.Resources.math
        Me.mnuDefineMath.Name = "mnuDefineMath"
        Me.mnuDefineMath.Size = New System.Drawing.Size(191, 22)
        Me.mnuDefineMath.Text = "Define &Math Channels"
        '
        'mnuDefineConst
        '
        Me.mnuDefineConst.Image = My.Resources.Resources.constant
        Me.mnuDefineConst.Name = "mnuDefineConst"
        Me.mnuDefineConst.Size = New System.Drawing.Size(191, 22)
        Me.mnuDefineConst.Text = "Define Co&nstants"
        '
        'mnuSepPalette
        '
        Me.mnuSepPalette.Name = "mnuSepPalette"
        Me.mnuSepPalette.Size = New System.Drawing.Size(188, 6)
        '
        'mnuColorPalette
        '
        Me.mnuColorPalette.Name = "mnuColorPalette"
        Me.mnuColorPalette.Size = New System.Drawing.Size(191, 22)
        Me.mnuColorPalette.Text = "&Color Palette"
        '
        'mnuSepCalEdit
        '
        Me.mnuSepCalEdit.Name = "mnuSepCalEdit"
        Me.mnuSepCalEdit.Size = New System.Drawing.Size(188, 6)
        '
        'mnuCalEdit
        '
        Me.mnuCalEdit.Image = My.Resources.Resources.Corrections
        Me.mnuCalEdit.Name = "mnuCalEdit"
        Me.mnuCalEdit.Size = New System.Drawing.Size(191, 22)
        Me.mnuCalEdit.Text = "C&urrent Calibration"
        '
        'mnuECUCalibration
        '
        Me.mnuECUCalibration.Image = My.Resources.Resources.ECU_CAL
        Me.mnuECUCalibration.Name = "mnuECUCalibration"
        Me.mnuECUCalibration.Size = New System.Drawing.Size(191, 22)
        Me.mnuECUCalibration.Text = "&ECU Calibration"
        '
        'mnuCANCalibration
        '
        Me.mnuCANCalibration.Name = "mnuCANCalibration"
        Me.mnuCANCalibration.Size = New System.Drawing.Size(191, 22)
        Me.mnuCANCalibration.Text = "CAN Channels"
        '
        'mnuSepZero
        '
        Me.mnuSepZero.Name = "mnuSepZero"
        Me.mnuSepZero.Size = New System.Drawing.Size(188, 6)
        '
        'mnuOldZeroChannels
        '
        Me.mnuOldZeroChannels.Name = "mnuOldZeroChannels"
        Me.mnuOldZeroChannels.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuOldZeroChannels.Size = New System.Drawing.Size(191, 22)
        Me.mnuOldZeroChannels.Text = "&Zero Channels"
        '
        'mnuTrack
        '
        Me.mnuTrack.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurrentTrack, Me.mnuNewMap, Me.mnuUnloadTrack, Me.mnuSepBcn, Me.mnuEditBeacons, Me.mnuSepQmode, Me.mnuQualifyMode, Me.mnuSepData, Me.mnuEditSplits, Me.mnuTrackData})
        Me.mnuTrack.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuTrack.Name = "mnuTrack"
        Me.mnuTrack.Size = New System.Drawing.Size(46, 20)
        Me.mnuTrack.Text = "&Track"
        '
        'mnuCurrentTrack
        '
        Me.mnuCurrentTrack.Name = "mnuCurrentTrack"
        Me.mnuCurrentTrack.Size = New System.Drawing.Size(194, 22)
        Me.mnuCurrentTrack.Text = "Set &Current Track"
        '
        'mnuNewMap
        '
        Me.mnuNewMap.Image = My.Resources.Resources.TRACK
        Me.mnuNewMap.Name = "mnuNewMap"
        Me.mnuNewMap.Size = New System.Drawing.Size(194, 22)
        Me.mnuNewMap.Text = "Create New &Map"
        '
        'mnuUnloadTrack
        '
        Me.mnuUnloadTrack.Name = "mnuUnloadTrack"
        Me.mnuUnloadTrack.Size = New System.Drawing.Size(194, 22)
        Me.mnuUnloadTrack.Text = "&Unload Track"
        '
        'mnuSepBcn
        '
        Me.mnuSepBcn.Name = "mnuSepBcn"
        Me.mnuSepBcn.Size = New System.Drawing.Size(191, 6)
        '
        'mnuEditBeacons
        '
        Me.mnuEditBeacons.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBump, Me.ToolStripSeparator50, Me.mnuShiftBeacon, Me.mnuDeleteBeacon, Me.ToolStripSeparator52, Me.mnuDeleteAll})
        Me.mnuEditBeacons.Image = My.Resources.Resources.stopwatch
        Me.mnuEditBeacons.Name = "mnuEditBeacons"
        Me.mnuEditBeacons.Size = New System.Drawing.Size(194, 22)
        Me.mnuEditBeacons.Text = "Edit &Beacons"
        '
        'mnuBump
        '
        Me.mnuBump.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBumpLeft, Me.mnuBumpRight})
        Me.mnuBump.Image = My.Resources.Resources.shift
        Me.mnuBump.Name = "mnuBump"
        Me.mnuBump.Size = New System.Drawing.Size(141, 22)
        Me.mnuBump.Text = "&Scroll"
        '
        'mnuBumpLeft
        '
        Me.mnuBumpLeft.Name = "mnuBumpLeft"
        Me.mnuBumpLeft.Size = New System.Drawing.Size(133, 22)
        Me.mnuBumpLeft.Text = "Left ... (<)"
        '
        'mnuBumpRight
        '
        Me.mnuBumpRight.Name = "mnuBumpRight"
        Me.mnuBumpRight.Size = New System.Drawing.Size(133, 22)
        Me.mnuBumpRight.Text = "Right ... (>)"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(138, 6)
        '
        'mnuShiftBeacon
        '
        Me.mnuShiftBeacon.Name = "mnuShiftBeacon"
        Me.mnuShiftBeacon.Size = New System.Drawing.Size(141, 22)
        Me.mnuShiftBeacon.Text = "&Shift ..."
        '
        'mnuDeleteBeacon
        '
        Me.mnuDeleteBeacon.Image = My.Resources.Resources.insert
        Me.mnuDeleteBeacon.Name = "mnuDeleteBeacon"
        Me.mnuDeleteBeacon.Size = New System.Drawing.Size(141, 22)
        Me.mnuDeleteBeacon.Text = "&Insert/Delete"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(138, 6)
        '
        'mnuDeleteAll
        '
        Me.mnuDeleteAll.Image = My.Resources.Resources.delete
        Me.mnuDeleteAll.Name = "mnuDeleteAll"
        Me.mnuDeleteAll.Size = New System.Drawing.Size(141, 22)
        Me.mnuDeleteAll.Text = "&Delete All"
        '
        'mnuSepQmode
        '
        Me.mnuSepQmode.Name = "mnuSepQmode"
        Me.mnuSepQmode.Size = New System.Drawing.Size(191, 6)
        '
        'mnuQualifyMode
        '
        Me.mnuQualifyMode.Name = "mnuQualifyMode"
        Me.mnuQualifyMode.Size = New System.Drawing.Size(194, 22)
        Me.mnuQualifyMode.Text = "&Qualifying Mode"
        '
        'mnuSepData
        '
        Me.mnuSepData.Name = "mnuSepData"
        Me.mnuSepData.Size = New System.Drawing.Size(191, 6)
        '
        'mnuEditSplits
        '
        Me.mnuEditSplits.Image = My.Resources.Resources.new_edit
        Me.mnuEditSplits.Name = "mnuEditSplits"
        Me.mnuEditSplits.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuEditSplits.Size = New System.Drawing.Size(194, 22)
        Me.mnuEditSplits.Text = "Enter/Edit &Splits"
        '
        'mnuTrackData
        '
        Me.mnuTrackData.Name = "mnuTrackData"
        Me.mnuTrackData.Size = New System.Drawing.Size(194, 22)
        Me.mnuTrackData.Text = "&Track Data"
        '
        'mnuData
        '
        Me.mnuData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHideFolder, Me.mnuRemove, Me.mnuRemoveScalings, Me.mnuSepOut, Me.mnuFolders, Me.mnuOutings, Me.mnuLaps, Me.mnuChannels, Me.mnuSepAuto, Me.mnuAutoUpdate, Me.mnuSepZoom, Me.mnuTileGraphs, Me.mnuSelectDatumLap})
        Me.mnuData.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuData.Name = "mnuData"
        Me.mnuData.Size = New System.Drawing.Size(43, 20)
        Me.mnuData.Text = "&Data"
        '
        'mnuHideFolder
        '
        Me.mnuHideFolder.Image = My.Resources.Resources.window_hide
        Me.mnuHideFolder.Name = "mnuHideFolder"
        Me.mnuHideFolder.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuHideFolder.Size = New System.Drawing.Size(175, 22)
        Me.mnuHideFolder.Text = "&Hide File Folder"
        '
        'mnuRemove
        '
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(172, 6)
        '
        'mnuRemoveScalings
        '
        Me.mnuRemoveScalings.Name = "mnuRemoveScalings"
        Me.mnuRemoveScalings.Size = New System.Drawing.Size(175, 22)
        Me.mnuRemoveScalings.Text = "&Remove Scalings"
        '
        'mnuSepOut
        '
        Me.mnuSepOut.Name = "mnuSepOut"
        Me.mnuSepOut.Size = New System.Drawing.Size(172, 6)
        '
        'mnuFolders
        '
        Me.mnuFolders.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFolders, Me.mnuSepDelFolders, Me.mnuDeleteFolders})
        Me.mnuFolders.Name = "mnuFolders"
        Me.mnuFolders.Size = New System.Drawing.Size(175, 22)
        Me.mnuFolders.Text = "&Folders"
        '
        'mnuAddFolders
        '
        Me.mnuAddFolders.Name = "mnuAddFolders"
        Me.mnuAddFolders.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuAddFolders.Size = New System.Drawing.Size(210, 22)
        Me.mnuAddFolders.Text = "Add New &Folder"
        '
        'mnuSepDelFolders
        '
        Me.mnuSepDelFolders.Name = "mnuSepDelFolders"
        Me.mnuSepDelFolders.Size = New System.Drawing.Size(207, 6)
        '
        'mnuDeleteFolders
        '
        Me.mnuDeleteFolders.Image = My.Resources.Resources.delete
        Me.mnuDeleteFolders.Name = "mnuDeleteFolders"
        Me.mnuDeleteFolders.Size = New System.Drawing.Size(210, 22)
        Me.mnuDeleteFolders.Text = "&Delete Folder"
        '
        'mnuOutings
        '
        Me.mnuOutings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddOut, Me.mnuReplaceOut, Me.mnuSepReplaceAllOut, Me.mnuReplaceAllOutings, Me.mnuSepDelOut, Me.mnuDeleteCurrentOut})
        Me.mnuOutings.Image = My.Resources.Resources.Car
        Me.mnuOutings.Name = "mnuOutings"
        Me.mnuOutings.Size = New System.Drawing.Size(175, 22)
        Me.mnuOutings.Text = "&Outings"
        '
        'mnuAddOut
        '
        Me.mnuAddOut.Name = "mnuAddOut"
        Me.mnuAddOut.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuAddOut.Size = New System.Drawing.Size(201, 22)
        Me.mnuAddOut.Text = "&Add Outing(s)"
        '
        'mnuReplaceOut
        '
        Me.mnuReplaceOut.Name = "mnuReplaceOut"
        Me.mnuReplaceOut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuReplaceOut.Size = New System.Drawing.Size(201, 22)
        Me.mnuReplaceOut.Text = "&Replace Outing"
        '
        'mnuSepReplaceAllOut
        '
        Me.mnuSepReplaceAllOut.Name = "mnuSepReplaceAllOut"
        Me.mnuSepReplaceAllOut.Size = New System.Drawing.Size(198, 6)
        '
        'mnuReplaceAllOutings
        '
        Me.mnuReplaceAllOutings.Name = "mnuReplaceAllOutings"
        Me.mnuReplaceAllOutings.Size = New System.Drawing.Size(201, 22)
        Me.mnuReplaceAllOutings.Text = "R&eplace All Outings"
        '
        'mnuSepDelOut
        '
        Me.mnuSepDelOut.Name = "mnuSepDelOut"
        Me.mnuSepDelOut.Size = New System.Drawing.Size(198, 6)
        '
        'mnuDeleteCurrentOut
        '
        Me.mnuDeleteCurrentOut.Image = My.Resources.Resources.delete
        Me.mnuDeleteCurrentOut.Name = "mnuDeleteCurrentOut"
        Me.mnuDeleteCurrentOut.Size = New System.Drawing.Size(201, 22)
        Me.mnuDeleteCurrentOut.Text = "&Delete Outing"
        '
        'mnuLaps
        '
        Me.mnuLaps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNextLap, Me.mnuPreviousLap, Me.mnuSepAdd, Me.mnuAddLaps, Me.mnuReplaceCurrentLap, Me.mnuSepDelLap, Me.mnuDeleteCurrentLap})
        Me.mnuLaps.Image = My.Resources.Resources.add_lap
        Me.mnuLaps.Name = "mnuLaps"
        Me.mnuLaps.Size = New System.Drawing.Size(175, 22)
        Me.mnuLaps.Text = "&Laps"
        '
        'mnuNextLap
        '
        Me.mnuNextLap.Name = "mnuNextLap"
        Me.mnuNextLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNextLap.Size = New System.Drawing.Size(204, 22)
        Me.mnuNextLap.Text = "&Next Lap"
        '
        'mnuPreviousLap
        '
        Me.mnuPreviousLap.Name = "mnuPreviousLap"
        Me.mnuPreviousLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuPreviousLap.Size = New System.Drawing.Size(204, 22)
        Me.mnuPreviousLap.Text = "&Previous Lap"
        '
        'mnuSepAdd
        '
        Me.mnuSepAdd.Name = "mnuSepAdd"
        Me.mnuSepAdd.Size = New System.Drawing.Size(201, 6)
        '
        'mnuAddLaps
        '
        Me.mnuAddLaps.Name = "mnuAddLaps"
        Me.mnuAddLaps.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuAddLaps.Size = New System.Drawing.Size(204, 22)
        Me.mnuAddLaps.Text = "&Add Lap(s)"
        '
        'mnuReplaceCurrentLap
        '
        Me.mnuReplaceCurrentLap.Name = "mnuReplaceCurrentLap"
        Me.mnuReplaceCurrentLap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuReplaceCurrentLap.Size = New System.Drawing.Size(204, 22)
        Me.mnuReplaceCurrentLap.Text = "&Replace Current"
        '
        'mnuSepDelLap
        '
        Me.mnuSepDelLap.Name = "mnuSepDelLap"
        Me.mnuSepDelLap.Size = New System.Drawing.Size(201, 6)
        '
        'mnuDeleteCurrentLap
        '
        Me.mnuDeleteCurrentLap.Image = My.Resources.Resources.delete
        Me.mnuDeleteCurrentLap.Name = "mnuDeleteCurrentLap"
        Me.mnuDeleteCurrentLap.Size = New System.Drawing.Size(204, 22)
        Me.mnuDeleteCurrentLap.Text = "&Delete  Current Lap"
        '
        'mnuChannels
        '
        Me.mnuChannels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddChannels, Me.mnuReplaceCurrent, Me.mnuSepReplaceAll, Me.mnuAddGlobalCh, Me.mnuReplaceAllCh, Me.mnuReplaceGlobalCh, Me.mnuSepScalings, Me.mnuChannelScalings, Me.mnuChannelParameters, Me.mnuTraceColor, Me.mnuSepDelete, Me.mnuDeleteCurrent, Me.mnuDeleteGlobalCh})
        Me.mnuChannels.Image = My.Resources.Resources.chl_add
        Me.mnuChannels.Name = "mnuChannels"
        Me.mnuChannels.Size = New System.Drawing.Size(175, 22)
        Me.mnuChannels.Text = "&Channels"
        '
        'mnuAddChannels
        '
        Me.mnuAddChannels.Name = "mnuAddChannels"
        Me.mnuAddChannels.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuAddChannels.Size = New System.Drawing.Size(207, 22)
        Me.mnuAddChannels.Text = "&Add Channel(s)"
        '
        'mnuReplaceCurrent
        '
        Me.mnuReplaceCurrent.Name = "mnuReplaceCurrent"
        Me.mnuReplaceCurrent.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuReplaceCurrent.Size = New System.Drawing.Size(207, 22)
        Me.mnuReplaceCurrent.Text = "&Replace Current"
        '
        'mnuSepReplaceAll
        '
        Me.mnuSepReplaceAll.Name = "mnuSepReplaceAll"
        Me.mnuSepReplaceAll.Size = New System.Drawing.Size(204, 6)
        '
        'mnuAddGlobalCh
        '
        Me.mnuAddGlobalCh.Image = My.Resources.Resources.globe
        Me.mnuAddGlobalCh.Name = "mnuAddGlobalCh"
        Me.mnuAddGlobalCh.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuAddGlobalCh.Size = New System.Drawing.Size(207, 22)
        Me.mnuAddGlobalCh.Text = "Add &Global"
        '
        'mnuReplaceAllCh
        '
        Me.mnuReplaceAllCh.Name = "mnuReplaceAllCh"
        Me.mnuReplaceAllCh.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuReplaceAllCh.Size = New System.Drawing.Size(207, 22)
        Me.mnuReplaceAllCh.Text = "R&eplace All Channels"
        '
        'mnuReplaceGlobalCh
        '
        Me.mnuReplaceGlobalCh.Name = "mnuReplaceGlobalCh"
        Me.mnuReplaceGlobalCh.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuReplaceGlobalCh.Size = New System.Drawing.Size(207, 22)
        Me.mnuReplaceGlobalCh.Text = "Replace Glo&bal"
        '
        'mnuSepScalings
        '
        Me.mnuSepScalings.Name = "mnuSepScalings"
        Me.mnuSepScalings.Size = New System.Drawing.Size(204, 6)
        '
        'mnuChannelScalings
        '
        Me.mnuChannelScalings.Name = "mnuChannelScalings"
        Me.mnuChannelScalings.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuChannelScalings.Size = New System.Drawing.Size(207, 22)
        Me.mnuChannelScalings.Text = "&Scalings"
        '
        'mnuChannelParameters
        '
        Me.mnuChannelParameters.Image = My.Resources.Resources.PROP
        Me.mnuChannelParameters.Name = "mnuChannelParameters"
        Me.mnuChannelParameters.Size = New System.Drawing.Size(207, 22)
        Me.mnuChannelParameters.Text = "Graph &Parameters"
        '
        'mnuTraceColor
        '
        Me.mnuTraceColor.Name = "mnuTraceColor"
        Me.mnuTraceColor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuTraceColor.Size = New System.Drawing.Size(207, 22)
        Me.mnuTraceColor.Text = "Channel &Color"
        '
        'mnuSepDelete
        '
        Me.mnuSepDelete.Name = "mnuSepDelete"
        Me.mnuSepDelete.Size = New System.Drawing.Size(204, 6)
        '
        'mnuDeleteCurrent
        '
        Me.mnuDeleteCurrent.Image = My.Resources.Resources.delete
        Me.mnuDeleteCurrent.Name = "mnuDeleteCurrent"
        Me.mnuDeleteCurrent.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuDeleteCurrent.Size = New System.Drawing.Size(207, 22)
        Me.mnuDeleteCurrent.Text = "&Delete"
        '
        'mnuDeleteGlobalCh
        '
        Me.mnuDeleteGlobalCh.Name = "mnuDeleteGlobalCh"
        Me.mnuDeleteGlobalCh.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuDeleteGlobalCh.Size = New System.Drawing.Size(207, 22)
        Me.mnuDeleteGlobalCh.Text = "Delete Global"
        '
        'mnuSepAuto
        '
        Me.mnuSepAuto.Name = "mnuSepAuto"
        Me.mnuSepAuto.Size = New System.Drawing.Size(172, 6)
        '
        'mnuAutoUpdate
        '
        Me.mnuAutoUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOnNewData, Me.mnuOnTelemetryData})
        Me.mnuAutoUpdate.Name = "mnuAutoUpdate"
        Me.mnuAutoUpdate.Size = New System.Drawing.Size(175, 22)
        Me.mnuAutoUpdate.Text = "Auto &Update"
        '
        'mnuOnNewData
        '
        Me.mnuOnNewData.Name = "mnuOnNewData"
        Me.mnuOnNewData.Size = New System.Drawing.Size(171, 22)
        Me.mnuOnNewData.Text = "On &New Data"
        '
        'mnuOnTelemetryData
        '
        Me.mnuOnTelemetryData.Name = "mnuOnTelemetryData"
        Me.mnuOnTelemetryData.Size = New System.Drawing.Size(171, 22)
        Me.mnuOnTelemetryData.Text = "On &Telemetry Data"
        '
        'mnuSepZoom
        '
        Me.mnuSepZoom.Name = "mnuSepZoom"
        Me.mnuSepZoom.Size = New System.Drawing.Size(172, 6)
        '
        'mnuTileGraphs
        '
        Me.mnuTileGraphs.Image = My.Resources.Resources.tile
        Me.mnuTileGraphs.Name = "mnuTileGraphs"
        Me.mnuTileGraphs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuTileGraphs.Size = New System.Drawing.Size(175, 22)
        Me.mnuTileGraphs.Text = "T&ile Graphs"
        '
        'mnuSelectDatumLap
        '
        Me.mnuSelectDatumLap.Name = "mnuSelectDatumLap"
        Me.mnuSelectDatumLap.Size = New System.Drawing.Size(175, 22)
        Me.mnuSelectDatumLap.Text = "&Select Datum Lap"
        '
        'mnuMacros
        '
        Me.mnuMacros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenGroupEditor, Me.mnuSaveNewGroup, Me.ToolStripSeparator51, Me.mnuChlMacro0, Me.mnuChlMacro1, Me.mnuChlMacro2, Me.mnuChlMacro3, Me.mnuChlMacro4, Me.mnuChlMacro5, Me.mnuChlMacro6, Me.mnuChlMacro7, Me.mnuChlMacro8, Me.mnuChlMacro9})
        Me.mnuMacros.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuMacros.Name = "mnuMacros"
        Me.mnuMacros.Size = New System.Drawing.Size(57, 20)
        Me.mnuMacros.Text = "&Groups"
        '
        'mnuOpenGroupEditor
        '
        Me.mnuOpenGroupEditor.Name = "mnuOpenGroupEditor"
        Me.mnuOpenGroupEditor.Size = New System.Drawing.Size(202, 22)
        Me.mnuOpenGroupEditor.Text = "Open Group Editor"
        '
        'mnuSaveNewGroup
        '
        Me.mnuSaveNewGroup.Image = My.Resources.Resources.channelgroups
        Me.mnuSaveNewGroup.Name = "mnuSaveNewGroup"
        Me.mnuSaveNewGroup.Size = New System.Drawing.Size(202, 22)
        Me.mnuSaveNewGroup.Text = "Save Channels As Group"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(199, 6)
        '
        'mnuChlMacro0
        '
        Me.mnuChlMacro0.Image = My.Resources.Resources.groups
        Me.mnuChlMacro0.Name = "mnuChlMacro0"
        Me.mnuChlMacro0.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuChlMacro0.Size = New System.Drawing.Size(202, 22)
        Me.mnuChlMacro0.Tag = "0"
        Me.mnuChlMacro0.Text = "M1"
        Me.mnuChlMacro0.Visible = False
        '
        'mnuReportS
        '
        Me.mnuReportS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportSetup, Me.mnuReport, Me.ToolStripSeparator58, Me.mnuEditSetup, Me.mnuSepHide, Me.mnuHideLaps, Me.mnuWireFrame, Me.mnuNGK, Me.mnuSepCRpt, Me.mnuCloseReports, Me.mnuMemoryReport})
        Me.mnuReportS.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuReportS.Name = "mnuReportS"
        Me.mnuReportS.Size = New System.Drawing.Size(59, 20)
        Me.mnuReportS.Text = "&Reports"
        '
        'mnuReportSetup
        '
        Me.mnuReportSetup.Name = "mnuReportSetup"
        Me.mnuReportSetup.Size = New System.Drawing.Size(186, 22)
        Me.mnuReportSetup.Text = "&Setup"
        '
        'mnuReport
        '
        Me.mnuReport.Image = My.Resources.Resources.excel_table
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuReport.Size = New System.Drawing.Size(186, 22)
        Me.mnuReport.Text = "&Excel Reports"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(183, 6)
        '
        'mnuEditSetup
        '
        Me.mnuEditSetup.Image = My.Resources.Resources.report
        Me.mnuEditSetup.Name = "mnuEditSetup"
        Me.mnuEditSetup.Size = New System.Drawing.Size(186, 22)
        Me.mnuEditSetup.Text = "Setup sheet"
        '
        'mnuSepHide
        '
        Me.mnuSepHide.Name = "mnuSepHide"
        Me.mnuSepHide.Size = New System.Drawing.Size(183, 6)
        '
        'mnuHideLaps
        '
        Me.mnuHideLaps.Name = "mnuHideLaps"
        Me.mnuHideLaps.Size = New System.Drawing.Size(186, 22)
        Me.mnuHideLaps.Text = "&Hide Laps"
        Me.mnuHideLaps.Visible = False
        '
        'mnuWireFrame
        '
        Me.mnuWireFrame.Name = "mnuWireFrame"
        Me.mnuWireFrame.Size = New System.Drawing.Size(186, 22)
        Me.mnuWireFrame.Text = "Wire Frame Model"
        '
        'mnuNGK
        '
        Me.mnuNGK.Name = "mnuNGK"
        Me.mnuNGK.Size = New System.Drawing.Size(186, 22)
        Me.mnuNGK.Text = "NGK"
        Me.mnuNGK.Visible = False
        '
        'mnuSepCRpt
        '
        Me.mnuSepCRpt.Name = "mnuSepCRpt"
        Me.mnuSepCRpt.Size = New System.Drawing.Size(183, 6)
        '
        'mnuCloseReports
        '
        Me.mnuCloseReports.Image = My.Resources.Resources.delete
        Me.mnuCloseReports.Name = "mnuCloseReports"
        Me.mnuCloseReports.Size = New System.Drawing.Size(186, 22)
        Me.mnuCloseReports.Text = "&Close"
        '
        'mnuMemoryReport
        '
        Me.mnuMemoryReport.Name = "mnuMemoryReport"
        Me.mnuMemoryReport.Size = New System.Drawing.Size(186, 22)
        Me.mnuMemoryReport.Text = "&Memory Report"
        Me.mnuMemoryReport.Visible = False
        '
        'mnuWindow
        '
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestoreAll, Me.mnuLockLayout, Me.ToolStripSeparator59, Me.mnuRefresh, Me.ToolStripSeparator23, Me.mnuCloseWindow, Me.mnuCloseAllWindows, Me.ToolStripSeparator37})
        Me.mnuWindow.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(63, 20)
        Me.mnuWindow.Text = "&Window"
        '
        'mnuRestoreAll
        '
        Me.mnuRestoreAll.Name = "mnuRestoreAll"
        Me.mnuRestoreAll.Size = New System.Drawing.Size(150, 22)
        Me.mnuRestoreAll.Text = "Restore All"
        '
        'mnuLockLayout
        '
        Me.mnuLockLayout.Image = My.Resources.Resources.security
        Me.mnuLockLayout.Name = "mnuLockLayout"
        Me.mnuLockLayout.Size = New System.Drawing.Size(150, 22)
        Me.mnuLockLayout.Text = "Freeze Panes"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(147, 6)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(150, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(147, 6)
        '
        'mnuCloseWindow
        '
        Me.mnuCloseWindow.Name = "mnuCloseWindow"
        Me.mnuCloseWindow.Size = New System.Drawing.Size(150, 22)
        Me.mnuCloseWindow.Text = "Close Window"
        '
        'mnuCloseAllWindows
        '
        Me.mnuCloseAllWindows.Image = My.Resources.Resources.delete
        Me.mnuCloseAllWindows.Name = "mnuCloseAllWindows"
        Me.mnuCloseAllWindows.Size = New System.Drawing.Size(150, 22)
        Me.mnuCloseAllWindows.Text = "Close All"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(147, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuIndex, Me.mnuSearch, Me.mnuSepEmail, Me.mnuCheckForUpdates, Me.mnuEmailSupport, Me.ToolStripSeparator7, Me.mnuLicenseStatus, Me.mnuPurchaseProduct, Me.mnuSepAbout, Me.mnuGoogleRemote, Me.ToolStripSeparator55, Me.mnuAbout})
        Me.mnuHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Image = My.Resources.Resources.contents
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuContents.Size = New System.Drawing.Size(180, 22)
        Me.mnuContents.Text = "&Contents"
        '
        'mnuIndex
        '
        Me.mnuIndex.Image = My.Resources.Resources.index
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Size = New System.Drawing.Size(180, 22)
        Me.mnuIndex.Text = "&Index"
        '
        'mnuSearch
        '
        Me.mnuSearch.Image = My.Resources.Resources.search
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Size = New System.Drawing.Size(180, 22)
        Me.mnuSearch.Text = "&Search"
        '
        'mnuSepEmail
        '
        Me.mnuSepEmail.Name = "mnuSepEmail"
        Me.mnuSepEmail.Size = New System.Drawing.Size(177, 6)
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Enabled = False
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        Me.mnuCheckForUpdates.Size = New System.Drawing.Size(180, 22)
        Me.mnuCheckForUpdates.Text = "&Check for Updates"
        '
        'mnuEmailSupport
        '
        Me.mnuEmailSupport.Image = My.Resources.Resources.tech_support
        Me.mnuEmailSupport.Name = "mnuEmailSupport"
        Me.mnuEmailSupport.Size = New System.Drawing.Size(180, 22)
        Me.mnuEmailSupport.Text = "E-mail &Support"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(177, 6)
        '
        'mnuLicenseStatus
        '
        Me.mnuLicenseStatus.Name = "mnuLicenseStatus"
        Me.mnuLicenseStatus.Size = New System.Drawing.Size(180, 22)
        Me.mnuLicenseStatus.Text = "License Status"
        '
        'mnuPurchaseProduct
        '
        Me.mnuPurchaseProduct.Name = "mnuPurchaseProduct"
        Me.mnuPurchaseProduct.Size = New System.Drawing.Size(180, 22)
        Me.mnuPurchaseProduct.Text = "Purchase Product"
        '
        'mnuSepAbout
        '
        Me.mnuSepAbout.Name = "mnuSepAbout"
        Me.mnuSepAbout.Size = New System.Drawing.Size(177, 6)
        '
        'mnuGoogleRemote
        '
        Me.mnuGoogleRemote.Image = My.Resources.Resources.internetconnection
        Me.mnuGoogleRemote.Name = "mnuGoogleRemote"
        Me.mnuGoogleRemote.Size = New System.Drawing.Size(180, 22)
        Me.mnuGoogleRemote.Text = "&Google Remote"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(177, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = My.Resources.Resources.about
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(180, 22)
        Me.mnuAbout.Text = "&About Data Analysis"
        '
        'stbMain
        '
        Me.stbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbHelp, Me.stbHelp2})
        Me.stbMain.Location = New System.Drawing.Point(0, 554)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Size = New System.Drawing.Size(954, 22)
        Me.stbMain.TabIndex = 7
        Me.stbMain.Text = "StatusStrip1"
        '
        'stbHelp
        '
        Me.stbHelp.AutoSize = False
        Me.stbHelp.BackColor = System.Drawing.SystemColors.Control
        Me.stbHelp.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbHelp.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.stbHelp.Name = "stbHelp"
        Me.stbHelp.Size = New System.Drawing.Size(150, 22)
        Me.stbHelp.Text = "For Help, press F1"
        Me.stbHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stbHelp2
        '
        Me.stbHelp2.BackColor = System.Drawing.SystemColors.Control
        Me.stbHelp2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbHelp2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbHelp2.Margin = New System.Windows.Forms.Padding(0)
        Me.stbHelp2.Name = "stbHelp2"
        Me.stbHelp2.Size = New System.Drawing.Size(789, 22)
        Me.stbHelp2.Spring = True
        Me.stbHelp2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitMain
        '
        Me.SplitMain.BackColor = System.Drawing.SystemColors.Window
        Me.SplitMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 49)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitFolder)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.SplitGraph)
        Me.SplitMain.Size = New System.Drawing.Size(954, 505)
        Me.SplitMain.SplitterDistance = 194
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 9
        '
        'SplitFolder
        '
        Me.SplitFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitFolder.Location = New System.Drawing.Point(0, 0)
        Me.SplitFolder.Name = "SplitFolder"
        Me.SplitFolder.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitFolder.Panel1
        '
        Me.SplitFolder.Panel1.Controls.Add(Me.tvwChannels)
        '
        'SplitFolder.Panel2
        '
        Me.SplitFolder.Panel2.Controls.Add(Me.tabDetails)
        Me.SplitFolder.Size = New System.Drawing.Size(194, 505)
        Me.SplitFolder.SplitterDistance = 258
        Me.SplitFolder.SplitterWidth = 2
        Me.SplitFolder.TabIndex = 0
        '
        'tvwChannels
        '
        Me.tvwChannels.AllowDrop = True
        Me.tvwChannels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwChannels.HideSelection = False
        Me.tvwChannels.ImageIndex = 0
        Me.tvwChannels.ImageList = Me.ImageList1
        Me.tvwChannels.Location = New System.Drawing.Point(0, 0)
        Me.tvwChannels.Name = "tvwChannels"
        Me.tvwChannels.SelectedImageIndex = 0
        Me.tvwChannels.ShowRootLines = False
        Me.tvwChannels.Size = New System.Drawing.Size(190, 254)
        Me.tvwChannels.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Root.ico")
        Me.ImageList1.Images.SetKeyName(1, "Car.ico")
        Me.ImageList1.Images.SetKeyName(2, "add-lap.ico")
        Me.ImageList1.Images.SetKeyName(3, "Sensor.ico")
        Me.ImageList1.Images.SetKeyName(4, "DIGITAL.ico")
        Me.ImageList1.Images.SetKeyName(5, "Group.ico")
        Me.ImageList1.Images.SetKeyName(6, "ECU-CAL.ico")
        Me.ImageList1.Images.SetKeyName(7, "math.ico")
        Me.ImageList1.Images.SetKeyName(8, "TRACK.ico")
        Me.ImageList1.Images.SetKeyName(9, "Control.ico")
        Me.ImageList1.Images.SetKeyName(10, "constant.ico")
        Me.ImageList1.Images.SetKeyName(11, "services.ico")
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.TabPage4)
        Me.tabDetails.Controls.Add(Me.TabPage2)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SelectedIndex = 0
        Me.tabDetails.Size = New System.Drawing.Size(190, 241)
        Me.tabDetails.TabIndex = 18
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DGFolder)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(182, 215)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Details"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DGFolder
        '
        Me.DGFolder.AllowUserToAddRows = False
        Me.DGFolder.AllowUserToDeleteRows = False
        Me.DGFolder.AllowUserToResizeColumns = False
        Me.DGFolder.AllowUserToResizeRows = False
        Me.DGFolder.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGFolder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGFolder.ColumnHeadersHeight = 20
        Me.DGFolder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGFolder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column1})
        Me.DGFolder.Location = New System.Drawing.Point(15, 27)
        Me.DGFolder.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.DGFolder.Name = "DGFolder"
        Me.DGFolder.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGFolder.RowHeadersVisible = False
        Me.DGFolder.RowHeadersWidth = 20
        Me.DGFolder.RowTemplate.Height = 16
        Me.DGFolder.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGFolder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGFolder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGFolder.Size = New System.Drawing.Size(125, 48)
        Me.DGFolder.TabIndex = 15
        Me.DGFolder.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Data"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tvwAvailable)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(182, 215)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Channels"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tvwAvailable
        '
        Me.tvwAvailable.HideSelection = False
        Me.tvwAvailable.ImageIndex = 0
        Me.tvwAvailable.ImageList = Me.ImageList1
        Me.tvwAvailable.Location = New System.Drawing.Point(16, 37)
        Me.tvwAvailable.Name = "tvwAvailable"
        Me.tvwAvailable.SelectedImageIndex = 0
        Me.tvwAvailable.ShowRootLines = False
        Me.tvwAvailable.Size = New System.Drawing.Size(141, 57)
        Me.tvwAvailable.TabIndex = 17
        Me.tvwAvailable.Visible = False
        '
        'SplitGraph
        '
        Me.SplitGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitGraph.Location = New System.Drawing.Point(0, 0)
        Me.SplitGraph.Name = "SplitGraph"
        Me.SplitGraph.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitGraph.Panel1
        '
        Me.SplitGraph.Panel1.Controls.Add(Me.SplitCursor)
        Me.SplitGraph.Panel1.Controls.Add(Me.tabGraphs)
        '
        'SplitGraph.Panel2
        '
        Me.SplitGraph.Panel2.Controls.Add(Me.lstMessages)
        Me.SplitGraph.Panel2.Controls.Add(Me.tabFolder)
        Me.SplitGraph.Panel2.Controls.Add(Me.ssMessage)
        Me.SplitGraph.Size = New System.Drawing.Size(758, 505)
        Me.SplitGraph.SplitterDistance = 361
        Me.SplitGraph.SplitterWidth = 2
        Me.SplitGraph.TabIndex = 16
        '
        'SplitCursor
        '
        Me.SplitCursor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitCursor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCursor.Location = New System.Drawing.Point(0, 22)
        Me.SplitCursor.Name = "SplitCursor"
        '
        'SplitCursor.Panel1
        '
        Me.SplitCursor.Panel1.Controls.Add(Me.lblStatistics)
        Me.SplitCursor.Panel1.Controls.Add(Me.picGraph)
        '
        'SplitCursor.Panel2
        '
        Me.SplitCursor.Panel2.AutoScroll = True
        Me.SplitCursor.Size = New System.Drawing.Size(758, 339)
        Me.SplitCursor.SplitterDistance = 649
        Me.SplitCursor.SplitterWidth = 2
        Me.SplitCursor.TabIndex = 18
        '
        'lblStatistics
        '
        Me.lblStatistics.Location = New System.Drawing.Point(74, 12)
        Me.lblStatistics.Name = "lblStatistics"
        Me.lblStatistics.Size = New System.Drawing.Size(552, 13)
        Me.lblStatistics.TabIndex = 18
        Me.lblStatistics.Text = "Label1"
        '
        'picGraph
        '
        Me.picGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picGraph.Location = New System.Drawing.Point(0, 0)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(645, 335)
        Me.picGraph.TabIndex = 17
        Me.picGraph.TabStop = False
        '
        'tabGraphs
        '
        Me.tabGraphs.ContextMenuStrip = Me.mnuGraphs
        Me.tabGraphs.Controls.Add(Me.TabPage1)
        Me.tabGraphs.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabGraphs.ImageList = Me.ImageList2
        Me.tabGraphs.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabGraphs.Location = New System.Drawing.Point(0, 0)
        Me.tabGraphs.Name = "tabGraphs"
        Me.tabGraphs.SelectedIndex = 0
        Me.tabGraphs.Size = New System.Drawing.Size(758, 22)
        Me.tabGraphs.TabIndex = 17
        '
        'mnuGraphs
        '
        Me.mnuGraphs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphSave, Me.ToolStripSeparator46, Me.mnuGraphClose, Me.mnuGraphCloseAll, Me.ToolStripSeparator47, Me.mnuGraphPrint})
        Me.mnuGraphs.Name = "mnuGraphs"
        Me.mnuGraphs.Size = New System.Drawing.Size(191, 104)
        '
        'mnuGraphSave
        '
        Me.mnuGraphSave.Image = My.Resources.Resources.save
        Me.mnuGraphSave.Name = "mnuGraphSave"
        Me.mnuGraphSave.Size = New System.Drawing.Size(190, 22)
        Me.mnuGraphSave.Text = "Save Image"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(187, 6)
        '
        'mnuGraphClose
        '
        Me.mnuGraphClose.Name = "mnuGraphClose"
        Me.mnuGraphClose.Size = New System.Drawing.Size(190, 22)
        Me.mnuGraphClose.Text = "Close Window"
        '
        'mnuGraphCloseAll
        '
        Me.mnuGraphCloseAll.Name = "mnuGraphCloseAll"
        Me.mnuGraphCloseAll.Size = New System.Drawing.Size(190, 22)
        Me.mnuGraphCloseAll.Text = "Close All but This One"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(187, 6)
        '
        'mnuGraphPrint
        '
        Me.mnuGraphPrint.Image = My.Resources.Resources.print
        Me.mnuGraphPrint.Name = "mnuGraphPrint"
        Me.mnuGraphPrint.Size = New System.Drawing.Size(190, 22)
        Me.mnuGraphPrint.Text = "Print"
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(750, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "timeplot.ico")
        Me.ImageList2.Images.SetKeyName(1, "distanceplot.ico")
        Me.ImageList2.Images.SetKeyName(2, "freqplot.ico")
        Me.ImageList2.Images.SetKeyName(3, "xyplot.ico")
        Me.ImageList2.Images.SetKeyName(4, "histoplot.ico")
        Me.ImageList2.Images.SetKeyName(5, "numericplot.ico")
        Me.ImageList2.Images.SetKeyName(6, "services.ico")
        '
        'lstMessages
        '
        Me.lstMessages.ContextMenuStrip = Me.Messages
        Me.lstMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMessages.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMessages.FormattingEnabled = True
        Me.lstMessages.IntegralHeight = False
        Me.lstMessages.ItemHeight = 14
        Me.lstMessages.Location = New System.Drawing.Point(0, 22)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMessages.Size = New System.Drawing.Size(754, 94)
        Me.lstMessages.TabIndex = 3
        '
        'Messages
        '
        Me.Messages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyMessage, Me.mnuSelectMessage, Me.ToolStripSeparator6, Me.mnuClearMessage, Me.ToolStripSeparator48, Me.mnuHelpMessage})
        Me.Messages.Name = "Messages"
        Me.Messages.Size = New System.Drawing.Size(123, 104)
        '
        'mnuCopyMessage
        '
        Me.mnuCopyMessage.Image = CType(resources.GetObject("mnuCopyMessage.Image"), System.Drawing.Image)
        Me.mnuCopyMessage.Name = "mnuCopyMessage"
        Me.mnuCopyMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuCopyMessage.Text = "Copy"
        '
        'mnuSelectMessage
        '
        Me.mnuSelectMessage.Name = "mnuSelectMessage"
        Me.mnuSelectMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuSelectMessage.Text = "Select All"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(119, 6)
        '
        'mnuClearMessage
        '
        Me.mnuClearMessage.Image = CType(resources.GetObject("mnuClearMessage.Image"), System.Drawing.Image)
        Me.mnuClearMessage.Name = "mnuClearMessage"
        Me.mnuClearMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuClearMessage.Text = "Clear"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpMessage
        '
        Me.mnuHelpMessage.Image = My.Resources.Resources.index
        Me.mnuHelpMessage.Name = "mnuHelpMessage"
        Me.mnuHelpMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpMessage.Text = "Help"
        '
        'tabFolder
        '
        Me.tabFolder.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabFolder.ContextMenuStrip = Me.mnuFolder
        Me.tabFolder.Controls.Add(Me.TabPage3)
        Me.tabFolder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabFolder.Location = New System.Drawing.Point(0, 116)
        Me.tabFolder.Name = "tabFolder"
        Me.tabFolder.SelectedIndex = 0
        Me.tabFolder.Size = New System.Drawing.Size(754, 22)
        Me.tabFolder.TabIndex = 4
        '
        'mnuFolder
        '
        Me.mnuFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditFolder, Me.ToolStripSeparator12, Me.mnuAddFolder, Me.mnuDeleteFolder})
        Me.mnuFolder.Name = "mnuFolder"
        Me.mnuFolder.Size = New System.Drawing.Size(160, 76)
        '
        'mnuEditFolder
        '
        Me.mnuEditFolder.Image = My.Resources.Resources.rename
        Me.mnuEditFolder.Name = "mnuEditFolder"
        Me.mnuEditFolder.Size = New System.Drawing.Size(159, 22)
        Me.mnuEditFolder.Text = "&Edit Name"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(156, 6)
        '
        'mnuAddFolder
        '
        Me.mnuAddFolder.Name = "mnuAddFolder"
        Me.mnuAddFolder.Size = New System.Drawing.Size(159, 22)
        Me.mnuAddFolder.Text = "&Add New Folder"
        '
        'mnuDeleteFolder
        '
        Me.mnuDeleteFolder.Image = My.Resources.Resources.delete
        Me.mnuDeleteFolder.Name = "mnuDeleteFolder"
        Me.mnuDeleteFolder.Size = New System.Drawing.Size(159, 22)
        Me.mnuDeleteFolder.Text = "&Delete"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(746, 0)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Folder"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ssMessage
        '
        Me.ssMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssMessage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssMessage1})
        Me.ssMessage.Location = New System.Drawing.Point(0, 0)
        Me.ssMessage.Name = "ssMessage"
        Me.ssMessage.Size = New System.Drawing.Size(754, 22)
        Me.ssMessage.TabIndex = 1
        Me.ssMessage.Text = "Messages"
        '
        'ssMessage1
        '
        Me.ssMessage1.BackColor = System.Drawing.SystemColors.Control
        Me.ssMessage1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ssMessage1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ssMessage1.Margin = New System.Windows.Forms.Padding(0)
        Me.ssMessage1.Name = "ssMessage1"
        Me.ssMessage1.Size = New System.Drawing.Size(739, 22)
        Me.ssMessage1.Spring = True
        Me.ssMessage1.Text = "Output"
        Me.ssMessage1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuZoomTools
        '
        Me.mnuZoomTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndoLast, Me.ToolStripSeparator18, Me.mnuScrolLeft, Me.mnuScrollRight, Me.ToolStripSeparator19, Me.mnuZoom, Me.mnuSynchronizeOuting, Me.ToolStripSeparator20, Me.mnuGotoStart, Me.mnuGotoEnd, Me.ToolStripSeparator21, Me.mnuMoveMin, Me.mnuMoveMax, Me.ToolStripSeparator22, Me.mnuInsertBeacon, Me.mnuZeroChannels})
        Me.mnuZoomTools.Name = "mnuZoomToolsContextMenuStrip1"
        Me.mnuZoomTools.Size = New System.Drawing.Size(218, 276)
        '
        'mnuUndoLast
        '
        Me.mnuUndoLast.Image = My.Resources.Resources.WispRefresh
        Me.mnuUndoLast.Name = "mnuUndoLast"
        Me.mnuUndoLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuUndoLast.Size = New System.Drawing.Size(217, 22)
        Me.mnuUndoLast.Text = "&Undo Last"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(214, 6)
        '
        'mnuScrolLeft
        '
        Me.mnuScrolLeft.Name = "mnuScrolLeft"
        Me.mnuScrolLeft.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuScrolLeft.Size = New System.Drawing.Size(217, 22)
        Me.mnuScrolLeft.Text = "Scroll &Left"
        '
        'mnuScrollRight
        '
        Me.mnuScrollRight.Name = "mnuScrollRight"
        Me.mnuScrollRight.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuScrollRight.Size = New System.Drawing.Size(217, 22)
        Me.mnuScrollRight.Text = "Scroll &Right"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(214, 6)
        '
        'mnuZoom
        '
        Me.mnuZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuZoomCursor, Me.mnuZoomAll})
        Me.mnuZoom.Image = My.Resources.Resources.zoom_p
        Me.mnuZoom.Name = "mnuZoom"
        Me.mnuZoom.Size = New System.Drawing.Size(217, 22)
        Me.mnuZoom.Text = "&Zoom"
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Image = My.Resources.Resources.zoom_p
        Me.mnuZoomIn.Name = "mnuZoomIn"
        Me.mnuZoomIn.Size = New System.Drawing.Size(168, 22)
        Me.mnuZoomIn.Text = "Zoom &In"
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Image = My.Resources.Resources.zoom_m
        Me.mnuZoomOut.Name = "mnuZoomOut"
        Me.mnuZoomOut.Size = New System.Drawing.Size(168, 22)
        Me.mnuZoomOut.Text = "Zoom &Out"
        '
        'mnuZoomCursor
        '
        Me.mnuZoomCursor.Name = "mnuZoomCursor"
        Me.mnuZoomCursor.Size = New System.Drawing.Size(168, 22)
        Me.mnuZoomCursor.Text = "&Cursor"
        '
        'mnuZoomAll
        '
        Me.mnuZoomAll.Image = My.Resources.Resources.zoom_a
        Me.mnuZoomAll.Name = "mnuZoomAll"
        Me.mnuZoomAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuZoomAll.Size = New System.Drawing.Size(168, 22)
        Me.mnuZoomAll.Text = "Zoom &All"
        '
        'mnuSynchronizeOuting
        '
        Me.mnuSynchronizeOuting.Name = "mnuSynchronizeOuting"
        Me.mnuSynchronizeOuting.Size = New System.Drawing.Size(217, 22)
        Me.mnuSynchronizeOuting.Text = "Synchronize Outing"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(214, 6)
        '
        'mnuGotoStart
        '
        Me.mnuGotoStart.Image = My.Resources.Resources.skip_backward
        Me.mnuGotoStart.Name = "mnuGotoStart"
        Me.mnuGotoStart.Size = New System.Drawing.Size(217, 22)
        Me.mnuGotoStart.Text = "Go to &Start"
        '
        'mnuGotoEnd
        '
        Me.mnuGotoEnd.Image = My.Resources.Resources.skip_forward
        Me.mnuGotoEnd.Name = "mnuGotoEnd"
        Me.mnuGotoEnd.Size = New System.Drawing.Size(217, 22)
        Me.mnuGotoEnd.Text = "Go to &End"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(214, 6)
        '
        'mnuMoveMin
        '
        Me.mnuMoveMin.Name = "mnuMoveMin"
        Me.mnuMoveMin.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuMoveMin.Size = New System.Drawing.Size(217, 22)
        Me.mnuMoveMin.Text = "Move to Minimum"
        '
        'mnuMoveMax
        '
        Me.mnuMoveMax.Name = "mnuMoveMax"
        Me.mnuMoveMax.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuMoveMax.Size = New System.Drawing.Size(217, 22)
        Me.mnuMoveMax.Text = "Move to Maximum"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(214, 6)
        '
        'mnuInsertBeacon
        '
        Me.mnuInsertBeacon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuInsertBeacon.Image = My.Resources.Resources.stopwatch
        Me.mnuInsertBeacon.Name = "mnuInsertBeacon"
        Me.mnuInsertBeacon.Size = New System.Drawing.Size(217, 22)
        Me.mnuInsertBeacon.Text = "&Insert Beacon"
        '
        'mnuZeroChannels
        '
        Me.mnuZeroChannels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZeroShocks, Me.mnuZeroGSensors})
        Me.mnuZeroChannels.Name = "mnuZeroChannels"
        Me.mnuZeroChannels.Size = New System.Drawing.Size(217, 22)
        Me.mnuZeroChannels.Text = "Zero Channels"
        '
        'mnuZeroShocks
        '
        Me.mnuZeroShocks.Image = My.Resources.Resources.Sensor
        Me.mnuZeroShocks.Name = "mnuZeroShocks"
        Me.mnuZeroShocks.Size = New System.Drawing.Size(152, 22)
        Me.mnuZeroShocks.Text = "Zero Shocks"
        '
        'mnuZeroGSensors
        '
        Me.mnuZeroGSensors.Name = "mnuZeroGSensors"
        Me.mnuZeroGSensors.Size = New System.Drawing.Size(152, 22)
        Me.mnuZeroGSensors.Text = "Zero G Sensors"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSplitButton1, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator33, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton27, Me.ToolStripSeparator34, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton23, Me.ToolStripButton16, Me.ToolStripButton17, Me.ToolStripSeparator35, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripSeparator49, Me.ToolStripButton24, Me.ToolStripButton25, Me.ToolStripSeparator53, Me.TSBGotoStart, Me.ToolStripButton20, Me.ToolStripButton21, Me.TSBGotoEnd, Me.ToolStripSeparator36, Me.ToolStripButton26, Me.ToolStripButton22})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(954, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.newfolder1
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "New Folder"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.Car
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Replace Outing"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.add_lap1
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Add Lap"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.chl_add
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Add Channel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.COMMENTS
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Setup Sheet"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.print
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Print"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimePlotToolStripMenuItem, Me.DistanceToolStripMenuItem, Me.FrequencyToolStripMenuItem, Me.XYPlotToolStripMenuItem, Me.HistogramToolStripMenuItem, Me.ToolStripSeparator40, Me.NumericToolStripMenuItem, Me.TrackWindowToolStripMenuItem, Me.ToolStripSeparator41, Me.LogBookToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.timeplot
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.ToolTipText = "View Graph"
        '
        'TimePlotToolStripMenuItem
        '
        Me.TimePlotToolStripMenuItem.Image = My.Resources.Resources.timeplot
        Me.TimePlotToolStripMenuItem.Name = "TimePlotToolStripMenuItem"
        Me.TimePlotToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.TimePlotToolStripMenuItem.Text = "Time Plot"
        '
        'DistanceToolStripMenuItem
        '
        Me.DistanceToolStripMenuItem.Name = "DistanceToolStripMenuItem"
        Me.DistanceToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.DistanceToolStripMenuItem.Text = "Distance"
        '
        'FrequencyToolStripMenuItem
        '
        Me.FrequencyToolStripMenuItem.Image = My.Resources.Resources.freqplot
        Me.FrequencyToolStripMenuItem.Name = "FrequencyToolStripMenuItem"
        Me.FrequencyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FrequencyToolStripMenuItem.Text = "Frequency"
        '
        'XYPlotToolStripMenuItem
        '
        Me.XYPlotToolStripMenuItem.Image = My.Resources.Resources.xyplot
        Me.XYPlotToolStripMenuItem.Name = "XYPlotToolStripMenuItem"
        Me.XYPlotToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.XYPlotToolStripMenuItem.Text = "XY Plot"
        '
        'HistogramToolStripMenuItem
        '
        Me.HistogramToolStripMenuItem.Image = My.Resources.Resources.histoplot
        Me.HistogramToolStripMenuItem.Name = "HistogramToolStripMenuItem"
        Me.HistogramToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.HistogramToolStripMenuItem.Text = "Histogram"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(145, 6)
        '
        'NumericToolStripMenuItem
        '
        Me.NumericToolStripMenuItem.Image = My.Resources.Resources.numericplot
        Me.NumericToolStripMenuItem.Name = "NumericToolStripMenuItem"
        Me.NumericToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.NumericToolStripMenuItem.Text = "Numeric"
        '
        'TrackWindowToolStripMenuItem
        '
        Me.TrackWindowToolStripMenuItem.Image = My.Resources.Resources.TRACK
        Me.TrackWindowToolStripMenuItem.Name = "TrackWindowToolStripMenuItem"
        Me.TrackWindowToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.TrackWindowToolStripMenuItem.Text = "Track Window"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(145, 6)
        '
        'LogBookToolStripMenuItem
        '
        Me.LogBookToolStripMenuItem.Image = My.Resources.Resources.Library
        Me.LogBookToolStripMenuItem.Name = "LogBookToolStripMenuItem"
        Me.LogBookToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LogBookToolStripMenuItem.Text = "Log Book"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.TRACK
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "Track Map"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.excel_table
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Reports"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.zoom_p
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "Zoom In"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.zoom_m
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Zoom Out"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.zoom_a
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Zoom All"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.zoom_g
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        Me.ToolStripButton12.ToolTipText = "Zoom Global"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = CType(resources.GetObject("ToolStripButton27.Image"), System.Drawing.Image)
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton27.Text = "ToolStripButton27"
        Me.ToolStripButton27.ToolTipText = "Synchronize"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.color
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        Me.ToolStripButton13.ToolTipText = "Edit Palette"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.chledit
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "ToolStripButton14"
        Me.ToolStripButton14.ToolTipText = "Channel Properties"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.measure1
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "ToolStripButton15"
        Me.ToolStripButton15.ToolTipText = "Measure"
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = My.Resources.Resources.autoscale
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton23.Text = "ToolStripButton23"
        Me.ToolStripButton23.ToolTipText = "Autoscale"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources._2DMap
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "ToolStripButton16"
        Me.ToolStripButton16.ToolTipText = "Calibrations"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = My.Resources.Resources.ECU_CAL
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "ToolStripButton17"
        Me.ToolStripButton17.ToolTipText = "ECU Calibrations"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = My.Resources.Resources.math
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton18.Text = "ToolStripButton18"
        Me.ToolStripButton18.ToolTipText = "Math Channels"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.constant
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "ToolStripButton19"
        Me.ToolStripButton19.ToolTipText = "Constants"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = My.Resources.Resources.shift_left
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "ToolStripButton24"
        Me.ToolStripButton24.ToolTipText = "Previous Lap"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = My.Resources.Resources.shift_right
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton25.Text = "ToolStripButton25"
        Me.ToolStripButton25.ToolTipText = "Next Lap"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(6, 25)
        '
        'TSBGotoStart
        '
        Me.TSBGotoStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGotoStart.Image = My.Resources.Resources.GoToStart
        Me.TSBGotoStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGotoStart.Name = "TSBGotoStart"
        Me.TSBGotoStart.Size = New System.Drawing.Size(23, 22)
        Me.TSBGotoStart.Text = "Goto Start"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = My.Resources.Resources.ScrollLeft
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "Scroll Left"
        Me.ToolStripButton20.ToolTipText = "Scroll Left"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = My.Resources.Resources.ScrollRight
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton21.Text = "Scroll Right"
        Me.ToolStripButton21.ToolTipText = "Scroll Right"
        '
        'TSBGotoEnd
        '
        Me.TSBGotoEnd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGotoEnd.Image = My.Resources.Resources.GoToEnd
        Me.TSBGotoEnd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGotoEnd.Name = "TSBGotoEnd"
        Me.TSBGotoEnd.Size = New System.Drawing.Size(23, 22)
        Me.TSBGotoEnd.Text = "Goto End"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = My.Resources.Resources.internetconnection
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton26.Text = "Google Remote"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = My.Resources.Resources.contents
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton22.Text = "ToolStripButton22"
        Me.ToolStripButton22.ToolTipText = "Help"
        '
        'mnuOuting
        '
        Me.mnuOuting.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddOuting, Me.mnuReplaceOuting, Me.ToolStripSeparator2, Me.mnuAddGlobalOuting, Me.mnuReplaceGlobalOuting, Me.ToolStripSeparator3, Me.mnuOutingColor, Me.mnuUndoOutingColor, Me.ToolStripSeparator4, Me.mnuOutingProperties, Me.mnuOutingHidden, Me.ToolStripSeparator5, Me.mnuDeleteOuting})
        Me.mnuOuting.Name = "mnuOuting"
        Me.mnuOuting.Size = New System.Drawing.Size(156, 226)
        '
        'mnuAddOuting
        '
        Me.mnuAddOuting.Name = "mnuAddOuting"
        Me.mnuAddOuting.Size = New System.Drawing.Size(155, 22)
        Me.mnuAddOuting.Text = "Add Outing(s)"
        '
        'mnuReplaceOuting
        '
        Me.mnuReplaceOuting.Image = My.Resources.Resources.Car
        Me.mnuReplaceOuting.Name = "mnuReplaceOuting"
        Me.mnuReplaceOuting.Size = New System.Drawing.Size(155, 22)
        Me.mnuReplaceOuting.Text = "Replace Outing"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(152, 6)
        '
        'mnuAddGlobalOuting
        '
        Me.mnuAddGlobalOuting.Image = My.Resources.Resources.globe
        Me.mnuAddGlobalOuting.Name = "mnuAddGlobalOuting"
        Me.mnuAddGlobalOuting.Size = New System.Drawing.Size(155, 22)
        Me.mnuAddGlobalOuting.Text = "Add &Global"
        '
        'mnuReplaceGlobalOuting
        '
        Me.mnuReplaceGlobalOuting.Name = "mnuReplaceGlobalOuting"
        Me.mnuReplaceGlobalOuting.Size = New System.Drawing.Size(155, 22)
        Me.mnuReplaceGlobalOuting.Text = "R&eplace Global"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(152, 6)
        '
        'mnuOutingColor
        '
        Me.mnuOutingColor.Image = My.Resources.Resources.color
        Me.mnuOutingColor.Name = "mnuOutingColor"
        Me.mnuOutingColor.Size = New System.Drawing.Size(155, 22)
        Me.mnuOutingColor.Text = "Outing &Color"
        '
        'mnuUndoOutingColor
        '
        Me.mnuUndoOutingColor.Name = "mnuUndoOutingColor"
        Me.mnuUndoOutingColor.Size = New System.Drawing.Size(155, 22)
        Me.mnuUndoOutingColor.Text = "&Undo .."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(152, 6)
        '
        'mnuOutingProperties
        '
        Me.mnuOutingProperties.Image = My.Resources.Resources.PROP
        Me.mnuOutingProperties.Name = "mnuOutingProperties"
        Me.mnuOutingProperties.Size = New System.Drawing.Size(155, 22)
        Me.mnuOutingProperties.Text = "&Properties"
        '
        'mnuOutingHidden
        '
        Me.mnuOutingHidden.Name = "mnuOutingHidden"
        Me.mnuOutingHidden.Size = New System.Drawing.Size(155, 22)
        Me.mnuOutingHidden.Text = "&Hide Outing"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(152, 6)
        '
        'mnuDeleteOuting
        '
        Me.mnuDeleteOuting.Image = My.Resources.Resources.delete
        Me.mnuDeleteOuting.Name = "mnuDeleteOuting"
        Me.mnuDeleteOuting.Size = New System.Drawing.Size(155, 22)
        Me.mnuDeleteOuting.Text = "&Delete"
        '
        'mnuLap
        '
        Me.mnuLap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddLap, Me.mnuReplaceLap, Me.ToolStripSeparator8, Me.mnuReplaceNextLap, Me.mnuReplacePrevious, Me.ToolStripSeparator9, Me.mnuAddNextLap, Me.mnuAddPreviousLap, Me.ToolStripSeparator10, Me.mnuSetLapColor, Me.mnuUndoLapColor, Me.ToolStripSeparator11, Me.mnuDeleteLap})
        Me.mnuLap.Name = "ContextMenuStrip1"
        Me.mnuLap.Size = New System.Drawing.Size(190, 226)
        '
        'mnuAddLap
        '
        Me.mnuAddLap.Image = My.Resources.Resources.add_lap
        Me.mnuAddLap.Name = "mnuAddLap"
        Me.mnuAddLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuAddLap.Text = "&Add Laps(s)"
        '
        'mnuReplaceLap
        '
        Me.mnuReplaceLap.Name = "mnuReplaceLap"
        Me.mnuReplaceLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuReplaceLap.Text = "&Replace Lap"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(186, 6)
        '
        'mnuReplaceNextLap
        '
        Me.mnuReplaceNextLap.Image = My.Resources.Resources.forward_blue
        Me.mnuReplaceNextLap.Name = "mnuReplaceNextLap"
        Me.mnuReplaceNextLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuReplaceNextLap.Text = "R&eplace with Next"
        '
        'mnuReplacePrevious
        '
        Me.mnuReplacePrevious.Image = My.Resources.Resources.backward_blue
        Me.mnuReplacePrevious.Name = "mnuReplacePrevious"
        Me.mnuReplacePrevious.Size = New System.Drawing.Size(189, 22)
        Me.mnuReplacePrevious.Text = "Re&place with Previous"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(186, 6)
        '
        'mnuAddNextLap
        '
        Me.mnuAddNextLap.Name = "mnuAddNextLap"
        Me.mnuAddNextLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuAddNextLap.Text = "Add &Next Lap"
        '
        'mnuAddPreviousLap
        '
        Me.mnuAddPreviousLap.Name = "mnuAddPreviousLap"
        Me.mnuAddPreviousLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuAddPreviousLap.Text = "Add &Previous"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(186, 6)
        '
        'mnuSetLapColor
        '
        Me.mnuSetLapColor.Image = My.Resources.Resources.color
        Me.mnuSetLapColor.Name = "mnuSetLapColor"
        Me.mnuSetLapColor.Size = New System.Drawing.Size(189, 22)
        Me.mnuSetLapColor.Text = "&Set Lap Color"
        '
        'mnuUndoLapColor
        '
        Me.mnuUndoLapColor.Name = "mnuUndoLapColor"
        Me.mnuUndoLapColor.Size = New System.Drawing.Size(189, 22)
        Me.mnuUndoLapColor.Text = "&Undo"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(186, 6)
        '
        'mnuDeleteLap
        '
        Me.mnuDeleteLap.Image = My.Resources.Resources.delete
        Me.mnuDeleteLap.Name = "mnuDeleteLap"
        Me.mnuDeleteLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuDeleteLap.Text = "&Delete"
        '
        'mnuDatum
        '
        Me.mnuDatum.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectDatum, Me.mnuDatumLap, Me.ToolStripSeparator13, Me.mnuKillDatum})
        Me.mnuDatum.Name = "mnuDatum"
        Me.mnuDatum.Size = New System.Drawing.Size(145, 76)
        '
        'mnuSelectDatum
        '
        Me.mnuSelectDatum.Name = "mnuSelectDatum"
        Me.mnuSelectDatum.Size = New System.Drawing.Size(144, 22)
        Me.mnuSelectDatum.Text = "&Select Datum"
        '
        'mnuDatumLap
        '
        Me.mnuDatumLap.Name = "mnuDatumLap"
        Me.mnuDatumLap.Size = New System.Drawing.Size(144, 22)
        Me.mnuDatumLap.Text = "Datum Lap"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(141, 6)
        '
        'mnuKillDatum
        '
        Me.mnuKillDatum.Image = My.Resources.Resources.delete
        Me.mnuKillDatum.Name = "mnuKillDatum"
        Me.mnuKillDatum.Size = New System.Drawing.Size(144, 22)
        Me.mnuKillDatum.Text = "&Kill Datum"
        '
        'mnuChannel
        '
        Me.mnuChannel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddChannel, Me.mnuReplaceChannel, Me.ToolStripSeparator14, Me.mnuAddGlobal, Me.mnuReplaceAllChannels, Me.mnuReplaceGlobal, Me.ToolStripSeparator15, Me.mnuScalings, Me.mnuParameters, Me.mnuChannelColor, Me.ToolStripSeparator16, Me.mnuEvents, Me.ToolStripSeparator17, Me.mnuDeleteChannel, Me.mnuDeleteGlobal})
        Me.mnuChannel.Name = "mnuChannel"
        Me.mnuChannel.Size = New System.Drawing.Size(185, 270)
        '
        'mnuAddChannel
        '
        Me.mnuAddChannel.Image = My.Resources.Resources.chl_add
        Me.mnuAddChannel.Name = "mnuAddChannel"
        Me.mnuAddChannel.Size = New System.Drawing.Size(184, 22)
        Me.mnuAddChannel.Text = "&Add Channel(s)"
        '
        'mnuReplaceChannel
        '
        Me.mnuReplaceChannel.Name = "mnuReplaceChannel"
        Me.mnuReplaceChannel.Size = New System.Drawing.Size(184, 22)
        Me.mnuReplaceChannel.Text = "&Replace Channel"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(181, 6)
        '
        'mnuAddGlobal
        '
        Me.mnuAddGlobal.Image = My.Resources.Resources.globe
        Me.mnuAddGlobal.Name = "mnuAddGlobal"
        Me.mnuAddGlobal.Size = New System.Drawing.Size(184, 22)
        Me.mnuAddGlobal.Text = "Add &Global"
        '
        'mnuReplaceAllChannels
        '
        Me.mnuReplaceAllChannels.Name = "mnuReplaceAllChannels"
        Me.mnuReplaceAllChannels.Size = New System.Drawing.Size(184, 22)
        Me.mnuReplaceAllChannels.Text = "Replace &All Channels"
        '
        'mnuReplaceGlobal
        '
        Me.mnuReplaceGlobal.Name = "mnuReplaceGlobal"
        Me.mnuReplaceGlobal.Size = New System.Drawing.Size(184, 22)
        Me.mnuReplaceGlobal.Text = "Re&place Global"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(181, 6)
        '
        'mnuScalings
        '
        Me.mnuScalings.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuScalings.Name = "mnuScalings"
        Me.mnuScalings.Size = New System.Drawing.Size(184, 22)
        Me.mnuScalings.Text = "Set &Scalings"
        '
        'mnuParameters
        '
        Me.mnuParameters.Image = My.Resources.Resources.PROP
        Me.mnuParameters.Name = "mnuParameters"
        Me.mnuParameters.Size = New System.Drawing.Size(184, 22)
        Me.mnuParameters.Text = "&Graph &Parameters"
        '
        'mnuChannelColor
        '
        Me.mnuChannelColor.Image = My.Resources.Resources.color
        Me.mnuChannelColor.Name = "mnuChannelColor"
        Me.mnuChannelColor.Size = New System.Drawing.Size(184, 22)
        Me.mnuChannelColor.Text = "&Channel Color"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(181, 6)
        '
        'mnuEvents
        '
        Me.mnuEvents.Name = "mnuEvents"
        Me.mnuEvents.Size = New System.Drawing.Size(184, 22)
        Me.mnuEvents.Text = "&Event Marker"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(181, 6)
        '
        'mnuDeleteChannel
        '
        Me.mnuDeleteChannel.Image = My.Resources.Resources.delete
        Me.mnuDeleteChannel.Name = "mnuDeleteChannel"
        Me.mnuDeleteChannel.Size = New System.Drawing.Size(184, 22)
        Me.mnuDeleteChannel.Text = "&Delete"
        '
        'mnuDeleteGlobal
        '
        Me.mnuDeleteGlobal.Name = "mnuDeleteGlobal"
        Me.mnuDeleteGlobal.Size = New System.Drawing.Size(184, 22)
        Me.mnuDeleteGlobal.Text = "Dele&te Global"
        '
        'mnuCurrentAxis
        '
        Me.mnuCurrentAxis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNextAxis, Me.mnuPreviousAxis, Me.ToolStripSeparator24, Me.mnuAxisScale, Me.mnuAxisParameters, Me.mnuAxisColor, Me.ToolStripSeparator25, Me.mnuAxisEvents, Me.ToolStripSeparator26, Me.mnuAxisDelete})
        Me.mnuCurrentAxis.Name = "mnuCurrentAxis"
        Me.mnuCurrentAxis.Size = New System.Drawing.Size(169, 176)
        '
        'mnuNextAxis
        '
        Me.mnuNextAxis.Image = My.Resources.Resources.nextchannel
        Me.mnuNextAxis.Name = "mnuNextAxis"
        Me.mnuNextAxis.Size = New System.Drawing.Size(168, 22)
        Me.mnuNextAxis.Text = "&Next Channel"
        '
        'mnuPreviousAxis
        '
        Me.mnuPreviousAxis.Image = My.Resources.Resources.previouschannel
        Me.mnuPreviousAxis.Name = "mnuPreviousAxis"
        Me.mnuPreviousAxis.Size = New System.Drawing.Size(168, 22)
        Me.mnuPreviousAxis.Text = "&Previous Channel"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(165, 6)
        '
        'mnuAxisScale
        '
        Me.mnuAxisScale.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAxisScale.Name = "mnuAxisScale"
        Me.mnuAxisScale.Size = New System.Drawing.Size(168, 22)
        Me.mnuAxisScale.Text = "Set &Scalings"
        '
        'mnuAxisParameters
        '
        Me.mnuAxisParameters.Image = My.Resources.Resources.PROP
        Me.mnuAxisParameters.Name = "mnuAxisParameters"
        Me.mnuAxisParameters.Size = New System.Drawing.Size(168, 22)
        Me.mnuAxisParameters.Text = "&Graph Parameters"
        '
        'mnuAxisColor
        '
        Me.mnuAxisColor.Image = My.Resources.Resources.color
        Me.mnuAxisColor.Name = "mnuAxisColor"
        Me.mnuAxisColor.Size = New System.Drawing.Size(168, 22)
        Me.mnuAxisColor.Text = "Channel &Color"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(165, 6)
        '
        'mnuAxisEvents
        '
        Me.mnuAxisEvents.Name = "mnuAxisEvents"
        Me.mnuAxisEvents.Size = New System.Drawing.Size(168, 22)
        Me.mnuAxisEvents.Text = "&Event Marker"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(165, 6)
        '
        'mnuAxisDelete
        '
        Me.mnuAxisDelete.Image = My.Resources.Resources.delete
        Me.mnuAxisDelete.Name = "mnuAxisDelete"
        Me.mnuAxisDelete.Size = New System.Drawing.Size(168, 22)
        Me.mnuAxisDelete.Text = "&Delete"
        '
        'PrintDocument1
        '
        '
        'mnuXYPlot
        '
        Me.mnuXYPlot.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectXAxis, Me.ToolStripSeparator28, Me.mnuXYLineFit, Me.mnuXYCurveFit, Me.ToolStripSeparator29, Me.mnuXYConnect})
        Me.mnuXYPlot.Name = "mnuXYPlot"
        Me.mnuXYPlot.Size = New System.Drawing.Size(169, 104)
        '
        'mnuSelectXAxis
        '
        Me.mnuSelectXAxis.Name = "mnuSelectXAxis"
        Me.mnuSelectXAxis.Size = New System.Drawing.Size(168, 22)
        Me.mnuSelectXAxis.Text = "&Select X Axis"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(165, 6)
        '
        'mnuXYLineFit
        '
        Me.mnuXYLineFit.Name = "mnuXYLineFit"
        Me.mnuXYLineFit.Size = New System.Drawing.Size(168, 22)
        Me.mnuXYLineFit.Text = "y = ax + b"
        '
        'mnuXYCurveFit
        '
        Me.mnuXYCurveFit.Name = "mnuXYCurveFit"
        Me.mnuXYCurveFit.Size = New System.Drawing.Size(168, 22)
        Me.mnuXYCurveFit.Text = "y = ax2 + bx + c"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(165, 6)
        '
        'mnuXYConnect
        '
        Me.mnuXYConnect.Name = "mnuXYConnect"
        Me.mnuXYConnect.Size = New System.Drawing.Size(168, 22)
        Me.mnuXYConnect.Text = "Points &Connected"
        '
        'mnuHistoAxis
        '
        Me.mnuHistoAxis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNextHisto, Me.mnuPreviousHisto, Me.ToolStripSeparator30, Me.mnuHistoScale, Me.mnuHistoTime, Me.ToolStripSeparator31, Me.mnuHistoScalings, Me.mnuHistoParameters, Me.mnuHistoColor, Me.ToolStripSeparator45, Me.mnuHistoBins, Me.ToolStripSeparator32, Me.mnuHistoDelete})
        Me.mnuHistoAxis.Name = "ContextMenuStrip1"
        Me.mnuHistoAxis.Size = New System.Drawing.Size(169, 226)
        '
        'mnuNextHisto
        '
        Me.mnuNextHisto.Image = My.Resources.Resources.nextchannel
        Me.mnuNextHisto.Name = "mnuNextHisto"
        Me.mnuNextHisto.Size = New System.Drawing.Size(168, 22)
        Me.mnuNextHisto.Text = "&Next Channel"
        '
        'mnuPreviousHisto
        '
        Me.mnuPreviousHisto.Image = My.Resources.Resources.previouschannel
        Me.mnuPreviousHisto.Name = "mnuPreviousHisto"
        Me.mnuPreviousHisto.Size = New System.Drawing.Size(168, 22)
        Me.mnuPreviousHisto.Text = "&Previous Channel"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(165, 6)
        '
        'mnuHistoScale
        '
        Me.mnuHistoScale.Name = "mnuHistoScale"
        Me.mnuHistoScale.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoScale.Text = "Se&t Y Scale"
        '
        'mnuHistoTime
        '
        Me.mnuHistoTime.Name = "mnuHistoTime"
        Me.mnuHistoTime.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoTime.Text = "&Y Axis in Time"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(165, 6)
        '
        'mnuHistoScalings
        '
        Me.mnuHistoScalings.Name = "mnuHistoScalings"
        Me.mnuHistoScalings.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoScalings.Text = "&Scalings"
        '
        'mnuHistoParameters
        '
        Me.mnuHistoParameters.Image = My.Resources.Resources.PROP
        Me.mnuHistoParameters.Name = "mnuHistoParameters"
        Me.mnuHistoParameters.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoParameters.Text = "&Graph Parameters"
        '
        'mnuHistoColor
        '
        Me.mnuHistoColor.Image = My.Resources.Resources.color
        Me.mnuHistoColor.Name = "mnuHistoColor"
        Me.mnuHistoColor.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoColor.Text = "Channel &Color"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(165, 6)
        '
        'mnuHistoBins
        '
        Me.mnuHistoBins.Name = "mnuHistoBins"
        Me.mnuHistoBins.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoBins.Text = "Histogram &Bins"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(165, 6)
        '
        'mnuHistoDelete
        '
        Me.mnuHistoDelete.Image = My.Resources.Resources.delete
        Me.mnuHistoDelete.Name = "mnuHistoDelete"
        Me.mnuHistoDelete.Size = New System.Drawing.Size(168, 22)
        Me.mnuHistoDelete.Text = "&Delete"
        '
        'mnuTrackReport
        '
        Me.mnuTrackReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTrackSave, Me.mnuTrackRestore, Me.ToolStripSeparator38, Me.mnuTrackBands, Me.mnuTrackEditBands, Me.ToolStripSeparator39, Me.mnuTrackClose})
        Me.mnuTrackReport.Name = "mnuTrackReport"
        Me.mnuTrackReport.Size = New System.Drawing.Size(132, 126)
        '
        'mnuTrackSave
        '
        Me.mnuTrackSave.Image = My.Resources.Resources.save
        Me.mnuTrackSave.Name = "mnuTrackSave"
        Me.mnuTrackSave.Size = New System.Drawing.Size(131, 22)
        Me.mnuTrackSave.Text = "&Save Setup"
        '
        'mnuTrackRestore
        '
        Me.mnuTrackRestore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTRHiddenLabels, Me.mnuTRLabelPos})
        Me.mnuTrackRestore.Name = "mnuTrackRestore"
        Me.mnuTrackRestore.Size = New System.Drawing.Size(131, 22)
        Me.mnuTrackRestore.Text = "&Restore"
        '
        'mnuTRHiddenLabels
        '
        Me.mnuTRHiddenLabels.Enabled = False
        Me.mnuTRHiddenLabels.Name = "mnuTRHiddenLabels"
        Me.mnuTRHiddenLabels.Size = New System.Drawing.Size(153, 22)
        Me.mnuTRHiddenLabels.Text = "Hidden Labels"
        '
        'mnuTRLabelPos
        '
        Me.mnuTRLabelPos.Name = "mnuTRLabelPos"
        Me.mnuTRLabelPos.Size = New System.Drawing.Size(153, 22)
        Me.mnuTRLabelPos.Text = "Label Positions"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(128, 6)
        '
        'mnuTrackBands
        '
        Me.mnuTrackBands.Name = "mnuTrackBands"
        Me.mnuTrackBands.Size = New System.Drawing.Size(131, 22)
        Me.mnuTrackBands.Text = "&Banding"
        '
        'mnuTrackEditBands
        '
        Me.mnuTrackEditBands.Name = "mnuTrackEditBands"
        Me.mnuTrackEditBands.Size = New System.Drawing.Size(131, 22)
        Me.mnuTrackEditBands.Text = "&Edit Bands"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(128, 6)
        '
        'mnuTrackClose
        '
        Me.mnuTrackClose.Image = My.Resources.Resources.delete
        Me.mnuTrackClose.Name = "mnuTrackClose"
        Me.mnuTrackClose.Size = New System.Drawing.Size(131, 22)
        Me.mnuTrackClose.Text = "&Close"
        '
        'mnuPlot3D
        '
        Me.mnuPlot3D.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu3DAxes, Me.ToolStripSeparator42, Me.mnuGridLines, Me.mnuPaintGrid, Me.ToolStripSeparator43, Me.mnuActiveSlice, Me.ToolStripSeparator44, Me.mnu3DConnect})
        Me.mnuPlot3D.Name = "ContextMenuStrip1"
        Me.mnuPlot3D.Size = New System.Drawing.Size(169, 132)
        '
        'mnu3DAxes
        '
        Me.mnu3DAxes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAxes0, Me.mnuAxes1, Me.mnuAxes2})
        Me.mnu3DAxes.Name = "mnu3DAxes"
        Me.mnu3DAxes.Size = New System.Drawing.Size(168, 22)
        Me.mnu3DAxes.Text = "&Select Axes"
        '
        'mnuAxes0
        '
        Me.mnuAxes0.Name = "mnuAxes0"
        Me.mnuAxes0.Size = New System.Drawing.Size(114, 22)
        Me.mnuAxes0.Tag = "0"
        Me.mnuAxes0.Text = "X - Axis"
        '
        'mnuAxes1
        '
        Me.mnuAxes1.Name = "mnuAxes1"
        Me.mnuAxes1.Size = New System.Drawing.Size(114, 22)
        Me.mnuAxes1.Tag = "1"
        Me.mnuAxes1.Text = "Y - Axis"
        '
        'mnuAxes2
        '
        Me.mnuAxes2.Name = "mnuAxes2"
        Me.mnuAxes2.Size = New System.Drawing.Size(114, 22)
        Me.mnuAxes2.Tag = "2"
        Me.mnuAxes2.Text = "Z - Axis"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(165, 6)
        '
        'mnuGridLines
        '
        Me.mnuGridLines.Name = "mnuGridLines"
        Me.mnuGridLines.Size = New System.Drawing.Size(168, 22)
        Me.mnuGridLines.Text = "&Grid Lines"
        '
        'mnuPaintGrid
        '
        Me.mnuPaintGrid.Name = "mnuPaintGrid"
        Me.mnuPaintGrid.Size = New System.Drawing.Size(168, 22)
        Me.mnuPaintGrid.Text = "&Paint Grid"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(165, 6)
        '
        'mnuActiveSlice
        '
        Me.mnuActiveSlice.Name = "mnuActiveSlice"
        Me.mnuActiveSlice.Size = New System.Drawing.Size(168, 22)
        Me.mnuActiveSlice.Text = "&Active Slice"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(165, 6)
        '
        'mnu3DConnect
        '
        Me.mnu3DConnect.Name = "mnu3DConnect"
        Me.mnu3DConnect.Size = New System.Drawing.Size(168, 22)
        Me.mnu3DConnect.Text = "Points &Connected"
        '
        'mnuAvailable
        '
        Me.mnuAvailable.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToAvail, Me.mnuReplaceCurrentAvail, Me.ToolStripSeparator57, Me.mnuAddGlobalAvail, Me.ToolStripSeparator56, Me.ScalingsToolStripMenuItem})
        Me.mnuAvailable.Name = "mnuAvailable"
        Me.mnuAvailable.Size = New System.Drawing.Size(159, 104)
        '
        'mnuAddToAvail
        '
        Me.mnuAddToAvail.Image = My.Resources.Resources.chl_add
        Me.mnuAddToAvail.Name = "mnuAddToAvail"
        Me.mnuAddToAvail.Size = New System.Drawing.Size(158, 22)
        Me.mnuAddToAvail.Text = "Add Channel"
        '
        'mnuReplaceCurrentAvail
        '
        Me.mnuReplaceCurrentAvail.Name = "mnuReplaceCurrentAvail"
        Me.mnuReplaceCurrentAvail.Size = New System.Drawing.Size(158, 22)
        Me.mnuReplaceCurrentAvail.Text = "&Replace Current"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(155, 6)
        '
        'mnuAddGlobalAvail
        '
        Me.mnuAddGlobalAvail.Enabled = False
        Me.mnuAddGlobalAvail.Image = My.Resources.Resources.globe
        Me.mnuAddGlobalAvail.Name = "mnuAddGlobalAvail"
        Me.mnuAddGlobalAvail.Size = New System.Drawing.Size(158, 22)
        Me.mnuAddGlobalAvail.Text = "Add Global"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(155, 6)
        '
        'ScalingsToolStripMenuItem
        '
        Me.ScalingsToolStripMenuItem.Name = "ScalingsToolStripMenuItem"
        Me.ScalingsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ScalingsToolStripMenuItem.Text = "&Scalings"
        '
        'Timer2
        '
        '
        'frmMDIForm
        '
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(954, 576)
        Me.Controls.Add(Me.SplitMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.MainMenu1)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(44, 135)
        Me.Name = "frmMDIForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Analysis"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.stbMain.ResumeLayout(False)
        Me.stbMain.PerformLayout()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitFolder.Panel1.ResumeLayout(False)
        Me.SplitFolder.Panel2.ResumeLayout(False)
        CType(Me.SplitFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitFolder.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DGFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitGraph.Panel1.ResumeLayout(False)
        Me.SplitGraph.Panel2.ResumeLayout(False)
        Me.SplitGraph.Panel2.PerformLayout()
        CType(Me.SplitGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitGraph.ResumeLayout(False)
        Me.SplitCursor.Panel1.ResumeLayout(False)
        CType(Me.SplitCursor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCursor.ResumeLayout(False)
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGraphs.ResumeLayout(False)
        Me.mnuGraphs.ResumeLayout(False)
        Me.Messages.ResumeLayout(False)
        Me.tabFolder.ResumeLayout(False)
        Me.mnuFolder.ResumeLayout(False)
        Me.ssMessage.ResumeLayout(False)
        Me.ssMessage.PerformLayout()
        Me.mnuZoomTools.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.mnuOuting.ResumeLayout(False)
        Me.mnuLap.ResumeLayout(False)
        Me.mnuDatum.ResumeLayout(False)
        Me.mnuChannel.ResumeLayout(False)
        Me.mnuCurrentAxis.ResumeLayout(False)
        Me.mnuXYPlot.ResumeLayout(False)
        Me.mnuHistoAxis.ResumeLayout(False)
        Me.mnuTrackReport.ResumeLayout(False)
        Me.mnuPlot3D.ResumeLayout(False)
        Me.mnuAvailable.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
