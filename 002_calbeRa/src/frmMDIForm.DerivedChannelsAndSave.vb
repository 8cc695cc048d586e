' Exports calibrated channel data from the selected outing to text files, and saves channel
' groups, displayed channels and the open session to the VB settings store under "Power to Win
' 9.0\Analysis". The three export routines follow one pattern. Each reads a channel index from
' Folder(FID).File(CID) and stops with a message when it is -1. Otherwise it calls
' CalibrateChannel for the current lap before reading CalData, asks for a path through the shared
' CMDialog1Save dialog, and writes the file line by line. The save routines clear their old
' settings sections first, so each saved section reflects only the current state. The export
' routines and SaveChannelsOn read the folder and file selected by FID and CID.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a header line, then one "time, value" line per sample of the driveshaft channel for
    ''' the current lap, from RunStartTime to EndTime; cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub DriveshaftData()

        Dim FilNum As Short
        Dim ChannelNo As Short
        Dim LapNo As Short
        Dim FileName As String

        Dim TimeData As Single
        Dim NewData As Single
        Dim TextOut As String

        On Error GoTo GetDriveShaftDataError

        LapNo = Folder(FID).File(CID).CurrentLap
        ChannelNo = Folder(FID).File(CID).DriveshaftChannel

        If ChannelNo <> -1 Then
            CalibrateChannel(CID, LapNo, ChannelNo)

            Dim I As Integer
            Dim NS As Integer
            ' NS and ND convert the run's start and end times into sample indices by multiplying
            ' by the channel frequency; CInt rounds each to an integer, and the export covers
            ' samples NS through ND - 1.
            NS = CInt(Folder(FID).File(CID).RunStartTime * Folder(FID).File(CID).Channel(ChannelNo).Frequency)
            Dim ND As Integer
            ND = CInt(Folder(FID).File(CID).EndTime * Folder(FID).File(CID).Channel(ChannelNo).Frequency)

            With CMDialog1Save
                .OverwritePrompt = True
                .InitialDirectory = TrackDirectory
                .Title = "Driveshaft Data"
                .Filter = "Driveshaft (*.TXT)|*.TXT"
                .FileName = ""
                Dim resultSave As Windows.Forms.DialogResult = .ShowDialog()
                If resultSave = Windows.Forms.DialogResult.OK Then

                    FileName = .FileName
                    FilNum = FreeFile()
                    ' The existing file is removed before opening; the dialog's OverwritePrompt
                    ' has already asked the user to confirm replacing it.
                    If FileExists(FileName) Then
                        Kill(FileName)
                    End If
                    FileOpen(FilNum, FileName, OpenMode.Output)

                    TextOut = "[Export Driveshaft Data]"
                    PrintLine(FilNum, TextOut)

                    For I = NS To ND - 1
                        ' Time is measured from the first exported sample, not from the lap start;
                        ' with Frequency 100 and I - NS = 2000, TimeData is 2000 / 100 / 1000 =
                        ' 0.02, printed as "0.02".
                        TimeData = (I - NS) / Folder(FID).File(CID).Channel(ChannelNo).Frequency / 1000.0!
                        ' CalData is indexed by the absolute sample number I, so the lap's
                        ' calibrated data must reach index ND - 1; a shorter array raises an error
                        ' that jumps to the handler.
                        NewData = Folder(FID).File(CID).LapData(LapNo).Channel(ChannelNo).CalData(I)
                        TextOut = Format(TimeData, "0.00") & ", " & Format(NewData, "0.0")
                        PrintLine(FilNum, TextOut)
                    Next
                    FileClose(FilNum)
                End If
            End With
        Else
            MsgBox("No Driveshaft channel detected", MsgBoxStyle.Exclamation, "Driveshaft")
        End If

        Exit Sub

GetDriveShaftDataError:

        ' FilNum stays 0 until FreeFile assigns it, so the close runs only when a file number was
        ' taken.
        If FilNum > 0 Then FileClose(FilNum)
        MsgBox("Error exporting Driveshaft data", MsgBoxStyle.Exclamation, "Driveshaft")

    End Sub

    ''' <summary>
    ''' Same export as DriveshaftData, applied to the spark advance channel; only the dialog text
    ''' and the header line differ, and the value is printed with two decimals instead of one.
    ''' </summary>
    Public Sub SparkAdvanceData()

        Dim FilNum As Short
        Dim ChannelNo As Short
        Dim LapNo As Short
        Dim FileName As String

        Dim TimeData As Single
        Dim NewData As Single
        Dim TextOut As String

        On Error GoTo GetSparkAdvanceDataError

        LapNo = Folder(FID).File(CID).CurrentLap
        ChannelNo = Folder(FID).File(CID).SparkAdvanceChannel

        If ChannelNo <> -1 Then
            CalibrateChannel(CID, LapNo, ChannelNo)

            Dim I As Integer
            Dim NS As Integer
            NS = CInt(Folder(FID).File(CID).RunStartTime * Folder(FID).File(CID).Channel(ChannelNo).Frequency)
            Dim ND As Integer
            ND = CInt(Folder(FID).File(CID).EndTime * Folder(FID).File(CID).Channel(ChannelNo).Frequency)

            With CMDialog1Save
                .OverwritePrompt = True
                .InitialDirectory = TrackDirectory
                .Title = "Spark Advance Data"
                .Filter = "Spark Advance (*.TXT)|*.TXT"
                .FileName = ""
                Dim resultSave As Windows.Forms.DialogResult = .ShowDialog()
                If resultSave = Windows.Forms.DialogResult.OK Then

                    FileName = .FileName
                    FilNum = FreeFile()
                    If FileExists(FileName) Then
                        Kill(FileName)
                    End If
                    FileOpen(FilNum, FileName, OpenMode.Output)

                    TextOut = "[Export Spark Advance Data]"
                    PrintLine(FilNum, TextOut)

                    For I = NS To ND - 1
                        TimeData = (I - NS) / Folder(FID).File(CID).Channel(ChannelNo).Frequency / 1000.0!
                        NewData = Folder(FID).File(CID).LapData(LapNo).Channel(ChannelNo).CalData(I)
                        TextOut = Format(TimeData, "0.00") & ", " & Format(NewData, "0.00")
                        PrintLine(FilNum, TextOut)
                    Next
                    FileClose(FilNum)
                End If
            End With
        Else
            MsgBox("No Spark Advance channel detected", MsgBoxStyle.Exclamation, "Spark Advance")
        End If

        Exit Sub

GetSparkAdvanceDataError:

        If FilNum > 0 Then FileClose(FilNum)
        MsgBox("Error exporting Spark Advance data", MsgBoxStyle.Exclamation, "Spark Advance")

    End Sub

    ''' <summary>
    ''' Samples the distance channel at 64 evenly spaced points across the current lap, then saves
    ''' each point's distance from the lap start with its elapsed time as an .RFL file in
    ''' SetupDirectory.
    ''' </summary>
    Public Sub ReferenceLap()
        Dim FilNum As Short
        Dim ChannelNo As Short
        Dim LapNo As Short
        Dim FileName As String

        Dim Dist(64) As Integer
        Dim Times(64) As Single
        Dim DistReference As Single
        Dim TextOut As String

        On Error GoTo ReferenceLapError

        LapNo = Folder(FID).File(CID).CurrentLap
        ChannelNo = Folder(FID).File(CID).DistanceChannel

        If ChannelNo <> -1 Then
            CalibrateChannel(CID, LapNo, ChannelNo)

            Dim I As Short
            Dim ND As Integer
            Dim NS As Integer
            ' Despite their names, ND is the sample index where the current lap starts and NS is
            ' where the next lap starts, so LapData(LapNo + 1) must exist; when it does not, the
            ' error message is shown.
            ND = CInt(Folder(FID).File(CID).LapData(LapNo).LapTimes * Folder(FID).File(CID).Channel(ChannelNo).Frequency)
            NS = CInt(Folder(FID).File(CID).LapData(LapNo + 1).LapTimes * Folder(FID).File(CID).Channel(ChannelNo).Frequency)

            ' DistReference is the step in samples between points; if the next lap starts 641
            ' samples later, the step is (641 - 1) / 64 = 10, so the points fall on samples 0, 10,
            ' ..., 630.
            DistReference = (NS - ND - 1) / 64
            For I = 0 To 63
                ' Here CalData is indexed from 0 within the lap, unlike in the time-window
                ' exports. The fractional index I * DistReference is rounded to a whole index, and
                ' subtracting the lap's Distances gives the distance from the lap start, which
                ' CInt then rounds.
                Dist(I) = CInt(Folder(FID).File(CID).LapData(LapNo).Channel(ChannelNo).CalData(I * DistReference) - Folder(FID).File(CID).LapData(LapNo).Distances)
                ' Time uses the same fractional sample offset; with a step of 10 and Frequency
                ' 100, point 5 gives 50 / (100 * 1000) = 0.0005, printed as "0.00".
                Times(I) = (I * DistReference) / (Folder(FID).File(CID).Channel(ChannelNo).Frequency * 1000.0!)
            Next

            With CMDialog1Save
                .OverwritePrompt = True
                .InitialDirectory = SetupDirectory
                .Title = "Reference Lap"
                .Filter = "Reference Lap (*.RFL)|*.RFL"
                .FileName = ""
                Dim resultSave As Windows.Forms.DialogResult = .ShowDialog()
                If resultSave = Windows.Forms.DialogResult.OK Then

                    FileName = .FileName
                    FilNum = FreeFile()
                    If FileExists(FileName) Then
                        Kill(FileName)
                    End If
                    FileOpen(FilNum, FileName, OpenMode.Output)

                    TextOut = "[Export Reference Lap]"
                    PrintLine(FilNum, TextOut)

                    For I = 0 To 63
                        ' Dist holds integers, so the "0.0" format always prints a trailing ".0".
                        TextOut = Format(Dist(I), "0.0") & ", " & Format(Times(I), "0.00")
                        PrintLine(FilNum, TextOut)
                    Next
                    FileClose(FilNum)
                End If
            End With
        Else
            MsgBox("No Distance channel detected", MsgBoxStyle.Exclamation, "Reference Lap")
        End If

        Exit Sub

