Imports PLUSManaged
Imports Microsoft.VisualBasic.PowerPacks

' graphics module - general display functions for the graph views

Module modGraphics

#Region "Variables"
    Public Const LEFTLEGEND As Short = 50 ' space reserved for left legend on chart (also used for right legend space when zoomed)
    Public Const TOPLEGEND As Short = 35 ' space reserved for top legend on chart
    Public Const BOTTOMLEGEND As Short = 35 ' space reserved for bottom legend on chart
    Public Const RIGHTLEGEND As Short = 50 ' space reserved for right legend on chart
    Public Const LABELSPACING As Short = 18 ' spacing for axis labels on chart
    Public Const TURNY As Short = 6 ' turn cursor trigger in updown pixels for turning
    Public Const MAXFOLDERNAME As Short = 10 ' maximum length for folder name allowed
    Public Const MAXUNDOLEVELS As Short = 10 ' maximum number of undo levels 
    Public Const GRAPHSAMPLES As Short = 2000 ' maximum samples drawn on graph
    Public Const DATUMXHAIR As Short = 10 ' length of datum marker cross hair in pixels from center
    Public Const EVENTHEIGHT As Short = 5 ' height of event marker in High Resolution Pixels
    Public Const EVENTSPACING As Short = 2 ' spacing between event marker displays 
    Public Const MAXNUMBERMACROS As Short = 20 ' maximum possible number of selection macros ( 0 based - 0 - 19 )

    ' identifiers
    Public Const IDMDIFORM As Short = -2 ' identifier for mdi form when dragging
    Public Const IDFILEFOLDER As Short = -1 ' identifier for file folder when dragging
    ''' <summary>
    ''' MoveCursor compares CurrentPlot with literal 0 and 1, so renumbering these changes which
    ''' plots get a horizontal cursor.
    ''' </summary>
    Public Const IDTIMEPLOT As Short = 0 ' time plot graph identifier
    Public Const IDDISTANCEPLOT As Short = 1 ' distance plot graph identifier
    Public Const IDXYPLOT As Short = 2 ' xy plot graph identifier
    Public Const IDHISTOGRAM As Short = 3 ' histogram identifer
    Public Const IDFREQUENCY As Short = 4 ' frequency plot identifier
    Public Const IDPLOT3D As Short = 5 ' 3D Plot identifier
    Public Const IDNUMERICPLOT As Short = 6 ' numeric plot identifier
    Public Const IDTRACKPLOT As Short = 7 ' track plot identifier
    Public Const IDTRACKREPORT As Short = 8 ' track report identifier
    Public Const IDLOGBOOK As Short = 9 ' logbook report identifier

    Public BandData(5) As Single ' selection band data
    Public BandColor(4) As Integer ' selection band color
    Public xCursor As New LineShape ' x cursor line setup
    Public yCursor As New LineShape ' y cursor line setup
    Public xTrack As New LineShape ' x cursor line setup
    Public yTrack As New LineShape ' y cursor line setup
    Public Groups() As GroupRecord ' group data
    Public HistoArray() As HistoRecord ' histogram data array
    Public AxisXYPlot As Short ' channel index for axis on xy plot
    Public ZoomPercent As Single ' zoom out percentage
    Public ScrollPercent As Single ' scroll % for graph
    Public VerticalGrid As Boolean ' true if vertical grid lines on
    Public HorizontalGrid As Boolean ' true if horizontal grid lines on
    Public TurnMarkerOn As Boolean ' true if turn markers on
    Public ShowStatistics As Boolean ' true if major and minor axis on
    Public VerticalCursor As Boolean ' true if vertical cursor on
    Public HorizontalCursor As Boolean ' true if horizontal cursor on
    Public TrackOnTop As Boolean ' true if track is on top
    Public StatusBarOn As Boolean ' true if status bar is on
    Public ToolBarOn As Boolean ' true is toolbar is on
    Public ProcessBeacon As Boolean ' process data file beacons properly
    Public BandChannel As String ' channel type for band select - longitude or latitude
    Public ScaleMin As Single ' graph parameter min
    Public ScaleMax As Single ' graph parameter max
    Public OnlyFastLaps As Boolean ' only load fastest lap
    Public NumberGroups As Short ' number of groups
    Public EventMarkers As Boolean ' display event limits
    Public ShowFastLap As Boolean ' true is fast lap marker is on
    Public HideTrackButtons As Boolean ' true if track buttons hidden
    Public PrintLegendCount As Short ' number of legends to print
    Public PrintGridStyle As Short ' print grid style for numeric displays
    Public PrintGridColor As Integer ' print grid background color for grid displays
    Public PrintGridCompact As Boolean ' print grid compact
    Public AutoSizeNumeric As Boolean ' auto resize numeric grid
    Public AutoMoveNumeric As Boolean ' auto move numeric grid
    Public AutoMoveTrack As Boolean ' auto move track map during replay
    Public LockCursor As Boolean ' lock cursor to selection
    Public HistoAutoScale As Boolean ' histogram frequency don't exceed 100%
    Public HistoTimeScale As Boolean ' histogram time scale
    Public CurrentPlot As Short ' current plot type
    Public ColorTheme As Short ' current color theme
    Public BackgroundColor As Color ' current background color
    Public ForegroundColor As Color ' current foreground color
    Public CustomBackground As Integer ' custom background color
    Public CustomForeground As Integer ' custom foreground color
    Public NumberOfTiles As Short ' number of tiles for tile display
    Public TileChannels() As Short ' tile channels
    Public MeasureCursor As Boolean ' true if two selection cursor measurement option performed
    Public NumericCursor As Boolean 'true if numerical cursors are visible
    Public AutoFilterET As Boolean ' true is ET limits filtered is the option is set
    Public FillHistogram As Boolean ' true if histogram fill is set
    Public CurrentView As Integer ' current view for sorting view data
    Public SetColorNodes As Boolean ' set color of datum nodes to the standard datum colors
    Public HideDatumNode As Boolean ' true if datum node is hidden
    Public RoadRaceFormat As Boolean ' true is road race format
    Public OpenSetupSheet As Boolean ' true if setup sheet active
    Public LayoutLocked As Boolean ' true if track layout is locked
    Public memoryImage As Bitmap ' bimtap representing control image
    Public MainSplitterSize As Integer ' size of main splitter distance (position)
    Public GraphSplitterSize As Integer ' size of main splitter distance (position)
    Public FolderSplitterSize As Integer ' size of folder splitter distance (position)
    Public CursorSplitterSize As Integer ' size of cursor splitter distance (position)
    Public LiveTimeInterval As Integer ' time interval in milliseconds for live graphs / plots
    Public UserStartTime As Integer ' users start time for run off start of run
    Public UserEndTime As Integer ' users end time for run off start of run determined in milliseconds
    Public EntireOuting As Boolean ' true is entire outing is active
    Public EGTScale As Single ' EGT scaling factor
    Public EGTOffset As Single ' EGT offset value
    Public PRINTLEFTLEGEND As Short ' receives the bitmap of the legend in print/preview
    Public PRINTRIGHTLEGEND As Short ' receives the bitmap of the legend in print/preview
    Public PRINTTOPLEGEND As Short ' receives the bitmap of the legend in print/preview
    Public PRINTBOTTOMLEGEND As Short ' receives the bitmap of the legend in print/preview
    Public OutingID As Integer ' outing index
    Public LapID As Integer ' current lap id for right axis
