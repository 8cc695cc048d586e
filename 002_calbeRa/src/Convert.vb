''' <summary>
''' Upgrades a setup file stored in an older binary layout. ConvertCalibrations reads the whole old
''' record from the start of the file into an oldSetupRecord. It copies selected page, display,
''' telltale, shift-lamp, logbook and channel sample-rate settings into the shared LoggerHeader,
''' sets its SetupVersion to AnalysisVersion and writes LoggerHeader back over the start of the same
''' file. The record's Initialize must run before the read so its fixed arrays exist at their
''' declared sizes. Fields of LoggerHeader that are not copied keep whatever values they held before
''' the call.
''' </summary>
Module Convert
    ''' <summary>
    ''' Equals the upper bound of the old record's Page and Sats arrays, which hold three entries
    ''' each (indices 0 to 2).
    ''' </summary>
    Public Const OLDMAXDASHPAGES As Integer = 2

    ''' <summary>
    ''' One per-channel entry of the old layout; the conversion carries over only ChannelID,
    ''' DataLength and SampleRate, not the four address fields.
    ''' </summary>
    Public Structure OldlogChannelRecord
        Public ChannelID As Byte
        Public DataLength As Byte
        Public SampleRate As Short
        Public StartAddress As Short
        Public StartExtAddress As Short
        Public CurrentAddress As Short
        Public CurrentExtAddress As Short
    End Structure
    ''' <summary>
    ''' Mirrors the old on-disk setup field for field: FileGet fills fields in declaration order, so
    ''' the order, the types and the fixed sizes given by the attributes decide each field's offset.
    ''' A VBFixedArray(n) holds n + 1 elements, so LogbookTimer, for example, holds 8.
    ''' </summary>
    Public Structure oldSetupRecord
        Public CheckSum As Short                                'VS3RACE UNCHANGED
        Public MemInstalled As Short                            '            "
        Public SerialNumber As Short                            '            "
        Public LCUClock As Short                                '            "
        Public STBCResets As Short                              '            "
        Public MemoryUsed As Short                              '            "
        Public LastFuelSaved As Short                           '            "
        Public FuelUsed As Short                                '            "
        Public FuelAtBeacon As Short                            '            "
        Public CurrentDistance As Integer                            '            "
        Public Firmware As Short                                '            "
        Public LowEndTime As Integer                                 '            "
        Public HighEndTime As Integer                                '            "
        Public ECUClock As Short                                '            "
        Public UserVersion As Short                             '            "
        ''' <summary>
        ''' Spare strings only pad the layout; a VBFixedString(28) takes a fixed 28-character slot,
        ''' so the fields after it stay at their old offsets.
        ''' </summary>
        <VBFixedString(28)> Public Spare As String              '            "
        Public Timer32Bit As Integer                                 'START TIME  VS3RACE UNCHANGED
        Public Distance As Integer                                   'END TIME    "
        Public CyclicCounter As Short                           '            "
        Public LapCount As Short                                '            "
        Public Session As Short                                 '            "
        Public Outing As Short                                  '            "
        Public TotalLaps As Short                               '            "
        Public Rollover As Integer                                   '            "
        <VBFixedArray(7)> Public LogbookTimer() As Integer           'SETUP VARS  VS3RACE UNCHANGED
        Public FastLapTime As Short                             '            "
        Public DistDecimal As Short                             '            "
        Public MaximumSplits As Short                           '            "
        Public PaceLaps As Short                                '            "
        Public TMSAmbient As Short                              '            "
        Public TotalTime As Integer                                  '            "
        Public TotalDistance As Integer                              '            "
        Public LowStartTime As Integer                               '            "
        Public HighStartTime As Integer                              '            "
        Public LoadTime As Integer                                   '            "
        Public TotalRevs As Integer                                  '            "
        Public MaximumRPM As Short                              '            "
        <VBFixedString(6)> Public Spare1A As String             '            "
        <VBFixedArray(7)> Public LogbookData() As LogDataRecord '            "
        <VBFixedString(16)> Public SetupID As String            '            "
        <VBFixedString(8)> Public SetupVersion As String        '            "
        <VBFixedString(16)> Public Driver As String             '            "
        <VBFixedString(16)> Public TrackName As String          '            "
        <VBFixedString(8)> Public CarName As String             '            "
        <VBFixedString(32)> Public Comment1 As String           '            "
        <VBFixedString(32)> Public Comment2 As String           '            "
        Public EnableRPM As Short                               '            "
        Public DisableRPM As Short                              '            "
        Public EnableSpeed As Short                             '            "
        Public DisableSpeed As Short                            '            "
        Public StartSwitch As Short                             '            "
        <VBFixedArray(7)> Public Digital() As DigitalRecord     '            "
        Public TrackLength As Short                             '            "
        Public BeaconMask As Short                              '            "
        Public LoggerFlag As Short                                   'START OFF VS3RACE UNCHANGED
        Public FuelCalibration As Single                             'END TIME    "
        Public InjectorFlow As Short                                 '            "
        Public NumberInjectors As Short                              '            "
        Public FuelUnitsGals As Short                                '            "
        Public ECUFuelCal As Short                              '            "
        <VBFixedArray(7)> Public ADR2() As Short                '            "
        Public ADR2Baud As Short                                '            "
        Public TMSVersion As Short                              '            "
        Public PortConfig As Short                              '            "
        Public ECUSpeedChannel As Short                         '            "
        <VBFixedString(22)> Public Spare3 As String             '            "
        Public RPMChannel As Short                              '            "
        Public DashVersion_Renamed As Short                              '            "
        Public QualifyMode As Short                             '            "
        <VBFixedString(16)> Public EngineName As String         '            "
        Public EngineNumber As Short                            '            "
        <VBFixedString(14)> Public Spare4 As String             '            "
        <VBFixedArray(7)> Public Logbook() As LogbookRecord     '            "
        ''' <summary>
        ''' Three page entries (0 to 2); LoggerHeader has a fourth, which the conversion clears
        ''' instead of copying.
        ''' </summary>
        <VBFixedArray(2)> Public Page() As PageRecord           '            "
        Public StartRPM As Short                                '            "
        Public ShiftPoint As Short                              '            "
        Public TotalFuel As Short                               '            "
        Public FuelTank As Short                                '            "
        Public GalsSegment As Short                             '            "
        Public FuelCorrection As Single                              '            "
        Public CountMode As Short                               '            "
        Public GearChannel As Short                             '            "
        Public FuelChannel As Short                             '            "
        Public NeutralLamp As Short                             '            "
        <VBFixedArray(2)> Public Annunciators() As Short        '            "
        <VBFixedArray(2)> Public Sats() As SatelliteRecord      '            "
        Public Intensity As Short                                    'NEW SETPOINTVS3RACE UNCHANGED
        Public TimeFormat As Short                              '            "
        Public PowerControl As Short                            '            "
        Public MetricUnits As Short                                  '            "
        Public SystemSpeed As Short                                  '            "
        <VBFixedArray(7)> Public LCUOut() As Short                   '            "
        Public LCUOutBaud As Short                              '            "
        <VBFixedArray(5)> Public PowerSave() As Short           '            "
        Public AlarmRPM As Short                                '            "
        Public AlarmSpeed As Short                              '            "
        Public AlarmDelay As Short                              '            "
        <VBFixedArray(15)> Public AlarmCounters() As Byte       '            "
        <VBFixedArray(7)> Public Password() As Byte             '            "
        Public QualLEDTime As Short                             '            "
        <VBFixedArray(15)> Public Alarms() As AlarmRecord       '            "
        <VBFixedArray(255)> Public LapTimes() As Integer             '            "
        Public StandardChannels As Short                             '            "
        Public Channel1Mem As Short                                  'CHANNEL SETUPVS3RACE UNCHANGED
        Public TelemetryChannels As Short                       '            "
        Public TelemetryBaud As Short                           '            "
        Public LeftGraph As BarGraphRecord                      '            "
        Public RightGraph As BarGraphRecord                     '            "
        <VBFixedArray(2)> Public DashPrecision() As PrecisionRecord '            "
        <VBFixedArray(15)> Public Telltales() As TelltaleRecord  ' & SPARE     "
        Public TellTaleRPM As Short                             '            "
        Public TellTaleSpeed As Short                           '            "
        Public TellTaleFlag As Short                            '            "
        Public TellTaleDelay As Short                           '            "
        <VBFixedArray(4)> Public ShiftLampRPM() As ShiftRecord  '            "
        <VBFixedString(7)> Public Spare7 As String              '            "
        ''' <summary>
        ''' 128 channel entries, read by channel index during conversion.
        ''' </summary>
        <VBFixedArray(127)> Public SampleRate() As OldlogChannelRecord      '            "
        <VBFixedString(384)> Public Spare8 As String            '            "
        <VBFixedArray(7)> Public Outputs() As OutputRecord           'OUTPUT SETUPVS3RACE UNCHANGED
        'VS2 LOGBOOK
        <VBFixedArray(31)> Public MathFunction() As OBMSetupRecord   'MATH FUNCVS3RACE UNCHANGED
        <VBFixedArray(31)> Public MathNumerics() As Single           '            "
        <VBFixedArray(63)> Public MathConstants() As Single          '            "
        ''' <summary>
        ''' Both attributes apply: 64 tags, each a fixed 16-character string.
        ''' </summary>
        <VBFixedArray(63), VBFixedString(16)> Public TagID() As String '            "
        <VBFixedArray(1)> Public SplitDistance() As SplitRecord '            "
        Public SplitCount As Short                              '            "
        <VBFixedArray(7)> Public SplitDatums() As Short         '            "
        <VBFixedArray(31)> Public MRTelemetry() As telMRPacketRecord '            "
        Public MRTelemetryCRC As Short                          '            "
        <VBFixedArray(7)> Public SplitDistances() As Short      '            "
        <VBFixedString(20)> Public Spare8b As String            '            "
        <VBFixedArray(63)> Public Calibration() As CalibrationRecord '            "
        <VBFixedArray(255)> Public MRTelemetryConfig() As Byte  '            "
        <VBFixedArray(31)> Public ECUExp() As expECUCalRecord        'EXP ECU VS3RACE UNCHANGED
        Public Weather As WeatherRecord                         '            "
        Public Vehicle As VehicleRecord                         '            "
        <VBFixedString(24)> Public Spare9 As String             '            "
        <VBFixedArray(63)> Public ECUCal() As ECUCalRecord      '            "
        ''' <summary>
        ''' Allocates every array field to the upper bound its VBFixedArray attribute declares. The
        ''' arrays of a new structure are Nothing until this runs, so it must be called before
        ''' FileGet fills the record. When a bound is changed in either place, the attribute and the
        ''' ReDim have to change together.
        ''' </summary>
        Public Sub Initialize()
            ReDim LogbookTimer(7)
            ReDim LogbookData(7)
            ReDim Digital(7)
            ReDim ADR2(7)
            ReDim Logbook(7)
            ReDim Page(2)
            ReDim Annunciators(2)
            ReDim Sats(2)
            ReDim LCUOut(7)
            ReDim PowerSave(5)
            ReDim AlarmCounters(15)
            ReDim Password(7)
            ReDim Alarms(15)
            ReDim LapTimes(255)
            ReDim DashPrecision(2)
            ReDim Telltales(15)
            ReDim ShiftLampRPM(4)
            ReDim SampleRate(127)
            ReDim Outputs(7)
            ReDim MathFunction(31)
            ReDim MathNumerics(31)
            ReDim MathConstants(63)
            ReDim TagID(63)
            ReDim SplitDistance(1)
            ReDim SplitDatums(7)
            ReDim MRTelemetry(31)
            ReDim SplitDistances(7)
            ReDim Calibration(63)
            ReDim MRTelemetryConfig(255)
            ReDim ECUExp(31)
            ReDim ECUCal(63)
        End Sub
    End Structure
    ''' <summary>
    ''' Converts the file named FileName in place. FileNumber is a VB file number supplied by the
    ''' caller and is used for both the read and the later write; the file is closed between the two
    ''' so the number can be reused. Any runtime error in either stage jumps to the handler at the
    ''' end.
    ''' </summary>
    Sub ConvertCalibrations(ByVal FileName As String, ByVal FileNumber As Integer)
        Dim I As Integer
        Dim TempRec As oldSetupRecord
        Dim Msg As String

        On Error GoTo ConvertCalibrationsError
        ' Binary mode makes FileGet read raw bytes laid out exactly as the structure declares,
        ' with no record length or delimiters.
        FileOpen(FileNumber, FileName, OpenMode.Binary)
        TempRec.Initialize()
        ' VB file positions are 1-based, so position 1 is the first byte; both the old record and
        ' the new header start there.
        Seek(FileNumber, 1)
        ' Reads the whole old record in one call, sized by the structure's layout.
        FileGet(FileNumber, TempRec)
        FileClose(FileNumber)
        ' The old record has pages and satellites 0 to 2; each is copied whole as a structure
        ' value.
        For I = 0 To 2
            LoggerHeader.Page(I) = TempRec.Page(I)
            LoggerHeader.Sats(I) = TempRec.Sats(I)
        Next I
        ' LoggerHeader has a fourth page and a fourth satellite with no source in the old layout,
        ' so their channel slots are zeroed: six for the page and four for the satellite.
        For I = 0 To 6 - 1
            LoggerHeader.Page(3).Channel(I) = 0
        Next I
        For I = 0 To 4 - 1
            LoggerHeader.Sats(3).Channel(I) = 0
        Next I
        ' Display and power settings copy straight across, field by field.
        LoggerHeader.Intensity = TempRec.Intensity
        LoggerHeader.TimeFormat = TempRec.TimeFormat
        LoggerHeader.PowerControl = TempRec.PowerControl
        LoggerHeader.MetricUnits = TempRec.MetricUnits
        LoggerHeader.SystemSpeed = TempRec.SystemSpeed
        ' All 16 telltale entries are copied, followed by the 5 shift-lamp and 8 logbook entries
        ' below.
        For I = 0 To 15
            LoggerHeader.Telltales(I) = TempRec.Telltales(I)
        Next I
        LoggerHeader.TellTaleRPM = TempRec.TellTaleRPM
        LoggerHeader.TellTaleSpeed = TempRec.TellTaleSpeed
        LoggerHeader.TellTaleFlag = TempRec.TellTaleFlag
        LoggerHeader.TellTaleDelay = TempRec.TellTaleDelay
        For I = 0 To 4
            LoggerHeader.ShiftLampRPM(I) = TempRec.ShiftLampRPM(I)
        Next I
        For I = 0 To 7
            LoggerHeader.Logbook(I) = TempRec.Logbook(I)
        Next I
        ' The loop count comes from LoggerHeader.StandardChannels as it stands before the call,
        ' not from the file; when it is 0, no channel settings are copied.
        For I = 0 To LoggerHeader.StandardChannels - 1
            LoggerHeader.SampleRate(I).ChannelID = TempRec.SampleRate(I).ChannelID
            LoggerHeader.SampleRate(I).DataLength = TempRec.SampleRate(I).DataLength
            ' Rates below 1 are clamped to 1, so a stored 0 or a negative rate such as -3 becomes
            ' 1; the change touches only the in-memory old record.
            If TempRec.SampleRate(I).SampleRate < 1 Then TempRec.SampleRate(I).SampleRate = 1
            LoggerHeader.SampleRate(I).SampleRate = TempRec.SampleRate(I).SampleRate
        Next I
        ' The written header carries AnalysisVersion rather than the old record's SetupVersion,
        ' which is never copied.
        LoggerHeader.SetupVersion = AnalysisVersion

        FileOpen(FileNumber, FileName, OpenMode.Binary)
        Seek(FileNumber, 1)
        ' Writes the full LoggerHeader over the start of the same file, replacing the old record's
        ' leading bytes with the new layout.
        FilePut(FileNumber, LoggerHeader)
        FileClose(FileNumber)
        Msg = ">Converting Outing to 9.0 format"
        frmMDIForm.lstMessages.Items.Add(Msg)
        ' Setting TopIndex to the last index scrolls the message list so the newest entry is
        ' visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        Exit Sub
ConvertCalibrationsError:
        ' Reached from a failure while reading, copying or writing. The handler only reports it,
        ' so LoggerHeader may be left partly updated.
        MsgBox("Error writing converted setup to disk", MsgBoxStyle.Exclamation, "Convert Outing")
    End Sub
End Module
