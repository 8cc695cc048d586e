' Loads and stores the analysis window's user preferences through Visual Basic's GetSetting and
' SaveSetting, all under one application key split into sections such as Folder\F0 to Folder\F15,
' UserOptions, TrackReport, Print, Reports, Display and Track. ReadRegistryData copies each stored
' value, or a built-in default when the key is missing, into the shared variables. It also pushes
' some of them straight onto menu check marks, menu enabling and splitter positions.
' SaveRegistryData writes those shared variables back through SaveKeys, which takes a section
' followed by alternating key and value arguments. The two methods must agree on section and key
' names, since a key written under one spelling is not found under another.
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public Sub ReadRegistryData()

        Dim i As Short

        'Reads the users preferences and redefineses the global variables with the data.
        Dim Temp As String

        ' From here on, any failure jumps to bad_registry_data and ends the load, such as CInt on
        ' non-numeric text or a stored value that cannot be converted to the variable it is
        ' assigned to; settings after the failing key are not read and keep the values they had
        ' before the call.
        On Error GoTo bad_registry_data

        ' Sixteen folder slots are read from sections Folder\F0 through Folder\F15, so the Folder
        ' array must hold indices 0 to 15.
        For i = 0 To 15

            Temp = GetSetting("Power to Win 9.0\Analysis", "Folder\F" & CStr(i), "CurrentTrack", "")
            Folder(i).CurrentTrack = Temp
            ' CInt checks that the stored text is numeric and rounds it before it goes back into
            ' the string Temp, so "10.6" arrives as 11 and "10.5" as 10 under banker's rounding,
            ' while text such as "abc" raises an error instead.
            Temp = CInt(GetSetting("Power to Win 9.0\Analysis", "Folder\F" & CStr(i), "TrackCorrection", "10"))
            Folder(i).TrackCorrection = Temp
            Temp = CInt(GetSetting("Power to Win 9.0\Analysis", "Folder\F" & CStr(i), "MinimumLaptime", "4"))
            Folder(i).MinimumLaptime = Temp
            ' A folder with no stored name gets the description Folder.
            Temp = GetSetting("Power to Win 9.0\Analysis", "Folder\F" & CStr(i), "FolderName", "Folder")
            Folder(i).Description = Temp

        Next

        ' Defaults are passed as text and converted on assignment, so each stored value must be
        ' convertible to the type of its variable, for example True or False for the flags.
        HistogramBins = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HistoBins", "29")
        HistogramScale = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HistoScale", "100")
        AxisXYChannel = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AxisXYChannel", "RPM")
        XYConnected = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "XYConnected", "True")
        XYLineFit = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "XYLineFit", "True")
        XYCurveFit = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "XYCurveFit", "False")
        UpdateOnNewData = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "UpdateOnNewData", "True")
        ' The check mark is set from the freshly read flag so the menu matches the loaded
        ' preference; the telemetry, tile, banding and event marker menus below are paired the
        ' same way.
        mnuOnNewData.Checked = UpdateOnNewData
        UpdateOnTelemData = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "UpdateOnTelemData", "False")
        mnuOnTelemetryData.Checked = UpdateOnTelemData
        TileGraphs = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "TileGraphs", "False")
        mnuTileGraphs.Checked = TileGraphs

        DoBanding = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "DoBanding", "False")
        mnuTrackBands.Checked = DoBanding
        Connected3D = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "Connected3D", "True")
        AxisX3DChannel = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AxisX3DChannel", "RPM")
        AxisY3DChannel = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AxisY3DChannel", "System Speed")
        AxisZ3DChannel = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AxisZ3DChannel", "Lateral G")
        GridLines = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "GridLines", "True")
        PaintGrid = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "PaintGrid", "True")
        ActiveSlice = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ActiveSlice", "True")

        'Track Report
        BandChannel = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandChannel", "RPM")
        ' Six band thresholds are read, 1000 to 6000 by default, while only five band colours
        ' follow, BandColor1 to BandColor5.
        BandData(0) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData1", "1000")
        BandData(1) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData2", "2000")
        BandData(2) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData3", "3000")
        BandData(3) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData4", "4000")
        BandData(4) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData5", "5000")
        BandData(5) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandData6", "6000")
        ' Colour defaults are stored as the Integer text of ToArgb; opaque colours carry alpha 255
        ' in the top byte, so this text is a negative number.
        BandColor(0) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandColor1", CStr(Color.Yellow.ToArgb))
        BandColor(1) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandColor2", CStr(Color.Magenta.ToArgb))
        BandColor(2) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandColor3", CStr(Color.Lime.ToArgb))
        BandColor(3) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandColor4", CStr(Color.Blue.ToArgb))
        BandColor(4) = GetSetting("Power to Win 9.0\Analysis", "TrackReport", "BandColor5", CStr(Color.Red.ToArgb))

        'Print Dialog
        PRINTLEFTLEGEND = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintLeftLegend", "75")
        PRINTRIGHTLEGEND = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintRightLegend", "75")
        PRINTTOPLEGEND = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintTopLegend", "75")
        PRINTBOTTOMLEGEND = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintBottomLegend", "75")
        PrintLegendCount = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintLegendCount", "4")
        PrintGridStyle = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintGridStyle", "2")
        PrintGridColor = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintGridColor", CStr(Color.Black.ToArgb))
        PrintGridCompact = GetSetting("Power to Win 9.0\Analysis", "Print", "PrintGridCompact", "False")

        'Most recent zoom and scroll values
        ZoomPercent = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ZoomPercent", "50")
        ScrollPercent = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ScrollPercent", "25")
        VerticalGrid = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "VerticalGrid", "True")
        HorizontalGrid = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HorizontalGrid", "True")
        TrackOnTop = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "TrackOnTop", "True")
        TurnMarkerOn = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "TurnMarkerOn", "True")
        VerticalCursor = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "VerticalCursor", "True")
        HorizontalCursor = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HorizontalCursor", "True")
        ShowStatistics = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ShowStatistics", "True")
        NumericCursor = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "NumericCursor", "True")
        StatusBarOn = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "StatusBar", "True")
        ToolBarOn = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ToolBar", "True")
        ProcessBeacon = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ProcessBeacon", "True")
        OnlyFastLaps = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "OnlyFastLaps", "False")
        EventMarkers = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "EventMarkers", "False")
        mnuEventMarkers.Checked = EventMarkers
        ShowFastLap = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ShowFastLap", "True")
        HideTrackButtons = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HideTrackButtons", "False")
        AutoSizeNumeric = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AutoSizeNumeric", "True")
        AutoMoveNumeric = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AutoMoveNumeric", "False")
        AutoMoveTrack = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AutoMoveTrack", "False")
        ColorTheme = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ColorTheme", "0")
        HistoAutoScale = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HistoAutoScale", "False")
        HistoTimeScale = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HistoTimeScale", "False")
        AutoFilterET = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "AutoFilterET", "True")
        FillHistogram = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "FillHistogram", "False")

        CustomBackground = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "CustomBackground", CStr(Color.White.ToArgb))
        CustomForeground = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "CustomForeground", CStr(Color.Black.ToArgb))

        LayoutLocked = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "LayoutLocked", "False")
        CurrentView = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "CurrentView", "1")
        SetColorNodes = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "SetColorNodes", "True")
        HideDatumNode = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "HideDatumNode", "False")
        OpenSetupSheet = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "OpenSetupSheet", "True")

        'Setup
        RoadRaceFormat = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "RoadRaceFormat", "False")
        ' The Track menu is usable only while the road race format preference is on.
        mnuTrack.Enabled = RoadRaceFormat

        'Track
        ColorOfTurns = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ColorOfTurns", CStr(Color.Red.ToArgb))
        ColorOfStraights = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ColorOfStraights", CStr(Color.Blue.ToArgb))

        'Reports
        ExcelReportName = GetSetting("Power to Win 9.0\Analysis", "Reports", "Template", "C:\Power to Win 9.0\Reports\Report.xls")
        ' When no paths are stored, fixed default locations for the report template and the
        ' spreadsheet program are used.
        ExcelPathName = GetSetting("Power to Win 9.0\Analysis", "Reports", "AppPath", "C:\Program Files\Microsoft Office 15\root\office15\EXCEL.EXE")

        ' SplitterDistance throws if the stored value does not fit the container's current size
        ' and panel minimums. Such a splitter keeps its size, and the settings below still load.
        On Error Resume Next
        ' The variable is assigned before the splitter, so when SplitterDistance rejects the value
        ' it still stays in MainSplitterSize for SaveRegistryData to write; if the stored text
        ' itself cannot be converted, the variable keeps its previous value.
        MainSplitterSize = GetSetting("Power to Win 9.0\Analysis", "Display", "MainSplitterSize", "225")
        SplitMain.SplitterDistance = MainSplitterSize
        FolderSplitterSize = GetSetting("Power to Win 9.0\Analysis", "Display", "FolderSplitterSize", "489")
        SplitFolder.SplitterDistance = FolderSplitterSize
        GraphSplitterSize = GetSetting("Power to Win 9.0\Analysis", "Display", "GraphSplitterSize", "730")
        SplitGraph.SplitterDistance = GraphSplitterSize
        CursorSplitterSize = GetSetting("Power to Win 9.0\Analysis", "Display", "CursorSplitterSize", "850")
        SplitCursor.SplitterDistance = CursorSplitterSize
        ' The error handler is restored so that later faults end the load with the message instead
        ' of being skipped silently.
        On Error GoTo bad_registry_data

        TrackLocation.Top = GetSetting("Power to Win 9.0\Analysis", "Track", "TrackTop", "600")                    'Current track location and size
        TrackLocation.Left = GetSetting("Power to Win 9.0\Analysis", "Track", "TrackLeft", "800")
        TrackLocation.Width = GetSetting("Power to Win 9.0\Analysis", "Track", "TrackWidth", "250")
        TrackLocation.Height = GetSetting("Power to Win 9.0\Analysis", "Track", "TrackHeight", "250")

        UserStartTime = GetSetting("Power to Win 9.0\Analysis", "Display", "UserStartTime", "-1000")
        UserEndTime = GetSetting("Power to Win 9.0\Analysis", "Display", "UserEndTime", "5000")

        EGTScale = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "EGTScale", "1")          'Factory scale factor for EGT pyrometer
        EGTOffset = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "EGTOffset", "0")          'Factory offset for EGT pyrometer

        ' Exit Sub keeps a successful load from falling through into the error message.
        Exit Sub

