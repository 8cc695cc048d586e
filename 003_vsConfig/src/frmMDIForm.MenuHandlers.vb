' Wires the main window's menus, toolbar buttons, tree, tabs, splitters and timer to the program's
' routines and dialogs, and keeps the window's check marks in step with shared state. Most
' handlers either open a modal form or call a routine defined elsewhere. Commands that talk to the
' logger first test the shared USBConnected flag and show a message instead when it is false.
' Click handlers change shared values such as HardwareLevel, SID and the SetupData fields, and the
' dropdown and opening handlers rebuild the check marks from those values each time a menu opens.
' On close, the session's settings are written with SaveSetting so the next start can read them
' back.
Option Strict Off
Option Explicit On
Imports e_DataLoggerPlus
Imports System.IO
Partial Friend Class frmMDIForm
  Inherits System.Windows.Forms.Form

  Public Sub mnuContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContents.Click, ToolStripButton16.Click
    ' The three help handlers differ only in the command number passed to HtmlHelp; the form's
    ' handle is passed so the help window belongs to this form.
    HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)
  End Sub

  Public Sub mnuIndex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIndex.Click
    HtmlHelp(Me.Handle.ToInt32, HelpFileName, 2, 0)
  End Sub

  Public Sub mnuSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSearch.Click
    HtmlHelp(Me.Handle.ToInt32, HelpFileName, 3, 0)
  End Sub

  Public Sub mnuEditConvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditConvert.Click
    frmEditConvert.ShowDialog()
  End Sub

  Public Sub mnuEmailSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEmailsupport.Click
    SendMail()
  End Sub

  Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
    ' Close raises FormClosed before returning, so frmMDIForm_FormClosed saves settings and closes
    ' the USB link before End stops the process.
    Me.Close()
    End
  End Sub

  Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click, mnuImportSetup.Click, ToolStripButton3.Click
    ImportSetupFile()
  End Sub

  Public Sub mnuOscilloscope_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOscilloscope.Click
    frmOscilloscope.ShowDialog()
  End Sub

  Public Sub mnuPassword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPassword.Click
    frmLogin.ShowDialog()
    SetSecurityLevel()
  End Sub

  Public Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click, ToolStripButton2.Click, mnuSaveSetupAs.Click
    ExportSetupFile()
  End Sub

  Public Sub mnuTMSRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTMSRegister.Click
    frmTMSRegister.ShowDialog()
  End Sub

  Private Sub _mnuConvert_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConvert_0.Click
    ConvertPIFile()
  End Sub

  Private Sub mnuConvert_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuConvert_1.Click
    ConvertHolleyFile()
  End Sub
  Private Sub _mnuTMS_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMS_0.Click
    ' The four TMS items map to TMSVersion 0, 1, 2 and 4 (not 3), and the register command is
    ' enabled only for version 0; mnuChannels_DropDownOpening checks the same four values.
    SetupData.TMSVersion = 0
    mnuTMSRegister.Enabled = True
    ' Each TMS choice is followed by CloseSetupFile, as every handler here that writes a SetupData
    ' field is.
    CloseSetupFile()
  End Sub
  Private Sub _mnuTMS_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMS_1.Click
    SetupData.TMSVersion = 1
    mnuTMSRegister.Enabled = False
    CloseSetupFile()
  End Sub
  Private Sub _mnuTMS_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMS_2.Click
    SetupData.TMSVersion = 2
    mnuTMSRegister.Enabled = False
    CloseSetupFile()
  End Sub
  Private Sub _mnuTMS_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTMS_3.Click
    SetupData.TMSVersion = 4
    mnuTMSRegister.Enabled = False
    CloseSetupFile()
  End Sub
  Private Sub mnuAddNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddNewCar.Click, mnuAddNewFile.Click
    AddNewCar()
  End Sub
  Private Sub mnuCurrentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentFile.Click, mnuSetCurrentCar.Click, ToolStripButton1.Click
    SetCurrentCar()
  End Sub

  Private Sub cboCar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCar.SelectedIndexChanged
    ' cboData is indexed in step with the combo's items, so the selected position picks the
    ' matching car; the choice is saved at once rather than only on close.
    CurrentCar = cboData(cboCar.SelectedIndex)
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "CurrentCar", CurrentCar)
    ' The setup file is opened before the tree and labels are reloaded, so those loads work from
    ' the newly selected car.
    OpenSetupFile()
    LoadTreeData()
    LoadChannelLabels()
  End Sub

  Private Sub frmMDIForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

    ' Every value saved here is kept in the shared fields while the program runs; the click and
    ' splitter handlers only update those fields.
    SaveDirectoryData()
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "CurrentCar", CurrentCar)
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "Level", CStr(HardwareLevel))
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "HideAnalogs", CStr(HideAnalogs))
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "ECUChannelCount", CStr(ECUChannelCount))
    SaveSetting("Power to Win 9.0\Setup", "Hardware", "DefaultDash", CStr(DefaultDash))
    SaveSetting("Power to Win 9.0\Setup", "Logger", "PreserveQMT", CStr(PreserveQMT))
    SaveSetting("Power to Win 9.0\Setup", "Logger", "AutoDownload", CStr(AutoDownload))
    SaveSetting("Power to Win 9.0\Setup", "Logger", "ProtectData", CStr(ProtectData))
    SaveSetting("Power to Win 9.0\Setup", "Logger", "ShowRawData", CStr(ShowRawData))
    SaveSetting("Power to Win 9.0\Setup", "Display", "MonitorFontSize", CStr(MonitorFontSize))
    SaveSetting("Power to Win 9.0\Setup", "Display", "LayoutLocked", CStr(LayoutLocked))
    SaveSetting("Power to Win 9.0\Setup", "Display", "MainSplitterSize", CStr(MainSplitterSize))
    ' The key is named MapSplitterSize but stores the graph splitter's distance taken from
    ' GraphSplitterSize.
    SaveSetting("Power to Win 9.0\Setup", "Display", "MapSplitterSize", CStr(GraphSplitterSize))
    ' The USB connection is closed only after all settings have been written.
    USBComm.CloseUSBConnection()
    ' The evaluation license is written back only when both flags are set. iDays and iLaunches are
    ' local variables passed to WriteAliases, and their values are not used afterwards.
    If (m_IsEvaluation AndAlso m_IsLicenseValid) Then
      Dim iDays, iLaunches As Integer
      m_EvaluationLicense.WriteAliases(iDays, iLaunches)
      m_EvaluationLicense.WriteLicenseFile(LicenseConfiguration.LicenseFilePath)
    End If
  End Sub

  Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
    frmAbout.ShowDialog()
  End Sub

  Private Sub tvwChannels_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwChannels.NodeMouseClick
    ' The tree node's Tag length picks how SID is set: a 3-character tag clears it to -1, and a
    ' 7-character tag takes characters 5 to 7 as the number. For example, a tag ending in "012"
    ' gives Val("012") = 12, so SID = 12. An 11-character tag, or any other length, leaves SID
    ' unchanged.
    Select Case Len(e.Node.Tag)
      Case 3
        SID = -1
      Case 7
        SID = CShort(Val(Mid(e.Node.Tag, 5, 3)))
      Case 11
    End Select
    ' Whatever the tag, the first status bar panel shows the clicked node's text.
    stbFiles.Items(0).Text = e.Node.Text
  End Sub

  Private Sub tvwChannels_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwChannels.NodeMouseDoubleClick
    Dim sngItem As String
    ' Only the 3-character case resets SID here. For 7-character tags, this handler relies on the
    ' SID already set by NodeMouseClick, which fires on the first click of a double-click.
    Select Case Len(e.Node.Tag)
      Case 3
        SID = -1
      Case 7
      Case 11
    End Select
    sngItem = Microsoft.VisualBasic.Left(e.Node.Tag, 3)
    ' The first three characters of the tag choose the action: "CAR" opens the selected setup,
    ' "SUP" opens a support setup, and "LIB" or any other prefix does nothing.
    Select Case sngItem
      Case "CAR"
        OpenSelectedSetup(SID)
      Case "LIB"
      Case "SUP"
        OpenSupportSetup(SID)
    End Select

  End Sub

  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' The timer's interval decides how often the USB link is tested.
    TestUSBConnection()
  End Sub

  Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    LoadChannelLabels()
  End Sub

  Public Sub LoadChannelLabels()

    ' Each tab index loads its own label set: 0 analog, 1 digital, 2 ECU, 3 GPS, 4 life. Any other
    ' index, such as -1 when no tab is selected, loads nothing.
    Select Case TabControl1.SelectedIndex
      Case 0
        LoadAnalogLabels()
      Case 1
        LoadDigitalLabels()
      Case 2
        LoadECULabels()
      Case 3
        LoadGPSLabels()
      Case 4
        LoadLifeLabels()
    End Select

  End Sub

  Private Sub mnuSendSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendSetup.Click, ToolStripButton13.Click
    ' This guard pattern recurs for every logger command below. The message title names the
    ' command so the user can tell which action was refused.
    If USBConnected Then
      SendSetup(True)
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Send Setup")
    End If
  End Sub
  Private Sub mnuExtractSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExtractSetup.Click
    If USBConnected Then
      ExtractSetup()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Extract Setup")
    End If
  End Sub
  Private Sub mnuPreserveQMT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreserveQMT.Click
    ' The Logger options each flip their shared Boolean and copy it to the item's check mark. The
    ' new value is persisted under the Logger section when the form closes.
    PreserveQMT = Not PreserveQMT
    mnuPreserveQMT.Checked = PreserveQMT
  End Sub
  Private Sub mnuAutoDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoDownload.Click
    AutoDownload = Not AutoDownload
    mnuAutoDownload.Checked = AutoDownload
  End Sub
  Private Sub mnuProtectData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtectData.Click
    ProtectData = Not ProtectData
    mnuProtectData.Checked = ProtectData
  End Sub
  Private Sub mnuStartLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartLogger.Click
    If USBConnected Then
      StartLogger()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Start Logger")
    End If
  End Sub
  Private Sub mnuStopDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStopDownload.Click
    ' This only raises the shared flag; nothing in this handler waits for a download or clears the
    ' flag again.
    StopDownload = True
  End Sub
  Private Sub mnuDownloadLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadLogger.Click, ToolStripButton12.Click
    If USBConnected Then
      DownLoadLogger()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Download Logger")
    End If
  End Sub
  Private Sub mnuReadWriteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadWriteData.Click
    ' The check mark is set before the dialog opens and is not cleared anywhere in this handler.
    mnuReadWriteData.Checked = True
    frmAddress.ShowDialog()
  End Sub
  Private Sub mnuLoadHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadHexFile.Click, ToolStripButton15.Click
    Dim sngBuffer As String
    Dim sngFile As String = ""
    If USBConnected Then
      With CMDialog1Open
        .ShowReadOnly = False
        ' The dialog starts in the last hex folder used, and that folder is updated from the
        ' chosen file before the send, so the next load opens there again.
        .InitialDirectory = HexDirectory
        .FileName = ""
        .Title = "Load Hex File"
        .Filter = "Hex Files (*.HEX)|*.HEX"
        ' Cancelling the dialog sends nothing and shows no power-cycle message.
        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
          sngBuffer = .FileName
          HexDirectory = ExtractDirectory(sngBuffer)
          SendHexFile(sngBuffer)
          MsgBox("You must power cycle the LCU before proceeding", MsgBoxStyle.Information, "Load Hex file")
        End If
      End With
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Load Hex File")
    End If
  End Sub
  Private Sub mnuLCUConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLCUConfiguration.Click
    If USBConnected Then
      frmProperties.ShowDialog()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "LCU Configuration")
    End If

  End Sub

  Public Sub SetSecurityLevel()
    ' Only levels 1 and 2 change anything, and both enable the same three items. Level 0 and any
    ' other value leave the items as they are; nothing here disables them again.
    Select Case SecurityLevel
      Case 0
      Case 1
        mnuExtractSetup.Enabled = True
        mnuReadWriteData.Enabled = True
        mnuInitializeLCU.Enabled = True
      Case 2
        mnuExtractSetup.Enabled = True
        mnuReadWriteData.Enabled = True
        mnuInitializeLCU.Enabled = True
    End Select
  End Sub

  Private Sub mnuInitializeLCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInitializeLCU.Click
    Dim sngBuffer As String
    ' InputBox offers "0" as the default and returns an empty string on Cancel, which skips
    ' initialization. Val reads the leading digits, so "125x" gives 125 and non-numeric text gives
    ' 0. Values outside the Short range make CShort throw an OverflowException.
    sngBuffer = InputBox("Enter serial number", "Initialize", CStr(0))
    If sngBuffer <> "" Then
      InitializeSerial(CShort(Val(sngBuffer)))
    End If

  End Sub
  Private Sub mnuResetLogbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetLogbook.Click
    If USBConnected Then
      ResetLogBook()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Reset Logbook")
    End If

  End Sub
  Private Sub mnuSessionData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSessionData.Click, ToolStripButton14.Click
    If USBConnected Then
      frmSession.ShowDialog()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Session Data")
    End If
  End Sub
  Public Function GetPaletteColor(ByRef OldColor As System.Drawing.Color) As System.Drawing.Color
    ' When the dialog is cancelled, the caller's colour comes back unchanged. OldColor is passed
    ' ByRef but is never assigned here.
    If CMDialog1Color.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
      GetPaletteColor = CMDialog1Color.Color
    Else
      GetPaletteColor = OldColor
    End If
  End Function
  Private Sub mnuCheckforUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckforUpdates.Click
    Installation.CheckForUpdates()
  End Sub
  Private Sub mnuOBMath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOBMath.Click, ToolStripButton5.Click
    OpenOnBoardMathWindow()
  End Sub
  Private Sub mnuConstants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConstants.Click, ToolStripButton6.Click
    OpenConstantsWindow()
  End Sub
  Public Sub mnuCopySetups_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripButton11.Click
  End Sub
  Private Sub mnuEditPalette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPalette.Click, ToolStripButton7.Click
    frmEditPalette.ShowDialog()
  End Sub

  Private Sub mnuEditCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
    OpenCalibrationWindow()
  End Sub
  Private Sub ECUCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
    frmECUCal.ShowDialog()
  End Sub

  Private Sub SetupSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click, SetupSheetToolStripMenuItem.Click
    frmSetup.ShowDialog()
  End Sub
  Private Sub SplitMain_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitMain.SplitterMoved
    ' The splitter handlers only record the distance; it is persisted on close as MainSplitterSize
    ' and MapSplitterSize.
    MainSplitterSize = SplitMain.SplitterDistance
  End Sub
  Private Sub SplitGraph_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitGraph.SplitterMoved
    GraphSplitterSize = SplitGraph.SplitterDistance
  End Sub
  Private Sub mnuFreeze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLockLayout.Click
    LayoutLocked = Not LayoutLocked
    mnuLockLayout.Checked = LayoutLocked
    SetLayoutLocks()
  End Sub
  Public Sub SetLayoutLocks()
    ' Both splitters are always locked or unlocked together. This routine is public, so the stored
    ' LayoutLocked value can also be applied from outside this menu.
    If LayoutLocked Then
      SplitMain.IsSplitterFixed = True
      SplitGraph.IsSplitterFixed = True
    Else
      SplitMain.IsSplitterFixed = False
      SplitGraph.IsSplitterFixed = False
    End If
  End Sub
  Private Sub mnuRegisterLCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegisterLCU.Click, mnuRegistration.Click
    frmLCUPaths.ShowDialog()
  End Sub
  Private Sub mnuReadHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadHexFile.Click
    If USBConnected Then
      ReadHexFile()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Read Hex File")
    End If
  End Sub
  Private Sub mnuPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
    ' Fresh page and printer settings are created each time, so choices from an earlier setup
    ' dialog are not carried over. Only the landscape choice is copied to PrintDocument1.
    PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings()
    PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
    If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
      PrintDocument1.DefaultPageSettings.Landscape = PageSetupDialog1.PageSettings.Landscape
      ' PerformClick runs mnuPrint_Click, so printing from here also resets PageNumber.
      mnuPrint.PerformClick()
    End If
  End Sub
  Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
    ' PageNumber is reset before every job so that page counting in PrintSetup starts from zero
    ' each time.
    PageNumber = 0
    PrintDocument1.Print()
  End Sub
  Public Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
    ' Print raises PrintPage for each page; all drawing is delegated to PrintSetup with the event
    ' arguments.
    PrintSetup(e)
  End Sub
  Private Sub mnuGT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGT1.Click, mnuGT2.Click, mnuLevel3.Click, mnuLevel4.Click, mnuQD2.Click, mnuGT.Click
    ' One handler serves all six level items, and the sender's Tag selects the level: tags 0 to 5
    ' give HardwareLevel 1 to 6. Tag is read late-bound under Option Strict Off. An unmatched tag
    ' leaves HardwareLevel unchanged, but the status text and channels are still refreshed.
    Select Case sender.tag
      Case 0
        HardwareLevel = 1
      Case 1
        HardwareLevel = 2
      Case 2
        HardwareLevel = 3
      Case 3
        HardwareLevel = 4
      Case 4
        HardwareLevel = 5
      Case 5
        HardwareLevel = 6
    End Select
    ' The level is shown with one decimal place, so level 3 appears as "Level : 3.0".
    stbMain.Items(2).Text = "Level : " & Format(HardwareLevel, "0.0")
    EnableChannels()

  End Sub

  Private Sub mnuChannels_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChannels.DropDownOpening
    ' Every check is cleared before one is set, so exactly one level item ends up checked. Any
    ' level outside 1 to 5, including 6, checks mnuGT.
    mnuGT1.Checked = False
    mnuGT2.Checked = False
    mnuLevel3.Checked = False
    mnuLevel4.Checked = False
    mnuQD2.Checked = False
    mnuGT.Checked = False
    If HardwareLevel = 1 Then
      mnuGT1.Checked = True
    ElseIf HardwareLevel = 2 Then
      mnuGT2.Checked = True
    ElseIf HardwareLevel = 3 Then
      mnuLevel3.Checked = True
    ElseIf HardwareLevel = 4 Then
      mnuLevel4.Checked = True
    ElseIf HardwareLevel = 5 Then
      mnuQD2.Checked = True
    Else
      mnuGT.Checked = True
    End If

    ' TMSVersion 4 checks mnuTMS_3, matching _mnuTMS_3_Click. A value such as 3 checks no TMS item
    ' and leaves the register command's enabled state as it was.
    mnuTMS_0.Checked = False
    mnuTMS_1.Checked = False
    mnuTMS_2.Checked = False
    mnuTMS_3.Checked = False
    If SetupData.TMSVersion = 0 Then
      mnuTMS_0.Checked = True
      mnuTMSRegister.Enabled = True
    ElseIf SetupData.TMSVersion = 1 Then
      mnuTMS_1.Checked = True
      mnuTMSRegister.Enabled = False
    ElseIf SetupData.TMSVersion = 2 Then
      mnuTMS_2.Checked = True
      mnuTMSRegister.Enabled = False
    ElseIf SetupData.TMSVersion = 4 Then
      mnuTMS_3.Checked = True
      mnuTMSRegister.Enabled = False
    End If

    ' MetricUnits 0 means Imperial; any other value checks Metric.
    If SetupData.MetricUnits = 0 Then
      mnuImperial.Checked = True
      mnuMetric.Checked = False
    Else
      mnuImperial.Checked = False
      mnuMetric.Checked = True
    End If
    mnuKBit250.Checked = False
    mnuKBit500.Checked = False
    mnuMBit1000.Checked = False
    ' CANConfig 0, 1 and 2 map to 1000, 500 and 250 respectively; the click handlers further down
    ' write the same values. Any other value leaves all three unchecked.
    If SetupData.CANConfig = 0 Then
      mnuMBit1000.Checked = True
    ElseIf SetupData.CANConfig = 1 Then
      mnuKBit500.Checked = True
    ElseIf SetupData.CANConfig = 2 Then
      mnuKBit250.Checked = True
    End If
  End Sub
  Private Sub mnuOutingData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutingData.Click
    frmTrackData.ShowDialog()
  End Sub
  Private Sub mnuLoggingTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoggingTable.Click
    frmLogTable.ShowDialog()
  End Sub
  Private Sub mnuSystemAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemAlarms.Click
    frmAlarms.ShowDialog()

  End Sub
  Private Sub mnuTellTales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTellTales.Click
    frmTelltales.ShowDialog()

  End Sub
  Private Sub mnuQualifyingMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQualifyingMode.Click
    frmQualifying.ShowDialog()
  End Sub
  Private Sub mnuEngineLogbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEngineLogbook.Click
    frmLogBook.ShowDialog()
  End Sub

  Private Sub mnuFuelCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFuelCalibration.Click
    frmFuelCal.ShowDialog()
  End Sub
  Private Sub mnuAnalogCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnalogCalibration.Click
    OpenCalibrationWindow()
  End Sub

  Private Sub mnuECuCals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuECuCals.Click
    Call frmECUCal.ShowDialog()
  End Sub

  Private Sub mnuDigitalChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDigitalChannels.Click
    frmDigital4.ShowDialog()
  End Sub

  Private Sub mnuTelemetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTelemetry.Click
    frmMRTelem.ShowDialog()
  End Sub

  Private Sub mnuTXDOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTXDOutput.Click
    frmLCUOut.ShowDialog()
  End Sub

  Private Sub mnuPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPower.Click
    ' Levels 3 and 4 use frmPower4; every other level, including values outside 1 to 6, uses
    ' frmPower.
    Select Case HardwareLevel
      Case 1, 2
        frmPower.ShowDialog()
      Case 3, 4
        frmPower4.ShowDialog()
      Case Else
        frmPower.ShowDialog()
    End Select
  End Sub

  Private Sub mnuAuxOutputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAuxOutputs.Click
    frmOutputs.ShowDialog()
  End Sub
  Private Sub mnuEditConstants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditConstants.Click
    Call OpenConstantsWindow()
  End Sub

  Private Sub SWDDashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SWDDashToolStripMenuItem.Click
    frmSteering.ShowDialog()
  End Sub

  Private Sub LEDDashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEDDashToolStripMenuItem.Click
    frmLEDDisplay.ShowDialog()
  End Sub

  Private Sub LCDDashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCDDashToolStripMenuItem.Click
    frmLCDDisplay.ShowDialog()
  End Sub

  Private Sub MonitorFont0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorFont0.Click
    ' The three font items set sizes 8, 10 and 12, then reload the current tab's labels so the new
    ' size takes effect at once.
    MonitorFontSize = 8
    LoadChannelLabels()
  End Sub
  Private Sub MonitorFont1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorFont1.Click
    MonitorFontSize = 10
    LoadChannelLabels()
  End Sub
  Private Sub MonitorFont2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorFont2.Click
    MonitorFontSize = 12
    LoadChannelLabels()
  End Sub
  Private Sub mnuMonitor_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuMonitor.Opening
    MonitorFont0.Checked = False
    MonitorFont1.Checked = False
    MonitorFont2.Checked = False

    ' A stored size other than 8, 10 or 12, for example one read back from settings, leaves all
    ' three items unchecked.
    Select Case MonitorFontSize
      Case 8
        MonitorFont0.Checked = True
      Case 10
        MonitorFont1.Checked = True
      Case 12
        MonitorFont2.Checked = True
    End Select
  End Sub

  Private Sub mnuZeroChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZeroChannels.Click
    If USBConnected Then
      ZeroAllChannels()
    Else
      MsgBox("Data Logger is not connected", MsgBoxStyle.Exclamation, "Zero All Channels")
    End If
  End Sub

  Private Sub mnuShowRawData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowRawData.Click
    ShowRawData = Not ShowRawData
    mnuShowRawData.Checked = ShowRawData
  End Sub

  Private Sub mnuOpenSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSetup.Click, mnuSelectSetup.Click
    ' This uses whatever SID the last tree click left, which may be -1 after a 3-character node
    ' was clicked.
    OpenSelectedSetup(SID)
  End Sub

  Private Sub mnuCopySetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopySetup.Click
    CopyThisSetup()
  End Sub

  Private Sub mnuPasteSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteSetup.Click
    PasteThisSetup()
    ' After pasting, the setup file is closed, as after other changes to setup data.
    CloseSetupFile()
  End Sub

  Private Sub mnuDeleteCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteCar.Click
    DeleteCurrentCar()
  End Sub

  Private Sub mnuSetups_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuSetups.Opening
    ' Paste is offered only when the current SID equals CopySID.
    If SID = CopySID Then
      mnuPasteSetup.Enabled = True
    Else
      mnuPasteSetup.Enabled = False
    End If

  End Sub

  Private Sub mnuImperial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImperial.Click, mnuMetric.Click
    ' Tag 0 selects Imperial and tag 1 selects Metric. Any other tag leaves MetricUnits unchanged,
    ' but CloseSetupFile still runs.
    Select Case sender.tag
      Case 0
        SetupData.MetricUnits = 0
      Case 1
        SetupData.MetricUnits = 1
    End Select
    CloseSetupFile()
  End Sub

  Private Sub mnuLicenseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicenseStatus.Click
    LicenseStatus.ShowDialog()
  End Sub

  Private Sub mnuPurchaseProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPurchaseProduct.Click
    PurchaseLicense()

  End Sub

  Private Sub mnuHelp_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.DropDownOpening
    ' The update check is unavailable in evaluation mode; its state is worked out again each time
    ' the Help menu opens.
    If m_IsEvaluation Then
      mnuCheckforUpdates.Enabled = False
    Else
      mnuCheckforUpdates.Enabled = True
    End If
  End Sub

  Private Sub mnuKBit250_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKBit250.Click
    ' Only the chosen rate is checked here, and the other two keep their marks;
    ' mnuChannels_DropDownOpening rebuilds all three from SetupData.CANConfig.
    SetupData.CANConfig = 2
    mnuKBit250.Checked = True
    CloseSetupFile()
  End Sub
  Private Sub mnuKBit500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKBit500.Click
    SetupData.CANConfig = 1
    mnuKBit500.Checked = True
    CloseSetupFile()
  End Sub
  Private Sub mnuMBit1000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMBit1000.Click
    SetupData.CANConfig = 0
    mnuMBit1000.Checked = True
    CloseSetupFile()
  End Sub

End Class