#End Region

    ' structure for a group of channels
    Public Structure GroupRecord
        ''' <summary>
        ''' Fixed widths set the record size for binary file reads and writes; channel names are 16
        ''' characters, matching FindChannelIndex.
        ''' </summary>
        <VBFixedString(20)> Public Label As String ' group label
        <VBFixedString(16)> Public Channel() As String ' channel names
    End Structure

    ' function to create x and y cursors for different objects
    Public Sub CreateCursors()
        'x cursor
        Dim dockCastX As PowerPacks.ShapeContainer = New PowerPacks.ShapeContainer
        Dim dockCastXT As PowerPacks.ShapeContainer = New PowerPacks.ShapeContainer
        dockCastX.Parent = frmMDIForm.picGraph
        'set the line to be used as cursor
        xCursor.Parent = dockCastX
        xCursor.BorderColor = ForegroundColor
        ' Disabled so the cursor lines don't take mouse input from the picture boxes under them.
        xCursor.Enabled = False
        'set the line to be used as cursor
        yCursor.Parent = dockCastX
        yCursor.BorderColor = ForegroundColor
        yCursor.Enabled = False

        'track cursor 
        dockCastXT.Parent = frmViewTrack.picTrack
        'set the line to be used as cursor
        xTrack.Parent = dockCastXT
        xTrack.Enabled = False
        'set the line to be used as cursor
        yTrack.Parent = dockCastXT
        yTrack.Enabled = False

    End Sub

    ' sub to set a start time on the current file
    ' mimics set beacon code in logger and coded out datum on loading every file during analysis
    Public Sub SetRunStartTime()
        Dim FNum As Integer

        ' if user clicks NO then exit function
        If MsgBox("Set Start Time at : " & LTrim(FormatTime(Folder(FID).File(CID).CurrentTime)), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Start Run Time") = MsgBoxResult.No Then Exit Sub
        ' get the next free file to use
        FNum = FreeFile() ' returns a free file id from file system
        ' opens a file for input/output
        FileOpen(FNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
        Seek(FNum, 1) ' 1 for binary mode index starts at 1 not 0
        ' read the logger header information
        FileGet(FNum, LoggerHeader)
        ' The new run start is kept both in memory and in the file header, so it survives
        ' reloading the file.
        Folder(FID).File(CID).RunStartTime = Folder(FID).File(CID).CurrentTime
        LoggerHeader.RunStartTime = Folder(FID).File(CID).CurrentTime
        ' FileGet left the file position after the header, so seeking back to 1 is needed for
        ' FilePut to overwrite the header in place.
        Seek(FNum, 1) ' 1 for binary mode index starts at 1 not 0
        ' now update the current header ready for the next read.
        FilePut(FNum, LoggerHeader)
        FileClose(FNum)
        ' change the start and end times to reflect start of run
        Folder(FID).File(CID).StartTime = Folder(FID).File(CID).RunStartTime + UserStartTime
        Folder(FID).File(CID).EndTime = Folder(FID).File(CID).RunStartTime + UserEndTime
        'redraw windows
        DataFolder.RedrawOpenWindows()
    End Sub

    ' function to insert a beacon into the current data file
    Public Function InsertBeacon() As Boolean
        ' Holds at most 256 lap boundaries (0 to 255), including the one added here.
        Dim TagLapTimes(255) As Integer
        Dim Current As Short, Dim1 As Short, Flipped As Short, j As Short
        Dim FNum As Short, NumLaps As Short, CurrLap As Short, Temp As Short
        Dim Shift As Integer
        Dim Temp1 As Integer, LoadLaps() As Boolean

        On Error GoTo ErrorTrap

        InsertBeacon = False
        'ask user to confirm beacon insertion
        If MsgBox("Insert a Beacon at time : " & LTrim(FormatTime(Folder(FID).File(CID).CurrentTime)), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Insert Beacon") = MsgBoxResult.No Then Exit Function
        CurrLap = Folder(FID).File(CID).CurrentLap
        NumLaps = Folder(FID).File(CID).LapCount ' total laps in current file
        ' LapData has LapCount + 1 entries; the last one holds the end time of the final lap.
        For j = 0 To NumLaps
            TagLapTimes(j) = Folder(FID).File(CID).LapData(j).LapTimes
        Next j

        ' Cursor times of 1000 ms or less insert nothing and the function returns without a
        ' message.
        If Folder(FID).File(CID).CurrentTime > 1000 Then  ' add the beacon to the current display lap so accommodate test beacon before start of lap
            NumLaps = NumLaps + 1
            ' The cursor time is relative to the start of the displayed lap, so the start of the
            ' current lap is added to get a time from the start of the outing. Example: a lap
            ' starting at 61000 ms with the cursor at 12500 ms gives a beacon at 73500 ms.
            TagLapTimes(NumLaps) = Folder(FID).File(CID).CurrentTime + TagLapTimes(CurrLap)
            ' resort the data with the new tagged lap times
            Do
                Flipped = 0
                For Current = 0 To NumLaps - 1
                    If TagLapTimes(Current) > TagLapTimes(Current + 1) Then
                        Temp1 = TagLapTimes(Current)
                        TagLapTimes(Current) = TagLapTimes(Current + 1)
                        TagLapTimes(Current + 1) = Temp1
                        Flipped = Current
                    End If
                Next Current
            Loop While Flipped

            'then erase all laps to load status, and recall currentlap
            ReDim LoadLaps(Folder(FID).File(CID).TotalChannels)
            For Dim1 = 0 To Folder(FID).File(CID).TotalChannels - 1
                LoadLaps(Dim1) = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Dim1).Displayed
            Next Dim1
            'erase laps if previously loaded
            For Current = 0 To Folder(FID).File(CID).LapCount
                If Folder(FID).File(CID).LapData(Current).Loaded Then
                    'unload lap and set load status to FALSE
                    For Dim1 = 0 To Folder(FID).File(CID).TotalChannels - 1
                        Folder(FID).File(CID).LapData(Current).Channel(Dim1).Displayed = False
                    Next Dim1
                    Folder(FID).File(CID).LapData(Current).Loaded = False
                End If
            Next Current
            ' Then reload the laps with the tagged lap times
            Folder(FID).File(CID).LapCount = NumLaps
            ' ReDim without Preserve clears every lap record. Loaded flags, channel arrays and
            ' colours must all be rebuilt after this point.
            ReDim Folder(FID).File(CID).LapData(NumLaps)
            For Current = 0 To NumLaps
                ' Each lap needs its own channel array, sized from TotalChannels, before
                ' GetLapDistances or the colour reload index into it.
                ReDim Folder(FID).File(CID).LapData(Current).Channel(Folder(FID).File(CID).TotalChannels)
            Next Current
            ' reset the tagged lap times to the lap times
            For Current = 0 To NumLaps
                Folder(FID).File(CID).LapData(Current).LapTimes = TagLapTimes(Current)
            Next Current
            'find the fastest lap
            FindFastestLap(CID)
            ' The data file stays open through GetLapDistances and the header rewrite below, and
            ' is closed only after the header is put back.
            FNum = FreeFile()
            ' open file and set distances and alignment channel
            FileOpen(FNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
            'reload the laps to get the new distances
            GetLapDistances(CID, FNum)
            'then find channel minimum and maximum values
            LoadChannelColors() ' update the current palette for the new data fil
            If EntireOuting Then
                Folder(FID).File(CID).CurrentLap = 0
            Else
                ' In lap view the beacon falls inside the current lap, so after the sort the part
                ' starting at the beacon is the next lap index.
                Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).CurrentLap + 1
            End If
            'then reset the load conditions
            For Dim1 = 0 To UBound(LoadLaps) - 1
                Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Dim1).Displayed = LoadLaps(Dim1)
            Next Dim1
            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
            ' reput all current onscreen/hidden page true/false to stop double beep
            ResetCurrentIDFlags()
            Seek(FNum, 1) ' 1 for binary mode index starts at 1 not 0
            ' read the logger header information
            FileGet(FNum, LoggerHeader)
            If Folder(FID).File(CID).CyclicCounter > 0 Then
                ' Shift turns in-memory lap times back into the logger's own time base: the header
                ' timer minus its rollover count divided by the cyclic counter. A zero cyclic
                ' counter skips the division and writes the times unshifted.
                Shift = CInt(LoggerHeader.Timer32Bit - (LoggerHeader.Rollover / Folder(FID).File(CID).CyclicCounter))
            Else
                Shift = 0
            End If

            LoggerHeader.LapCount = NumLaps
            For Temp = 0 To NumLaps - 1
                ' Header lap entry n takes in-memory boundary n + 1, so the header index runs one
                ' behind the in-memory lap index, and the Shift offset is added to each.
                LoggerHeader.LapTimes(Temp) = TagLapTimes(Temp + 1) + Shift
            Next Temp
            ' FileGet moved the position past the header, so it must go back to 1 or FilePut would
            ' write after the header instead of over it.
            Seek(FNum, 1) ' 1 for binary mode index starts at 1 not 0
            ' now update the current header ready for the next read.
            FilePut(FNum, LoggerHeader)
            FileClose(FNum)
            'clean up the start of the file when it is reloaded again.
            DataFolder.LoadTreeData()
            InsertBeacon = True
        End If
        Exit Function
ErrorTrap:
        If FNum > 0 Then FileClose(FNum)
        MsgBox("Error updating beacon data", MsgBoxStyle.Exclamation, "Insert Beacon")
        Exit Function
    End Function

    ' sub to save the GPS data from the lap to the file header
    Public Sub SaveGPSData()
        Dim Temp As Short, Temp1 As Short, Temp2 As Short, dVal As Single
        Dim JJJ As Integer

        On Error GoTo ErrorTrap

        Temp = Folder(FID).File(CID).GPSLatChannel
        Temp1 = Folder(FID).File(CID).GPSLongChannel
        Temp2 = Folder(FID).File(CID).GPSAltChannel

        If Temp <> -1 Then
            ' Channel frequency is in samples per millisecond, so time × frequency gives the
            ' sample index. Example: 0.1 per ms (100 Hz) at 2500 ms gives sample 250.
            JJJ = CInt(Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(Temp).Frequency))
            dVal = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Temp).CalData(JJJ)
        End If
        If Temp1 <> -1 Then
            JJJ = CInt(Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(Temp1).Frequency))
            dVal = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Temp1).CalData(JJJ)
        End If
        If Temp2 <> -1 Then
            JJJ = CInt(Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(Temp2).Frequency))
            dVal = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Temp2).CalData(JJJ)
        End If
        Exit Sub
ErrorTrap:
    End Sub

    Public Sub SetChannelColors()
        Dim Temp As Short, Temp1 As Short, Temp2 As Short, ChColor As Short
        Dim fStart As Boolean

        On Error GoTo ErrorTrap

        fStart = False
        'then a tag module has been selected - cycle through rest of
        For Temp = 0 To 15
            If Folder(FID).File(Temp).FileLoaded Then
                For Temp1 = 0 To Folder(FID).File(Temp).LapCount - 1
                    If Folder(FID).File(Temp).LapData(Temp1).Loaded Then
                        For Temp2 = 0 To Folder(FID).File(Temp).TotalChannels - 1
                            If Folder(FID).File(Temp).LapData(Temp1).Channel(Temp2).Displayed Then
                                If fStart Then
                                    Folder(FID).File(Temp).LapData(Temp1).Channel(Temp2).Color = NextColor(ChColor)
                                Else
                                    Folder(FID).File(Temp).LapData(Temp1).Channel(Temp2).Color = Folder(FID).File(Temp).Channel(Temp2).ChlColor
                                End If
                                ChColor = Folder(FID).File(Temp).LapData(Temp1).Channel(Temp2).Color
                            End If
                        Next Temp2
                        ' Set after the first loaded lap, even if it showed no channels, so later
                        ' laps always cycle colours.
                        fStart = True
                    End If
                Next Temp1
            End If
        Next Temp
        Exit Sub
ErrorTrap:
    End Sub

    Public Function GetColorPalette(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short) As Integer
        On Error GoTo ErrorTrap

        ' A lap colour of -1 means each channel uses its own colour; any other value colours the
        ' whole lap. LoadChannelColors sets -1.
        If Folder(FID).File(ID).LapData(lap).LapColor = -1 Then
            Return ColorPalette(Folder(FID).File(ID).LapData(lap).Channel(ch).Color)
        Else
            Return ColorPalette(Folder(FID).File(ID).LapData(lap).LapColor)
        End If
        Exit Function
ErrorTrap:
        Return 0
    End Function

    ' function that returns the distance covered in the current lap at time t
    Public Function GetCurrentDistance(ByVal ID As Short, ByVal t As Single) As Single
        Dim dValue, dIndex As Single, Temp As Short, lap As Short

        On Error GoTo ErrorTrap

        Temp = Folder(FID).File(ID).DistanceChannel
        If Temp <> -1 Then
            lap = Folder(FID).File(ID).CurrentLap
            CalibrateChannel(ID, lap, Temp)
            ' Linear interpolation between the two samples around t. Example: 0.1 samples per ms
            ' at t = 2537 gives index 253 and fraction 0.7. The result is CalData(253) + 0.7 ×
            ' (CalData(254) − CalData(253)), minus the lap start distance.
            dIndex = Int(t * Folder(FID).File(ID).Channel(Temp).Frequency)
            ' The upper test is strictly below UBound so index + 1 is always valid. Times outside
            ' the data give the last sample's distance.
            If dIndex >= 0 And dIndex < UBound(Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData) Then
                dValue = t * Folder(FID).File(ID).Channel(Temp).Frequency - dIndex
                dValue = dValue * (Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData(dIndex + 1) - Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData(dIndex))
                ' Distances holds the distance at the start of the lap, so the result is distance
                ' within the lap, not within the outing.
                GetCurrentDistance = Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData(dIndex) + dValue - Folder(FID).File(ID).LapData(lap).Distances
            Else
                dIndex = UBound(Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData)
                GetCurrentDistance = Folder(FID).File(ID).LapData(lap).Channel(Temp).CalData(dIndex) - Folder(FID).File(ID).LapData(lap).Distances
            End If
        Else
            GetCurrentDistance = 0
        End If
        Exit Function
