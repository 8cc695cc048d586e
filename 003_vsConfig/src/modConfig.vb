' Holds the shared setup state and the routines that load, adjust and save it, working over a
' per-car binary setup file, the channel description file CHANNEL.DSC and the TMS definition file
' TMSREG.DEF. OpenSetupFile reads the per-car file into SetupData and rebuilds the 1024-entry
' tmpChannel table in a fixed order: ProcessChannels, LoadOBConstants, EnableChannels, then
' IdentifyChannels. CalibrateValue turns raw readings into engineering units using the calibration
' held in SetupData. The save routines write single records back at offsets computed from each
' channel's RecordNumber, and CloseSetupFile and SaveDashPrecision rewrite the whole SetupData
' record.
Option Explicit On

Imports System.IO

Module modConfig
#Region "Constants"
    Public Const AppName As String = "Power to Win 9.0\Setup"

    ''' <summary>
    ''' Used as the upper bound of tmsRecord.Data, so each tmsRecord holds 64 entries, indexed 0 to
    ''' 63.
    ''' </summary>
    Public Const MAXTMSRECORDS As Short = 63
    ''' <summary>
    ''' The number of millimetres in one inch.
    ''' </summary>
    Public Const INCHCONVERSION As Double = 25.4
    Public Const PSICONVERSION As Double = 0.3625
    Public Const MAXNUMBERSETUPS As Short = 63
#End Region
#Region "Data Structures"
    ''' <summary>
    ''' One TMS entry of eight single bytes, read from and written to TMSREG.DEF in the field order
    ''' shown.
    ''' </summary>
    Public Structure tmsIDRecord
        Public ID3 As Byte
        Public ID2 As Byte
        Public ID1 As Byte
        Public ID0 As Byte
        Public Type As Byte
        Public Offset As Byte
        Public Spare2 As Byte
        Public Spare3 As Byte
    End Structure

    Public Structure tmsRecord
        ''' <summary>
        ''' The array is not allocated when the structure is created, so Initialize must run before
        ''' Data is indexed or filled by FileGet.
        ''' </summary>
        <VBFixedArray(MAXTMSRECORDS)> Public Data() As tmsIDRecord

        ''' <summary>
        ''' ReDim to MAXTMSRECORDS gives 64 zeroed entries.
        ''' </summary>
        Public Sub Initialize()
            ReDim Data(MAXTMSRECORDS)
        End Sub
    End Structure

    ''' <summary>
    ''' Written ahead of the tmsData array in TMSREG.DEF; the fixed-length strings are padded or cut
    ''' to 32 and 94 characters.
    ''' </summary>
    Public Structure tmsHeader
        <VBFixedString(32)> Dim Label As String
        Dim Version As Short
        <VBFixedString(94)> Dim Spare As String
    End Structure

    Public Structure libHeaderRecord
        'Library header
        <VBFixedString(32)> Dim Label As String
        <VBFixedString(8)> Dim Version As String 'Version# in the format xx.yy.zz.  Allows for tracking which version the library has been updated in
        <VBFixedString(32)> Dim Comment As String
        <VBFixedString(56)> Dim Spare As String
    End Structure

    Public Structure libCalibrationRecord
        <VBFixedString(32)> Dim Label As String
        Dim CalType As Short
        Dim Offset As Single
        Dim MaxBitPosition As Short
        ''' <summary>
        ''' bv holds the raw breakpoints and cv holds the calibrated values at those breakpoints;
        ''' each has 13 entries, indexed 0 to 12.
        ''' </summary>
        <VBFixedArray(12)> Dim bv() As Short
        <VBFixedArray(12)> Dim cv() As Single
        Dim Quadratic As Single
        Dim Slope As Single
        Dim Intercept As Single
        Dim HardwareIndex As Short
        <VBFixedString(112)> Dim Reserved As String

        ''' <summary>
        ''' Must be called before bv and cv are used, because a structure does not allocate its
        ''' arrays.
        ''' </summary>
        Public Sub Initialize()
            ReDim bv(12)
            ReDim cv(12)
        End Sub
    End Structure
