' Handles the main form's startup and three form-level tasks: creating default channel groups,
' rewriting a track file's header, and exporting one lap to a comma-separated text file. Startup
' runs a fixed chain: licence and update checks, environment and agreement checks, registry and
' configuration loading, setting up the folder structures, restoring the last state, and reopening
' saved graphs. Any failed gate ends the process with End. The methods share module state. Folder
' is indexed by FID and its files by CID, and TrackHeader holds the header of the current track
' file.
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Private Sub frmMDIForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Short
        Dim FileName, Result As String
        Dim ws() As String = New String(4) {}
        Dim Sections(,) As String

        ' An error in any later step shows a message and leaves the form open with whatever state
        ' the earlier steps built.
        On Error GoTo PROC_ERR

        lstMessages.Items.Clear()
        ' AutoUpdate returning True ends the process before anything else is loaded.
        If AutoUpdate() Then End
        m_CurrentLicense = m_License
        ' Only this error number produces a warning, and startup continues after it.
        If m_License.LastError.ErrorNumber = 9019 Then
            MessageBox.Show("Warning: (" & m_License.LastError.ErrorNumber & ") " & m_License.LastError.ErrorString, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Call ReloadLicense()
        Call RemoveBetaVersion()

        'Get the version        
        ws(0) = My.Application.Info.Version.Major
        ws(1) = "."
        ws(2) = My.Application.Info.Version.Minor
        ws(3) = "."
        ws(4) = My.Application.Info.Version.Revision

        AnalysisVersion = String.Concat(ws)
        Me.Text = "Power to Win - Data Analysis - " & AnalysisVersion
        Result = ">Starting Analysis: " & Today() & ":" & TimeOfDay()
        Me.lstMessages.Items.Add(Result)
        ' Setting TopIndex to the last item scrolls the list so the newest message stays visible.
        Me.lstMessages.TopIndex = Me.lstMessages.Items.Count - 1
        Result = ">Checking Operating System"
        Me.lstMessages.Items.Add(Result)
        Me.lstMessages.TopIndex = Me.lstMessages.Items.Count - 1

        If Not Environment.Is64BitOperatingSystem Then
            MsgBox("WARNING: 32 bit Operating System detected. Power to Win 9.0 requires a 64 bit Operating System to function correctly.", MsgBoxStyle.Exclamation, "Operating System")
            End
        End If

        'check to see that license file has been agreed to.
        If Not CheckEULA() Then End

        Call LoadHelpFile(My.Application.Info.Title)

        'initialize the module scope variables
        FID = 0
        CID = 0
        ' Default groups are written to the registry before ReadChannelGroups runs, so a first run
        ' still finds groups to read.
        Call CreateDefaultGroups()
        Call ReadDirectoryData()
        Call ReadChannelGroups()

        Call ReadRegistryData()
        Call SetColorTheme()
        ' A False result from ReadConfiguration ends the application.
        If Not ReadConfiguration() Then End
        Call LoadMathChannels()
        Call ProcessMathStrings()
        Call LoadGlobalConstants()
        Call LoadColorPalette()
        Call LoadExcelReports()
        Call LoadLoginNames()

        'initialize the folder record structure for each folder
        For i = 0 To 15
            Folder(i).DatumID = -1
            Folder(i).DatumLap = 0
            Folder(i).CurrentID = 0
            Call Folder(i).Initialize()
            For j = 0 To 15
                Call Folder(i).File(j).Initialize()
            Next j
        Next i

        'attempt toi read last state
        Call ReadLastState()
        Folder(FID).FolderLoaded = True
        Call TrackHeader.Initialize()
        If Folder(FID).CurrentTrack <> "" Then
            Call LoadTrack()
            frmViewTrack.Visible = True
        End If
        ' Setting -1 first means assigning FID always changes the index and raises
        ' SelectedIndexChanged, even when FID equals the current selection.
        tabFolder.SelectedIndex = -1
        tabFolder.SelectedIndex = FID
        tabDetails.SelectedIndex = CurrentView

        'load any previously opened graphs
        Sections = GetAllSettings("Power to Win 9.0\Analysis", "Graphs")
        If Not Sections Is Nothing Then
            For i = 0 To UBound(Sections)
                FileName = Sections(i, 0)
                Call DataFolder.OpenSelectedGraph(FileName)
            Next i
        End If
        Call CreateCursors()

        'load any sample data from the data folder.
        Call LoadSampleData()
        Exit Sub

PROC_ERR:
        MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Start Application")

    End Sub

    ''' <summary>
    ''' Writes the eight built-in groups only when the Groups registry section is empty, so groups a
    ''' user has saved are never overwritten. ReDim Groups(8) gives indices 0 to 8, and only 0 to 7
    ''' are filled.
    ''' </summary>
    Public Sub CreateDefaultGroups()

        On Error GoTo PROC_ERR

        Dim ch As Short
        Dim KeyName As String
        Dim Sections(,) As String
        Sections = GetAllSettings("Power to Win 9.0\Analysis", "Groups")
        If IsNothing(Sections) Then
            NumberGroups = 8
            ReDim Groups(NumberGroups)
            Groups(0).Label = "Engine"
            Groups(1).Label = "Nitrous"
            Groups(2).Label = "Transmission"
            Groups(3).Label = "Lambda"
            Groups(4).Label = "TC Control"
            Groups(5).Label = "Pressures"
            Groups(6).Label = "Temperatures"
            Groups(7).Label = "System"
            ' Each registry value is a comma-separated list of channel labels with a trailing
            ' comma, stored under the group's label.
            For ch = 0 To (NumberGroups - 1)
                KeyName = ""
                Select Case ch
                    Case 0
                        KeyName = "RPM,Throttle,Battery,Fuel Pressure,Injection,Spark Advance,"
                    Case 1
                        KeyName = "RPM,Battery,Throttle,Duty 4,Injection,Spark Advance,"
                    Case 2
                        KeyName = "RPM,Ratio,Rearwheel,Duty 5,Duty 6,Driveshaft,Distance,"
                    Case 3
                        KeyName = "RPM,Throttle,Lambda 1,Lambda 2,Injection,"
                    Case 4
                        KeyName = "RPM,Ratio,Throttle,Rearwheel,Driveshaft,Slip,Distance,"
                    Case 5
                        KeyName = "RPM,Airbox pressure,Fuel pressure,Oil pressure,Nitrous P1,Nitrous P2,"
                    Case 6
                        KeyName = "RPM,Air temp,Water temp,Oil temp,ECU temp,"
                    Case 7
                        KeyName = "RPM,Sync position,TPS Rate,Beacon,Pit Switch,"
                End Select
                Call SaveSetting("Power to Win 9.0\Analysis", "Groups", Groups(ch).Label, KeyName)
            Next ch
        End If

        Exit Sub
' Errors here are dropped silently, so startup goes on without default groups.
PROC_ERR:
    End Sub

    Public Sub EditTrackData()
        Dim FileNumber As Short
        Dim FileName As String

        On Error GoTo PROC_ERR

        ' The file is changed only when the dialog returns OK. FileGet reads the header at the
        ' start of the binary file, and four of its fields are then replaced with module-level
        ' values.
        If frmTrackData.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = Folder(FID).CurrentTrack
            FileNumber = FreeFile()
            FileOpen(FileNumber, FileName, OpenMode.Binary)
            FileGet(FileNumber, TrackHeader)
            TrackHeader.THTrackName = TrackName
            TrackHeader.THOfficialLength = OfficialLength
            TrackHeader.THComment = TrackComment
            TrackHeader.THAverageSpeed = AverageSpeed
            ' FileGet left the position past the header, so rewinding to byte 1 makes FilePut
            ' overwrite the header in place rather than append a second copy after it.
            Seek(FileNumber, 1)
            FilePut(FileNumber, TrackHeader)
            FileClose(FileNumber)
            ' Lap corrections are reset and the tree reloaded so both reflect the new header
            ' values.
            Call ResetLapCorrections()
            Call DataFolder.LoadTreeData()
        End If
        Exit Sub
PROC_ERR:
        ' FileNumber stays 0 only if the error came before FreeFile, so a file is closed only when
        ' one was opened.
        If FileNumber <> 0 Then FileClose(FileNumber)
        MsgBox("Error saving track data", MsgBoxStyle.Exclamation, "Track Data")
    End Sub

    ''' <summary>
    ''' Exports the current lap of outing CID in folder FID. Each row holds a time in seconds
    ''' followed by one value per displayed channel.
    ''' </summary>
    Public Sub ExportAsciiData(ByRef FileName As String)

        Dim i, k As Single
        Dim j, Channel, ZStart, ZEnd As Integer
        Dim n, Outing, Lap, LapNumber As Short
        Dim LapTime As Integer

        'export data to csv file
        On Error GoTo PROC_ERR

        Outing = CID
        Lap = Folder(FID).File(Outing).CurrentLap

        'open a file to write to
        LapNumber = FreeFile()

        ' Output mode creates or truncates the file. Write and WriteLine separate fields with
        ' commas and quote strings. The file is opened before the loaded check, so an empty file
        ' is left when no outing is loaded.
        FileOpen(LapNumber, FileName, OpenMode.Output)

        'write a header
        If Folder(FID).File(Outing).FileLoaded = True Then
            WriteLine(LapNumber, TAB(), ExtractName(Folder(FID).File(Outing).DataFileName))
            WriteLine(LapNumber, TAB(), "Driver : " & RTrim(Folder(FID).File(Outing).Driver))
            WriteLine(LapNumber, TAB(), "Track : " & RTrim(Folder(FID).File(Outing).Track))
            WriteLine(LapNumber, TAB(), RTrim(Folder(FID).File(Outing).Comment1))
            WriteLine(LapNumber, TAB(), RTrim(Folder(FID).File(Outing).Comment2))
            WriteLine(LapNumber, TAB(), "Outing : " & Format(Folder(FID).File(Outing).Outing, "000"))
            WriteLine(LapNumber, TAB(), "Session : " & Format(Folder(FID).File(Outing).Session, "000"))
            ' The lap time is the next lap's LapTimes minus this lap's, so LapData(Lap + 1) must
            ' exist.
            LapTime = Folder(FID).File(Outing).LapData(Lap + 1).LapTimes - Folder(FID).File(Outing).LapData(Lap).LapTimes
            WriteLine(LapNumber, TAB(), "Lap(s) : " + Format(Folder(FID).File(Outing).RaceLap + Lap, "000") & " - (" & LTrim(FormatTime(LapTime)) & ")")
            Write(LapNumber, "Time")

            ' The header uses the same Displayed filter as the data rows below, which keeps column
            ' labels aligned with values.
            For n = 0 To Folder(FID).File(Outing).TotalChannels - 1
                If Folder(FID).File(Outing).LapData(Lap).Channel(n).Displayed = True Then
                    Write(LapNumber, RTrim(Folder(FID).File(Outing).Channel(n).Label))
                End If
            Next n
            WriteLine(LapNumber)

            ' The channel returned by FastestChannel sets the row timing: one row per sample index
            ' of that channel between StartTime and EndTime.
            Channel = (FastestChannel(Outing, Folder(FID).File(Outing).CurrentLap))
            ZStart = CInt(Folder(FID).File(CID).StartTime * Folder(FID).File(Outing).Channel(Channel).Frequency)
            ZEnd = CInt(Folder(FID).File(CID).EndTime * Folder(FID).File(Outing).Channel(Channel).Frequency)
            For j = ZStart To ZEnd
                ' Frequency is samples per millisecond, so this undoes the scaling of ZStart and
                ' ZEnd into milliseconds and divides by 1000 for seconds. With StartTime 1500 and
                ' Frequency 0.2, ZStart is 300 and the first time value is 300 / 0.2 / 1000 = 1.5.
                i = j / Folder(FID).File(Outing).Channel(Channel).Frequency / 1000
                Write(LapNumber, i)
                For n = 0 To Folder(FID).File(Outing).TotalChannels - 1
                    If Folder(FID).File(Outing).LapData(Lap).Channel(n).Displayed = True Then
                        ' k converts the reference sample index into this channel's index. With
                        ' reference frequency 0.2 and channel frequency 0.1, k is 0.5 and j = 300
                        ' reads sample 150. CInt rounds halves to even, so j = 301 also reads
                        ' sample 150.
                        k = Folder(FID).File(Outing).Channel(n).Frequency / Folder(FID).File(Outing).Channel(Channel).Frequency
                        i = Folder(FID).File(Outing).LapData(Lap).Channel(n).CalData(CInt(j * k))
                        Write(LapNumber, i)
                    End If
                Next n
                WriteLine(LapNumber)
            Next j
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Export")
        End If
' Normal completion also falls through to here. Err.Number is 0 then, so the message appears only
' after an error, while FileClose runs in both cases.
PROC_ERR:
        If Err.Number <> 0 Then MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Export")
        FileClose(LapNumber)
    End Sub


End Class