ErrorTrap:
        GetCurrentDistance = 0
    End Function


    ' function that returns the distance covered at the current time passed in the file the current lap
    Public Function GetDeltaValue(ByVal t As Integer, ByVal ID As Short, ByVal lap As Short, ByVal ch As Short) As Single
        Dim ddIndex As Single, dIndex As Integer

        ' Returns only the interpolated step above CalData(index), not the channel value.
        ' Out-of-range times return 0.
        dIndex = CInt(Int(t * Folder(FID).File(ID).Channel(ch).Frequency))
        If dIndex >= 0 And dIndex < UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData) Then
            ddIndex = t * Folder(FID).File(ID).Channel(ch).Frequency - dIndex
            GetDeltaValue = ddIndex * (Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(dIndex + 1) - Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(dIndex))
        Else
            GetDeltaValue = 0
        End If
    End Function

    ' function to accept a time value and return it as either a time value or a speed value
    ' depending on the status of the 'Average Speed' button
    Public Function GetTimeOrSpeed(ByVal t As Integer) As String
        If AverageSpeed And OfficialLength > 0 Then
            ' A zero or negative time gives an empty string instead of dividing by zero.
            If t > 0 Then
                ' Times are in milliseconds and an hour is 3,600,000 ms, so this is length units
                ' per hour. Example: length 2.5 over 90000 ms gives 100.
                GetTimeOrSpeed = LTrim(FormatDecimal(OfficialLength * 3600000 / t))
            Else
                GetTimeOrSpeed = ""
            End If
        Else
            GetTimeOrSpeed = LTrim(FormatTime(t))
        End If
    End Function

    ' sub to calculate and return the offset which requires taking into account tile and layer
    ' structure
    Public Function GetYOffset(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByVal SourceDim As Integer) As Integer
        If TileGraphs Then
            ' Tile 0 sits at the top: the offset is measured up from the bottom of the plot area.
            ' Example: 400 px, 4 tiles, TileIndex 1 gives (400 × 2) / 4 = 200.
            GetYOffset = CInt((SourceDim * (NumberOfTiles - Folder(FID).File(ID).LapData(lap).Channel(ch).TileIndex - 1)) / NumberOfTiles)
        Else
            GetYOffset = 0
        End If
    End Function

    ' function that returns the amount of memory being used by the data structure
    Public Function MemoryInUse() As Single
        Dim Temp As Short, Temp1 As Short, Temp2 As Short, Temp3 As Short
        Dim Total As Double

        On Error GoTo ErrorTrap

        Total = 0
        For Temp = 0 To 15
            If Folder(Temp).FolderLoaded Then
                For Temp1 = 0 To 15
                    If Folder(Temp).File(Temp1).FileLoaded Then
                        ' Lap indexes run to LapCount − 1 because LapData(LapCount) only closes
                        ' the last lap.
                        For Temp2 = 0 To Folder(Temp).File(Temp1).LapCount - 1
                            For Temp3 = 0 To Folder(Temp).File(Temp1).TotalChannels - 1
                                If Folder(Temp).File(Temp1).LapData(Temp2).Channel(Temp3).Loaded Then
                                    Total = Total + UBound(Folder(Temp).File(Temp1).LapData(Temp2).Channel(Temp3).CalData)
                                End If
                            Next Temp3
                        Next Temp2
                    End If
                Next Temp1
            End If
        Next Temp
        ' Samples are Single, 4 bytes each. The count comes from each loaded channel's CalData
        ' upper bound.
        MemoryInUse = CSng(Total * 4)
        Exit Function
ErrorTrap:
    End Function

    ' function to find the next color in the cycle lap and return it
    Public Function NextColor(ByVal Index As Short) As Short
        Index = Index + 1
        ' The colour cycle is 0 to 19; 19 wraps to 0.
        If Index > 19 Then Index = 0
        NextColor = Index
    End Function

    ' sub to add a new configuration to the file always added at the last position
    Public Sub AddConfiguration()
        Dim FNum As Short, ConfigFile As String
        Dim LoadChannel As Integer

        On Error GoTo ErrorTrap
        'get the configuration header information
        ConfigFile = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        FNum = FreeFile()
        'open the header file
        FileOpen(FNum, ConfigFile, OpenMode.Binary)
        'set up the new channel record at the end of the definitions
        LoadChannel = DefRecordCount
        ChlData.RecordNumber = LoadChannel
        ChlData.Units = ""
        ChlData.LowerLimit = 0
        ChlData.UpperLimit = 5
        ChlData.FilterPoints = 0
        ChlData.Security_Renamed = 0
        ChlData.AutoScale = 0
        ChlData.Type = 0
        ChlData.Decimals = 1
        ChlData.ChlColor = 0
        ChlData.DataLength = 2
        ChlData.EventLimit = 0
        ChlData.EventHigh = 5
        ChlData.EventMarker = False
        ChlData.EventType = 0
        ChlData.FilterType = 0
        ChlData.FilterWindow = 0
        ChlData.FilterKernel = 0
        ChlData.FilterLow = 500
        ChlData.FilterHigh = 1000
        ChlData.Precision = 0
        ChlData.ScreenMin = 0
        ChlData.ScreenMax = 100
        ChlData.FFTLowerLimit = 0
        ChlData.FFTUpperLimit = 100
        ChlData.FFTAutoScale = True
        ChlData.FFTDecimals = 1
        'seek the correct reecord in the file and write it
        Seek(FNum, Len(tHeader) + LoadChannel * Len(ChlData) + 1)
        FilePut(FNum, ChlData)
        FileClose(FNum)
        ' The definitions are re-read so the in-memory list includes the record just written.
        ReadConfiguration()
        Exit Sub
ErrorTrap:
        If FNum > 0 Then FileClose(FNum)
        MsgBox("Error adding configuration - " & Format(LoadChannel, "000"), MsgBoxStyle.Exclamation, "Add Configuration")
    End Sub

    ' function to return the y position of a value for a channel on the time graph
    Public Function CurrentChannelTimeYPos(ByVal ch As Short, ByVal cv As Single) As Integer
        Dim Curr As Single, SourcePosy As Integer, YOffset As Integer, lap As Short

        On Error GoTo ErrorTrap

        SourcePosy = frmMDIForm.picGraph.Height
        lap = Folder(FID).File(CID).CurrentLap
        'get the scale factor
        If Folder(FID).File(CID).Channel(ch).TimeUpperScale - Folder(FID).File(CID).Channel(ch).TimeLowerScale > 0 Then
            ' Pixels per channel unit over the plot height between the legends. Example: picture
            ' height 470 leaves 400 px; scale 0 to 100 gives 4 px per unit, so value 25 lands at
            ' 470 − 35 − 100 = 335.
            Curr = (SourcePosy - TOPLEGEND - BOTTOMLEGEND) / (Folder(FID).File(CID).Channel(ch).TimeUpperScale - Folder(FID).File(CID).Channel(ch).TimeLowerScale)
            YOffset = GetYOffset(CID, lap, ch, SourcePosy - TOPLEGEND - BOTTOMLEGEND)
            If TileGraphs Then Curr = Curr / NumberOfTiles
        Else
            ' A zero or reversed scale range gives factor 0, which places every value on the
            ' bottom edge of the plot.
            Curr = 0
        End If
        CurrentChannelTimeYPos = CInt(SourcePosy - TOPLEGEND - YOffset - (cv - Folder(FID).File(CID).Channel(ch).TimeLowerScale) * Curr)
        Exit Function
ErrorTrap:
        Exit Function
    End Function

    ' sub to save the configuration of a channel to its record in the file
    Public Sub SaveConfiguration(ByVal Index As Short)
        Dim ConfigFile As String, LoadChannel As Integer, FNum As Short

        ConfigFile = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        FNum = FreeFile()
        'open the header file
        FileOpen(FNum, ConfigFile, OpenMode.Binary)
        ChlData.Label = Folder(FID).File(CID).Channel(Index).Label
        ChlData.Units = Folder(FID).File(CID).Channel(Index).Units
        ChlData.LowerLimit = Folder(FID).File(CID).Channel(Index).LowerLimit
        ChlData.UpperLimit = Folder(FID).File(CID).Channel(Index).UpperLimit
        ChlData.FilterPoints = Folder(FID).File(CID).Channel(Index).FilterPoints
        ' Security is always written as 0 here, whatever the channel held.
        ChlData.Security_Renamed = 0
        ChlData.AutoScale = Folder(FID).File(CID).Channel(Index).AutoScale
        ChlData.Type = Folder(FID).File(CID).Channel(Index).Type
        ChlData.Decimals = Folder(FID).File(CID).Channel(Index).Decimals
        ChlData.ChlColor = Folder(FID).File(CID).Channel(Index).ChlColor
        ChlData.DataLength = Folder(FID).File(CID).Channel(Index).DataLength
        ChlData.DefID = Folder(FID).File(CID).Channel(Index).DefID
        ChlData.RecordNumber = Folder(FID).File(CID).Channel(Index).RecordNumber
        ChlData.EventLimit = Folder(FID).File(CID).Channel(Index).EventLimit
        ChlData.EventHigh = Folder(FID).File(CID).Channel(Index).EventHigh
        ChlData.EventMarker = Folder(FID).File(CID).Channel(Index).EventMarker
        ChlData.EventType = Folder(FID).File(CID).Channel(Index).EventType
        ChlData.FilterType = Folder(FID).File(CID).Channel(Index).FilterType
        ChlData.FilterWindow = Folder(FID).File(CID).Channel(Index).FilterWindow
        ChlData.FilterKernel = Folder(FID).File(CID).Channel(Index).FilterKernel
        ChlData.FilterLow = Folder(FID).File(CID).Channel(Index).FilterLow
        ChlData.FilterHigh = Folder(FID).File(CID).Channel(Index).FilterHigh
        ChlData.Precision = Folder(FID).File(CID).Channel(Index).Precision
        ChlData.ScreenMin = Folder(FID).File(CID).Channel(Index).ScreenMin
        ChlData.ScreenMax = Folder(FID).File(CID).Channel(Index).ScreenMax
        ChlData.FFTLowerLimit = Folder(FID).File(CID).Channel(Index).FFTLowerLimit
        ChlData.FFTUpperLimit = Folder(FID).File(CID).Channel(Index).FFTUpperLimit
        ChlData.FFTAutoScale = Folder(FID).File(CID).Channel(Index).FFTAutoScale
        ChlData.FFTDecimals = Folder(FID).File(CID).Channel(Index).FFTDecimals
        ' The record goes back to the slot it was read from, given by RecordNumber, not by its
        ' position in the file's channel list.
        LoadChannel = Folder(FID).File(CID).Channel(Index).RecordNumber
        'seek the correct reecord in the file and write it
        Seek(FNum, Len(tHeader) + LoadChannel * Len(ChlData) + 1)
        FilePut(FNum, ChlData)
        FileClose(FNum)
        ReadConfiguration()
    End Sub

    ' function to return a formatted decimal string dependent upon the decimal placing for the channel
    Public Function FormatDPS(ByVal ID As Short, ByVal ch As Short, ByVal num As Single) As String

        On Error GoTo ErrorTrap

        Select Case Folder(FID).File(ID).Channel(ch).Decimals
            Case 0
                FormatDPS = Format(num, "0")
            Case 1
                FormatDPS = Format(num, "0.0")
            Case 2
                FormatDPS = Format(num, "0.00")
            Case 3
                FormatDPS = Format(num, "0.000")
            ' Any decimals setting above 3 shows 4 places.
            Case Else
                FormatDPS = Format(num, "0.0000")
        End Select
        ' Non-negative numbers get a leading space so they line up with negative numbers showing a
        ' minus sign.
        If num >= 0 Then
            FormatDPS = " " & FormatDPS
        End If
        Exit Function