#End Region

    Public SampleRate() As logChannelRecord
    Public TelemRate() As mTelemRecord
    Public tmsData() As tmsRecord
    ''' <summary>
    ''' Set to the per-car file path by OpenSetupFile, SaveDashPrecision, ExportSetupFile and
    ''' ImportSetupFile, and read by CloseSetupFile.
    ''' </summary>
    Public SetupFileName As String
    ''' <summary>
    ''' 64 flags, indexed 0 to 63.
    ''' </summary>
    Public libSetupFlags(63) As Boolean
    ''' <summary>
    ''' 16 names, indexed 0 to 15.
    ''' </summary>
    Public SetupName(15) As String
    ''' <summary>
    ''' Set True by OpenSetupFile only after SetupData has been read.
    ''' </summary>
    Public FileLoaded As Boolean
    Public AlarmChannel, OutputChannel As Short
    ''' <summary>
    ''' Compared against the HardwareLevels values in EnableChannels to pick the extra channel
    ''' blocks that are switched on.
    ''' </summary>
    Public HardwareLevel As Short
    Public ECUChannelCount As Short
    Public DefaultDash As Short
    Public HideAnalogs As Boolean

    Public libHeader As libHeaderRecord
    Public CalData As libCalibrationRecord
    Public libSetup As SetupRecord

    Public CurrentLCU As Integer
    Public PreserveQMT As Boolean
    Public AutoDownload, ProtectData As Boolean
    Public StopDownload As Boolean
    Public ReadAddress, WriteAddress As Integer
    Public WriteData As Byte
    Public BytesToRead As Short
    Public ShowRawData As Boolean
    Public MonitorFontSize As Short
    Public LicenseDoNotWarn As Boolean
    ''' <summary>
    ''' Compares only the first 16 characters, ignoring case and trailing spaces, so "Oil Temp "
    ''' matches a definition labelled "OIL TEMP". Only entries 0 to DefRecordCount - 1 are checked,
    ''' and with a count of zero the result is False. On the first match it warns the user and stops
    ''' searching.
    ''' </summary>
    Public Function ChannelNameUsed(cName As String) As Boolean 'Check if specific Channel name is already in use in current setup
        Dim channel As Short
        ChannelNameUsed = False
        For channel = 0 To DefRecordCount - 1
            If Left(UCase(RTrim(cName)), 16) = Left(UCase(RTrim(ChannelDef(channel).Label)), 16) Then
                ChannelNameUsed = True
                MsgBox("Channel name already in use", MsgBoxStyle.Exclamation, "Check Channel")
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Rebuilds an eight-character string by XORing each of the first eight password bytes with the
    ''' character code of the key character at the same position. Only the first eight key
    ''' characters are used, and the result always has eight characters, including any padding
    ''' bytes.
    ''' </summary>
    Public Function ExtractPassword() As String 'Decodes Setup File Password
        Dim loc As Short
        Dim x As String
        x = ""
        For loc = 0 To 7
            x = x & Chr(SetupData.Password(loc) Xor Asc(Mid("PELRERENINC", loc + 1, 1)))
        Next
        ExtractPassword = x
    End Function

    ''' <summary>
    ''' Only ECU raw channels 128 to 191 can be hidden; they are hidden when their ECUCal entry has
    ''' a Security value of 0, and every other channel number counts as exposed.
    ''' </summary>
    Public Function Exposed(ByVal ch As Short) As Boolean
        Exposed = True
        If ch >= 128 And ch <= 191 Then
            If SetupData.ECUCal(ch - 128).Security_Renamed = 0 Then
                Exposed = False
            End If
        End If
    End Function
    Public Function CalibrateValue(ByVal ch As Short, ByVal v As Integer) As Single
        'Purpose: Converts the raw ECU value to the engineering units (EU) value.  Based on Channel number as index (ch).
        On Error GoTo LError_Renamed
        Dim denom As Integer
        Dim n2 As Single
        Dim i1 As Short
        ' A channel number outside every case, such as 70 or anything above 255, and an analog
        ' whose CalType matches no case, both leave the result at its default of 0.
        Select Case ch
            Case 0 To 63
                Select Case SetupData.Calibration(ch).CalType
                    ' Piecewise linear interpolation between breakpoints, clamped to the first and
                    ' last points. For example, with bv = 0, 100, 200, cv = 0, 10, 30,
                    ' MaxBitPosition = 2, Offset = 1 and v = 150, the loop stops at i1 = 1 and
                    ' gives 20 / 100 * (150 - 100) + 10 + 1 = 21.
                    Case CalibrationType.ctBreakpoint
                        If v <= SetupData.Calibration(ch).bv(0) Then
                            CalibrateValue = SetupData.Calibration(ch).cv(0) + SetupData.Calibration(ch).Offset
                        ElseIf v >= SetupData.Calibration(ch).bv(SetupData.Calibration(ch).MaxBitPosition) Then
                            CalibrateValue = SetupData.Calibration(ch).cv(SetupData.Calibration(ch).MaxBitPosition) + SetupData.Calibration(ch).Offset
                        Else
                            ' The bounds were checked above, so some bv(i1 + 1) at or below
                            ' MaxBitPosition always satisfies the test, and Exit Select leaves
                            ' once the segment is found.
                            For i1 = 0 To SetupData.Calibration(ch).MaxBitPosition - 1
                                If v <= SetupData.Calibration(ch).bv(i1 + 1) Then
                                    n2 = SetupData.Calibration(ch).cv(i1 + 1) - SetupData.Calibration(ch).cv(i1)
                                    denom = SetupData.Calibration(ch).bv(i1 + 1) - SetupData.Calibration(ch).bv(i1)
                                    CalibrateValue = n2 / denom * (v - SetupData.Calibration(ch).bv(i1)) + SetupData.Calibration(ch).cv(i1) + SetupData.Calibration(ch).Offset
                                    Exit Select
                                End If
                            Next
                        End If
                    Case CalibrationType.ctLinear, 8 ' 8: Scale/Offset, scale in Slope and offset in Intercept
                        CalibrateValue = (v * SetupData.Calibration(ch).Slope) + SetupData.Calibration(ch).Intercept
                        CalibrateValue += SetupData.Calibration(ch).Offset
                    Case CalibrationType.ctQuadratic
                        ' The raw value is squared in Double before the sum is narrowed to Single.
                        CalibrateValue = CSng(v ^ 2 * SetupData.Calibration(ch).Quadratic + (v * SetupData.Calibration(ch).Slope) + SetupData.Calibration(ch).Intercept)
                        CalibrateValue += SetupData.Calibration(ch).Offset
                    ' A step lookup that returns the value of the band v falls in, with no
                    ' interpolation. With bv = 0, 10, 20, cv = 5, 6, 7 and v = 15, the i1 = 1 test
                    ' matches and the result is 6 plus Offset. Values at or below bv(1) take
                    ' cv(0).
                    Case CalibrationType.ctBitBreakpoint
                        If v >= SetupData.Calibration(ch).bv(SetupData.Calibration(ch).MaxBitPosition) Then
                            CalibrateValue = SetupData.Calibration(ch).cv(SetupData.Calibration(ch).MaxBitPosition) + SetupData.Calibration(ch).Offset
                            Exit Select
                        End If
                        For i1 = 0 To SetupData.Calibration(ch).MaxBitPosition
                            If v <= SetupData.Calibration(ch).bv(i1 + 1) Then
                                CalibrateValue = SetupData.Calibration(ch).cv(i1) + SetupData.Calibration(ch).Offset
                                Exit Select
                            End If
                        Next
                End Select
            Case 64 To 69, 83, 84
                ' Channels 64 to 69 use Digital entries 0 to 5, and channels 83 and 84 use entries
                ' 19 and 20. If the type has either the bit worth 2 or the bit worth 8 set, the
                ' raw value gets one decimal place, so 250 becomes 25.0.
                If (SetupData.Digital(ch - 64).Type And 10) > 0 Then
                    CalibrateValue = CSng(v / 10)
                Else
                    CalibrateValue = v
                End If
            Case 71, 72, 79, 94, 95
                CalibrateValue = v

            Case 73 To 78 'ECU Cooked Args
                CalibrateValue = CSng(v / 10)

            Case 82, 85 To 93
                CalibrateValue = CSng(v / 10)

            Case 80, 81, 96 To 111
                ' These channels get two decimal places, so 1234 becomes 12.34.
                CalibrateValue = CSng(v / 100)

            Case 112 To 127
                CalibrateValue = v

            Case 128 To 191 'ECU Raw Args
                ' Linear scale and offset taken from the ECUCal entry, which is indexed 0 to 63.
                ' With EScale 0.5, EOffset -40 and v = 200, the result is 60.
                CalibrateValue = v * SetupData.ECUCal(ch - 128).EScale + SetupData.ECUCal(ch - 128).EOffset
            Case 192 To 223
                CalibrateValue = v
            Case 224 To 255 'ECU Extended Args
                ' Works like the raw ECU case, but uses ECUExp entries 0 to 31.
                CalibrateValue = v * SetupData.ECUExp(ch - 224).EScale + SetupData.ECUExp(ch - 224).EOffset
        End Select
        Exit Function
LError_Renamed:
        CalibrateValue = 0
    End Function

    ''' <summary>
    ''' Maps a channel number to an image by range; negative numbers and numbers above 351 fall to
    ''' Case Else and share image 5 with 256 to 287.
    ''' </summary>
    Public Function GetIconIndex(ByVal ch As Short) As Short
        'Retrieve the index of the image used in the item tree
        Select Case ch
            Case 0 To 63 'channels
                GetIconIndex = 0
            Case 64 To 111
                GetIconIndex = 1
            Case 112 To 127
                GetIconIndex = 2
            Case 128 To 191
                GetIconIndex = 3
            Case 192 To 255
                GetIconIndex = 4
            Case 256 To 287
                GetIconIndex = 5
            Case 288 To 351
                GetIconIndex = 6
            Case Else
                GetIconIndex = 5
        End Select
    End Function

    ''' <summary>
    ''' Always resets tmsData to 10 records of 64 zeroed entries first, so when TMSREG.DEF is
    ''' missing the caller still gets a correctly sized empty table.
    ''' </summary>
    Public Sub LoadTMSData() 'Load TMS_ID data
        Dim FileName As String
        Dim Channel As Short
        Dim tmsInfo As New tmsHeader

        ReDim tmsData(9)
        For Channel = 0 To 9
            tmsData(Channel).Initialize()
        Next
        Channel = CType(FreeFile(), Short)
        FileName = SetupDirectory & "\TMSREG.DEF"

        If FileExists(FileName) Then
            FileOpen(Channel, FileName, OpenMode.Binary)
            ' The header is read only to move past it; the records that follow fill the already
            ' sized tmsData array.
            FileGet(Channel, tmsInfo)
            FileGet(Channel, tmsData)
            FileClose(Channel)
        End If
    End Sub
    ''' <summary>
    ''' Reads the per-car setup, stores a packed decimal count for every dash page and satellite
    ''' display, and writes the record back in place. It depends on tmpChannel already being filled,
    ''' as OpenSetupFile does.
    ''' </summary>
    Public Sub SaveDashPrecision() 'Calculate how many decimal points to display on the dash
        Dim Page As Short
        Dim ch As Short
        Dim nibble As Short
        Dim OutPortNum As Short
        Dim dx, dy As Byte
        Dim loc As Short

        SetupFileName = SetupDirectory & "\@LCU" & CurrentCar & ".Cal" 'Set source as the allocated setup file.
        If Not FileExists(SetupFileName) Then Exit Sub
        OutPortNum = CType(FreeFile(), Short)
        FileOpen(OutPortNum, SetupFileName, OpenMode.Binary)
        ' If the file is missing the sub returns before this point, so nothing is changed.
        FileGet(OutPortNum, SetupData)

        For Page = 0 To 3
            loc = 0
            ' The six page channels in locations 0 to 5 are packed two per byte into Decimals 0 to
            ' 2.
            For nibble = 0 To 2
                ch = ValidateChannel(SetupData.Page(Page).Channel(loc))
                dx = CByte(tmpChannel(ch).Precision)
                ch = ValidateChannel(SetupData.Page(Page).Channel(loc + 1))
                dy = CByte(tmpChannel(ch).Precision)
                ' The first channel of the pair goes in the low four bits and the second in the
                ' high four bits; precisions 2 and 1 give 1 * 16 + 2 = 18. The two values stay
                ' separate only while each is below 16.
                SetupData.DashPrecision(Page).Decimals(nibble) = CByte(dy * 16 + dx)
                loc += 2
            Next
            loc = 0
            ' The four satellite channels are packed the same way into Decimals 3 and 4.
            For nibble = 3 To 4
                ch = ValidateChannel(SetupData.Sats(Page).Channel(loc))
                dx = CByte(tmpChannel(ch).Precision)
                ch = ValidateChannel(SetupData.Sats(Page).Channel(loc + 1))
                dy = CByte(tmpChannel(ch).Precision)
                SetupData.DashPrecision(Page).Decimals(nibble) = CByte(dy * 16 + dx)
                loc += 2
            Next
        Next
        ' Seeks back to the first byte, since the read moved the position past the record, so the
        ' record is overwritten instead of appended.
        Seek(OutPortNum, 1)
        FilePut(OutPortNum, SetupData)
        FileClose(OutPortNum)
    End Sub
    ''' <summary>
    ''' Writes the header with a fixed label and version 5, followed by every tmsData record.
    ''' tmsData must already be sized, as LoadTMSData does, and the file is created if it does not
    ''' exist.
    ''' </summary>
    Public Sub SaveTMSData() 'Save TMS_ID data to file
        Dim FileName As String
        Dim Channel As Short
        Dim tmsInfo As New tmsHeader

        On Error GoTo SaveFileError
        Channel = CType(FreeFile(), Short)
        FileName = SetupDirectory & "\TMSREG.DEF"
        tmsInfo.Label = "EFI TMS Setup"
        tmsInfo.Version = 5
        FileOpen(Channel, FileName, OpenMode.Binary)
        FilePut(Channel, tmsInfo)
        FilePut(Channel, tmsData)
        FileClose(Channel)
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' Writes one channel's record over its slot in CHANNEL.DSC, then calls ReadConfiguration once
    ''' the file is closed.
    ''' </summary>
    Public Sub SaveConfiguration(ByVal Index As Short) 'save current configuration channel
        Dim aRecord As ConfigurationRecord
        Dim RecNum As Integer
        Dim FileName As String
        Dim DefFile As Short
        Dim FilePosition As Integer
        Dim DefOffset As Integer
        Dim cHeader As New DefHeaderRecord

        On Error GoTo SaveFileError
        ' cHeader is created only so that Len can give the header size used in the offset.
        cHeader.Initialize()
        FileName = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        DefFile = CType(FreeFile(), Short)
        FileOpen(DefFile, FileName, OpenMode.Binary)
        RecNum = tmpChannel(Index).RecordNumber
        DefOffset = (Len(cHeader)) 'determine position in file (variable rec num)
        ' Binary file positions start at 1, so record n begins after the header plus n records.
        ' Record 3 starts at header length + 3 * record length + 1.
        FilePosition = DefOffset + (RecNum * Len(aRecord)) + 1
        Seek(DefFile, FilePosition)
        FilePut(DefFile, tmpChannel(Index))
        FileClose(DefFile)
        ReadConfiguration()
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' Writes each of analog channels 0 to 63 to the slot given by its own RecordNumber, so two
    ''' channels with the same RecordNumber end up with the later one on disk.
    ''' </summary>
    Public Sub SaveAnalogDefinitions() 'save the current channel defititons to channel.dsc file
        Dim aRecord As ConfigurationRecord
        Dim RecNum As Integer
        Dim rec_num As Short
        Dim FileName As String
        Dim DefFile As Short
        Dim FilePosition As Integer
        Dim DefOffset As Integer
        Dim cHeader As New DefHeaderRecord

        On Error GoTo SaveFileError
        cHeader.Initialize()
        FileName = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        DefFile = CType(FreeFile(), Short)
        FileOpen(DefFile, FileName, OpenMode.Binary)
        For rec_num = 0 To 63
            RecNum = tmpChannel(rec_num).RecordNumber
            DefOffset = (Len(cHeader)) 'determine position in file (variable rec num)
            FilePosition = DefOffset + (RecNum * Len(aRecord)) + 1
            Seek(DefFile, FilePosition)
            FilePut(DefFile, tmpChannel(rec_num))
        Next
        FileClose(DefFile)
        ReadConfiguration()
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' Same slot write as SaveAnalogDefinitions, but for ECU raw channels 128 to 191, and
    ''' ReadConfiguration is not called afterwards.
    ''' </summary>
    Public Sub SaveECUDefinitions() 'Save currnet ECU channel defintions to Channel.dsc file
        Dim aRecord As ConfigurationRecord
        Dim RecNum As Integer
        Dim rec_num As Short
        Dim FileName As String
        Dim DefFile As Short
        Dim FilePosition As Integer
        Dim DefOffset As Integer
        Dim cHeader As New DefHeaderRecord

        On Error GoTo SaveFileError
        cHeader.Initialize()
        FileName = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        DefFile = CType(FreeFile(), Short)
        FileOpen(DefFile, FileName, OpenMode.Binary)
        For rec_num = 128 To 191
            RecNum = tmpChannel(rec_num).RecordNumber
            DefOffset = (Len(cHeader)) 'determine position in file (variable rec num)
            FilePosition = DefOffset + (RecNum * Len(aRecord)) + 1
            Seek(DefFile, FilePosition)
            FilePut(DefFile, tmpChannel(rec_num))
        Next
        FileClose(DefFile)
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' Appends a channel to CHANNEL.DSC and records its new slot in the channel's RecordNumber
    ''' before writing, so the stored record carries its own index.
    ''' </summary>
    Public Sub AddConfiguration(ByVal ch As Short) 'save a channel to the end of channel.dsc file
        Dim aRecord As ConfigurationRecord
        Dim RecNum As Integer
        Dim FileName As String
        Dim DefFile As Short
        Dim FilePosition As Integer
        Dim DefOffset As Integer
        Dim cHeader As New DefHeaderRecord

        On Error GoTo SaveFileError
        cHeader.Initialize()
        FileName = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        DefFile = CType(FreeFile(), Short)
        FileOpen(DefFile, FileName, OpenMode.Binary)
        ' The record count after the header is the next free slot. A file holding the header and
        ' 70 records gives 70, so the write lands just past the last record. A partial trailing
        ' record is rounded to the nearest whole record by the conversion.
        RecNum = CType((LOF(DefFile) - Len(cHeader)) / Len(aRecord), Integer)
        tmpChannel(ch).RecordNumber = CType(RecNum, Short)
        DefOffset = (Len(cHeader))
        FilePosition = DefOffset + (RecNum * Len(aRecord)) + 1
        Seek(DefFile, FilePosition)
        FilePut(DefFile, tmpChannel(ch))
        FileClose(DefFile)
        ReadConfiguration()
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' tmpChannel must already hold at least 1024 entries, as OpenSetupFile sets up. Every channel
    ''' is cleared first, then a base set is enabled for all hardware, then HardwareLevel adds
    ''' blocks. An unknown level keeps only the base set.
    ''' </summary>
    Public Sub EnableChannels() 'enable or disable channels based on current setup
        Dim loc As Short

        For loc = 0 To 1023 'Disable all channels
            tmpChannel(loc).Enabled = False
        Next
        For loc = 64 To 82
            tmpChannel(loc).Enabled = True
        Next
        tmpChannel(93).Enabled = True
        tmpChannel(94).Enabled = True

        For loc = 96 To 111
            tmpChannel(loc).Enabled = True
        Next

        For loc = 128 To 191
            tmpChannel(loc).Enabled = True
        Next

        For loc = 0 To 7
            tmpChannel(216 + loc).Enabled = True
        Next

        For loc = 0 To 7
            tmpChannel(216 + loc).Enabled = True
        Next

        For loc = 0 To 31
            tmpChannel(224 + loc).Enabled = True
        Next

        For loc = 256 To 279 'DI Channels
            tmpChannel(loc).Enabled = True
        Next

        For loc = 352 To 367 'Expanded Analog and Digital Inputs
            tmpChannel(loc).Enabled = True
        Next

        ' These labels overwrite whatever ProcessChannels copied from the definitions, and
        ' IdentifyChannels later matches on the resulting labels.
        tmpChannel(93).Label = "Odometer"
        tmpChannel(94).Label = "Current Alarm"
        tmpChannel(95).Label = "Internal Distance"
        tmpChannel(103).Label = "Stopwatch"
        tmpChannel(104).Label = "Predictive Time"
        tmpChannel(105).Label = "Instant MPG"
        tmpChannel(106).Label = "Lap Fuel"
        tmpChannel(107).Label = "Auxillary Outputs"
        tmpChannel(108).Label = "TMS_ID1"
        tmpChannel(109).Label = "TMS_ID2"
        tmpChannel(110).Label = "TMS_ID3"
        tmpChannel(111).Label = "TMS_ID4"
        tmpChannel(352).Label = "LR_Engine Speed"
        tmpChannel(353).Label = "LR_Throttle"
        tmpChannel(354).Label = "LR_Gear Position"
        tmpChannel(355).Label = "LR_Vehicle Speed"
        tmpChannel(356).Label = "LR_Cal Select"
        tmpChannel(357).Label = "LR_Paddle Switch"
        tmpChannel(358).Label = "LR_Reverse Detent"
        tmpChannel(359).Label = "LR_Clutch Switch"
        tmpChannel(360).Label = "LR_Gearshift Pressure"
        tmpChannel(361).Label = "LR_Gearshift Control"
        tmpChannel(362).Label = "LR_Pit Switch"
        tmpChannel(363).Label = "LR_Shift Decision"
        tmpChannel(364).Label = "LR_Downshift State"
        tmpChannel(365).Label = "LR_Upshift State"
        tmpChannel(366).Label = "LR_Spare 1"
        tmpChannel(367).Label = "LR_Spare2"

        Select Case HardwareLevel
            Case vsConfig.HardwareLevels.eCOBRA
                For loc = 0 To 12
                    tmpChannel(loc).Enabled = True
                Next
            Case vsConfig.HardwareLevels.eCOBRA_JR
                For loc = 0 To 17 '4 GP, 14 EGT
                    tmpChannel(loc).Enabled = True
                Next
                For loc = 18 To 33
                    tmpChannel(loc).Enabled = True
                Next
                For loc = 112 To 127 '16 LOGIC
                    tmpChannel(loc).Enabled = True
                Next
            Case vsConfig.HardwareLevels.eLITE
                For loc = 0 To 50
                    tmpChannel(loc).Enabled = True
                Next
                tmpChannel(63).Enabled = True
                tmpChannel(95).Enabled = True
                For loc = 112 To 127
                    tmpChannel(loc).Enabled = True '16 Logics
                Next
                ' Math channels start at 192, and only the OBMathChannels in use are enabled.
                For loc = 0 To OBMathChannels - 1
                    tmpChannel(loc + 192).Enabled = True
                Next
            Case vsConfig.HardwareLevels.ePRO
                For loc = 0 To 63
                    tmpChannel(loc).Enabled = True
                Next
                For loc = 83 To 92
                    tmpChannel(loc).Enabled = True
                Next
                tmpChannel(95).Enabled = True
                For loc = 112 To 127
                    tmpChannel(loc).Enabled = True
                Next
                For loc = 0 To OBMathChannels - 1
                    tmpChannel(loc + 192).Enabled = True
                Next
            Case vsConfig.HardwareLevels.eST
                For loc = 0 To 17 '4 GP, 14 EGT
                    tmpChannel(loc).Enabled = True
                Next

                For loc = 50 To 59
                    tmpChannel(loc).Enabled = True
                Next
                tmpChannel(83).Enabled = True
            Case vsConfig.HardwareLevels.ePWC

                For loc = 0 To 3
                    tmpChannel(loc).Enabled = True
                Next

                For loc = 18 To 49 'ECU Raw Serial Channel
                    tmpChannel(loc).Enabled = True
                Next

                ' This case turns off parts of the base set, so it only has effect because it runs
                ' after the base enables above.
                tmpChannel(68).Enabled = False
                tmpChannel(69).Enabled = False

                For loc = 224 To 279
                    tmpChannel(loc).Enabled = False
                Next

                For loc = 352 To 367 'Expanded Analog and Digital Inputs
                    tmpChannel(loc).Enabled = False
                Next

        End Select

        ' Channel 1023 is the "Not Selected" entry set by ProcessChannels, and it stays enabled
        ' for every hardware level.
        tmpChannel(1023).Enabled = True
    End Sub

    ''' <summary>
    ''' Stamps identity and version into SetupData, zeroes the run counters and writes the record to
    ''' SetupFileName. SetupFileName must already be set, which OpenSetupFile does.
    ''' </summary>
    Public Sub CloseSetupFile() 'finish up setup file
        Dim outfil As Short
        On Error GoTo SaveFileError
        outfil = CType(FreeFile(), Short)
        FileOpen(outfil, SetupFileName, OpenMode.Binary)
        ' The ID is padded with spaces to 16 characters.
        SetupData.SetupID = "EFI LCU         "
        SetupData.SetupVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        SetupData.CheckSum = 0
        SetupData.MemInstalled = 4
        SetupData.SerialNumber = 0
        SetupData.LCUClock = 0
        SetupData.STBCResets = 0
        SetupData.MemoryUsed = 0
        SetupData.LastFuelSaved = 0
        SetupData.FuelUsed = 0
        SetupData.Timer32Bit = 0
        SetupData.Distance = 0
        SetupData.CyclicCounter = 0
        SetupData.LapCount = 0
        SetupData.Session = 0
        SetupData.Outing = 0
        SetupData.TotalLaps = 0
        SetupData.Rollover = 0
        SetupData.DistDecimal = 0

        'Write new data to file
        FilePut(outfil, SetupData)
        FileClose(outfil)
        Exit Sub
