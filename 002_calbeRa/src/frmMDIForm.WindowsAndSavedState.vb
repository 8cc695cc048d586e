' Handles several menu actions of the MDI main form and restores saved state at startup.
' Calibration editing copies the current outing's per-channel calibration into shared 64-slot
' arrays indexed by channel ID. It then shows the calibration dialog and, if the shared
' ChannelChanged flag is set afterwards, copies the slots back and rewrites them into the data
' file. ReadLastState walks the settings saved per folder and outing, loading each data file with
' the shared FID and CID selectors set, then restores laps, colours, displayed channels and datum
' settings. ReadChannelGroups rebuilds the Groups array from saved settings and shows up to ten
' group menu items.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form
#Region "Menus"
#Region "Calibrate"
    ''' <summary>
    ''' Lets the user edit the calibration of the current outing, Folder(FID).File(CID). Channel IDs
    ''' above 63 are skipped throughout, so only IDs 0 to 63 take part; if two channels share an ID,
    ''' the later one fills the slot.
    ''' </summary>
    Public Sub OpenCalEditWindow()

        Dim i, j, CalCnt, NumberChannels As Short
        Dim CalRecord As CalibrationRecord

        On Error GoTo CalibrateError
        CalRecord.Initialize()

        ' Serial number 9999 is refused with the converted-file message before any shared array is
        ' touched.
        If Folder(FID).File(CID).SerialNumber = 9999 Then
            MsgBox("Cannot edit calibration for a converted file", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Edit ECU Calibration")
            Exit Sub
        End If

        If OutingLoaded(FID) Then
            ' tmpChannel is rebuilt from ChannelDef for each channel present and marked Enabled;
            ' slots whose ID has no channel keep the defaults from ReDim.
            ReDim tmpChannel(63)
            For NumberChannels = 0 To Folder(FID).File(CID).StandardChannels - 1
                i = Folder(FID).File(CID).Channel(NumberChannels).ChannelID
                If i <= 63 Then
                    With Folder(FID).File(CID)
                        tmpChannel(i) = ChannelDef(Folder(FID).File(CID).Channel(NumberChannels).RecordNumber)
                        tmpChannel(i).Enabled = True
                    End With
                End If
            Next
            ' All 64 slots are initialised first because the whole array is written back to the
            ' file later, including slots that no channel of this outing fills.
            ReDim ChannelCal(63)
            For i = 0 To 63
                ChannelCal(i).Initialize()
            Next
            For NumberChannels = 0 To Folder(FID).File(CID).StandardChannels - 1
                i = Folder(FID).File(CID).Channel(NumberChannels).ChannelID
                If i <= 63 Then
                    ChannelCal(i).Offset = Folder(FID).File(CID).Channel(NumberChannels).Offset
                    ChannelCal(i).MaxBitPosition = Folder(FID).File(CID).Channel(NumberChannels).MaxBitPosition
                    ChannelCal(i).CalType = Folder(FID).File(CID).Channel(NumberChannels).CalType
                    For j = 0 To 12
                        ChannelCal(i).BV(j) = Folder(FID).File(CID).Channel(NumberChannels).bv(j)
                        ChannelCal(i).cv(j) = Folder(FID).File(CID).Channel(NumberChannels).cv(j)
                    Next
                    ChannelCal(i).Quadratic = Folder(FID).File(CID).Channel(NumberChannels).Quadratic
                    ChannelCal(i).Slope = Folder(FID).File(CID).Channel(NumberChannels).Slope
                    ChannelCal(i).Intercept = Folder(FID).File(CID).Channel(NumberChannels).Intercept
                    ' CalCnt counts channels copied, not distinct slots; it only decides whether
                    ' the dialog opens.
                    CalCnt = CalCnt + 1
                End If
            Next
            If CalCnt > 0 Then
                ' The ID of the outing's first channel is handed over through NumericValue, with
                ' ConfigFlag cleared, before the modal dialog opens.
                NumericValue = Folder(FID).File(CID).Channel(0).ChannelID
                ConfigFlag = False
                frmCalibration.ShowDialog()
            Else
                MsgBox("No Analog Calibrations", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Calibrations")
                Exit Sub
            End If
            ' ChannelChanged is read only after the modal dialog returns; when it is False nothing
            ' is written.
            If ChannelChanged Then
                Dim FN As Short : FN = FreeFile()
                With Folder(FID).File(CID)
                    FileOpen(FN, .DataFileName, OpenMode.Binary)
                End With
                ' Seek positions are 1-based, so writing starts after the first 8192 bytes of the
                ' data file. The 64 CalRecord writes that follow are sequential from slot 0, so
                ' their order in the file is channel ID order.
                Seek(FN, 8193)
                ' The in-memory channels are updated too, so the redraw after the write uses the
                ' edited values.
                For NumberChannels = 0 To Folder(FID).File(CID).StandardChannels - 1
                    i = Folder(FID).File(CID).Channel(NumberChannels).ChannelID
                    If i <= 63 Then
                        Folder(FID).File(CID).Channel(NumberChannels).Offset = ChannelCal(i).Offset
                        Folder(FID).File(CID).Channel(NumberChannels).MaxBitPosition = ChannelCal(i).MaxBitPosition
                        Folder(FID).File(CID).Channel(NumberChannels).CalType = ChannelCal(i).CalType
                        For j = 0 To 12
                            Folder(FID).File(CID).Channel(NumberChannels).bv(j) = ChannelCal(i).BV(j)
                            Folder(FID).File(CID).Channel(NumberChannels).cv(j) = ChannelCal(i).cv(j)
                        Next
                        Folder(FID).File(CID).Channel(NumberChannels).Quadratic = ChannelCal(i).Quadratic
                        Folder(FID).File(CID).Channel(NumberChannels).Slope = ChannelCal(i).Slope
                        Folder(FID).File(CID).Channel(NumberChannels).Intercept = ChannelCal(i).Intercept
                    End If
                Next
                For i = 0 To 63
                    CalRecord.Offset = ChannelCal(i).Offset
                    CalRecord.MaxBitPosition = ChannelCal(i).MaxBitPosition
                    CalRecord.CalType = ChannelCal(i).CalType
                    For j = 0 To 12
                        CalRecord.BV(j) = ChannelCal(i).BV(j)
                        CalRecord.cv(j) = ChannelCal(i).cv(j)
                    Next
                    CalRecord.Quadratic = ChannelCal(i).Quadratic
                    CalRecord.Slope = ChannelCal(i).Slope
                    CalRecord.Intercept = ChannelCal(i).Intercept
                    FilePut(FN, CalRecord)
                Next
                FileClose(FN)
                ' Flags are reset and open windows redrawn only after the file has been closed.
                Call ResetCurrentIDFlags()
                Call DataFolder.RedrawOpenWindows()
            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Calibrations")
        End If
        Exit Sub
' Any runtime error in the routine, including during the file writes, ends here with one generic
' message.
CalibrateError:
        MsgBox("Error updating calibrations", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Edit calibrations")
    End Sub
#End Region
#Region "Measure"
    ''' <summary>
    ''' Toggles the measure cursor and keeps the menu check and toolbar button in step with it, then
    ''' redraws the open windows so the change shows.
    ''' </summary>
    Public Sub OpenMeasureWindow()
        MeasureCursor = Not MeasureCursor
        mnuMeasure.Checked = MeasureCursor
        If MeasureCursor Then
            ToolStripButton15.Checked = True
        Else
            ToolStripButton15.Checked = False
        End If
        Call DataFolder.RedrawOpenWindows()
    End Sub
#End Region
#Region "Reports"
    ''' <summary>
    ''' Runs only with an outing loaded and when the report dialog returns OK; RefreshReports is set
    ''' between opening and running the reports. Errors jump to the empty handler and are dropped
    ''' without a message.
    ''' </summary>
    Public Sub OpenReportWindow()
        On Error GoTo ReportsError
        If OutingLoaded(FID) Then
            If frmOpenReports.ShowDialog() = Windows.Forms.DialogResult.OK Then
                OpenExcelReports()
                Folder(FID).RefreshReports = True
                DoExcelReports()
            End If
        End If

        Exit Sub