ErrorTrap:
        FormatDPS = " - "
    End Function

    ' function to return a formatted FFT decimal string dependent upon the decimal placing for the channel
    Public Function FormatFFTDPS(ByVal ID As Short, ByVal ch As Short, ByVal num As Single) As String
        On Error GoTo ErrorTrap

        Select Case Folder(FID).File(ID).Channel(ch).FFTDecimals
            Case 0 : FormatFFTDPS = Format(num, "0")
            Case 1 : FormatFFTDPS = Format(num, "0.0")
            Case 2 : FormatFFTDPS = Format(num, "0.00")
            Case 3 : FormatFFTDPS = Format(num, "0.000")
            Case Else : FormatFFTDPS = Format(num, "0.0000")
        End Select
        If num >= 0 Then FormatFFTDPS = " " & FormatFFTDPS

        Exit Function
ErrorTrap:
        FormatFFTDPS = " - "
    End Function

    ' function that returns the displayed channel with the highest frequency
    Public Function FastestChannel(ByVal ID As Short, ByVal lap As Short) As Short
        Dim FTemp As Single
        Dim Index As Short

        ' Starting at 0.001 means channels at 1 Hz or slower are never chosen. With no such
        ' displayed channel the result is 0.
        FTemp = 0.001
        For Index = 0 To Folder(FID).File(ID).TotalChannels - 1
            If Folder(FID).File(ID).LapData(lap).Channel(Index).Displayed Then
                If Folder(FID).File(ID).Channel(Index).Frequency > FTemp Then
                    FTemp = Folder(FID).File(ID).Channel(Index).Frequency
                    FastestChannel = Index
                End If
            End If
        Next Index
    End Function

    ' function to set scale values for the fft
    Public Function FFTScaleValues(ByVal ID As Short, ByVal lap As Short, ByVal Samples As Integer, ByVal ch As Short, ByVal SourceDim As Integer) As Single
        Dim Max, Min, dDiff, TimeScale, Temp3 As Single, Temp1, m As Short

        On Error GoTo ErrorTrap

        If Folder(FID).File(ID).Channel(ch).FFTAutoScale Then
            Max = 0
            Min = 1000000.0
            ' Only the first half of the FFT output is scanned for the range.
            For m = 0 To Samples / 2 - 1
                Temp3 = Folder(FID).File(ID).LapData(lap).Channel(ch).FFTData(m)
                If Temp3 > Max Then Max = Temp3
                If Temp3 < Min Then Min = Temp3
            Next m

            ' Nice-scale rule: the span is padded by 25%, brought into 0 to 10 by powers of ten,
            ' then rounded to a round step. Example: min 3, max 47 gives 55, then 5.5 with power
            ' 1, so 50. Lower = Int(3 / 5) × 5 = 0, upper = 50.
            dDiff = (Max - Min) * 1.25
            Temp1 = 0
            While dDiff >= 10
                dDiff = dDiff / 10
                Temp1 = Temp1 + 1
            End While
            ' Case ranges share end points and the first match wins; exactly 0.25 takes 0.125.
            Select Case dDiff
                Case 0 To 0.25 : TimeScale = 0.125 * 10 ^ CDbl(Temp1)
                Case 0.25 To 0.75 : TimeScale = 0.5 * 10 ^ CDbl(Temp1)
                Case 0.75 To 1.75 : TimeScale = 1.0 * 10 ^ CDbl(Temp1)
                Case 1.75 To 2.25 : TimeScale = 2.0 * 10 ^ CDbl(Temp1)
                Case 2.25 To 3.75 : TimeScale = 2.5 * 10 ^ CDbl(Temp1)
                Case 3.75 To 6.25 : TimeScale = 5 * 10 ^ CDbl(Temp1)
                Case 6.25 To 8.75 : TimeScale = 7.5 * 10 ^ CDbl(Temp1)
                Case 8.75 To 10 : TimeScale = 10 * 10 ^ CDbl(Temp1)
            End Select

            ' The lower bound is rounded down to a tenth of the full span, so gridlines fall on
            ' round values.
            Folder(FID).File(ID).Channel(ch).FFTLowerScale = Int(Min / (TimeScale / 10)) * (TimeScale / 10)
            Folder(FID).File(ID).Channel(ch).FFTUpperScale = Folder(FID).File(ID).Channel(ch).FFTLowerScale + TimeScale
        Else
            Folder(FID).File(ID).Channel(ch).FFTUpperScale = Folder(FID).File(ID).Channel(ch).FFTUpperLimit
            Folder(FID).File(ID).Channel(ch).FFTLowerScale = Folder(FID).File(ID).Channel(ch).FFTLowerLimit
        End If
        If (Folder(FID).File(ID).Channel(ch).FFTUpperScale - Folder(FID).File(ID).Channel(ch).FFTLowerScale) <> 0 Then
            ' Returns pixels per unit. A zero range returns 0 instead of dividing by zero.
            FFTScaleValues = CSng(SourceDim / (Folder(FID).File(ID).Channel(ch).FFTUpperScale - Folder(FID).File(ID).Channel(ch).FFTLowerScale))
        Else
            FFTScaleValues = 0
        End If
        If TileGraphs Then
            FFTScaleValues = FFTScaleValues / NumberOfTiles
        End If
        Exit Function
ErrorTrap:
        FFTScaleValues = 0
        ' On any error the scale falls back to −1 to 1 so later drawing still has a nonzero range.
        Folder(FID).File(ID).Channel(ch).FFTUpperScale = 1
        Folder(FID).File(ID).Channel(ch).FFTLowerScale = -1
        Exit Function
    End Function

    ' sub to modify the graph parameters
    Public Sub GraphParameters()
        Dim Temp As Single, Index As Short, ch As Short

        On Error GoTo ErrorTrap

        ' puts current values into min and max text boxes depending upon selection type
        Select Case CurrentPlot
            Case IDTIMEPLOT, IDDISTANCEPLOT
                ' Start and end times are kept in milliseconds; the dialog works in seconds.
                ScaleMin = Folder(FID).File(CID).StartTime / 1000
                ScaleMax = Folder(FID).File(CID).EndTime / 1000
                ' xy plot sets current min max for the x axis
            Case IDXYPLOT
                ch = FindChannelIndex(FID, CID, AxisXYChannel)
                ScaleMin = Folder(FID).File(CID).Channel(ch).TimeLowerScale
                ScaleMax = Folder(FID).File(CID).Channel(ch).TimeUpperScale
                ' x axis of histogram sets current min max for the x axis
            Case IDHISTOGRAM
                ScaleMin = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TimeLowerScale
                ScaleMax = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TimeUpperScale
            Case IDFREQUENCY
                ' EndFrequency is the full span, shown in the dialog as ± half of it.
                ScaleMin = -Folder(FID).EndFrequency / 2
                ScaleMax = Folder(FID).EndFrequency / 2
            Case Else
                ScaleMin = Folder(FID).File(CID).StartTime / 1000
                ScaleMax = Folder(FID).File(CID).EndTime / 1000
        End Select

        If frmChlParameters.ShowDialog = DialogResult.OK Then
            '' checks to see if min and max values are sensible
            '' sets values to min and max values is channel has scale parameters
            Select Case CurrentPlot
                Case IDTIMEPLOT, IDDISTANCEPLOT
                    ' A max not above min is ignored and nothing changes.
                    If ScaleMax > ScaleMin Then
                        ' The undo snapshot is taken before the clamped times replace the old
                        ' ones.
                        SaveUndoTimes()
                        ' The window is clamped to 0 up to the longest lap's duration. A negative
                        ' max is taken as the full length.
                        Temp = FindMaxEndTime() / 1000
                        If ScaleMin < 0 Then ScaleMin = 0
                        If ScaleMin > Temp Then ScaleMin = Temp
                        Folder(FID).File(CID).StartTime = CInt(ScaleMin * 1000)
                        If ScaleMax < 0 Then ScaleMax = Temp
                        If ScaleMax > Temp Then ScaleMax = Temp
                        Folder(FID).File(CID).EndTime = CInt(ScaleMax * 1000)
                    End If
                Case IDXYPLOT
                    If ScaleMax > ScaleMin Then
                        ' XY and histogram limits go to the same-labelled channel in every loaded
                        ' file, so all files share one axis.
                        For Index = 0 To 15
                            If Folder(FID).File(Index).FileLoaded Then
                                ch = FindChannelIndex(FID, Index, AxisXYChannel)
                                If ch <> -1 Then
                                    Folder(FID).File(Index).Channel(ch).LowerLimit = ScaleMin
                                    Folder(FID).File(Index).Channel(ch).UpperLimit = ScaleMax
                                End If
                            End If
                        Next Index
                    End If
                Case IDHISTOGRAM
                    If ScaleMax > ScaleMin Then
                        For Index = 0 To 15
                            If Folder(FID).File(Index).FileLoaded Then
                                ch = FindChannelIndex(FID, Index, Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TagID)
                                If ch <> -1 Then
                                    Folder(FID).File(Index).Channel(ch).LowerLimit = ScaleMin
                                    Folder(FID).File(Index).Channel(ch).UpperLimit = ScaleMax
                                End If
                            End If
                        Next Index
                    End If
                Case IDFREQUENCY
                    If ScaleMax > ScaleMin Then
                        ' Capped at 1000 before doubling, so EndFrequency never exceeds 2000.
                        If ScaleMax > 1000 Then ScaleMax = 1000
                        Folder(FID).StartFrequency = 0
                        Folder(FID).EndFrequency = ScaleMax * 2
                        Folder(FID).FreqScaleChanged = True
                    End If
            End Select
            ' Cached min, max and average values depend on the window, so they are flagged for
            ' recalculation before the redraw.
            ResetMinMaxAvgFlags()
            DataFolder.RedrawOpenWindows()
        End If
        Exit Sub
