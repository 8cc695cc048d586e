Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CMDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddNewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurrentFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepImport = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvertData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepEdit = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepPassword = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChannelData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOBMath = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConstants = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegisterLCU = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetupSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditPalette = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOscilloscope = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepECUCal = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGT1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGT2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQD2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImperial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMetric = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCANInterface = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKBit250 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKBit500 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMBit1000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepTMS = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTMSType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTMS_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTMS_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTMS_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTMS_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTMSRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOutingData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoggingTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemAlarms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDashSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.SWDDashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEDDashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LCDDashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTellTales = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQualifyingMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEngineLogbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFuelCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalogCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECuCals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDigitalChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTelemetry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTXDOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPower = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuxOutputs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditConstants = New System.Windows.Forms.ToolStripMenuItem()
        Me.Download = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownloadLogger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStopDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSendSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtractSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSessionData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetLogbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPreserveQMT = New System.Windows.Forms.ToolStripMenuItem()
        Me.Program = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadHexFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadHexFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReadWriteData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInitializeLCU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLCUConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuProtectData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStartLogger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLockLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepReg = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckforUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmailsupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusepemail = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLicenseStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPurchaseProduct = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepAbout = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.stbMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.tvwChannels = New System.Windows.Forms.TreeView()
        Me.cboCar = New System.Windows.Forms.ComboBox()
        Me.stbFiles = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitGraph = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lstMessages = New System.Windows.Forms.ListBox()
        Me.ssMessages = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMonitor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSetFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorFont0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorFont1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorFont2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowRawData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuZeroChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopySetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPasteSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddNewCar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetCurrentCar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImportSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveSetupAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDeleteCar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.stbMain.SuspendLayout()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        Me.stbFiles.SuspendLayout()
        Me.SplitGraph.Panel1.SuspendLayout()
        Me.SplitGraph.Panel2.SuspendLayout()
        Me.SplitGraph.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ssMessages.SuspendLayout()
        Me.mnuMonitor.SuspendLayout()
        Me.mnuSetups.SuspendLayout()
        Me.mnuFolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuChannels, Me.mnuLogger, Me.Download, Me.Program, Me.mnuWindow, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1016, 24)
        Me.MainMenu1.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddNewFile, Me.mnuCurrentFile, Me.mnuSepImport, Me.mnuImport, Me.mnuSaveAs, Me.mnuConvertData, Me.mnuSepPassword, Me.mnuPassword, Me.mnuChangePassword, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuAddNewFile
        '
        Me.mnuAddNewFile.Name = "mnuAddNewFile"
        Me.mnuAddNewFile.Text = "&Add New Car..."
        '
        'mnuCurrentFile
        '
        Me.mnuCurrentFile.Name = "mnuCurrentFile"
        Me.mnuCurrentFile.Text = "&Current Car..."
        '
        'mnuSepImport
        '
        Me.mnuSepImport.Name = "mnuSepImport"
        '
        'mnuImport
        '
        Me.mnuImport.Enabled = False
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Text = "&Import Setup..."
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Text = "&Export Setup..."
        '
        'mnuConvertData
        '
        Me.mnuConvertData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConvert_0, Me.mnuConvert_1, Me.mnuSepEdit, Me.mnuEditConvert})
        Me.mnuConvertData.Name = "mnuConvertData"
        Me.mnuConvertData.Text = "Con&vert Data"
        '
        'mnuConvert_0
        '
        Me.mnuConvert_0.Name = "mnuConvert_0"
        Me.mnuConvert_0.Text = "Import &ASC..."
        '
        'mnuConvert_1
        '
        Me.mnuConvert_1.Name = "mnuConvert_1"
        Me.mnuConvert_1.Text = "Import &CSV..."
        '
        'mnuSepEdit
        '
        Me.mnuSepEdit.Name = "mnuSepEdit"
        '
        'mnuEditConvert
        '
        Me.mnuEditConvert.Name = "mnuEditConvert"
        Me.mnuEditConvert.Text = "&Edit Convert..."
        '
        'mnuSepPassword
        '
        Me.mnuSepPassword.Name = "mnuSepPassword"
        '
        'mnuPassword
        '
        Me.mnuPassword.Name = "mnuPassword"
        Me.mnuPassword.Text = "User &Login..."
        '
        'mnuChangePassword
        '
        Me.mnuChangePassword.Name = "mnuChangePassword"
        Me.mnuChangePassword.Text = "Change Pass&word..."
        '
        'mnuSepPrint
        '
        Me.mnuSepPrint.Name = "mnuSepPrint"
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Text = "Print Set&up..."
        '
        'mnuPrint
        '
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Text = "&Print"
        '
        'mnuSepExit
        '
        Me.mnuSepExit.Name = "mnuSepExit"
        '
        'mnuExit
        '
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "E&xit"
        '
        'mnuChannels
        '
        Me.mnuChannels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChannelData, Me.mnuOBMath, Me.mnuConstants, Me.mnuRegisterLCU, Me.ToolStripSeparator10, Me.SetupSheetToolStripMenuItem, Me.mnuEditPalette, Me.mnuOscilloscope, Me.mnuSepECUCal, Me.mnuSystemLevel, Me.mnuSystemUnits, Me.mnuCANInterface, Me.mnuSepTMS, Me.mnuTMSType, Me.mnuTMSRegister})
        Me.mnuChannels.Name = "mnuChannels"
        Me.mnuChannels.Text = "&Channels"
        '
        'mnuChannelData
        '
        Me.mnuChannelData.Name = "mnuChannelData"
        Me.mnuChannelData.Text = "Channel &Definitions..."
        '
        'mnuOBMath
        '
        Me.mnuOBMath.Name = "mnuOBMath"
        Me.mnuOBMath.Text = "Onboard &Math..."
        '
        'mnuConstants
        '
        Me.mnuConstants.Name = "mnuConstants"
        Me.mnuConstants.Text = "Onboard C&onstants..."
        '
        'mnuRegisterLCU
        '
        Me.mnuRegisterLCU.Name = "mnuRegisterLCU"
        Me.mnuRegisterLCU.Text = "LCU &Registration..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'SetupSheetToolStripMenuItem
        '
        Me.SetupSheetToolStripMenuItem.Name = "SetupSheetToolStripMenuItem"
        Me.SetupSheetToolStripMenuItem.Text = "Setup S&heet..."
        '
        'mnuEditPalette
        '
        Me.mnuEditPalette.Name = "mnuEditPalette"
        Me.mnuEditPalette.Text = "Color &Palette..."
        '
        'mnuOscilloscope
        '
        Me.mnuOscilloscope.Name = "mnuOscilloscope"
        Me.mnuOscilloscope.Text = "Osc&illoscope..."
        '
        'mnuSepECUCal
        '
        Me.mnuSepECUCal.Name = "mnuSepECUCal"
        '
        'mnuSystemLevel
        '
        Me.mnuSystemLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGT1, Me.mnuGT2, Me.mnuLevel3, Me.mnuLevel4, Me.mnuQD2, Me.ToolStripSeparator19, Me.mnuGT})
        Me.mnuSystemLevel.Name = "mnuSystemLevel"
        Me.mnuSystemLevel.Text = "System &Level"
        '
        'mnuGT1
        '
        Me.mnuGT1.Tag = "0"
        Me.mnuGT1.Name = "mnuGT1"
        Me.mnuGT1.Text = "GT1"
        '
        'mnuGT2
        '
        Me.mnuGT2.Tag = "1"
        Me.mnuGT2.Name = "mnuGT2"
        Me.mnuGT2.Text = "GT2"
        '
        'mnuLevel3
        '
        Me.mnuLevel3.Tag = "2"
        Me.mnuLevel3.Name = "mnuLevel3"
        Me.mnuLevel3.Text = "Level 3"
        '
        'mnuLevel4
        '
        Me.mnuLevel4.Tag = "3"
        Me.mnuLevel4.Name = "mnuLevel4"
        Me.mnuLevel4.Text = "Level 4"
        '
        'mnuQD2
        '
        Me.mnuQD2.Tag = "4"
        Me.mnuQD2.Name = "mnuQD2"
        Me.mnuQD2.Text = "QD2"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'mnuGT
        '
        Me.mnuGT.Tag = "5"
        Me.mnuGT.Name = "mnuGT"
        Me.mnuGT.Text = "GT"
        '
        'mnuSystemUnits
        '
        Me.mnuSystemUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImperial, Me.mnuMetric})
        Me.mnuSystemUnits.Name = "mnuSystemUnits"
        Me.mnuSystemUnits.Text = "System &Units"
        '
        'mnuImperial
        '
        Me.mnuImperial.Tag = "0"
        Me.mnuImperial.Name = "mnuImperial"
        Me.mnuImperial.Text = "&Imperial"
        '
        'mnuMetric
        '
        Me.mnuMetric.Tag = "1"
        Me.mnuMetric.Name = "mnuMetric"
        Me.mnuMetric.Text = "&Metric"
        '
        'mnuCANInterface
        '
        Me.mnuCANInterface.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKBit250, Me.mnuKBit500, Me.mnuMBit1000})
        Me.mnuCANInterface.Name = "mnuCANInterface"
        Me.mnuCANInterface.Text = "&CAN Interface"
        '
        'mnuKBit250
        '
        Me.mnuKBit250.Name = "mnuKBit250"
        Me.mnuKBit250.Text = "250 KBit"
        '
        'mnuKBit500
        '
        Me.mnuKBit500.Name = "mnuKBit500"
        Me.mnuKBit500.Text = "500 KBit"
        '
        'mnuMBit1000
        '
        Me.mnuMBit1000.Name = "mnuMBit1000"
        Me.mnuMBit1000.Text = "1 MBit"
        '
        'mnuSepTMS
        '
        Me.mnuSepTMS.Name = "mnuSepTMS"
        '
        'mnuTMSType
        '
        Me.mnuTMSType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTMS_0, Me.mnuTMS_1, Me.mnuTMS_2, Me.mnuTMS_3})
        Me.mnuTMSType.Name = "mnuTMSType"
        Me.mnuTMSType.Text = "&TMS Type"
        '
        'mnuTMS_0
        '
        Me.mnuTMS_0.Name = "mnuTMS_0"
        Me.mnuTMS_0.Text = "Type &0"
        '
        'mnuTMS_1
        '
        Me.mnuTMS_1.Name = "mnuTMS_1"
        Me.mnuTMS_1.Text = "Type &1"
        '
        'mnuTMS_2
        '
        Me.mnuTMS_2.Name = "mnuTMS_2"
        Me.mnuTMS_2.Text = "Type &2"
        '
        'mnuTMS_3
        '
        Me.mnuTMS_3.Name = "mnuTMS_3"
        Me.mnuTMS_3.Text = "Type &4"
        '
        'mnuTMSRegister
        '
        Me.mnuTMSRegister.Name = "mnuTMSRegister"
        Me.mnuTMSRegister.Text = "TMS Re&gistration..."
        '
        'mnuLogger
        '
        Me.mnuLogger.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOutingData, Me.mnuLoggingTable, Me.mnuSystemAlarms, Me.mnuDashSetup, Me.mnuTellTales, Me.mnuQualifyingMode, Me.mnuEngineLogbook, Me.mnuFuelCalibration, Me.mnuAnalogCalibration, Me.mnuECuCals, Me.mnuDigitalChannels, Me.mnuTelemetry, Me.mnuTXDOutput, Me.mnuPower, Me.mnuAuxOutputs, Me.mnuEditConstants})
        Me.mnuLogger.Name = "mnuLogger"
        Me.mnuLogger.Text = "&Logger"
        '
        'mnuOutingData
        '
        Me.mnuOutingData.Name = "mnuOutingData"
        Me.mnuOutingData.Text = "&Outing Data..."
        '
        'mnuLoggingTable
        '
        Me.mnuLoggingTable.Name = "mnuLoggingTable"
        Me.mnuLoggingTable.Text = "Logging &Table..."
        '
        'mnuSystemAlarms
        '
        Me.mnuSystemAlarms.Name = "mnuSystemAlarms"
        Me.mnuSystemAlarms.Text = "System &Alarms..."
        '
        'mnuDashSetup
        '
        Me.mnuDashSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SWDDashToolStripMenuItem, Me.LEDDashToolStripMenuItem, Me.LCDDashToolStripMenuItem})
        Me.mnuDashSetup.Name = "mnuDashSetup"
        Me.mnuDashSetup.Text = "&Dash Setup"
        '
        'SWDDashToolStripMenuItem
        '
        Me.SWDDashToolStripMenuItem.Name = "SWDDashToolStripMenuItem"
        Me.SWDDashToolStripMenuItem.Text = "&SWD Dash..."
        '
        'LEDDashToolStripMenuItem
        '
        Me.LEDDashToolStripMenuItem.Name = "LEDDashToolStripMenuItem"
        Me.LEDDashToolStripMenuItem.Text = "&LED Dash..."
        '
        'LCDDashToolStripMenuItem
        '
        Me.LCDDashToolStripMenuItem.Name = "LCDDashToolStripMenuItem"
        Me.LCDDashToolStripMenuItem.Text = "L&CD Dash..."
        '
        'mnuTellTales
        '
        Me.mnuTellTales.Name = "mnuTellTales"
        Me.mnuTellTales.Text = "Tell-Ta&les..."
        '
        'mnuQualifyingMode
        '
        Me.mnuQualifyingMode.Name = "mnuQualifyingMode"
        Me.mnuQualifyingMode.Text = "&Qualifying Mode..."
        '
        'mnuEngineLogbook
        '
        Me.mnuEngineLogbook.Name = "mnuEngineLogbook"
        Me.mnuEngineLogbook.Text = "&Engine Logbook..."
        '
        'mnuFuelCalibration
        '
        Me.mnuFuelCalibration.Name = "mnuFuelCalibration"
        Me.mnuFuelCalibration.Text = "&Fuel Calibration..."
        '
        'mnuAnalogCalibration
        '
        Me.mnuAnalogCalibration.Name = "mnuAnalogCalibration"
        Me.mnuAnalogCalibration.Text = "Analog &Calibration..."
        '
        'mnuECuCals
        '
        Me.mnuECuCals.Name = "mnuECuCals"
        Me.mnuECuCals.Text = "EC&U Cals..."
        '
        'mnuDigitalChannels
        '
        Me.mnuDigitalChannels.Name = "mnuDigitalChannels"
        Me.mnuDigitalChannels.Text = "Di&gital Channels..."
        '
        'mnuTelemetry
        '
        Me.mnuTelemetry.Name = "mnuTelemetry"
        Me.mnuTelemetry.Text = "Tele&metry..."
        '
        'mnuTXDOutput
        '
        Me.mnuTXDOutput.Name = "mnuTXDOutput"
        Me.mnuTXDOutput.Text = "T&X Output..."
        '
        'mnuPower
        '
        Me.mnuPower.Name = "mnuPower"
        Me.mnuPower.Text = "&Power..."
        '
        'mnuAuxOutputs
        '
        Me.mnuAuxOutputs.Name = "mnuAuxOutputs"
        Me.mnuAuxOutputs.Text = "Au&x Outputs..."
        '
        'mnuEditConstants
        '
        Me.mnuEditConstants.Name = "mnuEditConstants"
        Me.mnuEditConstants.Text = "Co&nstants..."
        '
        'Download
        '
        Me.Download.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDownloadLogger, Me.mnuStopDownload, Me.mnuAutoDownload, Me.ToolStripSeparator3, Me.mnuSendSetup, Me.mnuExtractSetup, Me.ToolStripSeparator4, Me.mnuSessionData, Me.mnuResetLogbook, Me.ToolStripSeparator8, Me.mnuPreserveQMT})
        Me.Download.Name = "Download"
        Me.Download.Text = "&Download"
        '
        'mnuDownloadLogger
        '
        Me.mnuDownloadLogger.Name = "mnuDownloadLogger"
        Me.mnuDownloadLogger.Text = "&Download Logger"
        '
        'mnuStopDownload
        '
        Me.mnuStopDownload.Name = "mnuStopDownload"
        Me.mnuStopDownload.Text = "S&top Download"
        '
        'mnuAutoDownload
        '
        Me.mnuAutoDownload.Name = "mnuAutoDownload"
        Me.mnuAutoDownload.Text = "&Auto Download"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'mnuSendSetup
        '
        Me.mnuSendSetup.Name = "mnuSendSetup"
        Me.mnuSendSetup.Text = "&Send Setup"
        '
        'mnuExtractSetup
        '
        Me.mnuExtractSetup.Enabled = False
        Me.mnuExtractSetup.Name = "mnuExtractSetup"
        Me.mnuExtractSetup.Text = "E&xtract Setup"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'mnuSessionData
        '
        Me.mnuSessionData.Name = "mnuSessionData"
        Me.mnuSessionData.Text = "Session D&ata..."
        '
        'mnuResetLogbook
        '
        Me.mnuResetLogbook.Name = "mnuResetLogbook"
        Me.mnuResetLogbook.Text = "&Reset Logbook"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'mnuPreserveQMT
        '
        Me.mnuPreserveQMT.Name = "mnuPreserveQMT"
        Me.mnuPreserveQMT.Text = "&Preserve QMT"
        '
        'Program
        '
        Me.Program.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadHexFile, Me.mnuReadHexFile, Me.ToolStripSeparator5, Me.mnuReadWriteData, Me.mnuInitializeLCU, Me.mnuLCUConfiguration, Me.ToolStripSeparator6, Me.mnuProtectData, Me.ToolStripSeparator7, Me.mnuStartLogger})
        Me.Program.Name = "Program"
        Me.Program.Text = "&Program"
        '
        'mnuLoadHexFile
        '
        Me.mnuLoadHexFile.Name = "mnuLoadHexFile"
        Me.mnuLoadHexFile.Text = "&Load Hex File..."
        '
        'mnuReadHexFile
        '
        Me.mnuReadHexFile.Name = "mnuReadHexFile"
        Me.mnuReadHexFile.Text = "&Read Hex File"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'mnuReadWriteData
        '
        Me.mnuReadWriteData.Enabled = False
        Me.mnuReadWriteData.Name = "mnuReadWriteData"
        Me.mnuReadWriteData.Text = "Read/&Write Data..."
        '
        'mnuInitializeLCU
        '
        Me.mnuInitializeLCU.Enabled = False
        Me.mnuInitializeLCU.Name = "mnuInitializeLCU"
        Me.mnuInitializeLCU.Text = "&Initialize LCU..."
        '
        'mnuLCUConfiguration
        '
        Me.mnuLCUConfiguration.Name = "mnuLCUConfiguration"
        Me.mnuLCUConfiguration.Text = "LCU &Configuration..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'mnuProtectData
        '
        Me.mnuProtectData.Name = "mnuProtectData"
        Me.mnuProtectData.Text = "&Protect Data"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'mnuStartLogger
        '
        Me.mnuStartLogger.Name = "mnuStartLogger"
        Me.mnuStartLogger.Text = "&Start Logger"
        '
        'mnuWindow
        '
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLockLayout})
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Text = "&Window"
        '
        'mnuLockLayout
        '
        Me.mnuLockLayout.Name = "mnuLockLayout"
        Me.mnuLockLayout.Text = "&Freeze Panes"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuIndex, Me.mnuSearch, Me.mnuSepReg, Me.mnuCheckforUpdates, Me.mnuEmailsupport, Me.mnusepemail, Me.mnuLicenseStatus, Me.mnuPurchaseProduct, Me.mnuSepAbout, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.Text = "&Contents"
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Text = "&Index"
        '
        'mnuSearch
        '
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Text = "&Search"
        '
        'mnuSepReg
        '
        Me.mnuSepReg.Name = "mnuSepReg"
        '
        'mnuCheckforUpdates
        '
        Me.mnuCheckforUpdates.Name = "mnuCheckforUpdates"
        Me.mnuCheckforUpdates.Text = "&Check for Updates"
        '
        'mnuEmailsupport
        '
        Me.mnuEmailsupport.Name = "mnuEmailsupport"
        Me.mnuEmailsupport.Text = "E-mail &Support"
        '
        'mnusepemail
        '
        Me.mnusepemail.Name = "mnusepemail"
        '
        'mnuLicenseStatus
        '
        Me.mnuLicenseStatus.Name = "mnuLicenseStatus"
        Me.mnuLicenseStatus.Text = "License Status"
        '
        'mnuPurchaseProduct
        '
        Me.mnuPurchaseProduct.Name = "mnuPurchaseProduct"
        Me.mnuPurchaseProduct.Text = "Purchase Product"
        '
        'mnuSepAbout
        '
        Me.mnuSepAbout.Name = "mnuSepAbout"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Text = "&About Config"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator14, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripSeparator15, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripSeparator16, Me.ToolStripButton16})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Car"
        Me.ToolStripButton1.ToolTipText = "Current Car"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Export"
        Me.ToolStripButton2.ToolTipText = "Export Setup"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Import"
        Me.ToolStripButton3.ToolTipText = "Import Setup"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Channels"
        Me.ToolStripButton4.ToolTipText = "Channel Definitions"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Math"
        Me.ToolStripButton5.ToolTipText = "Onboard Math"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Constants"
        Me.ToolStripButton6.ToolTipText = "Onboard Constants"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Palette"
        Me.ToolStripButton7.ToolTipText = "Color Palette"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Setup Sheet"
        Me.ToolStripButton8.ToolTipText = "Setup Sheet"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Analog Cal"
        Me.ToolStripButton9.ToolTipText = "Analog Calibration"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "ECU Cal"
        Me.ToolStripButton10.ToolTipText = "ECU Cals"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Copy"
        Me.ToolStripButton11.ToolTipText = "Copy Setups"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Download"
        Me.ToolStripButton12.ToolTipText = "Download Logger"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Text = "Send Setup"
        Me.ToolStripButton13.ToolTipText = "Send Setup"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Text = "Session"
        Me.ToolStripButton14.ToolTipText = "Session Data"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Text = "Load Hex"
        Me.ToolStripButton15.ToolTipText = "Load Hex File"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Text = "Help"
        Me.ToolStripButton16.ToolTipText = "Contents"
        '
        'stbMain
        '
        Me.stbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8})
        Me.stbMain.Location = New System.Drawing.Point(0, 712)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Size = New System.Drawing.Size(1016, 22)
        Me.stbMain.TabIndex = 3
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Text = "Def :"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Text = "Level :"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Text = "LCU:"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Text = "Mem:"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Text = "Clk:"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel8.Text = "Not Connected"
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 49)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.tvwChannels)
        Me.SplitMain.Panel1.Controls.Add(Me.cboCar)
        Me.SplitMain.Panel1.Controls.Add(Me.stbFiles)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.SplitGraph)
        Me.SplitMain.Size = New System.Drawing.Size(1016, 663)
        Me.SplitMain.SplitterDistance = 220
        Me.SplitMain.TabIndex = 2
        '
        'tvwChannels
        '
        Me.tvwChannels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwChannels.HideSelection = False
        Me.tvwChannels.Location = New System.Drawing.Point(0, 21)
        Me.tvwChannels.Name = "tvwChannels"
        Me.tvwChannels.Size = New System.Drawing.Size(220, 620)
        Me.tvwChannels.TabIndex = 1
        '
        'cboCar
        '
        Me.cboCar.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboCar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCar.FormattingEnabled = True
        Me.cboCar.Location = New System.Drawing.Point(0, 0)
        Me.cboCar.Name = "cboCar"
        Me.cboCar.Size = New System.Drawing.Size(220, 21)
        Me.cboCar.TabIndex = 0
        '
        'stbFiles
        '
        Me.stbFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel9})
        Me.stbFiles.Location = New System.Drawing.Point(0, 641)
        Me.stbFiles.Name = "stbFiles"
        Me.stbFiles.Size = New System.Drawing.Size(220, 22)
        Me.stbFiles.SizingGrip = False
        Me.stbFiles.TabIndex = 2
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Text = ""
        '
        'SplitGraph
        '
        Me.SplitGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitGraph.Location = New System.Drawing.Point(0, 0)
        Me.SplitGraph.Name = "SplitGraph"
        Me.SplitGraph.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitGraph.Panel1
        '
        Me.SplitGraph.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitGraph.Panel2
        '
        Me.SplitGraph.Panel2.Controls.Add(Me.lstMessages)
        Me.SplitGraph.Panel2.Controls.Add(Me.ssMessages)
        Me.SplitGraph.Size = New System.Drawing.Size(792, 663)
        Me.SplitGraph.SplitterDistance = 520
        Me.SplitGraph.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.mnuMonitor
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 520)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(784, 494)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Analog"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(784, 494)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Digital"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(784, 494)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ECU"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(784, 494)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "GPS"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(784, 494)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Life"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lstMessages
        '
        Me.lstMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMessages.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMessages.FormattingEnabled = True
        Me.lstMessages.IntegralHeight = False
        Me.lstMessages.Location = New System.Drawing.Point(0, 22)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.Size = New System.Drawing.Size(792, 117)
        Me.lstMessages.TabIndex = 1
        '
        'ssMessages
        '
        Me.ssMessages.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssMessages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5})
        Me.ssMessages.Location = New System.Drawing.Point(0, 0)
        Me.ssMessages.Name = "ssMessages"
        Me.ssMessages.Size = New System.Drawing.Size(792, 22)
        Me.ssMessages.SizingGrip = False
        Me.ssMessages.TabIndex = 0
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Text = "Messages"
        '
        'mnuMonitor
        '
        Me.mnuMonitor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetFont, Me.ToolStripSeparator25, Me.mnuShowRawData, Me.ToolStripSeparator26, Me.mnuZeroChannels})
        Me.mnuMonitor.Name = "mnuMonitor"
        '
        'mnuSetFont
        '
        Me.mnuSetFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonitorFont0, Me.MonitorFont1, Me.MonitorFont2})
        Me.mnuSetFont.Name = "mnuSetFont"
        Me.mnuSetFont.Text = "Font &Size"
        '
        'MonitorFont0
        '
        Me.MonitorFont0.Name = "MonitorFont0"
        Me.MonitorFont0.Text = "&8 pt"
        '
        'MonitorFont1
        '
        Me.MonitorFont1.Name = "MonitorFont1"
        Me.MonitorFont1.Text = "&10 pt"
        '
        'MonitorFont2
        '
        Me.MonitorFont2.Name = "MonitorFont2"
        Me.MonitorFont2.Text = "1&2 pt"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'mnuShowRawData
        '
        Me.mnuShowRawData.Name = "mnuShowRawData"
        Me.mnuShowRawData.Text = "Show &Raw Data"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'mnuZeroChannels
        '
        Me.mnuZeroChannels.Name = "mnuZeroChannels"
        Me.mnuZeroChannels.Text = "&Zero Channels"
        '
        'mnuSetups
        '
        Me.mnuSetups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenSetup, Me.ToolStripSeparator27, Me.mnuCopySetup, Me.mnuPasteSetup, Me.ToolStripSeparator28, Me.mnuSelectSetup})
        Me.mnuSetups.Name = "mnuSetups"
        '
        'mnuOpenSetup
        '
        Me.mnuOpenSetup.Name = "mnuOpenSetup"
        Me.mnuOpenSetup.Text = "&Open"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        '
        'mnuCopySetup
        '
        Me.mnuCopySetup.Name = "mnuCopySetup"
        Me.mnuCopySetup.Text = "&Copy"
        '
        'mnuPasteSetup
        '
        Me.mnuPasteSetup.Name = "mnuPasteSetup"
        Me.mnuPasteSetup.Text = "&Paste"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        '
        'mnuSelectSetup
        '
        Me.mnuSelectSetup.Name = "mnuSelectSetup"
        Me.mnuSelectSetup.Text = "&Select"
        '
        'mnuFolder
        '
        Me.mnuFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddNewCar, Me.mnuSetCurrentCar, Me.ToolStripSeparator29, Me.mnuRegistration, Me.ToolStripSeparator30, Me.mnuImportSetup, Me.mnuSaveSetupAs, Me.ToolStripSeparator31, Me.mnuDeleteCar})
        Me.mnuFolder.Name = "mnuFolder"
        '
        'mnuAddNewCar
        '
        Me.mnuAddNewCar.Name = "mnuAddNewCar"
        Me.mnuAddNewCar.Text = "&Add New Car..."
        '
        'mnuSetCurrentCar
        '
        Me.mnuSetCurrentCar.Name = "mnuSetCurrentCar"
        Me.mnuSetCurrentCar.Text = "Set &Current Car..."
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        '
        'mnuRegistration
        '
        Me.mnuRegistration.Name = "mnuRegistration"
        Me.mnuRegistration.Text = "LCU &Registration..."
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        '
        'mnuImportSetup
        '
        Me.mnuImportSetup.Name = "mnuImportSetup"
        Me.mnuImportSetup.Text = "&Import Setup..."
        '
        'mnuSaveSetupAs
        '
        Me.mnuSaveSetupAs.Name = "mnuSaveSetupAs"
        Me.mnuSaveSetupAs.Text = "&Export Setup..."
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        '
        'mnuDeleteCar
        '
        Me.mnuDeleteCar.Name = "mnuDeleteCar"
        Me.mnuDeleteCar.Text = "&Delete Car"
        '
        'frmMDIForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.SplitMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.MainMenu1)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "frmMDIForm"
        Me.Text = "Power to Win - Config"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuFolder.ResumeLayout(False)
        Me.mnuSetups.ResumeLayout(False)
        Me.mnuMonitor.ResumeLayout(False)
        Me.ssMessages.ResumeLayout(False)
        Me.ssMessages.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.SplitGraph.Panel2.ResumeLayout(False)
        Me.SplitGraph.Panel2.PerformLayout()
        Me.SplitGraph.Panel1.ResumeLayout(False)
        Me.SplitGraph.ResumeLayout(False)
        Me.stbFiles.ResumeLayout(False)
        Me.stbFiles.PerformLayout()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel1.PerformLayout()
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.ResumeLayout(False)
        Me.stbMain.ResumeLayout(False)
        Me.stbMain.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents mnuAddNewFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCurrentFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepImport As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPassword As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPassword As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChangePassword As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepEdit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvertData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannelData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepECUCal As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSepTMS As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuTMS_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMSType As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMSRegister As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRestoreAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLockLayout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCloseWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