ReportsError:
    End Sub
#End Region
#Region "Tracking"
    ''' <summary>
    ''' The track window is shown only when the current folder has a track name; ShowTrack runs
    ''' before the window is made visible.
    ''' </summary>
    Public Sub OpenTrackWindow()
        If Folder(FID).CurrentTrack <> "" Then
            frmViewTrack.ShowTrack()
            frmViewTrack.Visible = True
        Else
            MsgBox("No Current Track Selected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Track Window")
        End If
    End Sub
#End Region
#End Region
#Region "Startup"
#Region "ReadLastState"
    ''' <summary>
    ''' Restores folders 0 to 15 and outings 0 to 15 from the settings saved for the last session.
    ''' An error at any point shows one message and stops the restore, leaving the folders read so
    ''' far in place.
    ''' </summary>
    Public Sub ReadLastState()

        Dim i, n As Short
        Dim CurrentChannel As Short
        Dim Channels, InFileName As String
        Dim FolderIndex, OutingIndex As Short

        On Error GoTo ReadLastStateError
        For FolderIndex = 0 To 15
            Dim CurrentNumber As Short
            ' Declared inside the folder loop with an initialiser, so it is False again for each
            ' folder. After the first lap entry of a folder is read it stays True, and every later
            ' lap in that folder, in any outing, gets its displayed channel colours advanced by
            ' NextColor.
            Dim LoadAllProfiles As Boolean = False
            For OutingIndex = 0 To 15
                InFileName = GetSetting("Power to Win 9.0\Analysis", "LastState\F" & FolderIndex & "\Outing" & OutingIndex, "FileName", "")
                If InFileName <> "" Then
                    ' The shared selectors point at this folder and outing before the load and
                    ' stay there afterwards.
                    FID = FolderIndex
                    CID = OutingIndex
                    If LoadDataFile(InFileName) Then
                        If OutingIndex = 0 Then
                            ' Tab 0 is expected to exist already. Tabs are added when a later
                            ' folder's outing 0 loads, so that the tab index matches the folder.
                            Do While tabFolder.TabPages.Count <= FolderIndex
                                tabFolder.TabPages.Add(CStr(tabFolder.TabPages.Count + 1))
                            Loop
                            ' Tab text is cut to 10 characters, while the full trimmed description
                            ' goes in the tooltip.
                            tabFolder.TabPages.Item(FolderIndex).Text = VB.Left(Folder(FolderIndex).Description, 10)
                            tabFolder.TabPages.Item(FolderIndex).ToolTipText = RTrim(Folder(FolderIndex).Description)
                            Folder(FolderIndex).FolderLoaded = True
                        End If
                        Dim strAll As String(,)
                        strAll = GetAllSettings("Power to Win 9.0\Analysis", "LastState\F" & FolderIndex & "\Outing" & OutingIndex)
                        ' The FileName entry is skipped (the settings need not list it first). Each
                        ' other value name holds the lap number in characters 4 to 6, and the lap
                        ' colour in characters 8 and 9 when the name contains a comma. For example,
                        ' "abc012,05" gives lap 12 and colour 5.
                        For n = 0 To UBound(strAll, 1)
                            If strAll(n, 0) = "FileName" Then Continue For
                            ' Val reads only the leading digits, and Mid$ past the end gives an
                            ' empty string, so a name shorter than 4 characters gives lap 0.
                            CurrentNumber = Val(Mid$(strAll(n, 0), 4, 3))
                            Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).Loaded = True
                            i = (InStr(strAll(n, 0), ","))
                            If i > 0 Then
                                Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).LapColor = Val(Mid$(strAll(n, 0), (8), 2))
                            End If
                            ' The value is a list of 3-digit channel numbers, each followed by a
                            ' comma, read in steps of 4. For "003,017," j goes 1, 5, 9 and gives
                            ' channels 3 and 17. A last number without a trailing comma is not
                            ' read, because the loop needs a comma at or after j.
                            Channels = strAll(n, 1)
                            Dim j As Short = 1
                            While InStr((j), Channels, ",") > 0
                                CurrentChannel = Val(Mid$(Channels, j, 3))
                                ' Channel numbers not below the upper bound of the lap's channel
                                ' array are skipped.
                                If CurrentChannel < UBound(Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).Channel) Then
                                    Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).Channel(CurrentChannel).Displayed = True
                                    If LoadAllProfiles Then
                                        Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).Channel(CurrentChannel).Color = NextColor(Folder(FolderIndex).File(OutingIndex).LapData(CurrentNumber).Channel(CurrentChannel).Color)
                                    End If
                                End If
                                j += 4
                            End While
                            LoadAllProfiles = True
                        Next n
                        ' After the loops these hold the last outing loaded in the folder, the
                        ' last lap entry read and the last channel number parsed, which need not
                        ' have passed the bound check.
                        Folder(FolderIndex).CurrentID = OutingIndex
                        Folder(FolderIndex).File(OutingIndex).CurrentLap = CurrentNumber
                        Folder(FolderIndex).CurrentChannel = CurrentChannel
                    End If
                End If
            Next OutingIndex
            ' Datum settings are read for every folder, loaded or not, with -1 and 0 as defaults.
            Folder(FolderIndex).DatumID = GetSetting("Power to Win 9.0\Analysis", "LastState\F" & FolderIndex, "Datum", -1)
            Folder(FolderIndex).DatumLap = GetSetting("Power to Win 9.0\Analysis", "LastState\F" & FolderIndex, "Datum Lap", 0)
        Next FolderIndex
        ' The current folder defaults to 0, and CID follows that folder's CurrentID.
        FID = GetSetting("Power to Win 9.0\Analysis", "LastState", "Current Folder", 0)
        CID = Folder(FID).CurrentID
        Exit Sub
ReadLastStateError:
        MsgBox("Error reading last state from registry", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Read Last State")
    End Sub
#End Region

#End Region
#Region "Channel Groups"
    ''' <summary>
    ''' Rebuilds Groups from the values under the Groups key. Each value name is a group label and
    ''' its data is a comma-terminated channel list.
    ''' </summary>
    Public Sub ReadChannelGroups()
        Dim i, j, GroupIndex As Short
        Dim Application, Chls As String
        Dim GroupSettings(,) As String

        On Error GoTo GroupError

        GroupSettings = GetAllSettings("Power to Win 9.0\Analysis", "Groups")
        ' All ten menu items are hidden first so that only groups present in the settings show.
        mnuChlMacro0.Visible = False
        mnuChlMacro1.Visible = False
        mnuChlMacro2.Visible = False
        mnuChlMacro3.Visible = False
        mnuChlMacro4.Visible = False
        mnuChlMacro5.Visible = False
        mnuChlMacro6.Visible = False
        mnuChlMacro7.Visible = False
        mnuChlMacro8.Visible = False
        mnuChlMacro9.Visible = False

        ' GetAllSettings returns Nothing when the key has no values, which leaves every group item
        ' hidden and Groups unchanged.
        If Not IsNothing(GroupSettings) Then
            NumberGroups = (UBound(GroupSettings, 1) + 1)
            ' ReDim without Preserve discards earlier groups. It sizes the array one past
            ' NumberGroups, so the last element stays empty.
            ReDim Groups(NumberGroups)
            For i = 0 To NumberGroups - 1
                Groups(i).Label = GroupSettings(i, 0)
                Chls = GroupSettings(i, 1)
                j = 1
                GroupIndex = 0
                ' Each channel name ends at a comma. For "RPM,Speed," the loop stores RPM then
                ' Speed, and any text after the last comma is dropped. The channel array grows by
                ' one element per name.
                While InStr(j, Chls, ",") > 0
                    Application = Mid$(Chls, j, InStr(j, Chls, ",") - j)
                    ReDim Preserve Groups(i).Channel(GroupIndex)
                    Groups(i).Channel(GroupIndex) = Application
                    j = InStr(j, Chls, ",") + 1
                    GroupIndex += 1
                End While
                ' Only groups 0 to 9 get a menu item; further groups are stored but have no menu.
                Select Case i
                    Case 0
                        mnuChlMacro0.Text = Groups(i).Label
                        mnuChlMacro0.Visible = True
                    Case 1
                        mnuChlMacro1.Text = Groups(i).Label
                        mnuChlMacro1.Visible = True
                    Case 2
                        mnuChlMacro2.Text = Groups(i).Label
                        mnuChlMacro2.Visible = True
                    Case 3
                        mnuChlMacro3.Text = Groups(i).Label
                        mnuChlMacro3.Visible = True
                    Case 4
                        mnuChlMacro4.Text = Groups(i).Label
                        mnuChlMacro4.Visible = True
                    Case 5
                        mnuChlMacro5.Text = Groups(i).Label
                        mnuChlMacro5.Visible = True
                    Case 6
                        mnuChlMacro6.Text = Groups(i).Label
                        mnuChlMacro6.Visible = True
                    Case 7
                        mnuChlMacro7.Text = Groups(i).Label
                        mnuChlMacro7.Visible = True
                    Case 8
                        mnuChlMacro8.Text = Groups(i).Label
                        mnuChlMacro8.Visible = True
                    Case 9
                        mnuChlMacro9.Text = Groups(i).Label
                        mnuChlMacro9.Visible = True
                End Select
            Next i
        End If
        ' The log line is added and the list scrolled to it only on success; an error jumps past
        ' it to the empty handler.
        Dim outStr As String = ">Reading Channel Groups"
        lstMessages.Items.Add(outStr)
        lstMessages.TopIndex = lstMessages.Items.Count - 1
        Exit Sub
GroupError:
    End Sub
#End Region
#Region "Windows Managed Code"
#End Region
End Class