ErrorTrap:
    End Sub

    ' function to find the maximum end time from all the loaded files in the current folder
    Public Function FindMaxEndTime() As Single
        Dim lap, LongID As Short
        ' find the longest lap
        On Error GoTo ErrorTrap

        LongID = Folder(FID).LongestID
        lap = Folder(FID).LongestLap
        If EntireOuting Then
            ' Outing view measures from the longest lap's start to the last boundary,
            ' LapData(LapCount), which ends the final lap.
            FindMaxEndTime = Folder(FID).File(LongID).LapData(Folder(FID).File(LongID).LapCount).LapTimes - Folder(FID).File(LongID).LapData(lap).LapTimes
        Else
            ' Lap view measures the duration of the longest lap only.
            FindMaxEndTime = Folder(FID).File(LongID).LapData(lap + 1).LapTimes - Folder(FID).File(LongID).LapData(lap).LapTimes
        End If
        Exit Function
ErrorTrap:
    End Function

    ' function to find the end time of a lap in a file
    Public Function FindEndTime(ByVal ID As Short, ByVal lap As Short) As Single

        On Error GoTo ErrorTrap

        If EntireOuting Then
            FindEndTime = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes - Folder(FID).File(ID).LapData(lap).LapTimes
        Else
            FindEndTime = Folder(FID).File(ID).LapData(lap + 1).LapTimes - Folder(FID).File(ID).LapData(lap).LapTimes
        End If
        Exit Function
ErrorTrap:
    End Function

    Public Function FindEndDistance() As Single
        Dim lap, ID As Short

        ID = Folder(FID).LongestID
        lap = Folder(FID).LongestLap

        If EntireOuting Then
            FindEndDistance = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).Distances - Folder(FID).File(ID).LapData(lap).Distances
        Else
            FindEndDistance = Folder(FID).File(ID).LapData(lap + 1).Distances - Folder(FID).File(ID).LapData(lap).Distances
        End If
    End Function

    ' function that return the current time based on the current distance covered
    Public Function GetCurrentTime(ByVal ID As Short, ByVal lap As Short, ByVal d As Single) As Single
        Dim ch As Short, SubStep As Single, dIndex, Delta_Renamed As Single, CurrentDistance As Single
        Dim LowTime, HighTime As Single
        Dim Index, LowIndex, HighIndex, TimeStep, Temp As Integer

        On Error GoTo ErrorTrap

        ' get the distance channel for ID
        ch = Folder(FID).File(ID).DistanceChannel
        If ch <> -1 Then
            LowTime = 0
            HighTime = FindMaxEndTime()
            CalibrateChannel(ID, lap, ch)
            ' The target is turned into an outing distance, because CalData holds distance from
            ' the start of the file.
            CurrentDistance = d + Folder(FID).File(ID).LapData(lap).Distances
            'issue were graph is not in step with cursor
            Temp = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
            LowIndex = CInt(Int(LowTime * Folder(FID).File(ID).Channel(ch).Frequency))
            HighIndex = CInt(Int(HighTime * Folder(FID).File(ID).Channel(ch).Frequency))
            ' Coarse pass: the span is split into 20 slices and the first slice whose end reaches
            ' the target is kept.
            SubStep = (HighTime - LowTime) / 20
            Delta_Renamed = LowTime + SubStep
            'find the time based ordinate for the CurrentDistance
            For Index = 0 To 19
                TimeStep = CInt(Int(Delta_Renamed * Folder(FID).File(ID).Channel(ch).Frequency))
                If TimeStep > Temp Then TimeStep = Temp
                If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(TimeStep) >= CurrentDistance Then
                    LowIndex = CInt(Int(LowTime * Folder(FID).File(ID).Channel(ch).Frequency))
                    HighIndex = CInt(Int(Delta_Renamed * Folder(FID).File(ID).Channel(ch).Frequency))
                    Exit For
                Else
                    LowTime = LowTime + SubStep
                    Delta_Renamed = Delta_Renamed + SubStep
                End If
            Next Index
            'find the slice
            If LowIndex > Temp Then LowIndex = Temp
            If HighIndex > Temp Then HighIndex = Temp
            ' If the target distance is never reached, the result is the lap's end time.
            GetCurrentTime = CSng(FindEndTime(ID, lap))
            ' Fine pass: linear scan inside the chosen slice, then interpolation between the two
            ' samples around the target.
            For Index = LowIndex + 1 To HighIndex
                If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(Index) >= CurrentDistance Then
                    Delta_Renamed = CurrentDistance - Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(Index)
                    dIndex = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(Index) - Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(Index - 1)
                    ' Two equal samples skip the division so the result is the whole sample index.
                    If dIndex > 0 Then Delta_Renamed = Delta_Renamed / dIndex
                    Delta_Renamed = Delta_Renamed + Index
                    ' Sample index divided by samples per ms gives ms. Example: index 253.4 at 0.1
                    ' per ms gives 2534 ms.
                    GetCurrentTime = Delta_Renamed / Folder(FID).File(ID).Channel(ch).Frequency
                    HighTime = FindEndTime(ID, lap)
                    If GetCurrentTime > HighTime Then GetCurrentTime = HighTime
                    If GetCurrentTime < 0 Then GetCurrentTime = 0
                    Exit Function
                End If
            Next Index
        Else
            GetCurrentTime = 0
        End If
        Exit Function
ErrorTrap:
        GetCurrentTime = 0
    End Function

    ' sub to find the longest lap in the current data folder
    Public Sub FindLongestLap()
        Dim Temp, Lap As Integer, f, l As Short, FileLoaded As Boolean

        Temp = 0
        Folder(FID).LongestID = 0 ' set longest file id to zero
        Folder(FID).LongestLap = 0 'set longest lap to zero
        For f = 0 To 15 ' cycle through file id's
            If Folder(FID).File(f).FileLoaded Then
                For l = 0 To Folder(FID).File(f).LapCount - 1 ' cycle through all possible laps
                    FileLoaded = Folder(FID).File(f).LapData(l).Loaded ' if lap loaded then execute code
                    If FileLoaded Then
                        ' Lap duration is the next boundary minus this one; LapData(l + 1) always
                        ' exists because of the closing boundary.
                        Lap = Folder(FID).File(f).LapData(l + 1).LapTimes - Folder(FID).File(f).LapData(l).LapTimes
                        ' Strictly greater, so the first of equally long laps wins. With nothing
                        ' loaded both stay 0.
                        FileLoaded = (Lap > Temp)
                        If FileLoaded Then
                            Temp = Lap
                            Folder(FID).LongestID = f
                            Folder(FID).LongestLap = l
                        End If
                    End If
                Next l
            End If
        Next f
    End Sub

    ' sub to load the channel colors
    Public Sub LoadChannelColors()
        Dim v As Short, w As Short

        For v = 0 To Folder(FID).File(CID).LapCount - 1
            For w = 0 To Folder(FID).File(CID).TotalChannels - 1
                Folder(FID).File(CID).LapData(v).Channel(w).Color = Folder(FID).File(CID).Channel(w).ChlColor
            Next w
            ' -1 makes GetColorPalette use each channel's own colour again.
            Folder(FID).File(CID).LapData(v).LapColor = -1
        Next v
    End Sub

    ' function that returns the channel index for a specific channel - ID
    Public Function FindChannelIndex(ByVal FI As Short, ByVal ID As Short, ByVal Label As String) As Short
        Dim w As Short

        FindChannelIndex = -1
        For w = 0 To Folder(FI).File(ID).TotalChannels - 1
            ' Case and trailing spaces are ignored, and the label is cut to 16 characters, the
            ' stored tag width. The first match wins; -1 means no match.
            If Left(UCase(RTrim(Label)), 16) = UCase(RTrim(Folder(FI).File(ID).Channel(w).TagID)) Then
                FindChannelIndex = w
                Exit Function
            End If
        Next w
    End Function

    Public Sub UndoEntireOuting()
        Dim f, k As Short

        For f = 0 To 15
            If Folder(FID).File(f).FileLoaded Then
                For k = 0 To Folder(FID).File(f).TotalChannels - 1
                    ' Display state moves from the outing lap back to the lap shown before outing
                    ' view.
                    Folder(FID).File(f).LapData(Folder(FID).File(f).LastCurrentLap).Channel(k).Displayed = Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Channel(k).Displayed
                    Folder(FID).File(f).LapData(Folder(FID).File(f).LastCurrentLap).Channel(k).Color = Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Channel(k).Color
                    ' The flags are cleared only when the two laps differ, so the flags just
                    ' copied are not wiped.
                    If Folder(FID).File(f).LastCurrentLap <> Folder(FID).File(f).CurrentLap Then Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Channel(k).Displayed = False
                Next k
                Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Loaded = False
                Folder(FID).File(f).LapData(Folder(FID).File(f).LastCurrentLap).Loaded = True
                Folder(FID).File(f).CurrentLap = Folder(FID).File(f).LastCurrentLap
            End If
        Next f
        ' Undo times recorded in outing view don't fit lap view, so the undo list is emptied.
        Folder(FID).UndoTimeIndex = 0
        Folder(FID).File(CID).StartTime = 0
        Folder(FID).File(CID).StartDistance = 0
        frmMDIForm.mnuEntireOuting.Checked = False
        EntireOuting = False
    End Sub

    Public Sub DoEntireOuting()
        Dim f, k, lap, z As Short

        For f = 0 To 15
            If Folder(FID).File(f).FileLoaded Then
                ' In outing view lap 0 stands for the whole outing and takes over the display
                ' state of the current lap.
                Folder(FID).File(f).LapData(0).Loaded = True
                For k = 0 To Folder(FID).File(f).TotalChannels - 1
                    Folder(FID).File(f).LapData(0).Channel(k).Displayed = Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Channel(k).Displayed
                    Folder(FID).File(f).LapData(0).Channel(k).Color = Folder(FID).File(f).LapData(Folder(FID).File(f).CurrentLap).Channel(k).Color
                Next k
                For lap = 1 To Folder(FID).File(f).LapCount - 1
                    If Folder(FID).File(f).LapData(lap).Loaded Then
                        For z = 0 To Folder(FID).File(f).TotalChannels - 1
                            Folder(FID).File(f).LapData(lap).Channel(z).Displayed = False
                        Next z
                        Folder(FID).File(f).LapData(lap).Loaded = False
                    End If
                Next lap
                ' The lap being left is remembered so UndoEntireOuting can return to it.
                Folder(FID).File(f).LastCurrentLap = Folder(FID).File(f).CurrentLap
                Folder(FID).File(f).CurrentLap = 0
                Folder(FID).File(CID).StartDistance = 0
                Folder(FID).File(CID).EndDistance = Folder(FID).File(CID).LapData(Folder(FID).File(CID).LapCount).Distances
                Folder(FID).File(CID).StartTime = 0
                ' The window spans from the first boundary to the closing boundary, which is the
                ' whole outing.
                Folder(FID).File(CID).EndTime = Folder(FID).File(CID).LapData(Folder(FID).File(CID).LapCount).LapTimes
                Folder(FID).UndoTimeIndex = 0
            End If
        Next f
        EntireOuting = True
    End Sub

    ' sub to move the graph to the left 10% shows data that immediately occurred before the start
    Public Sub ScrollLeft()
        Dim k As Short, shift, DataRange As Single

        SaveUndoTimes()
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                DataRange = Folder(FID).File(k).EndTime - Folder(FID).File(k).StartTime
                ' Example: a 20000 ms window at 10% moves by 2000 ms.
                shift = DataRange * (ScrollPercent / 100)
                Folder(FID).File(k).StartTime = CInt(Folder(FID).File(k).StartTime - shift)
                ' Clamped at 0, and the width stays the same, so the end moves back too.
                If Folder(FID).File(k).StartTime < 0 Then Folder(FID).File(k).StartTime = 0
                Folder(FID).File(k).EndTime = CInt(Folder(FID).File(k).StartTime + DataRange)
            End If
        Next k
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to move the graph to the right 10% shows data that immediately occurred after the end
    Public Sub ScrollRight()
        Dim k As Short, shift, DataRange, HighTime As Single

        SaveUndoTimes()
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                DataRange = Folder(FID).File(k).EndTime - Folder(FID).File(k).StartTime
                shift = DataRange * (ScrollPercent / 100)
                HighTime = FindMaxEndTime()
                Folder(FID).File(k).EndTime = CInt(Folder(FID).File(k).EndTime + shift)
                ' Clamped to the longest lap end, and the start follows so the width stays the
                ' same.
                If Folder(FID).File(k).EndTime > HighTime Then Folder(FID).File(k).EndTime = CInt(HighTime)
                Folder(FID).File(k).StartTime = CInt(Folder(FID).File(k).EndTime - DataRange)
            End If
        Next k
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to move the mouse cursor to a new position
    Public Sub GotoMinimum()
        Dim NewMouse, time, ML As Integer, CID, CL, CCH As Short

        On Error GoTo ErrorTrap

        CID = Folder(FID).CurrentID
        CL = Folder(FID).File(CID).CurrentLap
        CCH = Folder(FID).CurrentChannel

        ' convert sample to a time in millisecs
        time = CInt(Folder(FID).File(CID).LapData(CL).Channel(CCH).TimeMMA.MinSample / Folder(FID).File(CID).Channel(CCH).Frequency)
        ' Proportional position across the plot width. A zero-width window divides by zero and the
        ' error trap leaves the cursor where it is.
        ML = CInt((time - Folder(FID).File(CID).StartTime) * (frmMDIForm.picGraph.Width - LEFTLEGEND - RIGHTLEGEND) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime))
        NewMouse = ML + RIGHTLEGEND
        NewMouse = NewMouse + frmMDIForm.SplitMain.SplitterDistance + 3
        ' Only the horizontal cursor position changes; the vertical position is kept.
        Cursor.Position = New Point(NewMouse, Cursor.Position.Y)
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to move the mouse cursor to a new position
    Public Sub GotoMaximum()
        Dim NewMouse, time, ML As Integer, CID, CL, CCH As Short

        On Error GoTo ErrorTrap

        CID = Folder(FID).CurrentID
        CL = Folder(FID).File(CID).CurrentLap
        CCH = Folder(FID).CurrentChannel

        time = CInt(Folder(FID).File(CID).LapData(CL).Channel(CCH).TimeMMA.MaxSample / Folder(FID).File(CID).Channel(CCH).Frequency)
        ML = CInt((time - Folder(FID).File(CID).StartTime) * (frmMDIForm.picGraph.Width - LEFTLEGEND - RIGHTLEGEND) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime))
        NewMouse = ML + LEFTLEGEND
        NewMouse = NewMouse + frmMDIForm.SplitMain.SplitterDistance + 3
        Cursor.Position = New Point(NewMouse, Cursor.Position.Y)
        Exit Sub
