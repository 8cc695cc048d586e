#Region "Compile Options"
Option Strict Off
Option Explicit On
#End Region


''' <summary>
''' Shared definitions for the logger setup and channel descriptor data. Fixed-size record layouts
''' that are read and written with the VB file functions, the constants that size their arrays, and
''' helpers that load and save the channel descriptor file and turn channel numbers and rate codes
''' into names and values.
''' </summary>
Module modLogger
	
	''' <summary>
	''' The MAX constants hold the highest array index, not a count. For example, MAXNUMBERFOLDERS =
	''' 15 used as an upper bound gives 16 slots (0 to 15). The same holds for arrays declared with
	''' these constants, such as GroupNames(MAXDEFGROUPS), which has 10 entries.
	''' </summary>
	Public Const MAXNUMBERFOLDERS As Short = 15
	Public Const MAXNUMBERFILES As Short = 15
    Public Const INTERNALCHANNELS As Short = 2
    Public Const HEADERSIZE As Short = 16384
    Public Const LCUMEMORYPAGESIZE As Short = 16384
    Public Const ECUMEMORYPAGESIZE As Short = 8192
    Public Const MEMORYCHIPSIZE As Short = 512
    Public Const MAXNUMBERCHANNELS As Short = 1023
    Public Const MAXTELEMCHANNELS As Short = 255
    ''' <summary>
    ''' These start values are the first channel number of each block. They match the ranges in
    ''' CreateChannelData: digitals from 64 up to 111, serial/telltale channels from 112 to 127, and
    ''' ECU channels from 128.
    ''' </summary>
    Public Const STARTDIGITALS As Short = 64
    Public Const STARTTELLTALES As Short = 112
    Public Const STARTECUCHANNELS As Short = 128
    Public Const STARTOBMATHCHANNELS As Short = 192
    Public Const STARTRACEPAKCHANNELS As Short = 512

    ''' <summary>
    ''' Several of these bounds match fixed array sizes in SetupRecord: SampleRate(127) =
    ''' MAXLOGGINGCHANNELS, LapTimes(255) = MAXNUMBERLAPS, Alarms(15) = MAXALARMCHANNELS, and
    ''' MathConstants(63) = MAXOBCONSTANTS. Changing a constant does not resize those VBFixedArray
    ''' attributes, which need literal values.
    ''' </summary>
    Public Const MAXECUCHANNELS As Short = 63
    Public Const MAXANALOGCHANNELS As Short = 63
    Public Const MAXMATHCHANNELS As Short = 256
    Public Const MAXLOGGINGCHANNELS As Short = 127
    ''' <summary>
    ''' MAXCALIBRATIONS = 12 matches the 13-entry BV and cv arrays (0 to 12) in CalibrationRecord.
    ''' </summary>
    Public Const MAXCALIBRATIONS As Short = 12
    Public Const MAXNUMBERLAPS As Short = 255
    Public Const FEETCONVERSION As Short = 3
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
    Public Const STARTCANCHANNELS As Short = 224
    Public Const MAXCANCHANNELS As Short = 31
    Public Const MAXONBOARDMATH As Short = 31
    Public Const MAXSTACKSIZE As Short = 14
    Public Const MAXOBNUMERICS As Short = 31
    Public Const MAXOBCONSTANTS As Short = 63

    ''' <summary>
    ''' Declared as Integer because 10,000,000 is beyond the Short range of 32767 that the other
    ''' constants fit in.
    ''' </summary>
    Public Const GPSCONVERSION As Integer = 10000000

    ''' <summary>
    ''' Channels 70, 71, 78, 79 and 96 all fall in the 64 to 111 block that CreateChannelData labels
    ''' as digitals.
    ''' </summary>
    Public Const DISTANCECHANNELID As Short = 70 'Distance in Inches
    Public Const LAPCOUNTCHANNELID As Short = 71
    Public Const SYSSPEEDCHANNELID As Short = 78
    Public Const SERIALCHANNELID As Short = 79
    Public Const LAPTIMECHANNELID As Short = 96
    Public Const INLINEACCELSAMPLES As Short = 3

    ''' <summary>
    ''' 9999 lies outside every range GetInputName recognises, so that function returns an empty
    ''' name for it.
    ''' </summary>
    Public Const PICONVERTID As Short = 9999  'added for converting any channel from Memport values to Human values...

    ''' <summary>
    ''' ReadConfiguration and SaveGroupNames build the path with their own literal "\CHANNEL.DSC"
    ''' rather than this constant, so a rename must change both places.
    ''' </summary>
    Public Const CHANNELDEFINITIONS As String = "CHANNEL.DSC"

    Enum DashVersion As Integer
        Standard = 0
        Honda = 1
        Cosworth = 2
        Toyota = 3
        Another = 4
    End Enum

    ''' <summary>
    ''' Field order and the VBFixedString/VBFixedArray sizes define the binary layout used when this
    ''' record is moved with FileGet/FilePut. Reordering fields, changing a type or changing a fixed
    ''' size shifts every later field in the stored data. Spare fields keep later fields at their
    ''' offsets.
    ''' </summary>
    Structure SetupRecord
        Dim CheckSum As Short
        Dim MemInstalled As Short
        Dim SerialNumber As Short
        Dim LCUClock As Short
        Dim STBCResets As Short
        Dim MemoryUsed As Short
        Dim LastFuelSaved As Short
        Dim FuelUsed As Short
        Dim FuelAtBeacon As Short
        Dim CurrentDistance As Integer 'Address 32 - LAP DISTANCE
        Dim Firmware As Short
        Dim LowEndTime As Integer
        Dim HighEndTime As Integer
        Dim ECUClock As Short
        Dim UserVersion As Short
        ''' <summary>
        ''' Fixed strings occupy exactly their declared width in the binary layout; shorter text is
        ''' padded and longer text does not fit.
        ''' </summary>
        <VBFixedString(28)> Public HolleyStartTime As String
        Dim Timer32Bit As Integer
        Dim Distance As Integer
        Dim CyclicCounter As Short
        Dim LapCount As Short
        Dim Session As Short
        Dim Outing As Short
        Dim TotalLaps As Short
        Dim Rollover As Integer
        ''' <summary>
        ''' Array fields are Nothing until Initialize (or a ReDim) sizes them. The attribute only
        ''' fixes their stored length.
        ''' </summary>
        <VBFixedArray(7)> Public LogbookTimer() As Integer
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
        <VBFixedString(6)> Public Spare1A As String
        <VBFixedArray(7)> Public LogbookData() As LogDataRecord
        <VBFixedString(16)> Public SetupID As String
        <VBFixedString(8)> Public SetupVersion As String
        <VBFixedString(16)> Public Driver As String
        <VBFixedString(16)> Public TrackName As String
        <VBFixedString(8)> Public CarName As String
        <VBFixedString(32)> Public Comment1 As String
        <VBFixedString(32)> Public Comment2 As String
        Dim EnableRPM As Short
        Dim DisableRPM As Short
        Dim EnableSpeed As Short
        Dim DisableSpeed As Short
        Dim StartSwitch As Short
        <VBFixedArray(7)> Public Digital() As DigitalRecord
        Dim TrackLength As Short
        Dim BeaconMask As Short
        Dim LoggerFlag As Short
        Dim FuelCalibration As Single
        Dim InjectorFlow As Short
        Dim NumberInjectors As Short
        Dim FuelUnitsGals As Short
        Dim ECUFuelCal As Short
        <VBFixedArray(15)> Public LCUOut() As Short
        Dim LCUOutBaud As Short
        Dim CANConfig As Short
        Dim nSession As Short
        Dim nOuting As Short
        <VBFixedString(2)> Public Spare3 As String
        Dim TMSVersion As Short
        Dim ECUSpeedChannel As Short
        Dim RPMChannel As Short '			:	2 PT DECIMAL
        Dim DashVersion_Renamed As Short '			:	2 PT MISC
        Dim QualifyMode As Short
        <VBFixedString(16)> Public EngineName As String
        Dim EngineNumber As Short
        <VBFixedArray(7)> Public Logbook() As LogbookRecord
        <VBFixedString(2)> Public Spare4 As String
        <VBFixedArray(3)> Public Page() As PageRecord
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
        <VBFixedArray(3)> Public Annunciators() As Short
        <VBFixedArray(3)> Public Sats() As SatelliteRecord
        <VBFixedString(8)> Public Spare5 As String
        Dim Intensity As Short
        Dim TimeFormat As Short
        Dim PowerControl As Short
        Dim MetricUnits As Short
        Dim SystemSpeed As Short
        <VBFixedArray(5)> Public PowerSave() As Short
        Dim AlarmRPM As Short
        Dim AlarmSpeed As Short
        Dim AlarmDelay As Short
        <VBFixedArray(15)> Public AlarmCounters() As Byte
        <VBFixedArray(7)> Public Password() As Byte
        Dim QualLEDTime As Short
        <VBFixedArray(15)> Public Alarms() As AlarmRecord
        <VBFixedArray(255)> Public LapTimes() As Integer
        Dim StandardChannels As Short
        Dim Channel1Mem As Short
        Dim TelemetryChannels As Short
        Dim TelemetryBaud As Short
        Dim LeftGraph As BarGraphRecord
        Dim RightGraph As BarGraphRecord
        <VBFixedArray(3)> Public DashPrecision() As PrecisionRecord
        <VBFixedArray(15)> Public Telltales() As TelltaleRecord
        Dim TellTaleRPM As Short
        Dim TellTaleSpeed As Short
        Dim TellTaleFlag As Short
        Dim TellTaleDelay As Short
        <VBFixedArray(4)> Public ShiftLampRPM() As ShiftRecord
        <VBFixedString(2)> Public Spare7 As String
        <VBFixedArray(127)> Public SampleRate() As logChannelRecord
        <VBFixedString(384)> Public Spare8 As String
        <VBFixedArray(7)> Public Outputs() As OutputRecord
        <VBFixedArray(31)> Public MathFunction() As OBMSetupRecord
        <VBFixedArray(31)> Public MathNumerics() As Single
        <VBFixedArray(63)> Public MathConstants() As Single
        ''' <summary>
        ''' Each of the 64 tag entries is a 16-character fixed string, so the field takes 64 × 16 =
        ''' 1024 characters in the layout.
        ''' </summary>
        <VBFixedArray(63), VBFixedString(16)> Public TagID() As String
        <VBFixedArray(1)> Public SplitDistance() As SplitRecord '	1000 Ft Intervals (Files #7,8)
        Dim SplitCount As Short '	64KB of Memory (not saved in SETUP.LCU)
        <VBFixedArray(7)> Public SplitDatums() As Short
        <VBFixedArray(31)> Public MRTelemetry() As telMRPacketRecord '	800 Bytes Telemetry Data Records
        Dim MRTelemetryCRC As Short
        <VBFixedArray(7)> Public SplitDistances() As Short
        <VBFixedString(20)> Public Spare8b As String '	After AlarmRecord
        <VBFixedArray(63)> Public Calibration() As CalibrationRecord
        <VBFixedString(256)> Public Spare8c As String
        <VBFixedArray(31)> Public ECUExp() As expECUCalRecord
        <VBFixedArray(31)> Public ECUExpType() As Short
        Dim TimeSlip As TimeSlipRecord
        Dim Weather As WeatherRecord
        Dim Vehicle As VehicleRecord
        Dim GPSLatitude As Integer
        Dim GPSLongitude As Integer
        Dim GPSAltitude As Integer
        Dim RunStartTime As Integer
        <VBFixedString(8)> Public Spare9 As String
        <VBFixedArray(63)> Public ECUCal() As ECUCalRecord

        ''' <summary>
        ''' Sizes the array fields to their declared fixed bounds so they can be indexed or filled
        ''' before a read. TagID and ECUExpType are not sized here. The nested records in Page,
        ''' Sats, ShiftLampRPM, MRTelemetry, MathFunction, SplitDistance, DashPrecision and
        ''' Calibration keep their own arrays unsized until each element's Initialize runs.
        ''' </summary>
        Public Sub Initialize()
            ReDim LogbookTimer(7)
            ReDim LogbookData(7)
            ReDim Digital(7)
            ReDim LCUOut(15)
            ReDim Logbook(7)
            ReDim Page(3)
            ReDim Annunciators(3)
            ReDim Sats(3)
            ReDim PowerSave(5)
            ReDim AlarmCounters(15)
            ReDim Password(7)
            ReDim Alarms(15)
            ReDim LapTimes(255)
            ReDim DashPrecision(3)
            ReDim Telltales(15)
            ReDim ShiftLampRPM(4)
            ReDim SampleRate(127)
            ReDim Outputs(7)
            ReDim MathFunction(31)
            ReDim MathNumerics(31)
            ReDim MathConstants(63)
            ReDim SplitDistance(1)
            ReDim SplitDatums(7)
            ReDim MRTelemetry(31)
            ReDim SplitDistances(7)
            ReDim Calibration(63)
            ReDim ECUExp(31)
            ReDim ECUCal(63)
        End Sub
    End Structure
    ''' <summary>
    ''' Header at the start of the channel descriptor file. Its fixed fields add up to 16 + 8 + 10 ×
    ''' 16 + 72 = 256 characters, and the channel records follow directly after it.
    ''' </summary>
    Structure DefHeaderRecord
        <VBFixedString(16)> Public DefID As String
        <VBFixedString(8)> Public DefVersion As String
        ''' <summary>
        ''' Ten group names (0 to MAXDEFGROUPS), each fitted to 16 characters. ChannelDef.Group
        ''' values 0 to 9 index into them.
        ''' </summary>
        <VBFixedArray(9), VBFixedString(16)> Public Groups() As String
        <VBFixedString(72)> Public Spare As String
    End Structure
    ''' <summary>
    ''' One channel descriptor as stored after the header in the descriptor file. Its length, taken
    ''' with Len, is the record size ReadConfiguration divides by, so adding or resizing a field
    ''' changes how existing files are read.
    ''' </summary>
    Structure ConfigurationRecord
        <VBFixedString(32)> Public Label As String
        <VBFixedString(16)> Public Units As String
        Dim LowerLimit As Single
        Dim UpperLimit As Single
        Dim Group As Short
        Dim FilterPoints As Short
        Dim Security_Renamed As Short
        Dim AutoScale As Short
        Dim Type As Short
        Dim Decimals As Short
        Dim ChlColor As Short
        Dim FFTDecimals As Short
        Dim DataLength As Short
        Dim DefID As Short
        Dim Enabled As Boolean
        Dim RecordNumber As Short
        Dim EventLimit As Single
        Dim EventHigh As Single
        Dim EventMarker As Boolean
        Dim EventType As Short
        Dim FFTAutoScale As Boolean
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
        <VBFixedString(10)> Public UnusedBuffer As String
    End Structure
    ''' <summary>
    ''' BV and cv each have 13 entries (0 to 12), in step with MAXCALIBRATIONS. Initialize must run
    ''' before either is indexed.
    ''' </summary>
    Structure CalibrationRecord
        Dim CalType As Short
        Dim Offset As Single
        Dim MaxBitPosition As Short
        <VBFixedArray(12)> Public BV() As Short
        <VBFixedArray(12)> Public cv() As Single
        Dim Quadratic As Single
        Dim Slope As Single
        Dim Intercept As Single
        <VBFixedString(2)> Public Reserved As String

        ''' <summary>
        ''' Only this record's own two arrays are sized. A SetupRecord.Calibration array needs this
        ''' called on each element.
        ''' </summary>
        Public Sub Initialize()
            ReDim BV(12)
            ReDim cv(12)
        End Sub
    End Structure
    ''' <summary>
    ''' Six channel slots (0 to 5) per dash page, bounded by CHANNELSPERPAGE.
    ''' </summary>
    Structure PageRecord
        <VBFixedArray(5)> Public Channel() As Short

        Public Sub Initialize()
            ReDim Channel(5)
        End Sub
    End Structure
    Structure SatelliteRecord
        <VBFixedArray(3)> Public Channel() As Short

        Public Sub Initialize()
            ReDim Channel(3)
        End Sub
    End Structure
    ''' <summary>
    ''' Seven entries (0 to 6), one per index up to MAXNUMBERGEARS.
    ''' </summary>
    Structure ShiftRecord
        <VBFixedArray(6)> Public Gear() As Short

        Public Sub Initialize()
            ReDim Gear(6)
        End Sub
    End Structure
    ''' <summary>
    ''' Sixteen channel IDs (0 to 15) per packet, matching PACKETCHANNELS. SetupRecord holds 32 of
    ''' these packets.
    ''' </summary>
    Structure telMRPacketRecord
        <VBFixedArray(15)> Public ChannelID() As Short

        Public Sub Initialize()
            ReDim ChannelID(15)
        End Sub
    End Structure
    Structure SplitRecord
        <VBFixedArray(8)> Public Distance() As Integer

        Public Sub Initialize()
            ReDim Distance(8)
        End Sub
    End Structure
    Structure PrecisionRecord
        <VBFixedArray(4)> Public Decimals() As Byte

        Public Sub Initialize()
            ReDim Decimals(4)
        End Sub
    End Structure
    ''' <summary>
    ''' Fn holds 15 entries (0 to 14), one per index up to MAXSTACKSIZE.
    ''' </summary>
    Structure OBMSetupRecord
        Dim Enabled As Byte
        Dim Dimensions As Byte
        <VBFixedArray(14)> Public Fn() As Short

        Public Sub Initialize()
            ReDim Fn(14)
        End Sub
    End Structure
    Structure AlarmRecord
        Dim Channel As Short
        Dim Timer As Short
        Dim LowerLimit As Short
        Dim UpperLimit As Short
        Dim LowCount As Short
        Dim HighCount As Short
        Dim LowValue As Short
        Dim HighValue As Short
        Dim Config As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        Dim MaskTimer As Short
        <VBFixedString(8)> Public almSpare As String
    End Structure
    Structure BarGraphRecord
        Dim Channel As Short
        Dim LowerScale As Single '2 Point Decimal
        Dim UpperScale As Single '2 Point Decimal
    End Structure
    ''' <summary>
    ''' Unlike the other records, every field is a variable-length String with no fixed width, so
    ''' this record has no fixed binary layout.
    ''' </summary>
    Structure CWPweatherRecord
        Dim wDate As String
        Dim wTime As String
        Dim Temp As String
        Dim RH As String
        Dim Abs_B As String
        Dim P_Alt As String
        Dim Corr As String
        Dim D_Alt As String
        Dim ADR As String
        Dim W_Vapor As String
        Dim Vapor_P As String
        Dim Dry_B As String
        Dim Dew_T As String
        Dim Wet_T As String
    End Structure
    Structure DigitalRecord
        Dim Teeth As Short
        Dim Circumference As Short
        Dim Type As Short
    End Structure
    Structure ECUCalRecord
        Dim EScale As Single
        Dim EOffset As Single
        <VBFixedString(8)> Public Spare As String
    End Structure
    Structure LogDataRecord
        Dim TotalTime As Integer
        Dim AboveLimit As Integer
        Dim Maximums As Single '2 Pt Decimal
    End Structure
    Structure LogbookRecord
        Dim Config As Short
        Dim Channel As Short
        Dim Limit As Single '2 Pt Decimal
    End Structure
    Structure mTelemHeader
        <VBFixedString(16)> Public mHeader As String
        <VBFixedString(8)> Public mVersion As String
        <VBFixedString(104)> Public Spare As String
    End Structure
    ''' <summary>
    ''' Same first three fields as logChannelRecord without the address fields. mTelemConfig holds
    ''' MAXTELEMCHANNELS + 1 = 256 of these.
    ''' </summary>
    Structure mTelemRecord
        Dim ChannelID As Short
        Dim SampleRate As Byte
        Dim DataLength As Byte
    End Structure
    ''' <summary>
    ''' Alarm layout kept alongside the current AlarmRecord. It stores a single Single threshold and
    ''' an 8-character label instead of the count and value fields of AlarmRecord.
    ''' </summary>
    Structure oldAlarmRecord
        Dim Config As Short
        Dim Channel As Short
        Dim Threshold As Single
        Dim Adjustment As Single
        <VBFixedString(8)> Public Label As String
        Dim Limit As Single
        Dim Timer_Renamed As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        <VBFixedString(2)> Public AlmBuf As String
    End Structure
    Structure OutputRecord
        Dim Config As Short
        Dim Channel As Short
        Dim Threshold As Single
        Dim Timer_Renamed As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        <VBFixedString(2)> Public ControlBuf As String
    End Structure
    Structure TelltaleRecord
        Dim Config As Short
        Dim Channel As Short
        Dim EnableRPM As Short
        Dim MaskTime As Short
    End Structure
    Structure TimeSlipRecord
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
        <VBFixedString(32)> Public Comments As String
    End Structure
    Structure VehicleRecord
        <VBFixedString(16)> Public VType As String
        Dim Weight As Short
        Dim Track As Short
        Dim Wheelbase As Short
        <VBFixedString(8)> Public Tires As String
        Dim TireSet As Short
        Dim FrontDiameter As Short
        Dim RearDiameter As Short
        Dim LFRideHeight As Short
        Dim RFRideHeight As Short
        Dim LRRideHeight As Short
        Dim RRRideHeight As Short
        <VBFixedString(4)> Public vSpare As String
    End Structure
    Structure WeatherRecord
        <VBFixedString(32)> Public Conditions As String
        <VBFixedString(8)> Public Wind As String
        Dim Temperature As Short
        Dim Humidity As Short
        Dim Barometer As Short
        Dim Correction As Short
        Dim DensityAltitude As Short
        Dim DewPoint As Short
        Dim VaporPressure As Short
        Dim DryAir As Short
        Dim WaterGrains As Short
        <VBFixedString(6)> Public wSpare As String
    End Structure
    Structure expECUCalRecord
        Dim EScale As Single
        Dim EOffset As Single
    End Structure
    ''' <summary>
    ''' Per logging channel entry. SetupRecord.SampleRate holds 128 of them (0 to
    ''' MAXLOGGINGCHANNELS).
    ''' </summary>
    Structure logChannelRecord
        Dim ChannelID As Short
        Dim SampleRate As Byte
        Dim DataLength As Byte
        Dim StartAddress As Short
        Dim StartExtAddress As Short
        Dim CurrentAddress As Short
        Dim CurrentExtAddress As Short
    End Structure
    ''' <summary>
    ''' Shared state for the whole program. SetupData is a Structure, so its arrays stay Nothing
    ''' until SetupData.Initialize runs.
    ''' </summary>
    Public SetupData As SetupRecord
    Public ChannelCal() As CalibrationRecord
    ''' <summary>
    ''' Filled by ReadConfiguration from the start of the descriptor file; DefHeader, DefVersion and
    ''' GroupNames are copied out of it.
    ''' </summary>
    Public tHeader As DefHeaderRecord
    ''' <summary>
    ''' ReadConfiguration uses its Len as the size of one stored channel record.
    ''' </summary>
    Public ChlData As ConfigurationRecord 'temporary location for loading channel
    Public mHeader As mTelemHeader
	Public mTelemConfig(MAXTELEMCHANNELS) As mTelemRecord
	Public tmpChannel() As ConfigurationRecord
	Public FilterChanged As Boolean
	Public DefRecordCount As Short
	''' <summary>
	''' Sized by ReadConfiguration to DefRecordCount + 1 entries. Records fill indexes 0 to
	''' DefRecordCount - 1, and the top index keeps default values. CreateChannelData writes into it
	''' by channel number, so it must already be sized past that number.
	''' </summary>
	Public ChannelDef() As ConfigurationRecord
    Public GroupNames(MAXDEFGROUPS) As String

    Public OBMathChannels As Short
    Public CalImported As Boolean
    Public DefHeader As String
    Public DefVersion As String


    ''' <summary>
    ''' Maps an input number to a short display name by range. For example, ch = 5 gives "ECU."
    ''' &amp; 3 = "ECU.3", and ch = 20 gives "JBX 1.3". Numbers in no listed range, such as 64 to
    ''' 127, 353 upward, negatives or 9999, give an empty string.
    ''' </summary>
    Function GetInputName(ByVal ch As Short) As String

        Select Case ch
            Case 0 : GetInputName = "Battery"
            Case 1 : GetInputName = "Lateral G"
            Case 2 : GetInputName = "Box Temp"
            ' Inputs 3 to 6 are numbered from 1, while the 128 to 191 block below is numbered from
            ' 0. So ch = 3 gives "ECU.1" and ch = 128 gives "ECU.0".
            Case 3 To 6 : GetInputName = "ECU." & (ch - 2)
            Case 7 To 14 : GetInputName = "Card 1." & (ch - 6)
            Case 15 To 17 : GetInputName = "Card 2." & (ch - 14)
            Case 18 To 25 : GetInputName = "JBX 1." & (ch - 17)
            Case 26 To 33 : GetInputName = "JBX 2." & (ch - 25)
            Case 34 To 41 : GetInputName = "JBX 3." & (ch - 33)
            Case 42 To 49 : GetInputName = "JBX 4." & (ch - 41)
            ' Continues the Card 2 numbering after inputs 15 to 17 (Card 2.1 to 2.3). For example,
            ' ch = 50 gives 50 - 46 = "Card 2.4", and ch = 54 gives "Card 2.8".
            Case 50 To 54 : GetInputName = "Card 2." & (ch - 46)
            Case 55 To 62 : GetInputName = "Card 3." & (ch - 54)
            Case 63 : GetInputName = "Long G"
            Case 128 To 191 : GetInputName = "ECU." & (ch - 128)
            Case 192 To 207 : GetInputName = "OBM" & (ch - 192)
            Case 208 To 255 : GetInputName = "Exp." & (ch - 208)
            Case 256 To 287 : GetInputName = "GPS" & (ch - 256)
            ' This range holds 65 inputs, named "PCU0" to "PCU64".
            Case 288 To 352 : GetInputName = "PCU" & (ch - 288)
            Case Else : GetInputName = ""
        End Select

    End Function

	''' <summary>
	''' Shows the colour dialog modally and returns its chosen index, or the caller's Index
	''' unchanged. The unchanged value comes back if the dialog ends with anything but OK, because
	''' control falls through to the label, or if any error is raised.
	''' </summary>
	Function GetNewColor(ByVal Index As Short, ByVal DefaultFlag As Boolean) As Short
		
		On Error GoTo GetRelativeError
		
		' With Option Strict Off, CShort turns True into -1 and False into 0. That value is left
		' in NumericFlag before the dialog opens.
		NumericFlag = CShort(DefaultFlag)
		
		If frmChlColor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			
			' The result is taken from ReturnIndex only when the dialog returns OK.
			GetNewColor = ReturnIndex
			
			Exit Function
			
		End If
		
GetRelativeError: 
		
		GetNewColor = Index
		
	End Function
	
	''' <summary>
	''' Stores an 8-byte XOR of the password into SetupData.Password. Each byte is the character
	''' code of pword at a position XORed with the code at the same position of a fixed key string,
	''' and only the key's first eight characters are used. The same XOR applied again with the same
	''' key gives back the original codes. SetupData.Password must already be sized, for example by
	''' SetupData.Initialize.
	''' </summary>
	Sub EncryptPassword(ByVal pword As String)
		
		Dim Index As Short
		
		' pword needs at least eight characters: past its end Mid returns an empty string, and Asc
		' raises an error on an empty string. Characters past the eighth are ignored.
		For Index = 0 To 7
			SetupData.Password(Index) = Asc(Mid(pword, Index + 1, 1)) Xor Asc(Mid("KEY_PLACEHOLDER_", Index + 1, 1))
		Next 
		
	End Sub
	
	''' <summary>
	''' Loads the channel descriptor file into tHeader, DefHeader, DefVersion, GroupNames,
	''' DefRecordCount and ChannelDef. Returns True only when the file exists and was read. A
	''' missing file shows a message and returns False, leaving those globals as they were.
	''' </summary>
	Function ReadConfiguration() As Boolean
		
		Dim hFile As Short
		Dim FileName As String
		Dim Index As Short
		Dim mResult As Boolean
		
		FileName = RTrim(SetupDirectory)
		FileName = FileName & "\CHANNEL.DSC"
		hFile = FreeFile
		
		' Reads are sequential from the start of the file: the header must be read first, and each
		' channel record then follows in file order.
		If FileExists(FileName) Then
			FileOpen(hFile, FileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
			FileGet(hFile, tHeader) 
			DefHeader = tHeader.DefID
			DefVersion = tHeader.DefVersion
			' Runs 0 to 9 to cover all ten header group slots. Trailing padding from the fixed
			' 16-character slots is trimmed off.
			For Index = 0 To 9
				GroupNames(Index) = RTrim(tHeader.Groups(Index))
				' Only the in-memory name is changed. SaveGroupNames writes GroupNames back, so a
				' later save stores "Telltale" in that slot.
				If GroupNames(Index) = "Serial" Then GroupNames(Index) = "Telltale"
			Next 
			' Counts records from the bytes left after the header. For example, with a 256-byte
			' header and 128-byte records, a 768-byte file gives (768 - 256) / 128 = 4. The
			' division yields a Double that Option Strict Off converts to Short by rounding, not
			' truncating, when the length does not divide evenly.
			DefRecordCount = (LOF(hFile) - Len(tHeader)) / Len(ChlData)
			
			' ReDim discards any earlier ChannelDef contents and gives indexes 0 to
			' DefRecordCount.
			ReDim ChannelDef(DefRecordCount)
			' With DefRecordCount = 0 the range is 0 To -1 and no record is read.
			For Index = 0 To CShort(DefRecordCount - 1)
				FileGet(hFile, ChannelDef(Index)) 
			Next 
			FileClose(hFile)
			mResult = True
		Else
			' The file handle is only opened inside the found branch, so nothing needs closing
			' here.
			MsgBox("Error: Channel descriptor file not found", MsgBoxStyle.Exclamation, "Read Channels")
		End If
		ReadConfiguration = mResult
	End Function
	
	''' <summary>
	''' Rewrites only the header at the start of CHANNEL.DSC from DefHeader, DefVersion and
	''' GroupNames. The channel records after it are not written by this routine. It relies on
	''' ReadConfiguration (or other code) having set those globals first; otherwise empty values are
	''' written.
	''' </summary>
	Sub SaveGroupNames()
		
		Dim FileName As String
		Dim hFile As Short
		Dim Index As Short
		Dim DefHdr As DefHeaderRecord
		
		FileName = RTrim(SetupDirectory)
		FileName = FileName & "\CHANNEL.DSC"
		hFile = FreeFile
		FileOpen(hFile, FileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
		
		DefHdr.DefID = DefHeader
		DefHdr.DefVersion = DefVersion
		' The header's Groups array is Nothing in a fresh structure and must be sized before the
		' loop assigns it. MAXDEFGROUPS gives the 10 slots the file layout expects.
		ReDim DefHdr.Groups(MAXDEFGROUPS)
		For Index = 0 To 9
			DefHdr.Groups(Index) = GroupNames(Index)
		Next 
		
		' With no record number given, FilePut writes at the current position, which for a freshly
		' opened Binary file is the first byte. The new header therefore lands exactly over the
		' old one.
		FilePut(hFile, DefHdr) 
		FileClose(hFile)
		
	End Sub
	
	''' <summary>
	''' Turns a stored rate code into its numeric rate. Codes 0 to 9 step down from 1000 to 1, and
	''' codes 10 to 12 extend upward to 2000, 5000 and 10000, so the code order is not the value
	''' order. For example, code 4 gives 50 and code 11 gives 5000.
	''' </summary>
	Function ConvertRate(ByVal rate_Renamed As Short) As Single
		
		Select Case (rate_Renamed)
			Case 0
				ConvertRate = 1000
			Case 1
				ConvertRate = 500
			Case 2
				ConvertRate = 200
			Case 3
				ConvertRate = 100
			Case 4
				ConvertRate = 50
			Case 5
				ConvertRate = 20
			Case 6
				ConvertRate = 10
			Case 7
				ConvertRate = 5
			Case 8
				ConvertRate = 2
			Case 9
                ConvertRate = 1
            Case 10
                ConvertRate = 2000
            Case 11
                ConvertRate = 5000
            Case 12
                ConvertRate = 10000
            ' Any other code, including negatives, gives 0, so callers that divide by the result
            ' must check for it.
            Case Else
                ConvertRate = 0
        End Select
    End Function

    ''' <summary>
    ''' Resets channel ch in ChannelDef to default settings and then assigns a placeholder label and
    ''' group by channel range. For example, ch = 20 becomes "JBX1 #3" in group 2, and ch = 130
    ''' becomes "ECU #3" in group 8. ch must be within ChannelDef's bounds.
    ''' </summary>
    Sub CreateChannelData(ByVal ch As Short)

        ' Only these settings are reset. Fields such as Enabled, the event settings, the FFT
        ' settings and RecordNumber keep whatever the entry already held.
        ChannelDef(ch).Units = ""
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

        ' Group numbers 0 to 9 index GroupNames. Channels above 255 fall through every case and
        ' keep their previous Label and Group.
        Select Case ch
            Case 0 To 2
                ChannelDef(ch).Label = "Int"
                ChannelDef(ch).Group = 0
            ' This ECU block numbers from 1 (ch 3 gives "ECU #1"), and the block at 128 also
            ' restarts at "ECU #1". So two different channels can carry the same label, in
            ' different groups.
            Case 3 To 17
                ChannelDef(ch).Label = "ECU #" & (ch - 2)
                ChannelDef(ch).Group = 1
            Case 18 To 25
                ChannelDef(ch).Label = "JBX1 #" & (ch - 17)
                ChannelDef(ch).Group = 2
            Case 26 To 33
                ChannelDef(ch).Label = "JBX2 #" & (ch - 25)
                ChannelDef(ch).Group = 3
            Case 34 To 41
                ChannelDef(ch).Label = "JBX3 #" & (ch - 33)
                ChannelDef(ch).Group = 4
            Case 42 To 49
                ChannelDef(ch).Label = "JBX4 #" & (ch - 41)
                ChannelDef(ch).Group = 5
            ' Channels 50 to 63 and 160 to 255 share group 9 with the label "Reserved".
            Case 50 To 63
                ChannelDef(ch).Label = "Reserved"
                ChannelDef(ch).Group = 9
            Case 64 To 111
                ChannelDef(ch).Label = "Digital #" & (ch - 63)
                ChannelDef(ch).Group = 6
            ' These channels get a "Serial" label, the group name that ReadConfiguration shows as
            ' "Telltale".
            Case 112 To 127
                ChannelDef(ch).Label = "Serial" & (ch - 111)
                ChannelDef(ch).Group = 7
            Case 128 To 159
                ChannelDef(ch).Label = "ECU #" & (ch - 127)
                ChannelDef(ch).Group = 8
            Case 160 To 255
                ChannelDef(ch).Label = "Reserved"
                ChannelDef(ch).Group = 9
        End Select


    End Sub
End Module