SaveFileError:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub
    ''' <summary>
    ''' Copies the per-car setup file to a name the user chooses in the libs directory and enables
    ''' the Import menu afterwards. The directory is created before the error handler is set.
    ''' </summary>
    Public Sub ExportSetupFile()
        'Purpose: Export current setup file to the libs directory
        Dim destF As String

        If Not DirExists(LibsDirectory) Then
            MkDir(LibsDirectory)
        End If
        On Error GoTo Err_CommonDialog1_Save
        frmMDIForm.CMDialog1Save.OverwritePrompt = True
        frmMDIForm.CMDialog1Save.InitialDirectory = LibsDirectory
        frmMDIForm.CMDialog1Save.Title = "Export Setup"
        frmMDIForm.CMDialog1Save.Filter = "Setup Files (*.STP)|*.STP"
        frmMDIForm.CMDialog1Save.FileName = ""

        If frmMDIForm.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.OK Then
            destF = frmMDIForm.CMDialog1Save.FileName
            SetupFileName = SetupDirectory & "\@LCU" & CurrentCar & ".Cal"
            FileCopy(SetupFileName, destF)
            frmMDIForm.mnuImport.Enabled = True
        End If
        Exit Sub
Err_CommonDialog1_Save:
        ' Error 76 is "path not found"; the handler switches to the application folder and resumes
        ' at the next statement. Any other error leaves the sub without a message.
        Select Case Err.Number
            Case 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
    End Sub
    ''' <summary>
    ''' Overwrites the per-car setup file with the chosen file and then reloads everything through
    ''' OpenSetupFile.
    ''' </summary>
    Public Sub ImportSetupFile()
        'Purpose: To import a setup file into the current setup
        Dim srcF As String

        On Error GoTo Err_CommonDialog1_Open
        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = LibsDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Import Setup"
        frmMDIForm.CMDialog1Open.Filter = "Setup Files (*.STP)|*.STP"

        If frmMDIForm.CMDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            srcF = frmMDIForm.CMDialog1Open.FileName
            SetupFileName = SetupDirectory & "\@LCU" & CurrentCar & ".Cal"
            File.Copy(srcF, SetupFileName, True)
            OpenSetupFile()
        End If
        Exit Sub