' The handler clears the error and does not resume, so nothing after the failing key is loaded,
' and the menu states and splitters set later in the method keep what they had.
bad_registry_data: Err.Clear()

        MsgBox("Error reading registry data", MsgBoxStyle.Exclamation, "Read Registry Data")

    End Sub

    ''' <summary>
    ''' Writes back the preferences of ReadRegistryData that the program changes while it runs, under
    ''' the same sections and keys, so the next start reads them.
    ''' </summary>
    Public Sub SaveRegistryData()

        Dim i As Short

        ' Writes the same sixteen Folder\F sections that ReadRegistryData reads.
        For i = 0 To 15
            ' Trailing spaces are trimmed from the description before saving, so the next load
            ' reads the name without them.
            SaveKeys("Folder\F" & CStr(i), "CurrentTrack", Folder(i).CurrentTrack, "TrackCorrection", Folder(i).TrackCorrection, "MinimumLaptime", Folder(i).MinimumLaptime, "FolderName", RTrim(Folder(i).Description))
        Next
        ' Only the keys passed to SaveKeys are written; a key that ReadRegistryData reads but that
        ' is not passed here, such as EGTScale, keeps whatever is already stored, or its default
        ' if nothing is. Several calls share UserOptions, and each key is saved on its own, so the
        ' order of the calls does not matter.
        SaveKeys("UserOptions", "HistoBins", HistogramBins, "HistoScale", HistogramScale, "AxisXYChannel", AxisXYChannel, "XYConnected", XYConnected, "XYLineFit", XYLineFit, "XYCurveFit", XYCurveFit, "UpdateOnNewData", UpdateOnNewData, "UpdateOnTelemData", UpdateOnTelemData, "TileGraphs", TileGraphs, "DoBanding", DoBanding, "Connected3D", Connected3D, "AxisX3DChannel", AxisX3DChannel, "AxisY3DChannel", AxisY3DChannel, "AxisZ3DChannel", AxisZ3DChannel, "GridLines", GridLines, "PaintGrid", PaintGrid, "ActiveSlice", ActiveSlice)
        SaveKeys("TrackReport", "BandChannel", BandChannel, "BandData1", BandData(0), "BandData2", BandData(1), "BandData3", BandData(2), "BandData4", BandData(3), "BandData5", BandData(4), "BandData6", BandData(5), "BandColor1", BandColor(0), "BandColor2", BandColor(1), "BandColor3", BandColor(2), "BandColor4", BandColor(3), "BandColor5", BandColor(4))
        SaveKeys("Print", "PrintLeftLegend", PRINTLEFTLEGEND, "PrintRightLegend", PRINTRIGHTLEGEND, "PrintTopLegend", PRINTTOPLEGEND, "PrintBottomLegend", PRINTBOTTOMLEGEND, "PrintLegendCount", PrintLegendCount, "PrintGridStyle", PrintGridStyle, "PrintGridColor", PrintGridColor, "PrintGridCompact", PrintGridCompact)
        SaveKeys("UserOptions", "ZoomPercent", ZoomPercent, "ScrollPercent", ScrollPercent, "VerticalGrid", VerticalGrid, "HorizontalGrid", HorizontalGrid, "TrackOnTop", TrackOnTop, "TurnMarkerOn", TurnMarkerOn, "VerticalCursor", VerticalCursor, "HorizontalCursor", HorizontalCursor, "ShowStatistics", ShowStatistics, "NumericCursor", NumericCursor, "StatusBar", StatusBarOn, "ToolBar", ToolBarOn, "ProcessBeacon", ProcessBeacon, "OnlyFastLaps", OnlyFastLaps, "EventMarkers", EventMarkers, "ShowFastLap", ShowFastLap, "AutoMoveTrack", AutoMoveTrack, "ColorTheme", ColorTheme, "HistoTimeScale", HistoTimeScale, "AutoFilterET", AutoFilterET, "FillHistogram", FillHistogram)
        SaveKeys("UserOptions", "CustomBackground", CustomBackground, "CustomForeground", CustomForeground, "LayoutLocked", LayoutLocked, "CurrentView", CurrentView, "SetColorNodes", SetColorNodes, "HideDatumNode", HideDatumNode, "OpenSetupSheet", OpenSetupSheet, "RoadRaceFormat", RoadRaceFormat, "ColorOfTurns", ColorOfTurns, "ColorOfStraights", ColorOfStraights)
        SaveKeys("Reports", "Template", ExcelReportName, "AppPath", ExcelPathName)
        ' Saves the splitter variables rather than the splitters' current SplitterDistance, so a
        ' position changed on screen is stored only if it has been copied into these variables.
        SaveKeys("Display", "MainSplitterSize", MainSplitterSize, "FolderSplitterSize", FolderSplitterSize, "GraphSplitterSize", GraphSplitterSize, "CursorSplitterSize", CursorSplitterSize, "UserStartTime", UserStartTime, "UserEndTime", UserEndTime)
        SaveKeys("Track", "TrackTop", TrackLocation.Top, "TrackLeft", TrackLocation.Left, "TrackWidth", TrackLocation.Width, "TrackHeight", TrackLocation.Height)

    End Sub

    ''' <summary>
    ''' Saves key and value pairs, given one after the other, into a section of the analysis settings.
    ''' </summary>
    Private Sub SaveKeys(ByVal Section As String, ByVal ParamArray KeysAndValues() As Object)
        Dim i As Short
        ' KeysAndValues must have an even count, with index i as a key and i + 1 as its value, so
        ' four arguments give i the values 0 and 2. An odd count makes KeysAndValues(i + 1) go out
        ' of range on the last pass, after the earlier pairs are already saved. With no pairs,
        ' UBound is -1 and nothing is written.
        For i = 0 To UBound(KeysAndValues) Step 2
            ' Joining with "" turns each value into text, with Booleans as True or False and
            ' Nothing as an empty string, which matches the text forms that ReadRegistryData's
            ' defaults use.
            SaveSetting("Power to Win 9.0\Analysis", Section, KeysAndValues(i), "" & KeysAndValues(i + 1))
        Next
    End Sub

End Class