ErrorTrap:
    End Sub

    ' function to find the low and high scale values for the channel ID and adjust it to
    Public Function SetScaleValues(ByVal ID As Short, ByVal ch As Short, ByVal SourceDim As Integer, ByVal YFlag As Boolean) As Single
        Dim dDiff, Min, Max, TimeScale As Single, Temp As Short

        On Error GoTo ErrorTrap

        ' AutoScale −1 means automatic; any other value uses the fixed channel limits.
        If Folder(FID).File(ID).Channel(ch).AutoScale = -1 Then
            FindTimeMMAvg(ID, Folder(FID).File(ID).CurrentLap, ch)
            Min = Folder(FID).File(ID).LapData(Folder(FID).File(ID).CurrentLap).Channel(ch).TimeMMA.Minimum
            Max = Folder(FID).File(ID).LapData(Folder(FID).File(ID).CurrentLap).Channel(ch).TimeMMA.Maximum
            ' Same nice-scale rule as FFTScaleValues. Example: min 12, max 92 gives 100, then 10
            ' with power 1, so 100; lower = Int(12 / 10) × 10 = 10, upper 110.
            dDiff = (Max - Min) * 1.25
            Temp = 0
            While dDiff >= 10
                dDiff = dDiff / 10
                Temp = Temp + 1
            End While
            Select Case dDiff
                Case 0 To 0.25 : TimeScale = 0.125 * 10 ^ CDbl(Temp)
                Case 0.25 To 0.75 : TimeScale = 0.5 * 10 ^ CDbl(Temp)
                Case 0.75 To 1.75 : TimeScale = 1.0 * 10 ^ CDbl(Temp)
                Case 1.75 To 2.25 : TimeScale = 2.0 * 10 ^ CDbl(Temp)
                Case 2.25 To 3.75 : TimeScale = 2.5 * 10 ^ CDbl(Temp)
                Case 3.75 To 6.25 : TimeScale = 5 * 10 ^ CDbl(Temp)
                Case 6.25 To 8.75 : TimeScale = 7.5 * 10 ^ CDbl(Temp)
                Case 8.75 To 10 : TimeScale = 10 * 10 ^ CDbl(Temp)
            End Select
            Folder(FID).File(ID).Channel(ch).TimeLowerScale = Int(Min / (TimeScale / 10)) * (TimeScale / 10)
            Folder(FID).File(ID).Channel(ch).TimeUpperScale = Folder(FID).File(ID).Channel(ch).TimeLowerScale + TimeScale
        Else
            Folder(FID).File(ID).Channel(ch).TimeUpperScale = Folder(FID).File(ID).Channel(ch).UpperLimit
            Folder(FID).File(ID).Channel(ch).TimeLowerScale = Folder(FID).File(ID).Channel(ch).LowerLimit
        End If
        If (Folder(FID).File(ID).Channel(ch).TimeUpperScale - Folder(FID).File(ID).Channel(ch).TimeLowerScale) <> 0 Then
            SetScaleValues = CSng(SourceDim / (Folder(FID).File(ID).Channel(ch).TimeUpperScale - Folder(FID).File(ID).Channel(ch).TimeLowerScale))
        Else
            SetScaleValues = 0
        End If
        ' Only the Y axis is split across tiles; YFlag False keeps the full scale for X use.
        If TileGraphs And YFlag Then
            SetScaleValues = SetScaleValues / NumberOfTiles
        End If
        Exit Function
ErrorTrap:
        SetScaleValues = 0
        Folder(FID).File(ID).Channel(ch).TimeUpperScale = 1
        Folder(FID).File(ID).Channel(ch).TimeLowerScale = -1
        Exit Function
    End Function

    Public Sub DrawLeftAxis(ByRef g As System.Drawing.Graphics)
        Dim backcolor As Color, e, XPos, YPos, ch, lap As Short, TDIV As Single

        On Error GoTo ErrorTrap

        Dim AxisFont As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        lap = Folder(FID).File(CID).CurrentLap
        backcolor = Color.FromArgb(GetColorPalette(CID, lap, Folder(FID).CurrentChannel))
        Dim Brush As SolidBrush = New SolidBrush(backcolor)
        Dim tPen As Pen = New Pen(backcolor)
        Dim DotPen As Pen = New Pen(Color.LightGray)
        DotPen.DashStyle = Drawing2D.DashStyle.Dash

        ' setup the axis
        Dim TX, TimeStep, YPosOffset, ystep As Single
        ' 50 ticks over the scale, labelled every fifth. Example: 0 to 100 gives steps of 2 and
        ' labels 0, 10 up to 90.
        TimeStep = (Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TimeUpperScale - Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TimeLowerScale) / 50 ' scaling factor for timing
        TX = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TimeLowerScale ' scaling factor for rightaxis timing
        ystep = (frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND) / 50

        ch = Folder(FID).CurrentChannel
        YPosOffset = GetYOffset(CID, lap, ch, frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND)
        For e = 0 To 49 ' lines across graph x and y lines
            YPos = CInt(frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset - e * ystep)
            XPos = 2
            If (e Mod 5) = 0 Then
                TDIV = TX + e * TimeStep
                g.DrawString(FormatDecimal(TDIV), AxisFont, Brush, CSng(XPos), CSng(YPos - 10))
                g.DrawLine(tPen, 38, CInt(YPos), 50, CInt(YPos))
                If HorizontalGrid Then
                    ' No gridline at e = 0, so it doesn't draw over the X axis.
                    If e <> 0 Then g.DrawLine(DotPen, 50, YPos, frmMDIForm.picGraph.Width - 50, YPos)
                End If
            Else
                g.DrawLine(tPen, 45, CInt(YPos), 50, CInt(YPos))
            End If
        Next e
        g.DrawString(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Units, AxisFont, Brush, CSng(XPos + 5), CSng(YPos - 15))
        g.DrawLine(tPen, 50, 35, 50, frmMDIForm.picGraph.Height - 35)
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to draw the right axis
    Public Sub DrawRightAxis(ByRef g As System.Drawing.Graphics)
        Dim backcolor As Color, pos, posy, k As Short, Temp As Integer, j As Single

        On Error GoTo ErrorTrap
        Dim AxisFont As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        ' find next axis
        Temp = FindNextAxis()
        If Temp <> -1 Then
            backcolor = Color.FromArgb(GetColorPalette(OutingID, LapID, Temp))
            ' setup the axis
            Dim Brush As SolidBrush = New SolidBrush(backcolor)
            Dim tPen As Pen = New Pen(backcolor)
            ' setup the axis
            Dim TX, TimeStep, YPosOffset, ystep As Single
            TimeStep = (Folder(FID).File(OutingID).Channel(Temp).TimeUpperScale - Folder(FID).File(OutingID).Channel(Temp).TimeLowerScale) / 50 ' scaling factor for timing
            TX = Folder(FID).File(OutingID).Channel(Temp).TimeLowerScale ' scaling factor for rightaxis timing
            ystep = (frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND) / 50

            YPosOffset = GetYOffset(OutingID, LapID, Temp, frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND)
            For k = 0 To 49 ' lines across graph x and y lines
                posy = CInt(frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset - k * ystep)
                ' The right legend width is taken from LEFTLEGEND; both are 50.
                pos = CShort(frmMDIForm.picGraph.Width - LEFTLEGEND + 10)
                If (k Mod 5) = 0 Then
                    j = TX + k * TimeStep
                    g.DrawString(FormatDecimal(j), AxisFont, Brush, CSng(pos), CSng(posy - 10))
                    g.DrawLine(tPen, CInt(frmMDIForm.picGraph.Width - LEFTLEGEND), CInt(posy), CInt(frmMDIForm.picGraph.Width - LEFTLEGEND + 12), CInt(posy)) ' time scale markers Y-Axis
                Else
                    g.DrawLine(tPen, CInt(frmMDIForm.picGraph.Width - LEFTLEGEND), CInt(posy), CInt(frmMDIForm.picGraph.Width - LEFTLEGEND + 5), CInt(posy)) ' time scale markers Y-Axis
                End If
            Next k
            g.DrawString(Folder(FID).File(OutingID).Channel(Temp).Units, AxisFont, Brush, CSng(pos), CSng(posy - 15))
            g.DrawLine(tPen, CInt(frmMDIForm.picGraph.Width - LEFTLEGEND), CInt(35), CInt(frmMDIForm.picGraph.Width - LEFTLEGEND), CInt(frmMDIForm.picGraph.Height - 35))
        End If
        Exit Sub