Err_CommonDialog1_Open:
        Select Case Err.Number
            ' Error 76 resumes at the next statement. Any other error, including one from the
            ' copy, is shown and ends the import.
            Case 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case Else
                MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Import Setup")
        End Select
    End Sub
    Public Sub OpenSetupFile() 'open and validate current setup file.  create file if not present
        Dim outfil As Short
        Dim SetupRecordName As String

        SetupFileName = SetupDirectory & "\@LCU" & CurrentCar & ".Cal" 'Set source as the default setup file.

        If Not FileExists(SetupFileName) Then 'if not present, then create from modified @lcu1.cal file
            SetupRecordName = SetupDirectory & "\@LCU1.Cal"
            If FileExists(SetupRecordName) Then
                FileCopy(SetupRecordName, SetupFileName)
            Else
                MsgBox("Can't create file: " + SetupFileName, MsgBoxStyle.Exclamation, "File Create")
                Exit Sub
            End If
        End If

        outfil = FreeFile()
        FileOpen(outfil, SetupFileName, OpenMode.Binary)
        FileGet(outfil, SetupData)
        FileClose(outfil)

        FileLoaded = True

        ' Gives 1024 fresh entries, indexed 0 to 1023, which every later step indexes.
        ReDim tmpChannel(1023)
        ' The order matters: ProcessChannels fills the entries, EnableChannels then sets flags and
        ' overwrites some labels, and IdentifyChannels classifies by the final labels.
        ProcessChannels() 'Load channel definitions
        LoadOBConstants()
        EnableChannels()
        IdentifyChannels()

        Dim op As String 'Output message in log
        op = ">" & "Opening setup file: " & SetupDirectory & "\@LCU" & CurrentCar & ".Cal"
        frmMDIForm.lstMessages.Items.Add(op)
        ' Scrolls the message list so the line just added is visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Gives every one of the 1024 channels a Type by its upper-cased, right-trimmed label, so
    ''' "lateral g  " becomes LATG. Only exact matches count, the first matching branch decides,
    ''' several channels can get the same Type, and all others get NONE.
    ''' </summary>
    Public Sub IdentifyChannels() 'Find target channels
        Dim channel As Short
        Dim chName As String

        For channel = 0 To 1023
            chName = RTrim(UCase(tmpChannel(channel).Label))

            If chName = "LATERAL G" Or chName = "ECU LAT G" Then
                tmpChannel(channel).Type = ChannelNames.LATG
            ElseIf chName = "DISTANCE" Then
                tmpChannel(channel).Type = ChannelNames.DISTANCEID
            ElseIf chName = "FUEL USED" Or chName = "FUEL" Or chName = "ALL-FUEL" Then
                tmpChannel(channel).Type = ChannelNames.FUELUSEDID
            ElseIf chName = "GYRO" Then
                tmpChannel(channel).Type = ChannelNames.GYROID
            ElseIf chName = "SYSTEM SPEED" Then
                tmpChannel(channel).Type = ChannelNames.SYSTEMSPEEDID
            ElseIf chName = "LAP COUNT" Then
                tmpChannel(channel).Type = ChannelNames.LAPCOUNT
            ElseIf chName = "LAP TIME" Then
                tmpChannel(channel).Type = ChannelNames.LAPTIME
            ElseIf chName = "SPLIT TIME" Then
                tmpChannel(channel).Type = ChannelNames.SPLITTIME
            ElseIf chName = "BOX SERIAL #" Then
                tmpChannel(channel).Type = ChannelNames.ESERIAL
            ElseIf chName = "RPM" Then
                tmpChannel(channel).Type = ChannelNames.eRPM
            ElseIf chName = "MPG" Then
                tmpChannel(channel).Type = ChannelNames.eMPG
            ElseIf chName = "LAP DISTANCE" Then
                tmpChannel(channel).Type = ChannelNames.LAPDISTANCE
            ElseIf chName = "THROTTLE" Then
                tmpChannel(channel).Type = ChannelNames.eTHROTTLE
            ElseIf chName = "GPS_LAT" Then
                tmpChannel(channel).Type = ChannelNames.GPS_LAT
            ElseIf chName = "GPS_LONG" Then
                tmpChannel(channel).Type = ChannelNames.GPS_LONG
            ElseIf chName = "GPS_ALT" Then
                tmpChannel(channel).Type = ChannelNames.GPS_ALT
            Else
                tmpChannel(channel).Type = ChannelNames.NONE
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds tmpChannel from the channel definitions. Analogs 0 to 63 are matched by name against
    ''' the setup's tag IDs, every other channel is copied by index, and math channels are renamed
    ''' to match MathData. ChannelDef must hold at least 1024 entries.
    ''' </summary>
    Public Sub ProcessChannels() 'Compare def data with setup data
        Dim channel, def_channel, mchannel As Short
        Dim Found As Boolean

        'Read analogs
        For channel = 0 To 63
            Found = False
            For def_channel = 0 To DefRecordCount - 1
                ' Compares the first 16 characters, ignoring case and trailing spaces, the same
                ' rule ChannelNameUsed uses. The first matching definition wins.
                If Left(UCase(RTrim(SetupData.TagID(channel))), 16) = Left(UCase(RTrim(ChannelDef(def_channel).Label)), 16) Then
                    tmpChannel(channel) = ChannelDef(def_channel)
                    ' RecordNumber points at the matched definition's slot, so later saves
                    ' overwrite that record.
                    tmpChannel(channel).RecordNumber = def_channel
                    tmpChannel(channel).ChlColor = ValidateColor(tmpChannel(channel).ChlColor)
                    tmpChannel(channel).ScreenMax = ValidateScreenMax(tmpChannel(channel).ScreenMax)
                    Found = True
                    Exit For
                End If
            Next
            ' When no definition matches, the entry at the same index is used as a template and
            ' renamed to the tag ID. AddConfiguration then appends it as a new record and sets its
            ' RecordNumber.
            If Not Found Then
                tmpChannel(channel) = ChannelDef(channel)
                tmpChannel(channel).Label = RTrim(SetupData.TagID(channel))
                tmpChannel(channel).ChlColor = ValidateColor(tmpChannel(channel).ChlColor)
                tmpChannel(channel).ScreenMax = ValidateScreenMax(tmpChannel(channel).ScreenMax)
                tmpChannel(channel).DataLength = 2
                AddConfiguration(channel)
            End If
        Next

        'Read Digitals, Math, and OB and ECU Math
        For channel = 64 To 1023
            tmpChannel(channel) = ChannelDef(channel)
            ' For channels above 63 the record slot is the channel number itself.
            tmpChannel(channel).RecordNumber = CType(channel, Short)
            tmpChannel(channel).ChlColor = ValidateColor(tmpChannel(channel).ChlColor)
            tmpChannel(channel).ScreenMax = ValidateScreenMax(tmpChannel(channel).ScreenMax)
        Next
        ' A math channel whose definition label differs from the MathData name is renamed, set to
        ' four-byte data and saved over its record slot, which is 192 plus its index.
        For mchannel = 0 To OBMathChannels - 1
            def_channel = CType(192 + mchannel, Short)
            Found = (RTrim(ChannelDef(def_channel).Label) = RTrim(MathData(mchannel).Name))
            If Not Found Then
                tmpChannel(def_channel).Label = MathData(mchannel).Name
                tmpChannel(def_channel).DataLength = 4
                SaveConfiguration(def_channel)
            End If
        Next
        ' Channel 1023 serves as the "Not Selected" choice; EnableChannels keeps it enabled.
        tmpChannel(1023).Label = "Not Selected"
    End Sub
    ''' <summary>
    ''' Opens A.dat and B.dat in the data directory and counts the positions where they differ,
    ''' reading one byte from each per step over the length of the first file.
    ''' </summary>
    Public Sub FileCompare()
        Dim PortNum1 As Short
        Dim PortNum2 As Short
        Dim difcnt As Integer
        Dim x1, x2 As Byte
        Dim loc As Integer

        PortNum1 = FreeFile()
        FileOpen(PortNum1, DataDirectory & "\A.dat", OpenMode.Binary)
        PortNum2 = FreeFile()
        FileOpen(PortNum2, DataDirectory & "\B.dat", OpenMode.Binary)

        For loc = 0 To CType(LOF(PortNum1) - 1, Integer)
            FileGet(PortNum1, x1)
            FileGet(PortNum2, x2)
            If x1 <> x2 Then difcnt += 1
        Next
        FileClose(PortNum1, PortNum2)

    End Sub
End Module
