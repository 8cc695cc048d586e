''' <summary>
''' Defines the fixed-width record layouts and array limits for logger setup data and for the
''' channel descriptor file, and holds the shared module state those files are loaded into.
''' ReadConfiguration fills the shared ChannelDef array and GroupNames from CHANNEL.DSC, and
''' SaveGroupNames writes only that file's header back. ConvertConfiguration builds CHANNEL.DSC from
''' CHANNEL.DEF by keeping the first 256 old records, generating 768 GPS, PCU and undefined entries
''' for indexes 256 to 1023, and moving the remaining old records up to start at 1024. SetDefaults,
''' AddGPSNames, AddPCUNames and CreateChannelData write straight into ChannelDef, so it must
''' already be sized to cover every index they touch. Structures with fixed arrays need their
''' Initialize call before use, because VBFixedArray only fixes the file layout and does not
''' allocate the array.
''' </summary>
Module modLogger

    ''' <summary>
    ''' VBFixedArray takes an inclusive upper bound, so bv and cv each have MAXCALIBRATIONS + 1 = 13
    ''' slots; SetupRecord.Calibration holds 64 of these records, and the shared ChannelCal array
    ''' also uses this layout.
    ''' </summary>
    Public Structure CalibrationRecord
        Dim CalType As Short
        Dim Offset As Single
        Dim MaxBitPosition As Short
        <VBFixedArray(MAXCALIBRATIONS)> Dim bv() As Short
        <VBFixedArray(MAXCALIBRATIONS)> Dim cv() As Single
        Dim Quadratic As Single
        Dim Slope As Single
        Dim Intercept As Single
        <VBFixedString(2)> Dim Reserved As String
        ''' <summary>
        ''' Without this call both arrays are Nothing and any indexing fails; ReDim to the
        ''' attribute's bound keeps the in-memory size equal to the declared file width.
        ''' </summary>
        Public Sub Initialize()
            ReDim bv(MAXCALIBRATIONS)
            ReDim cv(MAXCALIBRATIONS)
        End Sub
    End Structure

    ''' <summary>
    ''' One dash page with CHANNELSPERPAGE + 1 = 6 channel slots; SetupRecord.Page holds
    ''' MAXDASHPAGES + 1 = 4 pages, and each page still needs its own Initialize.
    ''' </summary>
    Public Structure PageRecord
        <VBFixedArray(CHANNELSPERPAGE)> Dim Channel() As Short
        Public Sub Initialize()
            ReDim Channel(CHANNELSPERPAGE)
        End Sub
    End Structure

    ''' <summary>
    ''' Four channel slots per entry from SATSPERPAGE = 3; SetupRecord.Sats declares four of these.
    ''' </summary>
    Public Structure SatelliteRecord
        <VBFixedArray(SATSPERPAGE)> Dim Channel() As Short
        Public Sub Initialize()
            ReDim Channel(SATSPERPAGE)
        End Sub
    End Structure

    ''' <summary>
    ''' Gear has MAXNUMBERGEARS + 1 = 7 slots; SetupRecord.ShiftLampRPM holds MAXSHIFTLAMPS + 1 = 5
    ''' records.
    ''' </summary>
    Public Structure ShiftRecord
        <VBFixedArray(MAXNUMBERGEARS)> Dim Gear() As Short
        Public Sub Initialize()
            ReDim Gear(MAXNUMBERGEARS)
        End Sub
    End Structure

    ''' <summary>
    ''' Each packet lists PACKETCHANNELS + 1 = 16 channel IDs, and SetupRecord.MRTelemetry holds
    ''' MAXNUMBERPACKETS + 1 = 32 packets.
    ''' </summary>
    Public Structure telMRPacketRecord
        <VBFixedArray(PACKETCHANNELS)> Dim ChannelID() As Short
        Public Sub Initialize()
            ReDim ChannelID(PACKETCHANNELS)
        End Sub
    End Structure

    ''' <summary>
    ''' The bound is MAXNUMBERSPLITS + 1 = 8, so Distance has 9 entries, one more than the 8 in
    ''' SplitDatums and SplitDistances of SetupRecord.
    ''' </summary>
    Public Structure SplitRecord
        <VBFixedArray(MAXNUMBERSPLITS + 1)> Dim Distance() As Integer
        Public Sub Initialize()
            ReDim Distance(MAXNUMBERSPLITS + 1)
        End Sub
    End Structure

    ''' <summary>
    ''' Decimals has 5 bytes (bound 4); SetupRecord.DashPrecision holds four of these records.
    ''' </summary>
    Public Structure PrecisionRecord
        <VBFixedArray(4)> Dim Decimals() As Byte
        Public Sub Initialize()
            ReDim Decimals(4)
        End Sub
    End Structure

    ''' <summary>
    ''' Fn has MAXSTACKSIZE + 1 = 15 entries; SetupRecord.MathFunction holds MAXONBOARDMATH + 1 = 32
    ''' of these records.
    ''' </summary>
    Public Structure OBMSetupRecord
        Dim Enabled As Byte
        Dim Dimensions As Byte
        <VBFixedArray(MAXSTACKSIZE)> Dim Fn() As Short
        Public Sub Initialize()
            ReDim Fn(MAXSTACKSIZE)
        End Sub
    End Structure

    ''' <summary>
    ''' If this record is moved with FileGet or FilePut, its fields are laid out in declaration
    ''' order at their fixed widths, so adding, removing, reordering or resizing a field shifts
    ''' every later field and misreads data written with the old layout.
    ''' </summary>
    Public Structure SetupRecord
        Dim CheckSum As Short
        Dim MemInstalled As Short
        Dim SerialNumber As Short
        Dim LCUClock As Short
        Dim STBCResets As Short
        Dim MemoryUsed As Short
        Dim LastFuelSaved As Short
        Dim FuelUsed As Short
        Dim FuelAtBeacon As Short
        Dim CurrentDistance As Integer
        Dim Firmware As Short
        Dim LowEndTime As Integer
        Dim HighEndTime As Integer
        Dim ECUClock As Short
        Dim UserVersion As Short
        <VBFixedString(28)> Dim HolleyStartTime As String
        Dim Timer32Bit As Integer
        Dim Distance As Integer
        Dim CyclicCounter As Short
        Dim LapCount As Short
        Dim Session As Short
        Dim Outing As Short
        Dim TotalLaps As Short
        Dim Rollover As Integer
        <VBFixedArray(7)> Dim LogbookTimer() As Integer
        Dim FastLapTime As Short
        Dim DistDecimal As Short
        Dim MaximumSplits As Short
        Dim PaceLaps As Short
        Dim TMSAmbient As Short
        Dim TotalTime As Integer
        Dim TotalDistance As Integer
        Dim LowStartTime As Integer
        Dim HighStartTime As Integer
        Dim LoadTime As Integer
        Dim TotalRevs As Integer
        Dim MaximumRPM As Short
        <VBFixedString(6)> Dim Spare1A As String
        ''' <summary>
        ''' Eight LogDataRecord entries, the same count as LogbookTimer just above.
        ''' </summary>
        <VBFixedArray(7)> Dim LogbookData() As LogDataRecord
        <VBFixedString(16)> Dim SetupID As String
        <VBFixedString(8)> Dim SetupVersion As String
        <VBFixedString(16)> Dim Driver As String
        <VBFixedString(16)> Dim TrackName As String
        <VBFixedString(8)> Dim CarName As String
        <VBFixedString(32)> Dim Comment1 As String
        <VBFixedString(32)> Dim Comment2 As String
        Dim EnableRPM As Short
        Dim DisableRPM As Short
        Dim EnableSpeed As Short
        Dim DisableSpeed As Short
        Dim StartSwitch As Short
        <VBFixedArray(MAXDIGITALS)> Dim Digital() As DigitalRecord
        Dim TrackLength As Short
        Dim BeaconMask As Short
        Dim LoggerFlag As Short
        Dim FuelCalibration As Single
        Dim InjectorFlow As Short
        Dim NumberInjectors As Short
        Dim FuelUnitsGals As Short
        Dim ECUFuelCal As Short
        <VBFixedArray(MAXLCUOUTCHANNELS)> Dim LCUOut() As Short
        Dim LCUOutBaud As Short
        Dim CANConfig As Short
        Dim nSession As Short
        Dim nOuting As Short
        <VBFixedString(2)> Dim Spare3 As String
        Dim TMSVersion As Short
        Dim ECUSpeedChannel As Short
        Dim RPMChannel As Short
        Dim DashVersion_Renamed As Short
        Dim QualifyMode As Short
        <VBFixedString(16)> Dim EngineName As String
        Dim EngineNumber As Short
        ''' <summary>
        ''' LOGBOOKCHANNELS + 1 = 8 LogbookRecord entries.
        ''' </summary>
        <VBFixedArray(LOGBOOKCHANNELS)> Dim Logbook() As LogbookRecord
        <VBFixedString(2)> Dim Spare4 As String
        <VBFixedArray(MAXDASHPAGES)> Dim Page() As PageRecord
        Dim StartRPM As Short
        Dim ShiftPoint As Short
        Dim TotalFuel As Short
        Dim FuelTank As Short
        Dim GalsSegment As Short
        Dim FuelCorrection As Single
        Dim CountMode As Short
        Dim GearChannel As Short
        Dim FuelChannel As Short
        Dim NeutralLamp As Short
        <VBFixedArray(3)> Dim Annunciators() As Short
        <VBFixedArray(3)> Dim Sats() As SatelliteRecord
        <VBFixedString(8)> Dim Spare5 As String
        Dim Intensity As Short
        Dim TimeFormat As Short
        Dim PowerControl As Short
        Dim MetricUnits As Short
        Dim SystemSpeed As Short
        <VBFixedArray(5)> Dim PowerSave() As Short
        Dim AlarmRPM As Short
        Dim AlarmSpeed As Short
        Dim AlarmDelay As Short
        <VBFixedArray(MAXALARMCHANNELS)> Dim AlarmCounters() As Byte
        ''' <summary>
        ''' Eight bytes, filled by EncryptPassword from the first eight characters of the password
        ''' it is given.
        ''' </summary>
        <VBFixedArray(7)> Dim Password() As Byte
        Dim QualLEDTime As Short
        <VBFixedArray(MAXALARMCHANNELS)> Dim Alarms() As AlarmRecord
        ''' <summary>
        ''' MAXNUMBERLAPS + 1 = 256 lap time entries.
        ''' </summary>
        <VBFixedArray(MAXNUMBERLAPS)> Dim LapTimes() As Integer
        Dim StandardChannels As Short
        Dim Channel1Mem As Short
        Dim TelemetryChannels As Short
        Dim TelemetryBaud As Short
        Dim LeftGraph As BarGraphRecord
        Dim RightGraph As BarGraphRecord
        <VBFixedArray(3)> Dim DashPrecision() As PrecisionRecord
        <VBFixedArray(MAXTELLTALES)> Dim Telltales() As TelltaleRecord
        Dim TellTaleRPM As Short
        Dim TellTaleSpeed As Short
        Dim TellTaleFlag As Short
        Dim TellTaleDelay As Short
        <VBFixedArray(MAXSHIFTLAMPS)> Dim ShiftLampRPM() As ShiftRecord
        <VBFixedString(2)> Dim Spare7 As String
        ''' <summary>
        ''' MAXLOGGINGCHANNELS + 1 = 128 logChannelRecord entries.
        ''' </summary>
        <VBFixedArray(MAXLOGGINGCHANNELS)> Dim SampleRate() As logChannelRecord
        <VBFixedString(384)> Dim Spare8 As String
        <VBFixedArray(MAXCONTROLOUTPUTS)> Dim Outputs() As OutputRecord
        <VBFixedArray(MAXONBOARDMATH)> Dim MathFunction() As OBMSetupRecord 'array of functions
        <VBFixedArray(MAXOBNUMERICS)> Dim MathNumerics() As Single 'array of numeric values
        <VBFixedArray(MAXOBCONSTANTS)> Dim MathConstants() As Single
        ''' <summary>
        ''' Both attributes apply together: 64 entries, each a 16-character fixed string, the same
        ''' count as the MathConstants array above.
        ''' </summary>
        <VBFixedArray(MAXOBCONSTANTS)> <VBFixedString(TAGIDLENGTH)> Dim TagID() As String
        ''' <summary>
        ''' Only two SplitRecord entries (bound 1), each with its own 9-entry Distance array.
        ''' </summary>
        <VBFixedArray(1)> Dim SplitDistance() As SplitRecord
        Dim SplitCount As Short
        <VBFixedArray(MAXNUMBERSPLITS)> Dim SplitDatums() As Short '<- Trap Data
        <VBFixedArray(MAXNUMBERPACKETS)> Dim MRTelemetry() As telMRPacketRecord
        Dim MRTelemetryCRC As Short
        <VBFixedArray(MAXNUMBERSPLITS)> Dim SplitDistances() As Short
        <VBFixedString(20)> Dim Spare8b As String
        ''' <summary>
        ''' MAXECUCHANNELS + 1 = 64 CalibrationRecord entries; each one's bv and cv arrays are not
        ''' allocated by this structure's Initialize.
        ''' </summary>
        <VBFixedArray(MAXECUCHANNELS)> Dim Calibration() As CalibrationRecord
        <VBFixedString(256)> Dim Spare8c As String
        <VBFixedArray(MAXEXPCHANNELS)> Dim ECUExp() As expECUCalRecord
        <VBFixedArray(MAXEXPCHANNELS)> Dim ECUExpType() As Short
        Dim TimeSlip As TimeSlipRecord
        Dim Weather As WeatherRecord
        Dim Vehicle As VehicleRecord
        Dim GPSLatitude As Integer
        Dim GPSLongitude As Integer
        Dim GPSAltitude As Integer
        Dim RunStartTime As Integer
        <VBFixedString(8)> Dim Spare9 As String
        <VBFixedArray(MAXECUCHANNELS)> Dim ECUCal() As ECUCalRecord
        ''' <summary>
        ''' Allocates each fixed array declared directly in this structure to its attribute's bound,
        ''' but does not call Initialize on the elements, so inner arrays such as Page(i).Channel or
        ''' MathFunction(i).Fn stay Nothing until each element is initialised separately.
        ''' </summary>
        Public Sub Initialize()
            ReDim LogbookTimer(7)
            ReDim LogbookData(7)
            ReDim Digital(MAXDIGITALS)
            ReDim LCUOut(MAXLCUOUTCHANNELS)
            ReDim Logbook(LOGBOOKCHANNELS)
            ReDim Page(MAXDASHPAGES)
            ReDim Annunciators(3)
            ReDim Sats(3)
            ReDim PowerSave(5)
            ReDim AlarmCounters(MAXALARMCHANNELS)
            ReDim Password(7)
            ReDim Alarms(MAXALARMCHANNELS)
            ReDim LapTimes(MAXNUMBERLAPS)
            ReDim DashPrecision(3)
            ReDim Telltales(MAXTELLTALES)
            ReDim ShiftLampRPM(MAXSHIFTLAMPS)
            ReDim SampleRate(MAXLOGGINGCHANNELS)
            ReDim Outputs(MAXCONTROLOUTPUTS)
            ReDim MathFunction(MAXONBOARDMATH)
            ReDim MathNumerics(MAXOBNUMERICS)
            ReDim MathConstants(MAXOBCONSTANTS)
            ReDim TagID(MAXOBCONSTANTS)
            ReDim SplitDistance(1)
            ReDim SplitDatums(MAXNUMBERSPLITS)
            ReDim MRTelemetry(MAXNUMBERPACKETS)
            ReDim SplitDistances(MAXNUMBERSPLITS)
            ReDim Calibration(MAXECUCHANNELS)
            ReDim ECUExp(MAXEXPCHANNELS)
            ReDim ECUExpType(MAXEXPCHANNELS)
            ReDim ECUCal(MAXECUCHANNELS)
        End Sub
    End Structure

    ''' <summary>
    ''' SetupRecord.Alarms holds MAXALARMCHANNELS + 1 = 16 of these records, matching the 16
    ''' AlarmCounters bytes.
    ''' </summary>
    Public Structure AlarmRecord
        Dim Config_Renamed As Short
        Dim Channel As Short
        Dim Threshold As Single
        Dim Adjustment As Single
        <VBFixedString(8)> Dim Label As String
        Dim Limit As Single
        Dim Timer_Renamed As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        <VBFixedString(2)> Dim AlmBuf As String
    End Structure

    ''' <summary>
    ''' Used once each for SetupRecord.LeftGraph and RightGraph.
    ''' </summary>
    Public Structure BarGraphRecord
        Dim Channel As Short
        Dim LowerScale As Single
        Dim UpperScale As Single
    End Structure

    ''' <summary>
    ''' One ChannelDef entry and one record of CHANNEL.DSC after the header; ReadConfiguration and
    ''' ConvertConfiguration count records by dividing the file length by Len of this structure, so
    ''' changing any field type or fixed width changes that count and misaligns existing files.
    ''' </summary>
    Public Structure ConfigurationRecord
        'this is an occurance of a channel data structure
        '-the type and data point on each channel
        <VBFixedString(32)> Dim Label As String                                '32 character alpha channel label
        <VBFixedString(16)> Dim Units As String                                '16 character alpha unit label
        Dim LowerLimit As Single                                               'screen value of lower limit
        Dim UpperLimit As Single                                               'screen value of upper limit
        Dim Group As Short                                                     ' channel group
        Dim FilterPoints As Short                                              ' number of samples used for average
        Dim Security_Renamed As Short                                          'channel security level essay-lock
        Dim AutoScale As Short                                                 'flag indicates this channel is autoscaled
        Dim Type As Short                                                      ' 1=analog, 2=digital, 3=serial
        Dim Decimals As Short                                                  'number of decimals displayed
        Dim ChlColor As Short                                                  'trace color index
        Dim FFTDecimals As Short
        Dim DataLength As Short                                                'data length flag
        Dim DefID As Short                                                     'used to correlate results during conversions
        Dim Enabled As Boolean                                                 'used for selection criteria
        Dim RecordNumber As Short                                              'current record number in file
        'Event processing
        Dim EventLimit As Single
        Dim EventHigh As Single
        Dim EventMarker As Boolean
        Dim EventType As Short
        Dim FFTAutoScale As Boolean
        'Define filter parameters
        Dim FilterType As Short
        Dim FilterWindow As Short
        Dim FilterKernel As Short
        Dim FilterLow As Short
        Dim FilterHigh As Short
        Dim Precision As Short
        Dim ScreenMin As Short
        Dim ScreenMax As Short
        Dim FFTLowerLimit As Single
        Dim FFTUpperLimit As Single
        <VBFixedString(10)> Dim UnusedBuffer As String
    End Structure

    ''' <summary>
    ''' SetupRecord.Digital holds MAXDIGITALS + 1 = 8 of these records.
    ''' </summary>
    Public Structure DigitalRecord
        Dim Teeth As Short
        Dim Circumference As Short
        Dim Type As Short
    End Structure

    ''' <summary>
    ''' SetupRecord.ECUCal holds MAXECUCHANNELS + 1 = 64 of these records.
    ''' </summary>
    Public Structure ECUCalRecord
        Dim EScale As Single
        Dim EOffset As Single
        Dim Security_Renamed As Short
        Dim MaxRate As Short
        <VBFixedString(4)> Dim Spare As String
    End Structure

    ''' <summary>
    ''' One entry of SetupRecord.LogbookData, which has eight.
    ''' </summary>
    Public Structure LogDataRecord
        Dim TotalTime As Integer
        Dim AboveLimit As Integer
        Dim Maximums As Single
    End Structure

    ''' <summary>
    ''' One entry of SetupRecord.Logbook, which has eight.
    ''' </summary>
    Public Structure LogbookRecord
        Dim Config_Renamed As Short
        Dim Channel As Short
        Dim Limit As Single
    End Structure

    ''' <summary>
    ''' SetupRecord.Outputs holds MAXCONTROLOUTPUTS + 1 = 8 of these records.
    ''' </summary>
    Public Structure OutputRecord
        Dim Config_Renamed As Short
        Dim Channel As Short
        Dim Threshold As Single
        Dim Timer_Renamed As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        <VBFixedString(2)> Dim ControlBuf As String
    End Structure

    ''' <summary>
    ''' SetupRecord.Telltales holds MAXTELLTALES + 1 = 16 of these records.
    ''' </summary>
    Public Structure TelltaleRecord
        Dim Config_Renamed As Short
        Dim Channel As Short
        Dim EnableRPM As Short
        Dim MaskTime As Short
    End Structure

    ''' <summary>
    ''' Embedded once in SetupRecord as TimeSlip; it has no arrays, so it needs no Initialize.
    ''' </summary>
    Public Structure TimeSlipRecord
        Dim Lane As Short
        Dim Reaction As Short
        Dim Time60 As Short
        Dim Time330 As Short
        Dim Time660 As Short
        Dim Time1000 As Short
        Dim MPH60 As Short
        Dim MPH330 As Short
        Dim MPH660 As Short
        Dim MPH1000 As Short
        Dim Elapsed As Short
        Dim MPH1320 As Short
        <VBFixedString(32)> Dim Comments As String
    End Structure

    Public Structure VehicleRecord
        <VBFixedString(16)> Dim VType As String
        Dim Weight As Short
        Dim Track As Short
        Dim Wheelbase As Short
        <VBFixedString(8)> Dim Tires As String
        Dim TireSet As Short
        Dim FrontDiameter As Short
        Dim RearDiameter As Short
        Dim LFRideHeight As Short
        Dim RFRideHeight As Short
        Dim LRRideHeight As Short
        Dim RRRideHeight As Short
        <VBFixedString(4)> Dim vSpare As String
    End Structure

    Public Structure WeatherRecord
        <VBFixedString(32)> Dim Conditions As String
        <VBFixedString(8)> Dim Wind As String
        Dim Temperature As Short
        Dim Humidity As Short
        Dim Barometer As Short
        Dim Correction As Short
        Dim DensityAltitude As Short
        Dim DewPoint As Short
        Dim VaporPressure As Short
        Dim DryAir As Short
        Dim WaterGrains As Short
        <VBFixedString(6)> Dim wSpare As String
    End Structure

    ''' <summary>
    ''' Holds the first two fields of ECUCalRecord without the security, rate and spare fields;
    ''' SetupRecord.ECUExp holds MAXEXPCHANNELS + 1 = 32 of these.
    ''' </summary>
    Public Structure expECUCalRecord
        Dim EScale As Single
        Dim EOffset As Single
    End Structure

    ''' <summary>
    ''' Where the MAX constants below size arrays in this module they serve as inclusive upper
    ''' bounds, so the element count is one more; for example MAXALARMCHANNELS = 15 gives 16 alarms.
    ''' </summary>
    Public Const MAXNUMBERFOLDERS As Short = 15
    Public Const MAXNUMBERFILES As Short = 15
    Public Const INTERNALCHANNELS As Short = 2                 'number of LCU internal channel
    Public Const HEADERSIZE As Short = 16384                   'number of bytes in a file header
    Public Const LCUMEMORYPAGESIZE As Short = 16384            'number of bytes in a memory page
    Public Const ECUMEMORYPAGESIZE As Short = 8192             'number of bytes in a memory page
    Public Const MEMORYCHIPSIZE As Short = 512                 'number of bytes in a memory chip
    ''' <summary>
    ''' ConvertConfiguration lays out fixed entries for indexes 0 to 1023, this bound, before
    ''' appending any remaining old records.
    ''' </summary>
    Public Const MAXNUMBERCHANNELS As Short = 1023             'maximum channel number allowed
    Public Const MAXTELEMCHANNELS As Short = 255              'maximum telemetry channel number allowed
    ''' <summary>
    ''' These start indexes match the ranges CreateChannelData uses: digitals from 64 to 111, the
    ''' 112 to 127 block after them, and ECU channels from 128.
    ''' </summary>
    Public Const STARTDIGITALS As Short = 64                    'starts with JBX 4 chip 7
    Public Const STARTTELLTALES As Short = 112
    Public Const STARTECUCHANNELS As Short = 128                'starts with JBX 8 chip 7
    Public Const STARTOBMATHCHANNELS As Short = 192             'starts with remaining JBX 16 chips
    Public Const STARTDALBEBEXCHANNELS As Short = 512        'starts with additional channels
    Public Const MAXECUCHANNELS As Short = 63                   'maximum number of ecu channels acquired
    Public Const MAXANALOGCHANNELS As Short = 63                'maximum number of analog
    Public Const MAXMATHCHANNELS As Short = 256                 'maximum number of math channels
    Public Const MAXLOGGINGCHANNELS As Short = 127              'maximum number of logging channels
    Public Const MAXCALIBRATIONS As Short = 12                  'max number of devices
    Public Const MAXNUMBERLAPS As Short = 255                  'max number of laps in lap log
    Public Const FEETCONVERSION As Short = 3                            'Conversion to Tire thousandths
    Public Const MAXDEFGROUPS As Short = 9
    Public Const MAXCHANNELGROUPS As Short = 47
    Public Const LOGBOOKCHANNELS As Short = 7
    Public Const MAXDASHPAGES As Short = 3
    Public Const CHANNELSPERPAGE As Short = 5
    Public Const SATSPERPAGE As Short = 3
    Public Const MAXALARMCHANNELS As Short = 15
    Public Const MAXDIGITALS As Short = 7
    Public Const LCUREGISTRY As Short = 9
    Public Const MAXNUMBERGEARS As Short = 6
    Public Const MONITORCHANNELS As Short = 31
    Public Const BITRESOLUTION As Short = 4096
    Public Const MAXNUMBERSPLITS As Short = 7
    Public Const MAXLCUOUTCHANNELS As Short = 15
    Public Const MAXTELLTALES As Short = 15
    Public Const MAXSHIFTLAMPS As Short = 4
    Public Const TAGIDLENGTH As Short = 16
    Public Const PACKETCHANNELS As Short = 15
    Public Const MAXNUMBERPACKETS As Short = 31
    Public Const MAXCONTROLOUTPUTS As Short = 7
    Public Const STARTCANCHANNELS As Short = 224               'can channels start after ecu channels
    Public Const MAXCANCHANNELS As Short = 31                  'maximum number of CAN channels
    Public Const MAXONBOARDMATH As Short = 31
    Public Const MAXSTACKSIZE As Short = 14                    'max size of os stack
    Public Const MAXOBNUMERICS As Short = 31                   'max # of numerics
    Public Const MAXOBCONSTANTS As Short = 63                  'max # of constants
    Public Const STARTEGTCHANNELS As Short = 216               'egt channels start after ecu channels
    Public Const STARTEXPCHANNELS As Short = 224
    Public Const MAXEXPCHANNELS As Short = 31
    Public Const GPSCONVERSION As Integer = 10000000
    Public Const DISTANCECHANNELID As Short = 70
    Public Const LAPCOUNTCHANNELID As Short = 71
    Public Const SYSSPEEDCHANNELID As Short = 78
    Public Const SERIALCHANNELID As Short = 79
    Public Const LAPTIMECHANNELID As Short = 96
    Public Const INLINEACCELSAMPLES As Short = 3               'number of accel samples in each inline-compressed sample
    Public Const PICONVERTID As Short = 9999

    ''' <summary>
    ''' The same file name is also built inline by ReadConfiguration, SaveGroupNames and
    ''' ConvertConfiguration, so changing only this constant does not move those reads and writes.
    ''' </summary>
    Public Const CHANNELDEFINITIONS As String = "CHANNEL.DSC"
    ''' <summary>
    ''' Declared with bound MAXTELEMCHANNELS, so it holds 256 entries, indexes 0 to 255.
    ''' </summary>
    Public mTelemConfig(MAXTELEMCHANNELS) As mTelemRecord 'mTelemetry Configuration Data

    ''' <summary>
    ''' Ten group names (indexes 0 to 9), loaded and trimmed by ReadConfiguration and written back
    ''' by SaveGroupNames.
    ''' </summary>
    Public GroupNames(MAXDEFGROUPS) As String
    Public SetupData As SetupRecord
    ''' <summary>
    ''' Declared without bounds, so it has no elements until it is ReDimmed.
    ''' </summary>
    Public ChannelCal() As CalibrationRecord
    ''' <summary>
    ''' New on a structure only zeroes its fields; every array in the record stays Nothing until
    ''' Initialize is called on it.
    ''' </summary>
    Public Header As SetupRecord = New SetupRecord
    ''' <summary>
    ''' Shared read buffer for the descriptor file header; ReadConfiguration and
    ''' ConvertConfiguration both read into it and copy DefHeader and DefVersion out of it.
    ''' </summary>
    Public tHeader As DefHeaderRecord

    ''' <summary>
    ''' Declared widths add up to 16 + 8 + ten 16-character groups + 72 = 256 characters, the header
    ''' that precedes the channel records in CHANNEL.DSC.
    ''' </summary>
    Public Structure DefHeaderRecord
        <VBFixedString(16)> Dim DefHeader As String
        <VBFixedString(8)> Dim DefVersion As String
        <VBFixedArray(MAXDEFGROUPS), VBFixedString(16)> Dim Groups() As String
        <VBFixedString(72)> Dim Spare As String
        Public Sub Initialize()
            ReDim Groups(MAXDEFGROUPS)
        End Sub
    End Structure

    ''' <summary>
    ''' Members take implicit values 0 to 4 in declaration order, so inserting a member renumbers
    ''' every member after it.
    ''' </summary>
    Public Enum DashVersion
        Standard
        Honda
        Cosworth
        Toyota
        Another
    End Enum

    ''' <summary>
    ''' Declared sizes total 2 + 1 + 1 + 4 × 2 = 12 bytes; its first three fields match
    ''' mTelemRecord.
    ''' </summary>
    Public Structure logChannelRecord
        Dim ChannelID As Short
        Dim SampleRate As Byte
        Dim DataLength As Byte
        Dim StartAddress As Short
        Dim StartExtAddress As Short
        Dim CurrentAddress As Short
        Dim CurrentExtAddress As Short
    End Structure

    ''' <summary>
    ''' Number of channel records loaded into ChannelDef; ChannelDef is ReDimmed to this value as
    ''' its upper bound, so the top slot is never filled from the file.
    ''' </summary>
    Public DefRecordCount As Short
    ''' <summary>
    ''' Apart from any other use, ReadConfiguration relies on it as a template for Len, giving one
    ''' ConfigurationRecord's size when counting records.
    ''' </summary>
    Public ChlData As ConfigurationRecord
    Public tmpChannel() As ConfigurationRecord
    Public ChannelDef() As ConfigurationRecord
    Public FilterChanged As Boolean
    Public OBMathChannels As Short
    Public CalImported As Boolean
    Public DefHeader As String
    Public DefVersion As String
    ''' <summary>
    ''' Returns True once CHANNEL.DSC has been written, and False if CHANNEL.DEF is missing or any
    ''' runtime error jumps to bad.
    ''' </summary>
    Public Function ConvertConfiguration() As Boolean
        'Update configuration file to new format for V8.0

        Dim fpath As String
        Dim fnum As Short
        Dim i As Short

        ' Any error while reading or writing, for example from FileGet, lands at bad, which closes
        ' fnum and returns False; by then the output file may already be partly written.
        On Error GoTo bad

        fpath = RTrim(SetupDirectory) & "\" & "CHANNEL.DEF"
        fnum = FreeFile()
        If FileExists(fpath) Then

            'Read old channel definition from file
            FileOpen(fnum, fpath, OpenMode.Binary)
            FileGet(fnum, tHeader)
            DefHeader = tHeader.DefHeader
            DefVersion = tHeader.DefVersion
            ' Counts old records as the bytes after the header divided by one
            ' ConfigurationRecord's length; assigning the Double result to a Short rounds away any
            ' fraction.
            DefRecordCount = (LOF(fnum) - Len(tHeader)) / Len(ChannelDef(i))
            ' Adds room for the 768 generated indexes 256 to 1023; an old file of 300 records
            ' gives 1068.
            DefRecordCount = DefRecordCount + 768
            ' ReDim without Preserve discards whatever ChannelDef held; the loops below fill
            ' indexes 0 to DefRecordCount - 1 and leave the top slot at its default.
            ReDim ChannelDef(DefRecordCount)
            i = 0
            ' index only counts 256 iterations; i is the write position, advancing in step so the
            ' first 256 old records land at 0 to 255 unchanged.
            For index As Short = 0 To 255
                FileGet(fnum, ChannelDef(i))
                i = i + 1
            Next

            'Insert GPS
            For index As Short = 256 To 1023
                ' For example index 260 becomes "GPS4", 300 becomes "PCU12" and 400 becomes
                ' "Undefined".
                Select Case index
                    Case 256 To 287
                        ChannelDef(i).Label = "GPS" & index - 256
                    Case 288 To 351
                        ChannelDef(i).Label = "PCU" & index - 288
                    Case Else
                        ChannelDef(i).Label = "Undefined"
                End Select
                ' SetDefaults leaves Label alone, so the name just set survives, but it resets
                ' DataLength to 2.
                SetDefaults(i)
                i = i + 1
            Next

            ' Must run after the loop: both routines overwrite labels and DataLength values the
            ' loop has just defaulted, and run earlier their lengths would be put back to 2.
            AddGPSNames()
            AddPCUNames()

            ' Carries on reading from old record 256 into index 1024 onward; with 300 old records
            ' this reads 44 records into 1024 to 1067.
            For index As Short = 1024 To DefRecordCount - 1
                FileGet(fnum, ChannelDef(i))
                i = i + 1
            Next
            FileClose(fnum)

            'Write out new file with correct values
            fpath = RTrim(SetupDirectory) & "\" & "CHANNEL.DSC"
            fnum = FreeFile()
            FileOpen(fnum, fpath, OpenMode.Binary)
            ' Exactly 16 characters, the fixed width of DefHeader; the Groups and Spare fields are
            ' written back as they were read from CHANNEL.DEF.
            tHeader.DefHeader = "EFI V8.0 DEF    "
            tHeader.DefVersion = DefVersion
            FilePut(fnum, tHeader)
            ' The 1S suffix keeps the bound a Short; the records follow the 256-character header
            ' in index order, the layout ReadConfiguration expects.
            For j As Short = 0 To DefRecordCount - 1S
                FilePut(fnum, ChannelDef(j))
            Next
            FileClose(fnum)
            Return True
        Else
            ' Reached only when CHANNEL.DEF does not exist; no output file is opened in this case.
            MsgBox("Can't create file : CHANNEL.DSC", MsgBoxStyle.Exclamation, "Convert Definitions")
            Return False
        End If
        Exit Function
bad:
        FileClose(fnum)
        Return False
    End Function
    ''' <summary>
    ''' Resets the display, filter, event and FFT fields of ChannelDef(j) to fixed starting values
    ''' but leaves Label, Group, Enabled and RecordNumber untouched; j must lie within ChannelDef's
    ''' bounds.
    ''' </summary>
    Public Sub SetDefaults(ByVal j As Short)
        ChannelDef(j).Units = ""
        ChannelDef(j).DefID = 0
        ChannelDef(j).LowerLimit = 0
        ChannelDef(j).UpperLimit = 5
        ChannelDef(j).FilterPoints = 0
        ChannelDef(j).Security_Renamed = 0
        ChannelDef(j).AutoScale = 0
        ChannelDef(j).Type = 0
        ChannelDef(j).Decimals = 1
        ChannelDef(j).ChlColor = 0
        ChannelDef(j).DataLength = 2
        ChannelDef(j).EventLimit = 0
        ChannelDef(j).EventHigh = 5
        ChannelDef(j).EventMarker = False
        ChannelDef(j).EventType = 0
        ChannelDef(j).FilterType = 0
        ChannelDef(j).FilterWindow = 0
        ChannelDef(j).FilterKernel = 0
        ChannelDef(j).FilterLow = 500
        ChannelDef(j).FilterHigh = 1000
        ChannelDef(j).Precision = 0
        ChannelDef(j).ScreenMin = 0
        ChannelDef(j).ScreenMax = 100
        ChannelDef(j).FFTLowerLimit = 0
        ChannelDef(j).FFTUpperLimit = 100
        ChannelDef(j).FFTAutoScale = True
        ChannelDef(j).FFTDecimals = 1

    End Sub

    ''' <summary>
    ''' Fixed labels and DataLength values (1, 2 or 4 instead of the default 2) for indexes 256 to
    ''' 279; 280 to 287 keep the "GPS24" to "GPS31" labels from ConvertConfiguration. ChannelDef
    ''' must reach index 279.
    ''' </summary>
    Public Sub AddGPSNames()

        ChannelDef(256).Label = "GPS_Speed"
        ChannelDef(256).DataLength = 4
        ChannelDef(257).Label = "GPS_Long_Accel"
        ChannelDef(257).DataLength = 2
        ChannelDef(258).Label = "GPS_Lat_Accel"
        ChannelDef(258).DataLength = 2
        ChannelDef(259).Label = "GPS_Status"
        ChannelDef(259).DataLength = 1
        ChannelDef(260).Label = "GPS_Version"
        ChannelDef(260).DataLength = 2
        ChannelDef(261).Label = "GPS_Satellites"
        ChannelDef(261).DataLength = 1
        ChannelDef(262).Label = "GPS_Source"
        ChannelDef(262).DataLength = 1
        ChannelDef(263).Label = "GPS_millisec"
        ChannelDef(263).DataLength = 4
        ChannelDef(264).Label = "GPS_Long"
        ChannelDef(264).DataLength = 4
        ChannelDef(265).Label = "GPS_Lat"
        ChannelDef(265).DataLength = 4
        ChannelDef(266).Label = "GPS_Alt"
        ChannelDef(266).DataLength = 4
        ChannelDef(267).Label = "GPS_Heading"
        ChannelDef(267).DataLength = 4
        ChannelDef(268).Label = "GPS_XVelocity"
        ChannelDef(268).DataLength = 4
        ChannelDef(269).Label = "GPS_YVelocity"
        ChannelDef(269).DataLength = 4
        ChannelDef(270).Label = "GPS_ZVelocity"
        ChannelDef(270).DataLength = 4
        ChannelDef(271).Label = "GPS_VAcc"
        ChannelDef(271).DataLength = 4
        ChannelDef(272).Label = "GPS_XPos"
        ChannelDef(272).DataLength = 4
        ChannelDef(273).Label = "GPS_YPos"
        ChannelDef(273).DataLength = 4
        ChannelDef(274).Label = "GPS_ZPos"
        ChannelDef(274).DataLength = 4
        ChannelDef(275).Label = "GPS_PosAcc"
        ChannelDef(275).DataLength = 4
        ChannelDef(276).Label = "GPS_Yaw"
        ChannelDef(276).DataLength = 4
        ChannelDef(277).Label = "GPS_Pitch"
        ChannelDef(277).DataLength = 4
        ChannelDef(278).Label = "GPS_Slip"
        ChannelDef(278).DataLength = 4
        ChannelDef(279).Label = "GPS_Reserved"
        ChannelDef(279).DataLength = 4

    End Sub
    ''' <summary>
    ''' Needs ChannelDef to reach index 339; indexes 340 to 351 keep the "PCU52" to "PCU63" labels
    ''' ConvertConfiguration gave them.
    ''' </summary>
    Public Sub AddPCUNames()
        ChannelDef(288).Label = "PCU_PreLogic"
        ChannelDef(288).DataLength = 4
        ChannelDef(289).Label = "PCU_PostLogic"
        ChannelDef(289).DataLength = 4
        ' Numbering starts at 1: index 290 becomes "PCU_ST1" and 313 becomes "PCU_ST24".
        For i As Short = 290 To 313
            ChannelDef(i).Label = "PCU_ST" & i - 289
            ChannelDef(i).DataLength = 1
        Next
        ' Same scheme for the next 24 indexes: 314 becomes "PCU_CUR1" and 337 becomes "PCU_CUR24".
        For i As Short = 314 To 337
            ChannelDef(i).Label = "PCU_CUR" & i - 313
            ChannelDef(i).DataLength = 1
        Next
        ChannelDef(338).Label = "PCU_BT"
        ChannelDef(338).DataLength = 2
        ChannelDef(339).Label = "PCU_VBAT"
        ChannelDef(339).DataLength = 2


    End Sub

    ''' <summary>
    ''' Maps an input index to a display name by range; indexes 64 to 127, values above 352 and
    ''' negatives match no case and return an empty string.
    ''' </summary>
    Public Function GetInputName(ByVal ch As Short) As String
        Select Case ch
            Case 0 : GetInputName = "Battery"
            Case 1 : GetInputName = "Lateral G"
            Case 2 : GetInputName = "Box Temp"
            ' Numbering starts at 1: index 3 gives "LCU.1" and 6 gives "LCU.4".
            Case 3 To 6 : GetInputName = "LCU." & ch - 2
            Case 7 To 14 : GetInputName = "Card 1." & ch - 6
            Case 15 To 17 : GetInputName = "Card 2." & ch - 14
            Case 18 To 25 : GetInputName = "JBX 1." & ch - 17
            Case 26 To 33 : GetInputName = "JBX 2." & ch - 25
            Case 34 To 41 : GetInputName = "JBX 3." & ch - 33
            Case 42 To 49 : GetInputName = "JBX 4." & ch - 41
            ' Continues Card 2 numbering after indexes 15 to 17 (Card 2.1 to 2.3): index 50 gives
            ' "Card 2.4" and 54 gives "Card 2.8".
            Case 50 To 54 : GetInputName = "Card 2." & ch - 46
            Case 55 To 62 : GetInputName = "Card 3." & ch - 54
            Case 63 : GetInputName = "Long G"
            ' The ECU, OBM, Exp, GPS and PCU names count from zero (128 gives "ECU.0"), while the
            ' card and JBX names above count from one.
            Case 128 To 191 : GetInputName = "ECU." & ch - 128
            Case 192 To 207 : GetInputName = "OBM" & ch - 192
            Case 208 To 255 : GetInputName = "Exp." & ch - 208
            Case 256 To 287 : GetInputName = "GPS" & ch - 256
            Case 288 To 352 : GetInputName = "PCU" & ch - 288
            Case Else : GetInputName = ""
        End Select

    End Function

    ''' <summary>
    ''' DefaultFlag reaches the dialog only through the shared NumericFlag, set before the modal
    ''' ShowDialog; afterwards the shared ReturnIndex is read, and -1 or any error returns Index
    ''' unchanged.
    ''' </summary>
    Public Function GetNewColor(ByVal Index As Short, ByVal DefaultFlag As Boolean) As Short
        On Error GoTo lblBadIndex
        NumericFlag = DefaultFlag
        frmChlColor.ShowDialog()
        If ReturnIndex <> -1 Then
            GetNewColor = ReturnIndex
        Else
            GetNewColor = Index
        End If
        Exit Function