ErrorTrap:
    End Sub

    ' function to return the index of the next channel that is selected and displayed
    Public Function FindNextAxis() As Integer
        Dim Temp, k, fileIndex As Integer

        FindNextAxis = -1
        For fileIndex = 0 To 15
            If Folder(FID).File(fileIndex).FileLoaded Then
                ' Runs to LapCount inclusive, which also covers the closing LapData entry.
                For Temp = 0 To Folder(FID).File(fileIndex).LapCount
                    If Folder(FID).File(fileIndex).LapData(Temp).Loaded Then
                        For k = 0 To Folder(FID).File(fileIndex).TotalChannels - 1
                            If Folder(FID).File(fileIndex).LapData(Temp).Channel(k).Displayed Then
                                ' Only the channel index is compared with the current channel, so
                                ' the same index in another file or lap is skipped too.
                                If k <> Folder(FID).CurrentChannel Then
                                    OutingID = fileIndex
                                    LapID = Temp
                                    FindNextAxis = k
                                    Exit Function
                                End If
                            End If
                        Next k
                    End If
                Next Temp
            End If
        Next fileIndex
    End Function

    ' sub to draw the tile axis y and x timing values on the YAxis
    Public Sub DrawTileAxis(ByVal i As Short, ByVal j As Short, ByVal ch As Short, ByRef g As System.Drawing.Graphics)
        Dim backcolor As Color, e, XPos, YPos As Short, TDIV As Single

        On Error GoTo ErrorTrap

        If TileGraphs Then
            Dim AxisFont As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
            backcolor = Color.FromArgb(ColorPalette(Folder(FID).File(i).LapData(j).Channel(ch).Color))
            ' setup the axis
            Dim Brush As SolidBrush = New SolidBrush(backcolor)
            Dim tPen As Pen = New Pen(backcolor)
            Dim DotPen As Pen = New Pen(Color.LightGray)
            DotPen.DashStyle = Drawing2D.DashStyle.Dash
            Dim TX, TimeStep, ystep As Single, YPosOffset As Integer

            TimeStep = (Folder(FID).File(i).Channel(ch).TimeUpperScale - Folder(FID).File(i).Channel(ch).TimeLowerScale) / 25 ' scaling factor for timing
            TX = Folder(FID).File(i).Channel(ch).TimeLowerScale ' scaling factor for rightaxis timing
            ' Each tile gets 25 ticks over its share of the plot height.
            ystep = (frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND) / (25 * NumberOfTiles)

            YPosOffset = GetYOffset(i, j, ch, frmMDIForm.picGraph.Height - TOPLEGEND - BOTTOMLEGEND)
            For e = 0 To 25 - 1 ' lines across graph x and y lines
                YPos = CInt(frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset - e * ystep)
                XPos = 0
                If (e Mod 5) = 0 Then
                    TDIV = TX + e * TimeStep
                    g.DrawString(FormatDecimal(TDIV), AxisFont, Brush, CSng(XPos), CSng(YPos - 10))
                    g.DrawLine(tPen, 38, CInt(YPos), 50, CInt(YPos))
                    If HorizontalGrid Then
                        ' don't draw a gridline on top of a X-Axis
                        If e <> 0 Then g.DrawLine(DotPen, 50, YPos, frmMDIForm.picGraph.Width - 50, YPos)
                    End If
                Else
                    g.DrawLine(tPen, 45, CInt(YPos), 50, CInt(YPos))
                End If
            Next e
            g.DrawLine(Pens.Black, 50, YPos - ystep, 50, CShort(frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset))
            g.DrawLine(Pens.Black, LEFTLEGEND, frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset, frmMDIForm.picGraph.Width - LEFTLEGEND, frmMDIForm.picGraph.Height - TOPLEGEND - YPosOffset)
            g.DrawString(Folder(FID).File(i).Channel(ch).Label, AxisFont, Brush, CSng(XPos + 55), CSng(YPos))
        End If
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to update the statistics
    Public Function GetStatistics() As String
        Dim Min, Max, Avg, DV As Single, lap, ch As Short, DT As Integer

        ' find min max and ave values
        lap = Folder(FID).File(CID).CurrentLap
        ch = Folder(FID).CurrentChannel
        GetStatistics = ""
        Min = Folder(FID).File(CID).LapData(lap).Channel(ch).TimeMMA.Minimum
        Max = Folder(FID).File(CID).LapData(lap).Channel(ch).TimeMMA.Maximum
        Avg = Folder(FID).File(CID).LapData(lap).Channel(ch).TimeMMA.Average
        DV = Folder(FID).File(CID).LapData(lap).Channel(ch).TimeMMA.StdDeviation
        ' Lap duration from this boundary to the next, in ms.
        DT = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapTimes
        GetStatistics = "Lap Time : " & GetTimeOrSpeed(DT) & Space(4)
        If ShowStatistics Then
            GetStatistics = GetStatistics & "Min : " & FormatDPS(CID, ch, Min) & Space(4)
            GetStatistics = GetStatistics & "Max : " & FormatDPS(CID, ch, Max) & Space(4)
            GetStatistics = GetStatistics & "Avg : " & FormatDPS(CID, ch, Avg) & Space(4)
            GetStatistics = GetStatistics & "Dev : " & FormatDPS(CID, ch, DV) & Space(4)
            GetStatistics = GetStatistics & "Filter : " & DisplayFilter(Folder(FID).File(CID).Channel(ch).FilterType) & Space(4)
            ' Frequency is per millisecond, so × 1000 gives Hz.
            GetStatistics = GetStatistics & "Rate : " & Format(1000 * Folder(FID).File(CID).Channel(ch).Frequency, "0") & " Hz"
        Else
            ' With statistics off the result is empty, lap time included.
            GetStatistics = ""
        End If
    End Function

    ' sub to gor to the next current channel for the next plot. it simply goes to the next one in
    ' the current layer. i.e the channel with the next tag in the channel list
    ' if we get to 16 then go to the start of the next layer
    Public Sub NextCurrentChannel()
        Dim SID, ID, I1, I2, ch, Temp As Short

        On Error GoTo ErrorTrap

        SID = CID
        I1 = Folder(FID).File(CID).CurrentLap
        ch = Folder(FID).CurrentChannel + 1

        ' first scan from the current channel to the end of the current layer
        For Temp = 0 To 1
            For ID = SID To 15
                If (Folder(FID).File(ID).FileLoaded) And (Not Folder(FID).File(ID).OutingHidden) Then
                    For I2 = I1 To Folder(FID).File(ID).LapCount - 1
                        ' The loop starts from ch as left by the last pass; it is reset to 0 after
                        ' each lap and file so only the first lap searched starts mid-way.
                        For ch = ch To Folder(FID).File(ID).TotalChannels - 1
                            If Folder(FID).File(ID).LapData(I2).Channel(ch).Displayed Then
                                ' if the values are different from the current id or channel than load them
                                CID = ID
                                Folder(FID).CurrentID = ID
                                Folder(FID).File(ID).CurrentLap = I2
                                Folder(FID).CurrentChannel = ch
                                GoTo NextExit
                            End If
                        Next ch
                        ch = 0
                    Next I2
                    I1 = 0
                    ch = 0
                End If
            Next ID
            SID = 0
            I1 = 0
            ch = 0
        Next Temp
NextExit:
        DataFolder.RedrawOpenWindows()
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to go to the previous current channel for the next plot. simply go to the next channel
    ' e.g. = Current lap 15, current channel 6, then next window 7->15 etc till current channel = 0
    ' note - if current channel goes below 0 the new current channel should be the last of the previous
    ' current lap.
    Public Sub PreviousCurrentChannel()
        Dim ID, LayerID As Short, I2 As Short, FLast, ch As Short, Temp As Short, SBreak As Short

        On Error GoTo ErrorTrap

        ' Highest loaded file index, where the backward search wraps to.
        FLast = 0 ' last file loaded in file list
        For ID = 0 To 15
            If Folder(FID).File(ID).FileLoaded Then FLast = ID ' set last file id
        Next ID
        SBreak = CID
        I2 = Folder(FID).File(CID).CurrentLap ' current lap
        ch = Folder(FID).CurrentChannel - 1 ' current channel id
        ' Stepping back past channel 0 moves to the last channel of the previous lap, or the last
        ' lap if already at lap 0.
        If ch < 0 Then
            ch = Folder(FID).File(CID).TotalChannels - 1
            I2 = Folder(FID).File(CID).CurrentLap - 1
            If I2 < 0 Then
                I2 = Folder(FID).File(CID).LapCount - 1
            End If
        End If

        ' first scan from the current file id and current lap to < 0
        For Temp = 0 To 1
            For ID = SBreak To 0 Step -1
                If (Folder(FID).File(ID).FileLoaded) And (Not Folder(FID).File(ID).OutingHidden) Then
                    For LayerID = I2 To 0 Step -1
                        For ch = ch To 0 Step -1
                            If Folder(FID).File(ID).LapData(LayerID).Channel(ch).Displayed Then
                                ' if the values are different from the current id or channel than load them
                                CID = ID
                                Folder(FID).CurrentID = ID
                                Folder(FID).File(ID).CurrentLap = LayerID
                                Folder(FID).CurrentChannel = ch
                                GoTo PreviousExit
                            End If
                        Next ch
                        ch = Folder(FID).File(ID).TotalChannels - 1
                    Next LayerID
                End If
                ' Before stepping to the previous file, the search restarts from its last lap and
                ' last channel.
                If ID > 0 Then
                    I2 = Folder(FID).File(ID - 1).LapCount - 1
                    ch = Folder(FID).File(ID - 1).TotalChannels - 1
                End If
            Next ID
            ' then back to the final file id and last lap
            SBreak = FLast
            I2 = Folder(FID).File(SBreak).LapCount - 1
            ch = Folder(FID).File(SBreak).TotalChannels - 1
        Next Temp
