' Imports CSV and ASC logger exports into the program's binary converted format. Each chosen file
' is parsed, and its column names are mapped to configured channel definitions, either through
' stored name mappings or by asking the user. Samples are read into per-channel buffers, and an
' output file is written as a header followed by each enabled channel's samples. The module-level
' Channel array, ChannelCount, StartTime, EndTime and the special-channel indexes are shared state
' that each Process routine resets and fills before calling InitializeHeader, which reads them to
' lay out the header's sample rate table. ConvertedName also leaves the stored rate in
' NumericValue, which the caller must use before anything else overwrites it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Module modConvert
    ''' <summary>
    ''' One imported source column. ID is the index of the matched ChannelDef entry and TimeBase is
    ''' seconds per sample. DataIn holds the rows as read, DataOut holds the samples actually
    ''' written, and Samples is the DataOut length for enabled channels.
    ''' </summary>
    Structure ChannelRecord
        <VBFixedString(32)> Dim Label As String
        Dim ID As Short
        Dim Enabled As Boolean
        Dim TimeBase As Single
        Dim Samples As Integer
        Dim DataIn() As Single
        Dim DataOut() As Single
    End Structure
    ''' <summary>
    ''' Base of the address window: each start or current address written to the header is the byte
    ''' offset within its page plus this value.
    ''' </summary>
    Public Const STARTOFBLOCK As UShort = 32768
    ''' <summary>
    ''' Page size used to split byte offsets into a page number and an in-page address;
    ''' InitializeHeader also starts the first channel's data one page in.
    ''' </summary>
    Public Const MEMORYPAGESIZE As Short = 16384
    Public Const CONVERTNAME As String = "Convert"
    ''' <summary>
    ''' Per-channel DataIn size on the CSV path; a file with more data rows than this fails on the
    ''' index and ends in the conversion error message.
    ''' </summary>
    Public Const MAXTOTALSAMPLES As Long = 2048000
    ''' <summary>
    ''' Sized to 1024 entries by each Process routine; entries 0 to ChannelCount-1 follow the source
    ''' columns in order, including skipped ones.
    ''' </summary>
    Dim Channel() As ChannelRecord
    Public StringArray() As String
    ''' <summary>
    ''' Seconds as read on the ASC path until scaled by 1000 just before the header is built;
    ''' milliseconds on the CSV path.
    ''' </summary>
    Dim StartTime As Single
    Dim EndTime As Single
    ''' <summary>
    ''' Index into Channel of the time column, or -1 when none was matched; InitializeHeader sets a
    ''' lap time only when it is not -1.
    ''' </summary>
    Dim ElapsedTimeChannel As Short
    Dim LapDistanceChannel As Short
    Dim InlineAccelChannel As Short
    Dim DistanceChannel As Short
    Dim ChannelCount As Short
    Dim TotalSamples As Integer
    ''' <summary>
    ''' Base row period of an ASC file in seconds, measured from its first two data rows.
    ''' </summary>
    Dim TimeBase As Single
    Public memoryImage As System.Drawing.Bitmap
    Public LayoutLocked As Boolean
    Public MainSplitterSize As Integer
    Public GraphSplitterSize As Integer
    ''' <summary>
    ''' Maps a time base in seconds to the header's rate code by exact Single equality, e.g. 0.01
    ''' gives 3. Any value not in the list, including a rounding variant, falls to code 6 (0.1 s);
    ''' ConvertRateIndex is the inverse.
    ''' </summary>
    Function ConvertFrequency(ByVal rate_Renamed As Single) As Short
        Select Case rate_Renamed
            Case 0.001F
                ConvertFrequency = 0
            Case 0.002F
                ConvertFrequency = 1
            Case 0.005F
                ConvertFrequency = 2
            Case 0.01F
                ConvertFrequency = 3
            Case 0.02F
                ConvertFrequency = 4
            Case 0.05F
                ConvertFrequency = 5
            Case 0.1F
                ConvertFrequency = 6
            Case 0.2F
                ConvertFrequency = 7
            Case 0.5F
                ConvertFrequency = 8
            Case 1
                ConvertFrequency = 9
            Case 0.0005F
                ConvertFrequency = 10
            Case 0.0002F
                ConvertFrequency = 11
            Case 0.0001F
                ConvertFrequency = 12
            Case Else
                ConvertFrequency = 6
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ConvertFrequency, turning a rate code into seconds per sample, e.g. 3 gives 0.01;
    ''' codes outside 0 to 12 give 0.1.
    ''' </summary>
    Function ConvertRateIndex(ByVal rate_Renamed As Short) As Single
        Select Case rate_Renamed
            Case 0
                ConvertRateIndex = 0.001
            Case 1
                ConvertRateIndex = 0.002
            Case 2
                ConvertRateIndex = 0.005
            Case 3
                ConvertRateIndex = 0.01
            Case 4
                ConvertRateIndex = 0.02
            Case 5
                ConvertRateIndex = 0.05
            Case 6
                ConvertRateIndex = 0.1
            Case 7
                ConvertRateIndex = 0.2
            Case 8
                ConvertRateIndex = 0.5
            Case 9
                ConvertRateIndex = 1
            Case 10
                ConvertRateIndex = 0.0005
            Case 11
                ConvertRateIndex = 0.0002
            Case 12
                ConvertRateIndex = 0.0001
            Case Else
                ConvertRateIndex = 0.1
        End Select
    End Function
    ''' <summary>
    ''' Appends a new channel definition with default limits, scaling and filter settings to
    ''' CHANNEL.DSC, then reloads the configuration so FindChannel can match the new label in
    ''' ChannelDef.
    ''' </summary>
    Sub AddPIChannel(ByVal Name As String)
        Dim AddRecord As ConfigurationRecord
        Dim DefHead As DefHeaderRecord
        Dim Record As Integer
        Dim DefFile As String
        Dim DefFileNumber As Short
        Dim ptr As Integer
        DefHead = Nothing
        AddRecord = Nothing
        DefHead.Initialize()
        AddRecord.Label = RTrim(Name)
        AddRecord.Units = ""
        AddRecord.DefID = 0
        AddRecord.LowerLimit = 0
        AddRecord.UpperLimit = 5
        AddRecord.FilterPoints = 0
        AddRecord.Security_Renamed = 0
        AddRecord.AutoScale = 0
        AddRecord.Type = 0
        AddRecord.Decimals = 1
        AddRecord.ChlColor = 0
        AddRecord.DataLength = 2
        AddRecord.EventLimit = 0
        AddRecord.EventHigh = 5
        AddRecord.EventMarker = False
        AddRecord.EventType = 0
        AddRecord.FilterType = 0
        AddRecord.FilterWindow = 0
        AddRecord.FilterKernel = 0
        AddRecord.FilterLow = 500
        AddRecord.FilterHigh = 1000
        AddRecord.Precision = 0
        AddRecord.ScreenMin = 0
        AddRecord.ScreenMax = 100
        AddRecord.FFTLowerLimit = 0
        AddRecord.FFTUpperLimit = 100
        AddRecord.FFTAutoScale = True
        AddRecord.FFTDecimals = 1
        ' Also names the current Channel slot; FindChannel, which both Process routines call right
        ' after this, fills in its ID and time base.
        Channel(ChannelCount).Label = AddRecord.Label
        DefFile = RTrim(SetupDirectory) & "\" & "CHANNEL.DSC"
        DefFileNumber = FreeFile()
        FileOpen(DefFileNumber, DefFile, OpenMode.Binary)
        Record = DefRecordCount
        AddRecord.RecordNumber = Record
        ' Binary file positions are 1-based, so this skips the definition header and the existing
        ' records and lands just after the last one, e.g. with 3 records the write starts at
        ' Len(DefHead)+3*Len(AddRecord)+1.
        ptr = Len(DefHead) + (Record * Len(AddRecord)) + 1
        Seek(DefFileNumber, ptr)
        FilePut(DefFileNumber, AddRecord)
        FileClose(DefFileNumber)
        ' The count must grow before ReadConfiguration so the reload includes the record just
        ' written.
        DefRecordCount = DefRecordCount + 1
        ReadConfiguration()
    End Sub
    ''' <summary>
    ''' Looks up a source column name in the stored Convert settings, whose values have the form
    ''' "label, rate". On a match that has a comma it returns the label and sets NumericValue to the
    ''' rate; otherwise it returns "" and leaves NumericValue unchanged.
    ''' </summary>
    Function ConvertedName(ByVal Name As String) As String
        On Error GoTo ua
        Dim Converted As Object
        ' Loop index only; inside this function it hides the module's Channel array.
        Dim Channel As Short
        Dim index As Short
        Dim Temp As String
        Converted = GetAllSettings("Power to Win 9.0\Setup", CONVERTNAME)
        If Not IsNothing(Converted) Then
            ' GetAllSettings yields key/value rows, so the first dimension walks the entries,
            ' column 0 is the source name and column 1 the stored value.
            For Channel = 0 To UBound(Converted)
                If RTrim(Converted(Channel, 0)) = RTrim(Name) Then
                    Temp = Converted(Channel, 1)
                    index = InStr(1, Temp, ",")
                    If index > 0 Then
                        ConvertedName = Left(Temp, (index - 1))
                        ' Val skips the space after the comma, e.g. "Oil Temp, 0.1" gives the
                        ' label "Oil Temp" and the rate 0.1.
                        NumericValue = Val(Right(Temp, Len(Temp) - index))
                    Else
                        ConvertedName = ""
                    End If
                    Exit Function
                End If
            Next
        End If
        ConvertedName = ""
        Exit Function
ua:
        ConvertedName = ""
        MsgBox("Registry channel read error", MsgBoxStyle.Exclamation, CONVERTNAME)
    End Function
    ''' <summary>
    ''' Lets the user pick one or more CSV files and converts each one through ProcessHolleyFile.
    ''' </summary>
    Sub ConvertHolleyFile()
        On Error GoTo ua
        Dim Message As String
        Dim FileName As String
        Dim start_Renamed As Short
        Dim Found As Short
        Dim FilePath As String
        With frmMDIForm.CMDialog1Open
            .ShowReadOnly = False
            .Multiselect = True
            .InitialDirectory = DataDirectory
            .FileName = ""
            .Title = "Import CSV"
            .Filter = "Data Files (*.CSV)|*.CSV"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = .FileName
                ' A value containing a null character is taken as a directory followed by
                ' null-separated file names; otherwise FileName is one full path.
                start_Renamed = InStr(1, FileName, vbNullChar)
                If start_Renamed > 0 Then
                    ' Retrieve the directory name
                    FilePath = Left(FileName, (start_Renamed - 1))
                    start_Renamed = start_Renamed + 1
                    Do
                        ' Retrieve the next data file name
                        Found = InStr(start_Renamed, UCase(FileName), ".CSV")
                        If Found = 0 Then Exit Do
                        Message = Mid(FileName, start_Renamed, (Found - start_Renamed) + 4)
                        ProcessHolleyFile(FilePath & "\" & Message)
                        ' Skips the four extension characters and the null separator, e.g. for
                        ' "C:\d", null, "a.csv", null, "b.csv": start 6 finds 7 and cuts "a.csv",
                        ' then start 12 cuts "b.csv".
                        start_Renamed = Found + 5
                    Loop
                Else
                    ProcessHolleyFile(FileName)
                End If
            End If
        End With
        Exit Sub
ua:
        ' Error 76 (path not found) switches to the program's directory and continues with the
        ' next statement; any other error ends the routine with no message.
        Select Case Err.Number
            Case Is = 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as ConvertHolleyFile for ASC files, converting each one through ProcessPIFile.
    ''' </summary>
    Sub ConvertPIFile()
        On Error GoTo ua
        Dim Message As String
        Dim FileName As String
        Dim start_Renamed As Short
        Dim Found As Short
        Dim FilePath As String
        With frmMDIForm.CMDialog1Open
            .ShowReadOnly = False
            .Multiselect = True
            .InitialDirectory = DataDirectory
            .FileName = ""
            .Title = "Import ASC"
            .Filter = "Data Files (*.ASC)|*.ASC"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = .FileName
                start_Renamed = InStr(1, FileName, vbNullChar)
                If start_Renamed > 0 Then
                    ' Retrieve the directory name
                    FilePath = Left(FileName, (start_Renamed - 1))
                    start_Renamed = start_Renamed + 1
                    Do
                        ' Retrieve the next data file name
                        Found = InStr(start_Renamed, UCase(FileName), ".ASC")
                        If Found = 0 Then Exit Do
                        Message = Mid(FileName, start_Renamed, (Found - start_Renamed) + 4)
                        ProcessPIFile(FilePath & "\" & Message)
                        start_Renamed = Found + 5
                    Loop
                Else
                    ProcessPIFile(FileName)
                End If
            End If
        End With
        Exit Sub
ua:
        Select Case Err.Number
            Case Is = 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
    End Sub
    ''' <summary>
    ''' Fills Channel(ChannelCount) for the named definition and time base. The label match ignores
    ''' case and trailing blanks, but the special cases below need the exact text of Name.
    ''' </summary>
    Sub FindChannel(ByVal Name As String, ByVal tBase As Single)
        On Error GoTo ua
        Dim Temp As String
        ' Stays disabled when no ChannelDef label matches, so unknown names are never written out.
        Channel(ChannelCount).Enabled = False
        For Counter As Short = 0 To DefRecordCount - 1 Step 1
            If (UCase(RTrim(Name))) = UCase(RTrim(ChannelDef(Counter).Label)) Then
                Temp = Name
                Select Case Temp
                    ' The time, lap distance and inline channels only record their index and time
                    ' base; they keep Enabled False and are left out of the output.
                    Case "Elapsed Time"
                        ElapsedTimeChannel = ChannelCount
                        Channel(ChannelCount).TimeBase = tBase
                    Case "Lap Distance"
                        LapDistanceChannel = ChannelCount
                        Channel(ChannelCount).TimeBase = tBase
                    Case "Inline Accel"
                        InlineAccelChannel = ChannelCount
                        Channel(ChannelCount).TimeBase = tBase
                    Case "Distance"
                        DistanceChannel = ChannelCount
                        Channel(ChannelCount).Label = ChannelDef(Counter).Label
                        Channel(ChannelCount).ID = Counter
                        Channel(ChannelCount).TimeBase = tBase
                        Channel(ChannelCount).Enabled = True
                    Case Else
                        Channel(ChannelCount).Label = ChannelDef(Counter).Label
                        Channel(ChannelCount).ID = Counter
                        Channel(ChannelCount).TimeBase = tBase
                        Channel(ChannelCount).Enabled = True
                End Select
                ' A zero time base disables even a matched channel, so it gets no sample count and
                ' no data in the output.
                If tBase = 0 Then Channel(ChannelCount).Enabled = False
                Exit For
            End If
        Next
        Exit Sub
ua:
        MsgBox("Error finding channel definition", MsgBoxStyle.Exclamation, CONVERTNAME)
    End Sub
    ''' <summary>
    ''' Fills the global Header for a converted file from the Channel records and the start and end
    ''' times. Returns False after showing a message if any step raises an error.
    ''' </summary>
    Function InitializeHeader() As Boolean
        On Error GoTo ua
        Dim AddressHI As Integer
        Dim AddressLO As Integer
        Dim Ptr As Integer
        Dim EnabledChannels As Short
        Dim ChannelNumber As Short
        Dim index As Short
        Dim Count As Short
        Dim Temp As String
        Header.Initialize()
        Header.Spare8 = "ABCDEF"
        Header.CheckSum = 0
        Header.MemInstalled = 32
        Header.SerialNumber = 9999
        Header.LCUClock = 0
        Header.CyclicCounter = 0
        Header.TotalLaps = 0
        Header.SetupID = "EFI LCU"
        With Header
            ' The version text is major.minor.revision of the running program.
            .SetupVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        End With
        If ElapsedTimeChannel <> -1 Then
            ' The one lap spans the whole file; by this point both Process routines hold StartTime
            ' and EndTime in milliseconds.
            Header.LapTimes(0) = EndTime - StartTime
            Header.LapCount = 1
            Header.Timer32Bit = Header.LapTimes(0)
        End If
        For index = 0 To ChannelCount - 1 Step 1
            If Channel(index).Enabled Then
                EnabledChannels = EnabledChannels + 1
            End If
        Next
        Header.StandardChannels = EnabledChannels
        Ptr = MEMORYPAGESIZE
        ChannelNumber = 0
        ' Definition IDs 0 to 2 and 64 to 256 keep their own slot. Any other ID takes the next
        ' free slot from 3, which stops growing at 63, so any channels past that point share slot
        ' 63.
        index = 3
        For Count = 0 To ChannelCount - 1 Step 1
            If Channel(Count).Enabled Then
                Select Case Channel(Count).ID
                    Case 0 To 2
                        Header.SampleRate(ChannelNumber).ChannelID = Channel(Count).ID
                        Header.TagID(Channel(Count).ID) = Left(RTrim(Channel(Count).Label), 16)
                    Case 64 To 256
                        Header.SampleRate(ChannelNumber).ChannelID = Channel(Count).ID
                    Case Else
                        Header.SampleRate(ChannelNumber).ChannelID = index
                        Header.TagID(index) = Left(RTrim(Channel(Count).Label), 16)
                        If index < 63 Then index = index + 1
                End Select
                Header.SampleRate(ChannelNumber).SampleRate = ConvertFrequency(Channel(Count).TimeBase)
                ' Each sample is a 4-byte Single, matching DataOut.
                Header.SampleRate(ChannelNumber).DataLength = 4
                ' For Ptr 16384, AddressLO is 32768 and the page is (16384-32768+32768)/16384 = 1.
                ' A 5000-sample channel then ends at 16384+20000 = 36384, giving current address
                ' 3616+32768 = 36384 on page 2.
                AddressLO = Ptr Mod MEMORYPAGESIZE + STARTOFBLOCK
                Header.SampleRate(ChannelNumber).StartAddress = CVLong(AddressLO)
                Header.SampleRate(ChannelNumber).StartExtAddress = CVLong((Ptr - AddressLO + STARTOFBLOCK) / MEMORYPAGESIZE)
                AddressHI = Ptr + (Channel(Count).Samples * Header.SampleRate(ChannelNumber).DataLength)
                AddressLO = AddressHI Mod MEMORYPAGESIZE + STARTOFBLOCK
                Header.SampleRate(ChannelNumber).CurrentAddress = CVLong(AddressLO)
                Header.SampleRate(ChannelNumber).CurrentExtAddress = CVLong((AddressHI - AddressLO + STARTOFBLOCK) / MEMORYPAGESIZE)
                ' The next enabled channel starts where this one ends, matching the order in which
                ' the Process routines write the DataOut arrays.
                Ptr = AddressHI
                ChannelNumber = ChannelNumber + 1
            End If
        Next
        ' After the loop, the slot past the last enabled channel gets start and current addresses
        ' from the final Ptr; Count now equals ChannelCount, so it reads the Channel record just
        ' past the filled ones.
        Header.SampleRate(ChannelNumber).StartAddress = CVLong(AddressLO)
        Header.SampleRate(ChannelNumber).StartExtAddress = CVLong((Ptr - AddressLO + STARTOFBLOCK) / MEMORYPAGESIZE)
        AddressHI = Ptr + (Channel(Count).Samples * Header.SampleRate(ChannelNumber).DataLength)
        AddressLO = AddressHI Mod MEMORYPAGESIZE + STARTOFBLOCK
        Header.SampleRate(ChannelNumber).CurrentAddress = CVLong(AddressLO)
        Header.SampleRate(ChannelNumber).CurrentExtAddress = CVLong((AddressHI - AddressLO + STARTOFBLOCK) / MEMORYPAGESIZE)
        InitializeHeader = True
        Exit Function
ua:
        Temp = Err.Description
        MsgBox("Error initializing header", MsgBoxStyle.Exclamation, CONVERTNAME)
        InitializeHeader = False
    End Function
    ''' <summary>
    ''' Converts one CSV file: reads the first 11 header rows, maps the column header row to
    ''' channels and loads every data row. It then writes Header plus each enabled channel's samples
    ''' to a .CNV file beside the source.
    ''' </summary>
    Sub ProcessHolleyFile(ByVal FileName As String)
        Dim ChannelNumber As Short
        Dim Data As String
        Dim Temp As String
        Dim index As Short
        Dim DataFile As Short
        Dim DestFileNumber As Short
        Dim Output As String
        Dim Scale As Short
        Dim LineCounter As Integer
        Dim CSVReader As FileIO.TextFieldParser
        Dim Parsed() As String
        Dim input As Short
        Dim Message As String
        Dim FastChannelName As String
        Dim CSVTimeBase As String
        Dim CSVClock As Integer
        Dim Pos As Short
        FastChannelName = ""
        CSVTimeBase = ""
        On Error GoTo ua
        ' The time column is taken as index 0, so InitializeHeader always sets a lap time on this
        ' path.
        ElapsedTimeChannel = 0
        DistanceChannel = -1
        LapDistanceChannel = -1
        ChannelCount = 0
        ' Allows up to 1024 columns.
        ReDim Channel(1023)
        CSVReader = New FileIO.TextFieldParser(FileName)
        CSVReader.TextFieldType = FileIO.FieldType.Delimited
        CSVReader.SetDelimiters(",")
        input = 0
        Do
            Parsed = CSVReader.ReadFields
            ' Rows 0, 4, 6, 7 and 10 are read and ignored; the loop reads exactly rows 0 through
            ' 10.
            Select Case input
                Case 0
                Case 1
                    ' The track name chosen here also selects the column offset used later for
                    ' data rows.
                    If InStr(Parsed(0), "Holley") <> 0 Then
                        Header.TrackName = "Holley"
                    Else
                        Header.TrackName = "OM-LGR-5327"
                    End If
                Case 2
                    Header.Driver = Parsed(0)
                Case 3
                    Header.HolleyStartTime = Parsed(0)
                Case 4

                Case 5
                    Pos = InStr(Parsed(0), "Rate(Hz)")
                    If Pos > 0 Then
                        ' Takes up to five characters starting two past the end of "Rate(Hz)",
                        ' e.g. "Rate(Hz): 100" gives "100"; HolleyRate then needs that exact text.
                        CSVTimeBase = Mid(Parsed(0), Pos + 10, 5)
                        CSVClock = HolleyRate(CSVTimeBase)
                    Else
                        MsgBox("No Scan Rate found in Header", MsgBoxStyle.Exclamation, CONVERTNAME)
                        Exit Sub
                    End If
                Case 8
                    Header.Comment1 = Parsed(0)
                Case 9
                    Header.Comment2 = Parsed(0)
            End Select
            input = input + 1
        Loop While input <= 10
        Data = ""
        Parsed = CSVReader.ReadFields
        For Each Data In Parsed
            ' The scan counter and clock columns are not channels and get no Channel slot.
            If (Data <> "Scan#") And (Data <> "Scan Time") And (Data <> "Rtc10kHz") Then
                Temp = ConvertedName(Data)
                If Temp <> "" Then
                    ' The file's own rate replaces the rate stored with the mapping.
                    NumericValue = ConvertRateIndex(CSVClock)
                    FindChannel(Temp, NumericValue)
                Else
                    MessageText = Data
                    FastChannelName = Data
                    ' The dialog reports its choice through SelectedChannel: add a new definition,
                    ' cancel the file, skip the column, or use the index of an existing
                    ' definition. Add and existing choices are saved so the same name maps
                    ' silently next time.
                    frmConvert.ShowDialog()
                    NumericValue = ConvertRateIndex(CSVClock)
                    Select Case SelectedChannel
                        Case RESULTS.ADD
                            AddPIChannel(FastChannelName)
                            NumericValue = ConvertRateIndex(CSVClock)
                            SaveSetting("Power to Win 9.0\Setup", CONVERTNAME, RTrim(FastChannelName), FastChannelName & ", " & NumericValue)
                            FindChannel(FastChannelName, NumericValue)
                        Case RESULTS.CANCEL
                            FileClose(DataFile)
                            Exit Sub
                        Case RESULTS.SKIP
                            Channel(ChannelCount).Enabled = False
                        Case Else
                            Temp = RTrim(ChannelDef(SelectedChannel).Label)
                            NumericValue = ConvertRateIndex(CSVClock)
                            SaveSetting("Power to Win 9.0\Setup", CONVERTNAME, RTrim(FastChannelName), Temp & ", " & NumericValue)
                            FindChannel(Temp, NumericValue)
                    End Select
                End If
                ' Every data column takes a slot, even a skipped one, so Channel indexes stay tied
                ' to column positions.
                ChannelCount = ChannelCount + 1
            End If
        Next
        For index = 0 To ChannelCount - 1 Step 1
            ' Each channel gets a fixed MAXTOTALSAMPLES buffer because the row count isn't known
            ' before reading.
            ReDim Channel(index).DataIn(MAXTOTALSAMPLES - 1)
        Next
        ' Show Status Box
        frmDownload.Show()
        LineCounter = 0
        TotalSamples = 0
        Do While Not (CSVReader.EndOfData)
            ' Refreshes the progress label every 100 rows.
            If (TotalSamples Mod 100) = 0 Then
                frmDownload.Label1.Text = "Converting Data : " & TotalSamples
                frmDownload.Refresh()
            End If
            ChannelNumber = 0
            Parsed = CSVReader.ReadFields
            For Each Data In Parsed
                ' Column 0 counts rows and column 1 is not stored. A later column c goes to
                ' Channel(c-1) when row 1 held the marker text checked above, otherwise to
                ' Channel(c-2).
                Select Case ChannelNumber
                    Case 0
                        Temp = Data
                        TotalSamples = TotalSamples + 1
                    Case 1
                        Temp = Data
                    Case Else
                        Temp = Data
                        If Header.TrackName = "Holley" Then
                            Channel(ChannelNumber - 1).DataIn(LineCounter) = Val(Temp)
                        Else
                            Channel(ChannelNumber - 2).DataIn(LineCounter) = Val(Temp)
                        End If
                End Select
                ChannelNumber = ChannelNumber + 1
            Next
            LineCounter = LineCounter + 1
        Loop
        StartTime = 0
        ' CSVTimeBase is Hz text, so this gives milliseconds, e.g. 500 rows at 100 Hz gives
        ' 500/(100/1000) = 5000.
        EndTime = TotalSamples / (CSVTimeBase / 1000)
        For ChannelNumber = 0 To ChannelCount - 1 Step 1
            If Channel(ChannelNumber).Enabled Then
                ' Every enabled channel keeps all rows; CSV columns share one rate, so no
                ' resampling is done.
                Channel(ChannelNumber).Samples = TotalSamples
            End If
        Next
        For ChannelNumber = 0 To ChannelCount - 1 Step 1
            If Channel(ChannelNumber).Enabled Then
                ' Copies only the rows actually read out of the oversized DataIn buffer.
                ReDim Channel(ChannelNumber).DataOut(Channel(ChannelNumber).Samples - 1)
                For LineCounter = 0 To Channel(ChannelNumber).Samples - 1 Step 1
                    Channel(ChannelNumber).DataOut(LineCounter) = Channel(ChannelNumber).DataIn(LineCounter)
                Next
            End If
        Next

        frmDownload.Label1.Text = "Saving Data"
        frmDownload.Refresh()
        If InitializeHeader() Then
            ' Output keeps the path before the last "CSV" and adds CNV, e.g. run.csv becomes
            ' run.CNV.
            Scale = InStrRev(UCase(FileName), "CSV")
            Output = Left(FileName, (Scale - 1)) & "CNV"
            If FileExists(Output) Then
                ' A binary open keeps an existing file's length, so the old file is deleted first
                ' to leave no stale bytes past the new data.
                Kill(Output)
            End If
            DestFileNumber = FreeFile()
            FileOpen(DestFileNumber, Output, OpenMode.Binary)
            ' Channel data follows the header in Channel order, the same order InitializeHeader
            ' used to lay out addresses.
            FilePut(DestFileNumber, Header)
            For ChannelNumber = 0 To ChannelCount - 1 Step 1
                If Channel(ChannelNumber).Enabled Then
                    FilePut(DestFileNumber, Channel(ChannelNumber).DataOut)
                End If
            Next
            FileClose(DestFileNumber)
        Else
            Message = Err.Description
            MsgBox("Error creating file header", MsgBoxStyle.Exclamation, CONVERTNAME)
        End If
        ' Close Status Box
        frmDownload.Close()
        Exit Sub
ua:
        ' Any error while reading or writing closes the progress window before the message.
        frmDownload.Close()
        Message = Err.Description
        MsgBox("Error converting file", MsgBoxStyle.Exclamation, CONVERTNAME)
    End Sub
    ''' <summary>
    ''' Converts one ASC file. It reads fixed header lines, then a comma-separated list of channel
    ''' names ended by a field holding character 177 or by an empty field. It then reads rows of
    ''' values, resamples them per channel and writes them with Header to a .CNV file.
    ''' </summary>
    Sub ProcessPIFile(ByVal FileName As String)
        Dim Buffer As String
        Dim index As Short
        Dim Data As String
        Dim DataFile As Short
        Dim DestFileNumber As Short
        Dim Skip As Integer
        Dim start_Renamed As Single
        Dim stop2 As Single
        Dim StartChannel As Short
        Dim Pos As Short
        Dim ind2 As Short
        Dim Count As Integer
        Dim Output As String
        Dim Scale As Integer
        Dim PercentComplete As Integer
        Data = ""
        On Error GoTo ua
        DataFile = FreeFile()
        FileOpen(DataFile, FileName, OpenMode.Input)
        ' Read File Header
        Buffer = LineInput(DataFile)
        ' Each header line keeps only the text before its first comma; a line without a comma
        ' raises an error and ends in the conversion message.
        Header.Session = Left(Buffer, InStr(Buffer, ",") - 1)
        Buffer = LineInput(DataFile)
        Header.Outing = Left(Buffer, InStr(Buffer, ",") - 1)
        ' Toss the Setup Name and Version
        Buffer = LineInput(DataFile)
        Buffer = LineInput(DataFile)
        StartTime = Left(Buffer, InStr(Buffer, ",") - 1)
        Buffer = LineInput(DataFile)
        EndTime = Left(Buffer, InStr(Buffer, ",") - 1)
        Buffer = LineInput(DataFile)
        Header.Comment1 = Left(Buffer, InStr(Buffer, ",") - 1)
        Buffer = LineInput(DataFile)
        Header.CarName = Left(Buffer, InStr(Buffer, ",") - 1)
        Buffer = LineInput(DataFile)
        Header.TrackName = Left(Buffer, InStr(Buffer, ",") - 1)
        ElapsedTimeChannel = -1
        DistanceChannel = -1
        LapDistanceChannel = -1
        ChannelCount = 0
        ReDim Channel(1023)
        Do
            ' Input reads one comma-separated field at a time, so each channel name is a separate
            ' read.
            Input(DataFile, Data)
            If Data <> "" Then
                If InStr(1, Data, Chr(177)) <> 0 Then
                    Exit Do
                Else
                    Buffer = ConvertedName(Data)
                    If Buffer <> "" Then
                        ' NumericValue here is the rate that ConvertedName just read from the
                        ' stored mapping.
                        FindChannel(Buffer, NumericValue)
                    Else
                        MessageText = Data
                        frmConvert.ShowDialog()
                        ' ReturnIndex is a rate code chosen in the dialog, turned into seconds per
                        ' sample.
                        NumericValue = ConvertRateIndex(ReturnIndex)
                        Select Case SelectedChannel
                            Case RESULTS.ADD
                                AddPIChannel(Data)
                                NumericValue = ConvertRateIndex(ReturnIndex)
                                SaveSetting("Power to Win 9.0\Setup", CONVERTNAME, RTrim(Data), Data & ", " & NumericValue)
                                FindChannel(Data, NumericValue)
                            Case RESULTS.CANCEL
                                FileClose(DataFile)
                                Exit Sub
                            Case RESULTS.SKIP
                                Channel(ChannelCount).Enabled = False
                            Case Else
                                Buffer = RTrim(ChannelDef(SelectedChannel).Label)
                                NumericValue = ConvertRateIndex(ReturnIndex)
                                SaveSetting("Power to Win 9.0\Setup", CONVERTNAME, RTrim(Data), Buffer & ", " & NumericValue)
                                FindChannel(Buffer, NumericValue)
                        End Select
                    End If
                    ChannelCount = ChannelCount + 1
                End If
            Else
                Exit Do
            End If
        Loop

        ' Without the time column the base row period can't be measured.
        If ElapsedTimeChannel = -1 Then
            MsgBox("Cannot convert data without Elapsed Time channel", MsgBoxStyle.Exclamation, CONVERTNAME)
            Exit Sub
        End If
        ' Read past header record
        Buffer = LineInput(DataFile)
        ' Remembers where the first data row starts so reading can restart there after the two
        ' rows used to measure the period.
        Skip = Seek(DataFile)
        Buffer = LineInput(DataFile)
        Pos = 1
        ' Moves Pos past ElapsedTimeChannel commas, to the start of the time field.
        For index = 0 To ElapsedTimeChannel - 1 Step 1
            Pos = InStr(Pos, Buffer, ",") + 1
        Next
        If ElapsedTimeChannel + 1 = ChannelCount Then
            start_Renamed = Val(Right(Buffer, Len(Buffer) - Pos))
        Else
            ind2 = InStr(Pos, Buffer, ",")
            start_Renamed = Val(Mid(Buffer, Pos, ind2 - Pos))
        End If
        Buffer = LineInput(DataFile)
        Pos = 1
        For index = 0 To ElapsedTimeChannel - 1 Step 1
            Pos = InStr(Pos, Buffer, ",") + 1
        Next
        If ElapsedTimeChannel + 1 = ChannelCount Then
            stop2 = Val(Right(Buffer, Len(Buffer) - Pos))
        Else
            ind2 = InStr(Pos, Buffer, ",")
            stop2 = Val(Mid(Buffer, Pos, ind2 - Pos))
        End If
        ' Base period of the file, e.g. times 0.00 and 0.01 give 0.01 s; with StartTime 0 and
        ' EndTime 60, TotalSamples then becomes 6000.
        TimeBase = stop2 - start_Renamed
        TotalSamples = (EndTime - StartTime) / TimeBase
        ' Read past header record
        Seek(DataFile, Skip)
        For StartChannel = 0 To ChannelCount - 1 Step 1
            ReDim Channel(StartChannel).DataIn(TotalSamples - 1)
        Next
        MessageText = "Processing file - " & ExtractName(FileName)
        PercentComplete = TotalSamples / 20
        For Count = 0 To TotalSamples - 1 Step 1
            For StartChannel = 0 To ChannelCount - 1 Step 1
                ' Reads the rows field by field, so each row must hold exactly ChannelCount
                ' values.
                Input(DataFile, Buffer)
                Channel(StartChannel).DataIn(Count) = Val(Buffer)
            Next
            If Count Mod PercentComplete = 0 Then
            End If
        Next
        FileClose(DataFile)
        For StartChannel = 0 To ChannelCount - 1 Step 1
            If Channel(StartChannel).Enabled Then
                ' Resamples each enabled channel to its own time base by picking every n-th row.
                ' With a 0.01 s base and a channel at 0.05 s over 60 s, Samples is 1200 and rows
                ' 0, 5, 10 and so on are taken.
                Channel(StartChannel).Samples = (EndTime - StartTime) / Channel(StartChannel).TimeBase
                ReDim Channel(StartChannel).DataOut(Channel(StartChannel).Samples - 1)
                For Count = 0 To Channel(StartChannel).Samples - 1 Step 1
                    Scale = Int(Count * (Channel(StartChannel).TimeBase / TimeBase))
                    Channel(StartChannel).DataOut(Count) = Channel(StartChannel).DataIn(Scale)
                Next
            End If
        Next
        ' The file's times are seconds; the header takes its lap time in milliseconds, as the CSV path gives it.
        StartTime = StartTime * 1000
        EndTime = EndTime * 1000
        If InitializeHeader() Then
            ' Output keeps the path up to and including the last dot and adds CNV, e.g. run.asc
            ' becomes run.CNV.
            Output = Left(FileName, InStrRev(FileName, ".")) & "CNV"
            If FileExists(Output) Then
                Kill(Output)
            End If
            DestFileNumber = FreeFile()
            FileOpen(DestFileNumber, Output, OpenMode.Binary)
            FilePut(DestFileNumber, Header)
            For StartChannel = 0 To ChannelCount - 1 Step 1
                If Channel(StartChannel).Enabled Then
                    FilePut(DestFileNumber, Channel(StartChannel).DataOut)
                End If
            Next
            FileClose(DestFileNumber)
        Else
            MsgBox("Error creating file header", MsgBoxStyle.Exclamation, CONVERTNAME)
        End If
        Exit Sub
ua:
        MsgBox("Error converting file", MsgBoxStyle.Exclamation, CONVERTNAME)
    End Sub
    ''' <summary>
    ''' Converts Hz text to a rate code for ConvertRateIndex, e.g. "100" gives 3 (0.01 s). Unknown
    ''' text gives 0, i.e. 0.001 s, unlike ConvertFrequency's default of 6.
    ''' </summary>
    Function HolleyRate(ByVal rate As String) As Short
        If rate = "1000" Then
            HolleyRate = 0
        ElseIf rate = "500" Then
            HolleyRate = 1
        ElseIf rate = "200" Then
            HolleyRate = 2
        ElseIf rate = "100" Then
            HolleyRate = 3
        ElseIf rate = "50" Then
            HolleyRate = 4
        ElseIf rate = "20" Then
            HolleyRate = 5
        ElseIf rate = "10" Then
            HolleyRate = 6
        ElseIf rate = "5" Then
            HolleyRate = 7
        ElseIf rate = "2" Then
            HolleyRate = 8
        ElseIf rate = "1" Then
            HolleyRate = 9
        ElseIf rate = "2000" Then
            HolleyRate = 10
        ElseIf rate = "5000" Then
            HolleyRate = 11
        ElseIf rate = "10000" Then
            HolleyRate = 12
        Else
            HolleyRate = 0
        End If
    End Function
End Module