lblBadIndex:
        GetNewColor = Index
        Exit Function

    End Function

    ''' <summary>
    ''' XORs the character codes of the first eight characters of pword with those of the fixed key
    ''' string and stores them in SetupData.Password(0 to 7); XORing the stored bytes with the same
    ''' codes gives back the originals. pword needs at least eight characters, because Mid past the
    ''' end returns an empty string, which Asc rejects with an error.
    ''' </summary>
    Public Sub EncryptPassword(ByVal pword As String)
        For modopr As Short = 0 To 7
            SetupData.Password(modopr) = CShort(Asc(Mid(pword, modopr + 1, 1))) Xor CShort((Asc(Mid("KEYPLACEHOLDER16", modopr + 1, 1))))
        Next
    End Sub
    'Reads the setup file to configure all information with an select box
    Public Function ReadConfiguration() As Boolean

        ' Returns True only after the whole file has loaded; if CHANNEL.DSC is missing it shows a
        ' message and returns the default False, leaving ChannelDef and GroupNames as they were.
        Dim fpath As String
        Dim fnum As Short
        Dim msgstring As String
        fpath = RTrim(SetupDirectory) & "\" & "CHANNEL.DSC"
        fnum = FreeFile()
        If FileExists(fpath) Then
            'opens the setup file
            FileOpen(fnum, fpath, OpenMode.Binary)
            FileGet(fnum, tHeader)
            DefHeader = tHeader.DefHeader
            DefVersion = tHeader.DefVersion
            For index As Short = 0 To MAXDEFGROUPS
                GroupNames(index) = RTrim(tHeader.Groups(index))
                ' Group names stored as "Serial" are shown as "Telltale"; the file changes only if
                ' SaveGroupNames later writes GroupNames back.
                If GroupNames(index) = "Serial" Then GroupNames(index) = "Telltale"
            Next
            ' Same record count as in ConvertConfiguration, with ChlData supplying the record
            ' size; a converted file of 1068 records gives DefRecordCount 1068.
            DefRecordCount = (LOF(fnum) - Len(tHeader)) / Len(ChlData)
            ReDim ChannelDef(DefRecordCount)
            For i As Short = 0 To DefRecordCount - 1S
                FileGet(fnum, ChannelDef(i))
            Next
            FileClose(fnum)
            ReadConfiguration = True
            msgstring = ">Processing channel descriptor file"
            ' Adds a progress line to the main window's message list, then sets TopIndex to the
            ' last item so the newest line is visible.
            frmMDIForm.lstMessages.Items.Add(msgstring)
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Else
            MsgBox("Error: Channel descriptor file not found", MsgBoxStyle.Exclamation, "Read Channels")
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Writes only the 256-character header at the start of CHANNEL.DSC; Binary mode does not
    ''' truncate, so the channel records after it stay in place. DefHeader and DefVersion are
    ''' written as they stand, so ReadConfiguration must run first for them to hold the file's
    ''' values.
    ''' </summary>
    Public Sub SaveGroupNames()
        'opens configuration file
        'opens file and record buffer
        Dim M_fpath As String = RTrim(SetupDirectory) & "\" & "CHANNEL.DSC"
        Dim fileNumber As Short = FreeFile()
        Dim tempHeader As New DefHeaderRecord
        ' Allocates Groups; without this the indexed assignments below would fail on a Nothing
        ' array.
        tempHeader.Initialize()
        FileOpen(fileNumber, M_fpath, OpenMode.Binary)
        tempHeader.DefHeader = DefHeader
        tempHeader.DefVersion = DefVersion
        For index As Short = 0 To MAXDEFGROUPS
            ' The 16-character fixed field pads shorter names and cuts longer ones when written;
            ' ReadConfiguration trims the padding with RTrim.
            tempHeader.Groups(index) = GroupNames(index)
        Next
        FilePut(fileNumber, tempHeader)
        FileClose(fileNumber)
    End Sub

    'Convert from rate number to actual
    Public Function ConvertRate(ByVal rate_Renamed As Short) As Single
        'use a case statement to evaluate screen change
        Select Case rate_Renamed
            ' Maps rate indexes 0 to 9 to 1000, 500, 200, 100, 50, 20, 10, 5, 2 and 1, a 1-2-5
            ' sequence that falls by a factor of ten every three steps; 3 gives 100, 7 gives 5,
            ' and any other index gives 0.
            Case 0 : ConvertRate = 1000
            Case 1 : ConvertRate = 500
            Case 2 : ConvertRate = 200
            Case 3 : ConvertRate = 100
            Case 4 : ConvertRate = 50
            Case 5 : ConvertRate = 20
            Case 6 : ConvertRate = 10
            Case 7 : ConvertRate = 5
            Case 8 : ConvertRate = 2
            Case 9 : ConvertRate = 1
            Case Else : ConvertRate = 0
        End Select

    End Function

    'Creates a default channel setup
    Public Sub CreateChannelData(ByVal ch As Short)
        'create default settings for chl
        'Using the new V8 algorithm
        '0 - Internal
        '1 - LCU
        '2 - JBX1
        '3 - JBX2
        '4 - JBX3
        '5 - JBX4
        '6 - Digital
        '7 - Serial Channels
        '8 - ECU
        '9 - Reserved
        ChannelDef(ch).Units = ""
        ' Uses the same values as SetDefaults for these fields, but unlike SetDefaults it leaves
        ' DefID and the event and FFT fields as they were.
        ChannelDef(ch).LowerLimit = 0
        ChannelDef(ch).UpperLimit = 5
        ChannelDef(ch).FilterPoints = 0
        ChannelDef(ch).Security_Renamed = 0
        ChannelDef(ch).AutoScale = 0
        ChannelDef(ch).Type = 0
        ChannelDef(ch).Decimals = 1
        ChannelDef(ch).ChlColor = 0
        ChannelDef(ch).DataLength = 2
        ChannelDef(ch).FilterType = 0
        ChannelDef(ch).FilterWindow = 0
        ChannelDef(ch).FilterKernel = 0
        ChannelDef(ch).FilterLow = 500
        ChannelDef(ch).FilterHigh = 1000
        ChannelDef(ch).Precision = 0
        ChannelDef(ch).ScreenMin = 0
        ChannelDef(ch).ScreenMax = 100
        ' Label and Group follow the group numbers listed above; ch 20 gives "JBX1 #3" in group 2
        ' and ch 70 gives "Digital #7" in group 6. Indexes outside 0 to 255 match no case and keep
        ' their old Label and Group.
        Select Case ch
            Case 0 To 2
                ChannelDef(ch).Label = "Int"
                ChannelDef(ch).Group = 0
            Case 3 To 17
                ChannelDef(ch).Label = "LCU #" & ch - 2
                ChannelDef(ch).Group = 1
            Case 18 To 25
                ChannelDef(ch).Label = "JBX1 #" & ch - 17
                ChannelDef(ch).Group = 2
            Case 26 To 33
                ChannelDef(ch).Label = "JBX2 #" & ch - 25
                ChannelDef(ch).Group = 3
            Case 34 To 41
                ChannelDef(ch).Label = "JBX3 #" & ch - 33
                ChannelDef(ch).Group = 4
            Case 42 To 49
                ChannelDef(ch).Label = "JBX4 #" & ch - 41
                ChannelDef(ch).Group = 5
            Case 50 To 63
                ChannelDef(ch).Label = "Reserved"
                ChannelDef(ch).Group = 9
            Case 64 To 111
                ChannelDef(ch).Label = "Digital #" & ch - 63
                ChannelDef(ch).Group = 6
            Case 112 To 127
                ChannelDef(ch).Label = "Serial" & ch - 111
                ChannelDef(ch).Group = 7
            Case 128 To 159
                ChannelDef(ch).Label = "ECU #" & ch - 127
                ChannelDef(ch).Group = 8
            Case 160 To 255
                ChannelDef(ch).Label = "Reserved"
                ChannelDef(ch).Group = 9
        End Select

    End Sub

    ''' <summary>
    ''' Declared widths total 16 + 8 + 104 = 128 characters.
    ''' </summary>
    Public Structure mTelemHeader
        <VBFixedString(16)> Dim mHeader As String
        <VBFixedString(8)> Dim mVersion As String
        <VBFixedString(104)> Dim Spare As String
    End Structure

    ''' <summary>
    ''' Same first three fields as logChannelRecord; mTelemConfig holds 256 of these.
    ''' </summary>
    Public Structure mTelemRecord
        Dim ChannelID As Short
        Dim SampleRate As Byte
        Dim DataLength As Byte
    End Structure
    Public mHeader As mTelemHeader

End Module