PreviousExit:
        DataFolder.RedrawOpenWindows()
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to zoom in the graph
    Public Sub ZoomGraphIn()
        Dim HiTime, TimeDiv, LoTime As Single, k As Short

        SaveUndoTimes()
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                LoTime = Folder(FID).File(k).StartTime ' retrieve the start time
                HiTime = Folder(FID).File(k).EndTime ' retrieve the end time
                TimeDiv = Folder(FID).File(k).EndTime - Folder(FID).File(k).StartTime ' find the difference
                ' Each side is trimmed by range × ZoomPercent / 200. Example: 20000 ms at 10%
                ' trims 1000 ms per side, leaving 18000.
                TimeDiv = (TimeDiv - TimeDiv * (1 - (ZoomPercent / 100))) / 2 ' calculate the new interval
                Folder(FID).File(k).StartTime = CInt(Folder(FID).File(k).StartTime + TimeDiv)
                Folder(FID).File(k).EndTime = CInt(Folder(FID).File(k).StartTime + (HiTime - LoTime) - (TimeDiv * 2))
            End If
        Next k
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to zoom out on the graph will reach a point when the zoom level stops because we do not
    ' wish to zoom out past the beginning or end of the file
    Public Sub ZoomGraphOut()
        Dim HiTime, TimeDiv, LoTime As Single, Index As Short

        SaveUndoTimes()
        For Index = 0 To 15
            If Folder(FID).File(Index).FileLoaded Then
                LoTime = Folder(FID).File(Index).StartTime ' retrieve the start time
                HiTime = Folder(FID).File(Index).EndTime ' retrieve the end time
                TimeDiv = Folder(FID).File(Index).EndTime - Folder(FID).File(Index).StartTime ' find the difference
                ' The inverse of zooming in: new range = range / (1 − ZoomPercent / 100). Example:
                ' 18000 ms at 10% gives 20000, 1000 ms per side. ZoomPercent must stay below 100.
                TimeDiv = ((TimeDiv / (1 - (ZoomPercent / 100))) - TimeDiv) / 2 ' calculate the new interval
                Folder(FID).File(Index).StartTime = CInt(Folder(FID).File(Index).StartTime - TimeDiv)
                ' Clamped at 0, but the full new width is still added to the start.
                If Folder(FID).File(Index).StartTime < 0 Then Folder(FID).File(Index).StartTime = 0
                Folder(FID).File(Index).EndTime = CInt(Folder(FID).File(Index).StartTime + (HiTime - LoTime) + (TimeDiv * 2))
            End If
        Next Index
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to zoom in the graph
    Public Sub ZoomCursor()
        Dim HiTime, TimeDiv, LoTime As Single, Index As Short

        On Error GoTo ErrorTrap

        SaveUndoTimes()
        For Index = 0 To 15
            If Folder(FID).File(Index).FileLoaded Then
                LoTime = Folder(FID).File(Index).StartTime ' retrieve the start time
                HiTime = Folder(FID).File(Index).EndTime ' retrieve the end time
                TimeDiv = Folder(FID).File(Index).EndTime - Folder(FID).File(Index).StartTime ' find the difference
                TimeDiv = (TimeDiv - TimeDiv * (1 - (ZoomPercent / 100))) / 2 ' calculate the new interval
                ' Centres the narrowed window on the cursor time. Example: cursor 50000 with a
                ' 20000 ms range at 10% gives 49000 to 51000.
                Folder(FID).File(Index).StartTime = CInt(Folder(FID).File(Index).CurrentTime - TimeDiv)
                If Folder(FID).File(Index).StartTime < 0 Then Folder(FID).File(Index).StartTime = 0
                Folder(FID).File(Index).EndTime = CInt(Folder(FID).File(Index).CurrentTime + TimeDiv)
            End If
        Next Index
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
        Exit Sub
ErrorTrap:
    End Sub

    ' sub to zoom the start of the run in a fixed time range
    Public Sub ZoomGraphStart()
        Dim Diff As Single, k As Short

        SaveUndoTimes()
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                Diff = Folder(FID).File(k).EndTime - Folder(FID).File(k).StartTime
                Folder(FID).File(k).StartTime = 0
                ' The window moves to the start of the run and keeps its width.
                Folder(FID).File(k).EndTime = CInt(Diff)
            End If
        Next k
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to zoom the end of the run in a fixed time range
    Public Sub ZoomGraphEnd()
        Dim Diff, HiTime As Single, k As Short

        SaveUndoTimes()
        HiTime = FindMaxEndTime()
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                Diff = Folder(FID).File(k).EndTime - Folder(FID).File(k).StartTime
                Folder(FID).File(k).EndTime = CInt(HiTime)
                ' The window ends at the longest lap end and keeps its width.
                Folder(FID).File(k).StartTime = CInt(HiTime - Diff)
            End If
        Next k
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    Public Sub SyncStartTimes()
        Dim k As Short

        SaveUndoTimes()
        ' change the start and end times to reflect start of run
        For k = 0 To 15
            If Folder(FID).File(k).FileLoaded Then
                Folder(FID).File(k).StartTime = Folder(FID).File(k).RunStartTime + UserStartTime
                Folder(FID).File(k).EndTime = Folder(FID).File(k).RunStartTime + UserEndTime
            End If
        Next k

        ' reset all min max avg events
        ResetMinMaxAvgFlags()
        'redraw windows
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to save the start and end times for transfering back tot he GUI operations as part of the undo
    Public Sub SaveUndoTimes()
        Dim Index As Short, Temp As Integer

        ' Undo slots are 1 to MAXUNDOLEVELS; index 0 means nothing to undo.
        If Folder(FID).UndoTimeIndex < MAXUNDOLEVELS Then
            Folder(FID).UndoTimeIndex = Folder(FID).UndoTimeIndex + 1
            For Index = 0 To 15
                If Folder(FID).File(Index).FileLoaded Then
                    Folder(FID).File(Index).UndoStartTime(Folder(FID).UndoTimeIndex) = Folder(FID).File(Index).StartTime
                    Folder(FID).File(Index).UndoEndTime(Folder(FID).UndoTimeIndex) = Folder(FID).File(Index).EndTime
                End If
            Next Index
        Else
            For Index = 0 To 15
                If Folder(FID).File(Index).FileLoaded Then
                    ' When full, the oldest snapshot in slot 1 is dropped and the rest shift down.
                    ' The fixed 9 and 10 must match MAXUNDOLEVELS.
                    For Temp = 1 To 9
                        Folder(FID).File(Index).UndoStartTime(Temp) = Folder(FID).File(Index).UndoStartTime(Temp + 1)
                        Folder(FID).File(Index).UndoEndTime(Temp) = Folder(FID).File(Index).UndoEndTime(Temp + 1)
                    Next Temp
                    Folder(FID).File(Index).UndoStartTime(10) = Folder(FID).File(Index).StartTime
                    Folder(FID).File(Index).UndoEndTime(10) = Folder(FID).File(Index).EndTime
                End If
            Next Index
        End If
    End Sub

    ' sub to undo the last start and end time operation
    Public Sub UndoLastTimes()
        Dim Index As Short

        If Folder(FID).UndoTimeIndex > 0 Then
            For Index = 0 To 15
                If Folder(FID).File(Index).FileLoaded Then
                    ' Snapshots are taken before each change, so restoring the top slot returns to
                    ' the state before the last operation.
                    Folder(FID).File(Index).StartTime = Folder(FID).File(Index).UndoStartTime(Folder(FID).UndoTimeIndex)
                    Folder(FID).File(Index).EndTime = Folder(FID).File(Index).UndoEndTime(Folder(FID).UndoTimeIndex)
                End If
            Next Index
            Folder(FID).UndoTimeIndex = Folder(FID).UndoTimeIndex - 1
        End If
        ResetMinMaxAvgFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' sub to set the current view for the entire outing or normal mode
    Public Sub SetEntireOuting()
        DoEntireOuting()
        ResetCalibrationFlags()
        DataFolder.LoadTreeData()
        frmMDIForm.mnuEntireOuting.Checked = True ' set the check flag on
    End Sub

    ' sub to move the x and y cursors when the mouse moves
    Public Sub MoveCursor()
        Dim ML, MT As Single, XPos, c, YPos, Temp As Integer, i As Short

        ' set the x and y cursors on the
        If VerticalCursor Then
            xCursor.X1 = CInt(MxPos)
            xCursor.X2 = CInt(MxPos)
            xCursor.Y1 = 35
            xCursor.Y2 = CInt(frmMDIForm.picGraph.Height - 35)
        End If
        If HorizontalCursor Then
            Select Case CurrentPlot
                ' 0 and 1 are IDTIMEPLOT and IDDISTANCEPLOT. Other plots park the line at −1000,
                ' off the visible area.
                Case 0, 1
                    Temp = CurrentChannelTimeYPos(Folder(FID).CurrentChannel, Folder(FID).File(CID).CurrentValue)
                Case Else
                    Temp = -1000
            End Select
            ' set the x and y cursors on the
            yCursor.X1 = CInt(MxPos - 15)
            yCursor.X2 = CInt(MxPos + 15)
            yCursor.Y1 = CInt(Temp)
            yCursor.Y2 = CInt(Temp)
        End If
        If Folder(FID).CurrentTrack <> "" Then
            frmViewTrack.DrawCursor()
        End If
        If ChassisVisible Then frmChassis.Animate()
        If NGKVisible Then
        End If
    End Sub

    Public Sub BumpLeft(ByVal shift As Integer)
        Dim k As Integer

        ' Only inner boundaries move; the first boundary and the closing one keep the outing
        ' length. Changes stay in memory and are not written to the file.
        For k = 1 To Folder(FID).File(CID).LapCount - 1
            Folder(FID).File(CID).LapData(k).LapTimes = Folder(FID).File(CID).LapData(k).LapTimes - shift
        Next
        ' reput all current onscreen/hidden page true/false to stop double beep
        ResetCurrentIDFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    Public Sub BumpRight(ByVal shift As Integer)
        Dim k As Integer

        For k = 1 To Folder(FID).File(CID).LapCount - 1
            Folder(FID).File(CID).LapData(k).LapTimes = Folder(FID).File(CID).LapData(k).LapTimes + shift
        Next
        ' reput all current onscreen/hidden page true/false to stop double beep
        ResetCurrentIDFlags()
        DataFolder.RedrawOpenWindows()
    End Sub

    ' structure to create a point on a histogram
    Public Structure HistoRecord
        ''' <summary>
        ''' A bin covers LowestVal to HighestVal; BinSamples counts the samples that fall in it.
        ''' </summary>
        Public LowestVal As Single ' lowest point of the bin range
        Public HighestVal As Single ' highest point of the bin range
        Public BinSamples As Integer ' number of samples
    End Structure

End Module
