' This partial form class starts up the main configuration window and opens the calibration,
' channel data, constants and onboard math dialogs. On load it runs a set order of gates (update
' check, license, 64-bit OS, EULA, configuration read), and any failing gate ends the process. It
' then restores stored settings into shared variables and menu checks, loads the libraries and car
' data, and initializes USB. Each dialog opener copies shared module-level state into working data
' and shows a modal form. When that form sets a change flag, the opener writes the results back to
' SetupData or into every existing @LCU1 to @LCU10 .Cal file.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Private Sub frmMDIForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim s As String
        ' Any error before the splitter section jumps to the handler, which shows a message, and
        ' the remaining startup steps are skipped.
        On Error GoTo ErrorHandler

        lstMessages.Items.Clear()

        ' A True result from AutoUpdate terminates the process at once so the update can install,
        ' with no further loading.
        If (AutoUpdate()) Then
            End ' Install Update
        End If

        ' The current license is pointed at the system license before ReloadLicense runs, so the
        ' reload and the 9019 check below act on m_License.
        m_CurrentLicense = m_License ' Set System License for Software Key

        ' Error 9019 only produces a warning; loading continues with the license as it is.
        If (m_License.LastError.ErrorNumber = 9019) Then
            MessageBox.Show("Warning: (" & m_License.LastError.ErrorNumber & ") " & m_License.LastError.ErrorString, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ReloadLicense()

        Call RemoveBetaVersion()

        Me.Text = "Power to Win - Config - (" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & ")"

        s = ">Starting Config: " & Today & ":" & TimeOfDay
        lstMessages.Items.Add((s))
        ' Setting TopIndex to the last item scrolls the list so the newest message stays visible.
        lstMessages.TopIndex = lstMessages.Items.Count - 1

        s = ">Checking Operating System"
        lstMessages.Items.Add((s))
        lstMessages.TopIndex = lstMessages.Items.Count - 1

        ' End stops the whole application, not just this form, so nothing after this runs on a
        ' 32-bit system.
        If (Environment.Is64BitOperatingSystem = False) Then
            MsgBox("WARNING: 32 bit Operating System detected. Power to Win 9.0 requires a 64 bit Operating System to function correctly.", MsgBoxStyle.Exclamation, "Operating System")
            End
        End If

        If (CheckEULA() = False) Then
            End
        End If

        LoadHelpFile((My.Application.Info.Title))

        ReadDirectoryData()

        If (ReadConfiguration() = False) Then
            End
        End If

        ' Each GetSetting reads the program's registry settings under "Power to Win 9.0\Setup" and
        ' returns the given default when the key is missing; Option Strict Off lets the returned
        ' string convert to each variable's type.
        CurrentCar = GetSetting("Power to Win 9.0\Setup", "Hardware", "CurrentCar", "1")
        HardwareLevel = GetSetting("Power to Win 9.0\Setup", "Hardware", "Level", 4)

        ' Format "0.0" shows the default level 4 as "Level : 4.0".
        stbMain.Items(2).Text = "Level : " & VB.Format(HardwareLevel, "0.0")
        HideAnalogs = GetSetting("Power to Win 9.0\Setup", "Hardware", "HideAnalogs", (False))
        ECUChannelCount = GetSetting("Power to Win 9.0\Setup", "Hardware", "ECUChannelCount", (64))
        DefaultDash = GetSetting("Power to Win 9.0\Setup", "Hardware", "DefaultDash", 1)

        PreserveQMT = GetSetting("Power to Win 9.0\Setup", "Logger", "PreserveQMT", (True))
        mnuPreserveQMT.Checked = PreserveQMT

        AutoDownload = GetSetting("Power to Win 9.0\Setup", "Logger", "AutoDownload", (False))
        mnuAutoDownload.Checked = AutoDownload

        ProtectData = GetSetting("Power to Win 9.0\Setup", "Logger", "ProtectData", (False))
        mnuProtectData.Checked = ProtectData

        ShowRawData = GetSetting("Power to Win 9.0\Setup", "Logger", "ShowRawData", (False))
        mnuShowRawData.Checked = ShowRawData

        MonitorFontSize = GetSetting("Power to Win 9.0\Setup", "Display", "MonitorFontSize", 8)

        LayoutLocked = GetSetting("Power to Win 9.0\Setup", "Display", "LayoutLocked", (False))
        mnuLockLayout.Checked = LayoutLocked
        SetLayoutLocks()

        ' A stored splitter size that does not fit the window throws; that splitter keeps its size
        ' and the rest of startup still runs.
        On Error Resume Next
        MainSplitterSize = GetSetting("Power to Win 9.0\Setup", "Display", "MainSplitterSize", "220")
        SplitMain.SplitterDistance = MainSplitterSize

        GraphSplitterSize = GetSetting("Power to Win 9.0\Setup", "Display", "MapSplitterSize", "675")
        SplitGraph.SplitterDistance = GraphSplitterSize
        ' The original handler is restored so that later failures are reported rather than
        ' silently skipped.
        On Error GoTo ErrorHandler

        stbMain.Items(1).Text = "Def : " & DefVersion
        stbMain.Items(2).Text = "Level : " & VB.Format(HardwareLevel, "0.0")

        ' The Import menu is enabled only when an .STP file is found in the libraries directory;
        ' otherwise it keeps its designer state.
        If FileExists(LibsDirectory & "\*.STP") Then
            mnuImport.Enabled = True
        End If

        LoadColorPalette()
        LoadLoginNames()
        LoadMathChannels()
        ' Math strings are processed after the math channels load, because they depend on those
        ' channels.
        ProcessMathStrings()
        LoadSetupNames()

        LoadCarData()
        ' Both setup selections are reset to -1 after the car data loads, so no setup starts out
        ' selected.
        SID = -1
        CopySID = -1

        LoadAnalogLabels()

        InitializeUSB()

        ' This message is logged only after InitializeUSB has returned.
        s = ">Initializing USB port"
        lstMessages.Items.Add((s))
        lstMessages.TopIndex = lstMessages.Items.Count - 1


        ' Exit Sub keeps the normal path from running into the error handler.
        Exit Sub
ErrorHandler:
        MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Start Application")
    End Sub

    ''' <summary>
    ''' Reads SetupDirectory\CW.bin one byte at a time and prints each byte's numeric value into
    ''' CW.tab, adding a line feed after every sixteenth byte.
    ''' </summary>
    Sub ConvertMap()

        Dim Byt As Byte
        Dim buff, eString, qString As String
        Dim inpt, outp, cnt As Integer

        cnt = 0
        eString = SetupDirectory & "\CW.bin"
        inpt = FreeFile() ' Get unused file number.
        FileOpen(inpt, eString, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

        qString = SetupDirectory & "\CW.tab"
        outp = FreeFile() ' Get unused file number.
        FileOpen(outp, qString, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        ' Because cnt starts at 1, the line feed follows bytes 16, 32, 48 and so on; with a
        ' 20-byte file, one break comes after byte 16 and the last four bytes end the file.
        cnt = 1
        Do Until EOF(inpt)
            FileGet(inpt, Byt)
            buff = Asc(CStr((Byt)))
            Print(outp, Byt)

            If cnt Mod 16 = 0 Then
                Print(outp, ControlChars.Lf)
            End If
            cnt = cnt + 1
        Loop
        FileClose(inpt)

        FileClose(outp)

    End Sub

    ''' <summary>
    ''' Copies the 64 channel calibrations from SetupData into the shared ChannelCal array, shows
    ''' frmCalibration modally, and copies every field back only if the dialog set ChannelChanged.
    ''' </summary>
    Public Sub OpenCalibrationWindow()
        Dim cnt1, cnt As Short
        Dim found As Boolean
        ' A snapshot of the 64 labels taken before the dialog, used afterwards to tell which
        ' channels were renamed.
        Dim label(63) As String

        ReDim ChannelCal(63)

        For cnt1 = 0 To 63
            ChannelCal(cnt1).Initialize()

            ChannelCal(cnt1).CalType = SetupData.Calibration(cnt1).CalType
            ChannelCal(cnt1).Offset = SetupData.Calibration(cnt1).Offset
            ChannelCal(cnt1).MaxBitPosition = SetupData.Calibration(cnt1).MaxBitPosition
            ' Each calibration holds 13 breakpoint pairs, bv and cv, at indexes 0 through 12.
            For cnt = 0 To 12
                ChannelCal(cnt1).bv(cnt) = SetupData.Calibration(cnt1).bv(cnt)
                ChannelCal(cnt1).cv(cnt) = SetupData.Calibration(cnt1).cv(cnt)
            Next cnt
            ChannelCal(cnt1).Quadratic = SetupData.Calibration(cnt1).Quadratic
            ChannelCal(cnt1).Slope = SetupData.Calibration(cnt1).Slope
            ChannelCal(cnt1).Intercept = SetupData.Calibration(cnt1).Intercept

            label(cnt1) = tmpChannel(cnt1).Label
        Next cnt1

        NumericValue = 0 ' To let the combo box know what not to pass
        frmCalibration.ShowDialog()

        If ChannelChanged Then
            For cnt1 = 0 To 63
                SetupData.Calibration(cnt1).Offset = ChannelCal(cnt1).Offset
                SetupData.Calibration(cnt1).MaxBitPosition = ChannelCal(cnt1).MaxBitPosition
                SetupData.Calibration(cnt1).CalType = ChannelCal(cnt1).CalType
                For cnt = 0 To 12
                    SetupData.Calibration(cnt1).bv(cnt) = ChannelCal(cnt1).bv(cnt)
                    SetupData.Calibration(cnt1).cv(cnt) = ChannelCal(cnt1).cv(cnt)
                Next cnt
                SetupData.Calibration(cnt1).Quadratic = ChannelCal(cnt1).Quadratic
                SetupData.Calibration(cnt1).Slope = ChannelCal(cnt1).Slope
                SetupData.Calibration(cnt1).Intercept = ChannelCal(cnt1).Intercept
                ' Labels are compared without case and without trailing spaces, so "rpm  " and
                ' "RPM" count as unchanged and no definition lookup takes place.
                If (UCase(RTrim((tmpChannel(cnt1).Label))) <> UCase(RTrim(label(cnt1)))) Then
                    found = False
                    ' The first ChannelDef entry with a matching label replaces the channel's
                    ' definition, and its label, cut to 16 characters, becomes the TagID.
                    For cnt = 0 To DefRecordCount - 1
                        If (UCase(RTrim(tmpChannel(cnt1).Label)) = UCase(RTrim(ChannelDef(cnt).Label))) Then
                            tmpChannel(cnt1) = ChannelDef(cnt)
                            SetupData.TagID(cnt1) = VB.Left(RTrim(ChannelDef(cnt).Label), 16)
                            found = True
                            Exit For
                        End If
                    Next cnt

                    If Not found Then ' assign new data length and update definition
                        tmpChannel(cnt1).DataLength = 2 ' assume CAN so 2 bytes
                        AddConfiguration(cnt1)
                        SetupData.TagID(cnt1) = VB.Left(RTrim(ChannelDef(cnt).Label), 16)
                    End If
                End If
            Next cnt1
            ' Definitions are saved and the setup file is closed only when the dialog reported a
            ' change.
            Call SaveAnalogDefinitions()
            Call CloseSetupFile()
        End If

    End Sub

    Public Sub OpenChannelDataWindow()
        frmChlData.ShowDialog()
    End Sub

    Public Sub OpenConstantsWindow()
        Dim cnt As Short
        Dim f As String
        Dim s As SetupRecord
        Dim unit1 As Short

        On Error GoTo ErrorHandler

        s.Initialize()

        frmOBConstants.ShowDialog()
        If (ConstantChanged = True) Then

            ' The setup file is closed before the .Cal files are rewritten and reopened
            ' afterwards; the error handler reopens it too.
            CloseSetupFile()

            ' Loop values 0 to 9 give the file names @LCU1.Cal to @LCU10.Cal; names that do not
            ' exist are skipped.
            For i As Short = 0 To 9
                f = SetupDirectory & "\@LCU" & i + 1 & ".Cal"

                If (FileExists((f)) = True) Then

                    unit1 = FreeFile()
                    FileOpen(unit1, f, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
                    FileGet((unit1), s, -1)

                    For cnt = 0 To OnboardConstants - 1
                        ' Only the first 64 constants fit in the record; Val turns non-numeric
                        ' text into 0 and "12abc" into 12.
                        If (cnt <= 63) Then
                            s.MathConstants(cnt) = Val(oConstant(cnt).Value)
                        End If
                    Next cnt

                    ' Seeking back to byte 1 makes FilePut overwrite the record just read instead
                    ' of writing after it.
                    Seek((unit1), 1)
                    FilePut((unit1), s, -1)
                    FileClose(unit1)
                    ' unit1 is reset to 0 so the handler only closes a file that is still open.
                    unit1 = 0
                End If
            Next i
            OpenSetupFile()

        End If

        Exit Sub
ErrorHandler:
        If (unit1 <> 0) Then FileClose(unit1)
        If (ConstantChanged = True) Then OpenSetupFile()
        MsgBox("Error updating Constants", MsgBoxStyle.Exclamation, "Constants")
    End Sub

    Public Sub OpenOnBoardMathWindow()
        Dim s As SetupRecord
        Dim f As String
        Dim unit As Short
        Dim cnt, i As Short

        On Error GoTo ErrorHandler

        s.Initialize()

        frmOBMath.ShowDialog()
        If (MathChanged = True) Then

            CloseSetupFile()

            ConvertMathStrings()

            For fileNo As Short = 0 To 9
                f = SetupDirectory & "\@LCU" & fileNo + 1 & ".Cal"


                If (FileExists((f)) = True) Then

                    unit = FreeFile()
                    FileOpen(unit, f, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
                    FileGet((unit), s, -1)

                    ' A slot with Dimensions above 0 is enabled, and each term is packed as Type *
                    ' 1024 + Index, so Type 2 with Index 5 is stored as 2053; a slot with 0
                    ' dimensions is disabled.
                    For cnt = 0 To 31
                        If (MathFn(cnt).Dimensions > 0) Then
                            s.MathFunction(cnt).Dimensions = MathFn(cnt).Dimensions
                            s.MathFunction(cnt).Enabled = 1
                            For i = 0 To MathFn(cnt).Dimensions - 1
                                s.MathFunction(cnt).Fn(i) = MathFn(cnt).Fn(i).Type * 1024 + MathFn(cnt).Fn(i).Index
                            Next i
                        Else
                            s.MathFunction(cnt).Dimensions = 0
                            s.MathFunction(cnt).Enabled = 0
                        End If
                    Next cnt
                    ' NumericIndex gives how many numerics are filled, but only indexes 0 to 31
                    ' are written to the record.
                    For cnt = 0 To NumericIndex - 1
                        If (cnt <= 31) Then
                            s.MathNumerics(cnt) = MathNumerics(cnt)
                        End If
                    Next cnt
                    ' The record is written back at byte 1 so it replaces the one just read.
                    Seek((unit), 1)
                    FilePut((unit), s, -1)
                    FileClose(unit)
                    unit = 0
                End If
            Next fileNo
            OpenSetupFile()
        End If
        Exit Sub
ErrorHandler:
        If (unit <> 0) Then FileClose(unit)
        If (MathChanged = True) Then OpenSetupFile()
        MsgBox("Error updating Onboard Math", MsgBoxStyle.Exclamation, "Onboard Math")
    End Sub

    Public Sub mnuChangePassword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuChangePassword.Click
        frmSetPassword.ShowDialog()
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button both open the same channel data dialog.
    ''' </summary>
    Public Sub mnuChannelData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuChannelData.Click, ToolStripButton4.Click
        Call OpenChannelDataWindow()
    End Sub
End Class