ReferenceLapError:

        MsgBox("Error exporting Reference data", MsgBoxStyle.Exclamation, "Driveshaft")

    End Sub

    ''' <summary>
    ''' This menu handler only delegates to CloseExcelReports.
    ''' </summary>
    Public Sub mnuCloseReports_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseReports.Click
        CloseExcelReports()
    End Sub

    ''' <summary>
    ''' Stores each channel group as one value in the "Groups" section, keyed by the group's Label,
    ''' holding its channel names each followed by a comma.
    ''' </summary>
    Public Sub SaveChannelGroups()

        Dim ChannelList As String
        Dim I As Short
        Dim J As Short
        Dim Channels(,) As String

        On Error GoTo SaveChannelGroupsError

        ' GetAllSettings returns Nothing when the section does not exist, so the delete runs only
        ' when there is something to remove; clearing first drops groups that no longer exist.
        Channels = GetAllSettings("Power to Win 9.0\Analysis", "Groups")
        If Not IsNothing(Channels) Then
            DeleteSetting("Power to Win 9.0\Analysis", "Groups")
        End If

        ' The cap lowers the shared NumberGroups itself, so any later code reading this count also
        ' sees at most 47 groups.
        If NumberGroups > 47 Then
            NumberGroups = 47
        End If

        If NumberGroups > 0 Then
            For I = 0 To NumberGroups - 1
                ChannelList = ""
                For J = 0 To UBound(Groups(I).Channel)
                    ChannelList = ChannelList & (RTrim(Groups(I).Channel(J)) & ",")
                Next
                ' Two groups with the same Label share one key, so the later group overwrites the
                ' earlier one.
                SaveSetting("Power to Win 9.0\Analysis", "Groups", Groups(I).Label, ChannelList)
            Next
        End If

        Exit Sub

' Any error ends the save with a message, after the old section is already deleted, so later groups go
' unsaved.
SaveChannelGroupsError:
        MsgBox("Error saving channel groups", MsgBoxStyle.Exclamation, "Channel Groups")
    End Sub

    ''' <summary>
    ''' Saves the tag IDs of the channels displayed in the current lap of the current file under
    ''' section Name_Renamed, key "Channels"; when none are displayed, an empty string is stored.
    ''' With no error handler here, failures reach the caller.
    ''' </summary>
    Public Sub SaveChannelsOn(ByVal Name_Renamed As String)

        Dim I As Short
        Dim ChannelList As String

        ChannelList = ""
        For I = 0 To (Folder(FID).File(CID).TotalChannels) - 1
            If Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(I).Displayed Then
                ChannelList = ChannelList & (RTrim(Folder(FID).File(CID).Channel(I).TagID) & ",")
            End If
        Next
        SaveSetting("Power to Win 9.0\Analysis", Name_Renamed, "Channels", ChannelList)

    End Sub

    ''' <summary>
    ''' Records the open session so that it can be rebuilt: each loaded folder's files with their
    ''' data file names, each loaded lap with its colour and displayed channels, each folder's
    ''' datum, and which folder was current.
    ''' </summary>
    Public Sub SaveLastState()

        Dim I As Short
        Dim J As Short
        Dim K As Short
        Dim L As Short
        Dim LapNo As Short
        Dim Ci As Short
        Dim M As String
        Dim ChannelList As String
        Dim CF As Short

        Dim Channels(,) As String

        On Error GoTo SaveLastStateError

        ' Old entries are removed for all 16 folder slots and their 16 outing slots each, so slots
        ' left from a larger earlier session do not survive.
        For I = 0 To 15
            For J = 0 To 15
                Channels = GetAllSettings("Power to Win 9.0\Analysis", "LastState\F" & I & "\Outing" & J)
                If Not IsNothing(Channels) Then
                    DeleteSetting("Power to Win 9.0\Analysis", "LastState\F" & I & "\Outing" & J)
                End If
            Next

            Channels = GetAllSettings("Power to Win 9.0\Analysis", "LastState\F" & I)
            If Not IsNothing(Channels) Then
                DeleteSetting("Power to Win 9.0\Analysis", "LastState\F" & I)
            End If
        Next

        ' CF starts as FID and is replaced by the compact number when the current folder is
        ' loaded; otherwise the raw FID is saved.
        CF = FID
        L = 0
        ' L and K number only loaded folders and files, closing gaps; if only folders 2 and 5 are
        ' loaded, they are saved as F0 and F1, and an FID of 5 is saved as Current Folder 1.
        For I = 0 To 15
            If Folder(I).FolderLoaded Then
                If I = FID Then CF = L
                K = 0
                For J = 0 To 15
                    If Folder(I).File(J).FileLoaded Then
                        SaveSetting("Power to Win 9.0\Analysis", "LastState\F" & L & "\Outing" & K, "FileName", Folder(I).File(J).DataFileName)
                        For LapNo = 0 To Folder(I).File(J).LapCount - 1
                            If Folder(I).File(J).LapData(LapNo).Loaded Then
                                ChannelList = ""
                                For Ci = 0 To Folder(I).File(J).TotalChannels - 1
                                    If Folder(I).File(J).LapData(LapNo).Channel(Ci).Displayed Then
                                        ChannelList = ChannelList & (Format(Ci, "000") & ",")
                                    End If
                                Next
                                ' Each loaded lap becomes a key made of the zero-padded lap number
                                ' and its colour, and its value lists the displayed channel
                                ' indices as three digits; lap 3 with colour 255 showing channels
                                ' 0 and 12 gives key "Lap003,255" and value "000,012,".
                                M = "Lap" & Format(LapNo, "000") & "," & Folder(I).File(J).LapData(LapNo).LapColor
                                SaveSetting("Power to Win 9.0\Analysis", "LastState\F" & L & "\Outing" & K, M, ChannelList)
                            End If
                        Next
                        K = K + 1
                    End If
                Next
                SaveSetting("Power to Win 9.0\Analysis", "LastState\F" & L, "Datum", Folder(I).DatumID)
                SaveSetting("Power to Win 9.0\Analysis", "LastState\F" & L, "Datum Lap", Folder(I).DatumLap)
                L = L + 1
            End If
        Next

        SaveSetting("Power to Win 9.0\Analysis", "LastState", "Current Folder", CF)

        Exit Sub

SaveLastStateError:

        ' Error 5 resumes at the statement after the one that failed, so the save continues; any
        ' other error ends the sub with no message, leaving the settings partly written.
        Select Case Err.Number
            Case 5
                Resume Next
        End Select

    End Sub

End Class
