' Loads logger data files into the global Folder/File records and turns each channel's raw samples
' into calibrated, optionally filtered arrays cached per lap. LoadDataFile hands the open file to
' ProcessHeader, which reads the shared LoggerHeader and, in a fixed order, sizes the channel and
' lap arrays, computes file offsets, maps channel definitions, adds internal and math channels,
' builds lap times and loads calibration. CalibrateChannel later dispatches by ChannelID to a
' Do*Channel routine that fills the shared pRawData/pCalData scratch arrays, calibrates and
' filters them in place, then caches the lap and sets Loaded. The Reset routines clear those
' flags. Routines address Folder(FID), and the loaders write File(CID).
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Module modAnalysis

    Public Const AppName As String = "Power to Win 9.0\Analysis"
    ''' <summary>
    ''' Single shared copy of the header of the file most recently read by ProcessHeader.
    ''' ReadLogBook, CalcChannelRanges, GetLapStartTimes, ReadCalibration and ExtractPassword all
    ''' read it, so their results belong to that file only. GetLapStartTimes also rewrites its
    ''' Timer32Bit, and the later steps of ProcessHeader read the rewritten value.
    ''' </summary>
    Public LoggerHeader As modLogger.SetupRecord

    ''' <summary>
    ''' Per-channel description for one outing. LoadChannelData copies in display and filter
    ''' settings from a channel definition, CalcChannelRanges sets the file layout, and
    ''' ReadCalibration fills the calibration parameters that CalibrateValue and the filter routines
    ''' read.
    ''' </summary>
    Public Structure GloChannelRecord
        Public ChannelID As Short
        Public DefID As Short
        ''' <summary>
        ''' LoadChannelData fills it with the first 16 characters of the trimmed definition label.
        ''' ProcessChannels matches definitions on the same 16-character, upper-cased prefix.
        ''' </summary>
        <VBFixedString(16)> Public TagID As String ' matches last 16 characters of the label
        <VBFixedString(32)> Public Label As String
        <VBFixedString(16)> Public Units As String ' used in chart labels
        Public LowerLimit As Single ' used to create axis values if autoscale is off
        Public UpperLimit As Single
        Public Group As Short ' same value as in table (0-high)
        Public FilterPoints As Short
        Public AutoScale As Short ' same value as in table Copy of Table
        ''' <summary>
        ''' Both LoadChannelData and IdentifyChannels write it. ProcessHeader runs ProcessChannels
        ''' before IdentifyChannels, so for standard channels the label-based code from
        ''' IdentifyChannels (1 to 25, or 0 for unknown labels) is the value that remains.
        ''' </summary>
        Public Type As Short ' same value as in table copy of table, defines special channels like GPS
        Public Decimals As Short
        Public ChlColor As Short ' color value to allow 32 charts to be quickly seen
        Public FFTDecimals As Short ' used for laying out values
        ''' <summary>
        ''' Bytes per stored sample. DoStandardChannel picks the element type it reads by this value
        ''' (1, 2, 4 or 8). Both DoStandardChannel and GetLapDistances multiply a sample index by it
        ''' to get a byte offset.
        ''' </summary>
        Public DataLength As Short ' same value as in table
        Public RecordNumber As Short

        Public EventLimit As Single
        Public EventHigh As Single
        Public EventMarker As Boolean
        Public EventType As Short

        Public FFTAutoScale As Boolean

        ''' <summary>
        ''' Selects the filter applied after calibration in the Do*Channel routines: 1 moving
        ''' average, 2 low-pass, 3 high-pass, 4 band-pass, 5 the inverse of band-pass. Any other
        ''' value leaves the data unfiltered.
        ''' </summary>
        Public FilterType As Short
        Public FilterWindow As Short
        ''' <summary>
        ''' Kernel length setting for the FIR filters, which clamp it to 10–200. The kernel built
        ''' from it has one more tap than this value.
        ''' </summary>
        Public FilterKernel As Short
        ''' <summary>
        ''' FilterLow and FilterHigh are cutoffs that the filters divide by Frequency × 100000 to
        ''' get a fraction of the sample rate, then clamp to 0.0001–0.5. At Frequency 0.1 a value of
        ''' 1000 gives 0.1, a tenth of the sample rate.
        ''' </summary>
        Public FilterLow As Short
        Public FilterHigh As Short

        Public Precision As Short

        Public ScreenMin As Short
        Public ScreenMax As Short

        Public FFTLowerLimit As Single
        Public FFTUpperLimit As Single

        Public TimeUpperScale As Single
        Public TimeLowerScale As Single
        Public FFTUpperScale As Single
        Public FFTLowerScale As Single

        ''' <summary>
        ''' Samples per millisecond, as returned by SampleRateMSec. Multiplying a time in ms by it
        ''' gives a sample index, so a lap of 90000 ms at 0.1 spans 9000 samples.
        ''' </summary>
        Public Frequency As Single
        ''' <summary>
        ''' Byte position in the data file where this channel's sample block begins.
        ''' CalcChannelRanges lays the blocks end to end, and DoStandardChannel and GetLapDistances
        ''' add the lap's sample offset to it.
        ''' </summary>
        Public FileOffset As Integer
        Public NumberBytes As Integer 'number of bytes used for the current channel
        ''' <summary>
        ''' Number of values DoRacepakChannel copies from each packet into the lap array.
        ''' </summary>
        Public SamplesPerPacket As Integer 'added in v7.13

        ''' <summary>
        ''' Selects the packet read in DoRacepakChannel. Only value 1 reads samples; every other
        ''' value leaves the lap filled with zeros.
        ''' </summary>
        Public DataType As Integer

        'calibration parameters used in the CalibrateChannel routine
        <VBFixedArray(12)> Public bv() As Integer '(12) Bin Value
        ''' <summary>
        ''' Paired with bv. For analog channels CalibrateValue treats bv(j) as a raw breakpoint and
        ''' cv(j) as the calibrated value at that breakpoint. Initialize gives both arrays 13 slots
        ''' (0 to 12), and MaxBitPosition is the index of the last pair in use.
        ''' </summary>
        <VBFixedArray(12)> Public cv() As Single '(12) Cal Value
        Public Quadratic As Single ' Equation Type 2
        Public Slope As Single ' Equation Types 0,1,3,5,6,7,10
        Public Intercept As Single ' Equation Types 0,1,3,5,6,7,10
        ''' <summary>
        ''' Added after every analog calibration type in CalibrateValue, which shifts the whole
        ''' curve by a constant.
        ''' </summary>
        Public Offset As Single ' applies to all types
        Public CalType As Short
        ''' <summary>
        ''' Index of the last valid breakpoint pair in bv/cv. Raw values at or above
        ''' bv(MaxBitPosition) are clamped to cv(MaxBitPosition).
        ''' </summary>
        Public MaxBitPosition As Short
        ''' <summary>
        ''' ReDim without Preserve replaces both arrays with zero-filled 0..12 arrays.
        ''' ReadCalibration calls it before reloading, so stale breakpoints from an earlier load do
        ''' not survive. Scalar fields such as Slope are not touched.
        ''' </summary>
        Public Sub Initialize()
            ReDim bv(12)
            ReDim cv(12)
        End Sub
    End Structure

    ''' <summary>
    ''' Statistics for one lap and channel over the outing's StartTime..EndTime window, computed by
    ''' FindTimeMMAvg. The sample positions are indexes into that lap's CalData.
    ''' </summary>
    Public Structure MMAvgRecord
        Public Minimum As Single 'Minimum value in the current time latitude
        Public MinSample As Integer 'Minimum sample position in the current time latitude
        Public Maximum As Single 'Maximum value in the current time latitude
        Public MaxSample As Integer 'Maximum sample position in the current time latitude
        Public Average As Single 'Average value in the current time latitude
        Public StdDeviation As Single 'Standard Deviation in the current time latitude
        ''' <summary>
        ''' True once the statistics are valid. FindTimeMMAvg skips all work while it is set, and
        ''' the Reset routines clear it to force recomputation.
        ''' </summary>
        Public MinMaxAvg As Boolean
    End Structure

    ''' <summary>
    ''' Cache for one channel in one lap: the calibrated samples, plus flags that tell the loaders
    ''' and statistics whether they must recompute.
    ''' </summary>
    Public Structure DataRecord
        ''' <summary>
        ''' Index 0 is the sample at the lap's start time. The Do*Channel routines size it from the
        ''' lap duration times Frequency and use that result as an inclusive upper bound.
        ''' </summary>
        Public CalData() As Single ' storage array for calibrated data
        ''' <summary>
        ''' Set by the Do*Channel routines once CalData is filled, and while it is set they return
        ''' at once. Any change to calibration or filters therefore needs a Reset routine to clear
        ''' it.
        ''' </summary>
        Public Loaded As Boolean ' to indicate that there is data to plot
        Public FFTData() As Single ' storage array for FFT plot
        Public FFTloaded As Boolean ' storage array for FFT plot
        Public Displayed As Boolean ' to indicate that this channel is displayed on the chart

        Public Color As Integer ' value for drawing this channel

        Public TimeMMA As MMAvgRecord
        Public HistoSamples As Integer 'Total histo samples
        Public HistoArray() As HistoRecord
        Public TileIndex As Short 'ID of the graph properties=bufDD
        Public TilePosition As Short
    End Structure

    Public Structure LapRecord
        Public Loaded As Boolean 'To indicate that this lap has been loaded with data
        ''' <summary>
        ''' Lap n spans from LapData(n).LapTimes to LapData(n + 1).LapTimes, so the array carries
        ''' one more entry than there are laps. GetLapStartTimes writes the closing entry at index
        ''' LapCount.
        ''' </summary>
        Public LapTimes As Integer 'Time in milliseconds of the start of the 'Lap
        ''' <summary>
        ''' Value of the distance channel at the lap's start, set by GetLapDistances. The internal
        ''' lap-distance channel subtracts it so that each lap starts near zero.
        ''' </summary>
        Public Distances As Single 'Distance measured by the Lap marker
        ''' <summary>
        ''' Ratio of the track length to the measured lap distance, set by GetLapCorrections, or 1.0
        ''' when the two disagree too much. CalibrateValue scales channel 70 by it.
        ''' </summary>
        Public Correction As Single 'Correction factor for the lap
        Public Hidden As Boolean 'Flag to hide or show the lap in LapSelect
        Public LapColor As Short ' color value to allow 32 laps to be quickly seen
        Public Channel() As DataRecord 'Per lap channel data
    End Structure

    ''' <summary>
    ''' One loaded data file (outing). It holds the channel descriptions, the lap caches, header
    ''' fields copied by ProcessHeader and the indexes of channels with special roles.
    ''' </summary>
    Public Structure OutingRecord
        ''' <summary>
        ''' Sized to TotalChannels + 1 by ProcessHeader. Indexes 0 to StandardChannels - 1 are
        ''' logger channels, the next two are the internal channels from CreateInternalChannels, and
        ''' the math channels follow.
        ''' </summary>
        Public Channel() As GloChannelRecord
        ''' <summary>
        ''' ProcessHeader sizes it to indexes 0..LapCount + 1 from the header lap count, which
        ''' leaves room for GetLapStartTimes to add a closing entry. Only entries 0..LapCount get a
        ''' Channel array.
        ''' </summary>
        Public LapData() As LapRecord 'Data for each lap
        Public MathFn() As modMath.MathRecord
        Public Constants_Renamed() As modMath.ConstantRecord 'used to hold math constants for quick access
        Public DataFileName As String 'name and path of data file
        Public FileDate As String 'date that the file was last down-loaded from the logger
        Public FileSize As String 'size of the data file
        Public LongFileDate As String ' used in the TimeStamp Module to report run start times
        Public SessionInfo As String '[000.000.001]
        <VBFixedString(16)> Public SetupID As String 'setup name used to generate this data
        <VBFixedString(8)> Public SetupVersion As String ' setup version, type 00/00/00
        Public CheckSum As Short 'These values are verified with the values in the logger
        Public Firmware As Short
        Public MemInstalled As Short
        ''' <summary>
        ''' The value 9999 switches the whole load path. Samples are read as Singles straight into
        ''' pCalData with no calibration, lap distances are read as Singles without interpolation,
        ''' and the file date comes from the header start time.
        ''' </summary>
        Public SerialNumber As Integer
        Public LCUClock As String
        Public STBCResets As Short
        <VBFixedString(16)> Public Driver As String 'driver name 16 characters long
        <VBFixedString(16)> Public Track As String ' track name 16 characters long
        <VBFixedString(8)> Public CarName As String
        <VBFixedString(32)> Public Comment1 As String 'comment line #1 32 characters long
        <VBFixedString(32)> Public Comment2 As String 'comment line #2 32 characters long
        Public FileLoaded As Boolean 'toggle true/false for an active outing
        Public Session As Short
        Public Outing As Short 'keeps track of outings for different drivers in the same box
        Public StartLap As Short 'lap number that this outing starts processing
        ''' <summary>
        ''' Number of laps. LapData(LapCount).LapTimes is the end of the recording, which the
        ''' loaders use as their end point when EntireOuting is set.
        ''' </summary>
        Public LapCount As Short 'records the number of laps in the outing
        Public PaceLaps As Short 'number of pace laps for the outing
        Public RaceLap As Short 'first race lap
        ''' <summary>
        ''' When nonzero, CalcChannelRanges takes each channel's end address from the next channel's
        ''' start address. GetLapStartTimes then shifts the lap marks back by how far the recording
        ''' ran past Rollover / CyclicCounter.
        ''' </summary>
        Public CyclicCounter As Short 'compression factor based on the size of the file
        Public LastDistance As Integer
        Public BeaconShift As Single 'gap between last lap and double-click window on fridge magnet method
        Public StandardChannels As Short
        Public RacepakChannels As Short
        ''' <summary>
        ''' BytesPerPacket and TotalPackets drive DoRacepakChannel. It reads TotalPackets packets,
        ''' moving BytesPerPacket bytes per packet from the channel's FileOffset.
        ''' </summary>
        Public BytesPerPacket As Integer 'stores the bytes per packet for racepak files
        Public TotalPackets As Integer 'stores the total number of packets in a ddf file
        ''' <summary>
        ''' StandardChannels + 2 internal channels + MathChannels, as set by ProcessHeader. The
        ''' Reset routines loop over this many channels.
        ''' </summary>
        Public TotalChannels As Short ' total logger channels measured
        Public FastestLap As Short '   this supercedes the function in the previous version, records the fastest lap
        Public CurrentLap As Short ' used in SimpleView to display the current lap
        Public LastCurrentLap As Short 'used to redraw the lap marker after calibration changes
        ''' <summary>
        ''' Indexes set by IdentifyChannels from channel labels. The "not found" default differs:
        ''' some start at -1 and others at 0. Callers test to match (DistanceChannel &lt;&gt; -1,
        ''' SpeedChannel &gt; 0), so index 0 of a channel that defaults to 0 reads as absent.
        ''' </summary>
        Public GForceChannel As Short
        Public DistanceChannel As Short
        Public FuelUsedChannel As Short
        Public GyroChannel As Short
        Public SpeedChannel As Short
        Public LapCountChannel As Short
        Public LapTimeChannel As Short
        Public SplitTimeChannel As Short
        Public BoxSerialChannel As Short
        Public EngineRPMChannel As Short
        Public MPGChannel As Short
        Public LapDistanceChannel As Short
        Public ThrottleChannel As Short
        Public ManifoldChannel As Short
        Public GPSLatChannel As Short   'v7.12
        Public GPSLongChannel As Short
        Public GPSAltChannel As Short
        Public DriveshaftChannel As Short
        Public SparkAdvanceChannel As Short
        Public LFShockChannel As Short
        Public RFShockChannel As Short
        Public LRShockChannel As Short
        Public RRShockChannel As Short
        Public LateralGChannel As Short
        Public LongGChannel As Short

        Public MetricUnits As Short
        '   Engine ID
        <VBFixedString(16)> Public EngineName As String
        Public EngineNumber As Short
        <VBFixedArray(7)> Public Logbook() As modLogger.LogbookRecord
        Public TotalTime As Integer
        Public TotalDistance As Integer ' total distance in cm for the engine
        Public LowStartTime As Integer
        Public HighStartTime As Integer
        Public LowEndTime As Integer
        Public HighEndTime As Integer
        Public LoadTime As Integer
        Public TotalRevs As Integer
        Public MaximumRPM As Short
        <VBFixedArray(7)> Public LogbookData() As modLogger.LogDataRecord
        <VBFixedArray(15)> Public Telltales() As modLogger.TelltaleRecord
        ''' <summary>
        ''' Byte position just past the last channel block, computed by CalcChannelRanges from the
        ''' summed block sizes.
        ''' </summary>
        Public StartOfConstants As Integer
        <VBFixedArray(7)> Public Digitals() As modLogger.DigitalRecord
        Public AxisXYPlot As Short
        Public OutingHidden As Boolean
        Public SplitCount As Short
        ''' <summary>
        ''' ProcessHeader fills it from the header for indexes 0..SplitCount. With nine slots (0 to
        ''' 8), any SplitCount of at most 8 fits.
        ''' </summary>
        <VBFixedArray(8)> Public SplitDistance() As Integer
        Public UserVersion As Short
        Public Weather As modLogger.WeatherRecord
        Public Vehicle As modLogger.VehicleRecord

        'track runs in each engine logbook
        Public nSession As Short
        Public nOuting As Short
        Public RunStartTime As Integer
        ''' <summary>
        ''' Window in ms used by FindTimeMMAvg. For files that are not road-race format,
        ''' ProcessHeader sets it from RunStartTime after saving the full span as undo.
        ''' </summary>
        Public StartTime As Integer 'start x -displayed time, not in analysis
        Public EndTime As Integer

        Public CurrentTime As Single
        Public CurrentValue As Single

        Public StartDistance As Single
        Public EndDistance As Single

        Public CurrentDistance As Single

        ''' <summary>
        ''' Stack of earlier StartTime/EndTime windows. Initialize gives each of the two arrays 11
        ''' slots.
        ''' </summary>
        <VBFixedArray(10)> Public UndoStartTime() As Integer
        <VBFixedArray(10)> Public UndoEndTime() As Integer

        ''' <summary>
        ''' Array fields of a Structure start as Nothing, so these arrays can be used only after
        ''' this has been called.
        ''' </summary>
        Public Sub Initialize()
            ReDim Logbook(7)
            ReDim LogbookData(7)
            ReDim Telltales(15)
            ReDim Digitals(7)
            ReDim SplitDistance(8)
            ReDim UndoStartTime(10)
            ReDim UndoEndTime(10)
        End Sub
    End Structure

    ''' <summary>
    ''' Group of up to 16 outings shown together, with the folder-wide settings used to compare and
    ''' correct them.
    ''' </summary>
    Public Structure FolderRecord
        ''' <summary>
        ''' Outing slots 0 to 15, which exist after Initialize. CID selects the active slot for
        ''' loading, and the Reset routines scan all 16.
        ''' </summary>
        <VBFixedArray(15)> Public File() As OutingRecord
        Public FileCount As Short
        Public Logbook As frmLogbook
        Public FolderLoaded As Boolean
        Public CurrentID As Short 'ID of current outing
        Public CurrentChannel As Short 'ID of active channel
        Public DatumID As Short 'ID of the file that is being used as a datum
        Public DatumLap As Short ' lap of comparison
        Public UndoTimeIndex As Short
        Public ChannelsDisplayed As Short 'count of channels being displayed

        Public StartFrequency As Single 'FFT start
        Public EndFrequency As Single 'FFT end
        Public CurrentFrequency As Single 'FFT frequency of interest 'v7.12
        Public FreqScaleChanged As Boolean

        'Used to sync data sets for comparison
        Public LongestID As Short 'contains the ID of the outing with the most laps
        Public LongestLap As Short 'contains the longest lap of the file
        Public CurrentTrack As String 'track name for the active outing
        ''' <summary>
        ''' Tolerance in percent for GetLapCorrections. A correction factor is kept only when it
        ''' differs from 1 by less than this value.
        ''' </summary>
        Public TrackCorrection As Short 'percentage that the track length must be within
        ''' <summary>
        ''' In seconds. FindFastestLap multiplies it by 1000 and ignores every lap that is not
        ''' longer than the result.
        ''' </summary>
        Public MinimumLaptime As Integer 'minimum time to complete a lap
        Public RefreshReports As Boolean

        <VBFixedString(16)> Public Description As String ' if omitted use first 16 characters of filename
        Public Sub Initialize()
            ReDim File(15)
        End Sub
    End Structure

    ''' <summary>
    ''' Scratch arrays shared by all loaders. A Do*Channel routine ReDims them for the lap,
    ''' CalibrateValue reads pRawData and writes pCalData, and the filters replace pCalData in
    ''' place. Because they live at module level, a nested load reallocates them: DoInternalChannel
    ''' calls CalibrateChannel for a source channel, which is why that routine builds its output in
    ''' a local array.
    ''' </summary>
    Public pRawData() As Single ' raw data array used to import values from disk
    Public pCalData() As Single 'calibration array used to calculate data

    ''' <summary>
    ''' Indexes of the active folder and outing. Nearly every routine addresses Folder(FID), and the
    ''' file loaders write into File(CID).
    ''' </summary>
    Public FID, CID As Short ' ID of the folder, ID of the file
    ''' <summary>
    ''' Sixteen folders (0 to 15). Each FolderRecord needs its Initialize call before its File array
    ''' exists.
    ''' </summary>
    Public Folder(15) As FolderRecord
    Public AnalysisVersion As String

    'Strings are used to identify Axis titles in the Group
    'parameter of the GloChannelRecord
    'Convention is CHANNEL_XY_CHN, CHANNEL_3D_X, CHANNEL_3D_Y, CHANNEL_3D_Z
    <VBFixedString(16)> Public AxisXYChannel As String 'used to name the lap pairs
    Public XYConnected As Boolean ' toggle to control connection of the dots in xy plot
    Public XYLineFit As Boolean
    Public XYCurveFit As Boolean

    Public ChassisVisible As Boolean = False
    Public NGKVisible As Boolean = False

    Public HistogramBins As Short
    Public HistogramScale As Single
    Public MaxHistoRatio As Single 'Used to derive track/header position from screen position
    Public UpdateOnNewData As Boolean 'when false, highlighting histo is suspended until autoscale is executed
    Public UpdateOnTelemData As Boolean

    'BMP options
    Public DoBanding As Boolean 'perform colored tiling
    Public TileGraphs As Boolean 'tile graphs side-by-side

    '3D variables
    Public Connected3D As Boolean 'toggle to control connection of the dots in 3d plot

    <VBFixedString(16)> Public AxisX3DChannel As String 'used to name the lap pairs
    <VBFixedString(16)> Public AxisY3DChannel As String 'used to name the lap pairs
    <VBFixedString(16)> Public AxisZ3DChannel As String 'used to name the lap pairs

    Public GridLines As Boolean ' toggle to control grid lines in 3d chart
    Public PaintGrid As Boolean 'toggle to turn off paint on grid

    Public ActiveSlice As Boolean
    Public BinSamples() As Single
    Public HistoSamples As Single

    Public MxPos As Integer 'x grid coordinate
    Public MyPos As Integer 'y grid coordinate
    Public ABSxPos As Integer
    Public ABSyPos As Integer

    Public DatumTime As Single 'Records the time of a backdrop system location
    Public DatumValue As Single 'Records the value of a backdrop system location

    Public LicenseDoNotWarn As Boolean

    ''' <summary>
    ''' Builds an eight-character string. Each of LoggerHeader.Password elements 0 to 7 is XOR-ed
    ''' with the character code at the same position of a fixed key string. The result reflects
    ''' whichever header was read last.
    ''' </summary>
    Public Function ExtractPassword() As String
        Dim i As Short
        ExtractPassword = ""
        For i = 0 To 7
            ExtractPassword = ExtractPassword & Chr(LoggerHeader.Password(i) Xor Asc(Mid("PELRERENINC", i + 1, 1)))
        Next
    End Function

    ''' <summary>
    ''' Appends the two internal channels directly after the logger and packet-format channels. The
    ''' first gets ChannelID 1024 and Frequency 0.01 (one sample per 100 ms), the second gets 1025
    ''' and 0.1 (one per 10 ms), and CalibrateChannel routes both IDs to DoInternalChannel.
    ''' ProcessHeader sets RacepakChannels to 0 and sizes Channel with two extra slots, so these
    ''' land at StandardChannels and StandardChannels + 1, the range it then passes to
    ''' ProcessChannels.
    ''' </summary>
    Public Sub CreateInternalChannels(ByVal ID As Short)
        Dim SpecID As Short
        SpecID = Folder(FID).File(ID).StandardChannels + Folder(FID).File(ID).RacepakChannels
        Folder(FID).File(ID).Channel(SpecID).Frequency = 0.01
        Folder(FID).File(ID).Channel(SpecID).ChannelID = 1024
        SpecID = SpecID + 1
        Folder(FID).File(ID).Channel(SpecID).Frequency = 0.1
        Folder(FID).File(ID).Channel(SpecID).ChannelID = 1025
    End Sub

    ''' <summary>
    ''' Reads one lap of a logger channel from the data file, calibrates and filters it, and caches
    ''' it in LapData(lap).Channel(ch).CalData. Does nothing when that cache is already Loaded.
    ''' </summary>
    Public Sub DoStandardChannel(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)
        On Error GoTo err_dostandard

        If Not Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded Then
            Dim LastTime_Renamed, NextTime, SampleArraySize, FTimesMS, FilePosition, fNumber As Integer 'File times and File Offset and data offset

            LastTime_Renamed = Folder(FID).File(ID).LapData(lap).LapTimes
            ' With EntireOuting set, the read runs from this lap's start to the closing entry
            ' LapData(LapCount), so the array cached for this lap covers the rest of the
            ' recording.
            If EntireOuting Then NextTime = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes Else NextTime = Folder(FID).File(ID).LapData(lap + 1).LapTimes 'From current lap lap to next lap lap
            ' Example: a lap from 60000 ms to 150000 ms at Frequency 0.1 gives 9000. The ReDims
            ' below use this as an inclusive upper bound, so each array holds 9001 samples.
            SampleArraySize = CInt((NextTime - LastTime_Renamed) * Folder(FID).File(ID).Channel(ch).Frequency)
            ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(SampleArraySize)
            ReDim pRawData(SampleArraySize)
            ReDim pCalData(SampleArraySize)

            FilePosition = Folder(FID).File(ID).Channel(ch).FileOffset
            ' Byte offset of the lap's first sample within the channel block: the number of whole
            ' samples before the lap start, times bytes per sample. At 60000 ms, Frequency 0.1 and
            ' DataLength 2 this is 6000 × 2 = 12000.
            FTimesMS = CInt(Int(LastTime_Renamed * Folder(FID).File(ID).Channel(ch).Frequency) * Folder(FID).File(ID).Channel(ch).DataLength)
            FilePosition = FilePosition + FTimesMS

            fNumber = FreeFile()
            FileOpen(fNumber, Folder(FID).File(ID).DataFileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

            Seek(fNumber, FilePosition)
            ' Limits SampleArraySize by the bytes left between FilePosition and the end of the
            ' file, so a lap that runs past the end of the data is shortened.
            If (LOF(fNumber) - FilePosition) < SampleArraySize Then SampleArraySize = LOF(fNumber) - FilePosition

            ' Each branch reads into a temporary array of the stored element type, and FileGet
            ' fills as many elements as that array holds. Array.Copy then widens the values to
            ' Single.
            Select Case Folder(FID).File(ID).Channel(ch).DataLength
                Case 1
                    Dim pbyteRawData(SampleArraySize) As Byte
                    FileGet(fNumber, pbyteRawData)
                    Array.Copy(pbyteRawData, pRawData, SampleArraySize + 1)
                Case 2
                    Dim pintRawData(SampleArraySize) As Short
                    FileGet(fNumber, pintRawData)
                    Array.Copy(pintRawData, pRawData, SampleArraySize + 1)
                Case 4 'floating point data
                    ' Files with serial number 9999 store Singles that are already calibrated.
                    ' They go straight into pCalData, and CalibrateValue is skipped below.
                    If Folder(FID).File(ID).SerialNumber = 9999 Then
                        Dim psngCalData(SampleArraySize) As Single
                        FileGet(fNumber, psngCalData)
                        Array.Copy(psngCalData, pCalData, SampleArraySize + 1)
                    Else
                        ' For other loggers a 4-byte sample is read as a Single or an Integer
                        ' depending on ChannelID. Select Case takes the first match, so 192 is
                        ' read as Single through the first range, and 158 is read as Integer
                        ' before the 128–192 range is tested.
                        Select Case Folder(FID).File(ID).Channel(ch).ChannelID
                            Case 192 To 224
                                Dim psngRawData(SampleArraySize) As Single
                                FileGet(fNumber, psngRawData)
                                Array.Copy(psngRawData, pRawData, SampleArraySize + 1)
                            Case 158
                                Dim plngRawData(SampleArraySize) As Integer
                                FileGet(fNumber, plngRawData)
                                Array.Copy(plngRawData, pRawData, SampleArraySize + 1)
                            Case 128 To 192
                                Dim psngRawData(SampleArraySize) As Single ' Used to be sngRawData
                                FileGet(fNumber, psngRawData)
                                Array.Copy(psngRawData, pRawData, SampleArraySize + 1)
                            Case Else
                                Dim plngRawData(SampleArraySize) As Integer
                                FileGet(fNumber, plngRawData)
                                Array.Copy(plngRawData, pRawData, SampleArraySize + 1)
                        End Select
                    End If
                Case 8
                    Dim pdblRawData(SampleArraySize) As Double
                    FileGet(fNumber, pdblRawData)
                    Array.Copy(pdblRawData, pRawData, SampleArraySize + 1)
            End Select

            FileClose(fNumber)

            ' don't calibrate floating point values
            If Folder(FID).File(ID).SerialNumber <> 9999 Then CalibrateValue(ID, lap, ch)


            ' The filters work on pCalData in place, so they must run after calibration and before
            ' the copy into the lap cache.
            Select Case Folder(FID).File(ID).Channel(ch).FilterType
                Case 1
                    SmoothFilter(ID, ch)
                Case 2, 3
                    LowPassFilter(ID, ch)
                Case 4, 5
                    BandPassFilter(ID, ch)
            End Select

            'copies calibrated data to lap array
            Array.Copy(pCalData, Folder(FID).File(ID).LapData(lap).Channel(ch).CalData, SampleArraySize + 1)
            Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = True '***** The minute data has been loaded

        End If

        Exit Sub

' Error 5 continues with the next statement. Error 6 falls out of the Select and ends the routine
' with Loaded still False, so the next call retries. Error 7 (out of memory) replaces the cached
' lap with two zeros, also leaving Loaded False. Other errors exit silently.
err_dostandard:
        Select Case Err.Number

            Case 5
                Resume Next
            Case 6
            Case 7
                Folder(FID).File(ID).LapData(lap).Channel(ch).CalData = New Single() {0, 0}
        End Select

    End Sub


    ''' <summary>
    ''' Reads one lap of a packet-format channel and caches the raw values as the lap's CalData,
    ''' with no calibration or filtering. Each packet of BytesPerPacket bytes holds SamplesPerPacket
    ''' values of this channel, starting at the channel's FileOffset.
    ''' </summary>
    Public Sub DoRacepakChannel(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)
        ' generic routine to read racepak data

        On Error GoTo err_doRP

        If Not Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded Then

            Dim FilePosition As Integer
            Dim fNumber, LastTime_Renamed, NextTime, SampleArraySize, FTimesMS As Integer 'File times and File Offset and data offset
            Dim NumValues As Integer

            Dim i, p, k As Integer
            Dim pltRawData() As Single
            Dim pitRawData() As Integer

            LastTime_Renamed = Folder(FID).File(ID).LapData(lap).LapTimes
            ' Same lap span as DoStandardChannel. Here it only sizes the arrays, because the
            ' packet loop below starts at FileOffset and reads every packet, whatever the lap.
            If EntireOuting Then NextTime = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes Else NextTime = Folder(FID).File(ID).LapData(lap + 1).LapTimes
            SampleArraySize = CInt((NextTime - LastTime_Renamed) * Folder(FID).File(ID).Channel(ch).Frequency)
            ' resize the lap array
            ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(SampleArraySize)
            ' resize the raw and cal arrays
            ReDim pRawData(SampleArraySize)
            ReDim pCalData(SampleArraySize)

            FilePosition = Folder(FID).File(ID).Channel(ch).FileOffset

            fNumber = FreeFile()
            FileOpen(fNumber, Folder(FID).File(ID).DataFileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

            Seek(fNumber, CType(FilePosition, Integer))

            ' read in each channel, one packet at a time
            ' read in to temp storage, then insert into main array

            ' grab the number of samples
            NumValues = Folder(FID).File(ID).Channel(ch).SamplesPerPacket
            ' are there any other channels that are different frequencies?

            i = 0 'start at the first sample

            ' read in data one packet at a time
            Select Case Folder(FID).File(ID).Channel(ch).DataType
                ' Each pass reads NumValues Singles at FilePosition (FileGet's third argument is a
                ' 1-based byte position), appends them to pRawData at i, and moves on one packet.
                ' Example: 4 samples per packet and 100 packets fill pRawData(0..399).
                Case 1
                    ReDim pltRawData(NumValues - 1)
                    For p = 0 To Folder(FID).File(ID).TotalPackets - 1
                        FileGet(fNumber, pltRawData, FilePosition)
                        Array.Copy(pltRawData, 0, pRawData, i, NumValues)
                        i = i + NumValues
                        ' problem for channels that do not read every packet
                        FilePosition = FilePosition + Folder(FID).File(ID).BytesPerPacket
                    Next p
                ' Types 2 to 11 read nothing. pRawData keeps the zeros from its ReDim, and the lap
                ' is cached as zeros.
                Case 2
                    ReDim pitRawData(NumValues - 1)
                Case 3
                Case 4
                Case 5
                Case 6
                Case 7
                Case 8
                Case 9
                Case 10
                Case 11

            End Select

            FileClose(fNumber)

            ' Array assignment copies the reference, so the lap cache and pRawData are the same
            ' array until the next ReDim of pRawData gives the module variable a new array.
            ' Writing into pRawData in between would change the cached lap.
            Folder(FID).File(ID).LapData(lap).Channel(ch).CalData = pRawData
            'copies raw data to lap array
            Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = True '***** The minute data has been loaded

        End If


        Exit Sub

' Errors are handled as in DoStandardChannel. Error 5 resumes at the next statement, error 7
' replaces CalData with two zeros, and every other code exits with Loaded still False.
err_doRP:
        Select Case Err.Number

            Case 5
                Resume Next
            Case 6
            Case 7
                Folder(FID).File(ID).LapData(lap).Channel(ch).CalData = New Single() {0, 0}
        End Select

    End Sub


    ''' <summary>
    ''' Computes the internal channels from elapsed time or from other channels rather than from
    ''' file data, then filters and caches them the same way the file-based loaders do.
    ''' </summary>
    Public Sub DoInternalChannel(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)

        On Error GoTo err_dointernal

        If Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = False Then

            Dim FirstTime, NextTime As Integer 'File times 
            Dim SampleArraySize, SpeedSample, j As Integer
            Dim distance, dSpeed, dDistance, p As Single
            Dim i As Short

            FirstTime = Folder(FID).File(ID).LapData(lap).LapTimes
            If EntireOuting Then NextTime = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes Else NextTime = Folder(FID).File(ID).LapData(lap + 1).LapTimes 'From current lap lap to next lap lap
            SampleArraySize = CInt((NextTime - FirstTime) * Folder(FID).File(ID).Channel(ch).Frequency)
            ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(SampleArraySize)
            ReDim pCalData(SampleArraySize)

            Dim elapsedTime As Single
            ' Results go into this local array because computing a channel may call
            ' CalibrateChannel for its source channel, which ReDims the shared pCalData. pCalData
            ' is pointed at this array only afterwards.
            Dim tempcalData(SampleArraySize) As Single

            Select Case Folder(FID).File(ID).Channel(ch).ChannelID

                ' Elapsed seconds since lap start. Each sample adds 0.001 / Frequency, so at
                ' Frequency 0.01 each step is 0.1 and samples 0, 1 and 9 hold 0.1, 0.2 and 1.0.
                ' The first value is one step, not zero.
                Case 1024
                    elapsedTime = 0
                    For j = 0 To SampleArraySize
                        elapsedTime = elapsedTime + 0.001 / Folder(FID).File(ID).Channel(ch).Frequency
                        tempcalData(j) = elapsedTime
                    Next
                ' Lap distance. Loads the distance channel for the lap first, resamples it to this
                ' channel's rate with linear interpolation, and subtracts the distance at lap
                ' start. Stays all zeros when no distance channel was identified.
                Case 1025
                    i = Folder(FID).File(ID).DistanceChannel
                    If i <> -1 Then
                        CalibrateChannel(ID, lap, i)
                        ' Source samples per output sample. With the distance channel at 0.01 and
                        ' this channel at 0.1 the ratio is 0.1, so output 25 sits at source
                        ' position 2.5: SpeedSample 2, p 0.5, halfway between source samples 2 and
                        ' 3.
                        dSpeed = Folder(FID).File(ID).Channel(i).Frequency / Folder(FID).File(ID).Channel(ch).Frequency
                        For j = 0 To SampleArraySize
                            ' Clamped to the source array's last index, so outputs beyond the end
                            ' of the source repeat its final value, with no interpolation.
                            SpeedSample = Math.Min(CInt(Int(j * dSpeed)), UBound(Folder(FID).File(ID).LapData(lap).Channel(i).CalData))
                            p = j * dSpeed - SpeedSample
                            'distance = X - Odometer Distance
                            distance = Folder(FID).File(ID).LapData(lap).Channel(i).CalData(SpeedSample) - Folder(FID).File(ID).LapData(lap).Distances
                            If SpeedSample < UBound(Folder(FID).File(ID).LapData(lap).Channel(i).CalData) Then
                                distance = distance + p * (Folder(FID).File(ID).LapData(lap).Channel(i).CalData(SpeedSample + 1) - Folder(FID).File(ID).LapData(lap).Channel(i).CalData(SpeedSample))
                            End If
                            tempcalData(j) = distance
                        Next
                    End If
                ' The speed difference across three samples is converted to g and scaled by
                ' Frequency × 1000 / 4, which is 25 at Frequency 0.1. The last four output samples
                ' stay zero. Index 0 of SpeedChannel counts as absent.
                Case 1026
                    i = Folder(FID).File(ID).SpeedChannel
                    If i > 0 Then
                        CalibrateChannel(ID, lap, i)
                        dDistance = Folder(FID).File(ID).Channel(ch).Frequency * 1000
                        dDistance = dDistance / 4
                        For j = 0 To SampleArraySize - 4
                            distance = Folder(FID).File(ID).LapData(lap).Channel(i).CalData(j + 3) - Folder(FID).File(ID).LapData(lap).Channel(i).CalData(j)

                            'convert MPH to m/s, then to g
                            distance = distance * 0.447 / 9.8065
                            distance = distance * dDistance
                            tempcalData(j) = distance

                        Next
                    End If

            End Select

            ' Reference assignment, not a copy. The filters below work on this array through
            ' pCalData.
            pCalData = tempcalData

            Select Case Folder(FID).File(ID).Channel(ch).FilterType
                Case 1
                    SmoothFilter(ID, ch)
                Case 2, 3
                    LowPassFilter(ID, ch)
                Case 4, 5
                    BandPassFilter(ID, ch)
            End Select

            Array.Copy(pCalData, Folder(FID).File(ID).LapData(lap).Channel(ch).CalData, SampleArraySize + 1)
            Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = True

        End If

        Exit Sub

' Any error ends the routine silently with Loaded still False, so the next call recomputes.
err_dointernal:

    End Sub

    ''' <summary>
    ''' Fills one lap of a math channel from the MathCV column whose index CalibrateMathValue
    ''' returns, then filters and caches it.
    ''' </summary>
    Public Sub DoMathChannel(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)

        On Error GoTo err_domatch

        If Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = False Then

            Dim LastTime_Renamed, NextTime As Integer 'File times 
            Dim SampleArraySize, j As Integer
            Dim mch As Short

            LastTime_Renamed = Folder(FID).File(ID).LapData(lap).LapTimes
            If EntireOuting Then NextTime = Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes Else NextTime = Folder(FID).File(ID).LapData(lap + 1).LapTimes 'From current lap lap to next lap lap
            SampleArraySize = CInt((NextTime - LastTime_Renamed) * Folder(FID).File(ID).Channel(ch).Frequency)
            ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(SampleArraySize)
            ReDim pCalData(SampleArraySize)

            ' A negative return means nothing was computed. pCalData then stays all zeros, and the
            ' lap is still marked Loaded. The math runs over all SampleArraySize + 1 samples.
            mch = CalibrateMathValue(ID, lap, ch, SampleArraySize + 1)

            If mch >= 0 Then
                For j = 0 To SampleArraySize
                    ' MathCV is read as MathCV(sample, mch), so column mch holds this channel's
                    ' samples in order.
                    pCalData(j) = MathCV(j, mch)
                Next
                Select Case Folder(FID).File(ID).Channel(ch).FilterType
                    Case 1
                        SmoothFilter(ID, ch)
                    Case 2, 3
                        LowPassFilter(ID, ch)
                    Case 4, 5
                        BandPassFilter(ID, ch)
                End Select
            End If

            MathCV = Nothing ' free memory allocated for calibration
            Array.Copy(pCalData, Folder(FID).File(ID).LapData(lap).Channel(ch).CalData, SampleArraySize + 1)
            Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded = True

        End If

        Exit Sub

' Errors exit silently and leave Loaded False.
err_domatch:
    End Sub

    ''' <summary>
    ''' Computes the minimum, maximum, mean and sample standard deviation of one lap's cached
    ''' samples over the outing's StartTime..EndTime window. Runs once after each flag reset. Needs
    ''' the lap to be Loaded first and does nothing otherwise.
    ''' </summary>
    Public Sub FindTimeMMAvg(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)
        On Error GoTo err_findmma

        If Not Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MinMaxAvg And Folder(FID).File(ID).LapData(lap).Channel(ch).Loaded Then

            Dim FirstSample, LastSample, SampleArraySize, i As Integer
            Dim value, TotalValues, SumSqrValues As Double
            Dim NI As Double
            Dim MarkMax, MarkMin As Integer
            Dim MaxValue, MinValue As Single

            Dim StartTime, EndTime As Single
            StartTime = Folder(FID).File(ID).StartTime
            EndTime = Folder(FID).File(ID).EndTime

            ' The window times in ms become sample indexes of this lap's CalData by truncation.
            ' StartTime 30000 ms at Frequency 0.1 gives sample 3000.
            FirstSample = CInt(Int(StartTime * Folder(FID).File(ID).Channel(ch).Frequency))
            LastSample = CInt(Int(EndTime * Folder(FID).File(ID).Channel(ch).Frequency))
            SampleArraySize = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)

            'the last sample is capped at the end of the lap array
            'firstsample and lastsample are integers, so time to frequency is exact (use int()) and
            '   no interpolation can occur

            If (LastSample > SampleArraySize) Then LastSample = SampleArraySize

            ' Sentinels far outside normal data, so the first sample replaces both. MarkMax and
            ' MarkMin start at 0.
            MaxValue = -4294967296.0F
            MinValue = 4294967296.0F

            TotalValues = 0
            SumSqrValues = 0

            ' One less than the number of samples in the window. Samples 3000 to 3009 give NI = 9,
            ' so the mean divides by 10.
            NI = LastSample - FirstSample
            For i = FirstSample To LastSample
                value = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(i)
                If (value > MaxValue) Then
                    MaxValue = value
                    MarkMax = i
                End If
                If (value < MinValue) Then
                    MinValue = value
                    MarkMin = i
                End If
                TotalValues = TotalValues + value
                SumSqrValues = SumSqrValues + value ^ 2
            Next i

            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Minimum = MinValue
            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Maximum = MaxValue
            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Average = TotalValues / (NI + 1)
            If (NI > 0) Then
                Dim STDvar As Double
                ' Sample variance from the running sums: (Σx² − (Σx)²/n) / (n − 1). For the values
                ' 1, 2, 3 this is (14 − 36/3) / 2 = 1, so StdDeviation is 1.
                STDvar = (SumSqrValues - (TotalValues ^ 2) / (NI + 1)) / NI 'watch out for possible rounding errors
                ' A negative result, which rounding in the running sums can produce, is stored as
                ' the negative square root of its magnitude. A negative StdDeviation therefore
                ' marks that case. With a single sample (NI = 0), StdDeviation keeps its previous
                ' value.
                If (STDvar > 0) Then Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.StdDeviation = Sqrt(STDvar) Else Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.StdDeviation = -Sqrt(Abs(STDvar))
            End If

            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MinSample = MarkMin
            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MaxSample = MarkMax
            Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MinMaxAvg = True ' this is an important flag

        End If

        Exit Sub

err_findmma:

    End Sub

    ''' <summary>
    ''' Sets each lap's Correction to track length divided by measured lap distance when the two
    ''' agree within TrackCorrection percent, and to 1.0 otherwise. Reads LapData(i + 1).Distances
    ''' up to i + 1 = LapCount, which GetLapDistances fills.
    ''' </summary>
    Public Sub GetLapCorrections(ByVal ID As Short)
        On Error GoTo err_corr
        Dim i As Short
        Dim deltadist, correction As Single

        For i = 0 To Folder(FID).File(ID).LapCount - 1
            deltadist = Folder(FID).File(ID).LapData(i + 1).Distances - Folder(FID).File(ID).LapData(i).Distances
            If (Folder(FID).CurrentTrack <> "") And (deltadist > 0) Then
                correction = modTrack.TrackDistance / deltadist
                ' Example: a track of 1600 measured as 1580 gives 1.0127, a 1.27% difference,
                ' which a tolerance of 5 keeps. Measured as 1400 it gives 1.143, a 14.3%
                ' difference, so 1.0 is used instead. An empty track name or a non-positive lap
                ' distance also gives 1.0.
                If (Abs(1 - correction) * 100 < Folder(FID).TrackCorrection) Then
                    Folder(FID).File(ID).LapData(i).Correction = correction
                Else
                    Folder(FID).File(ID).LapData(i).Correction = 1.0
                End If
            Else
                Folder(FID).File(ID).LapData(i).Correction = 1.0
            End If
        Next i

        Exit Sub
' Any error stops the loop, and laps already processed keep their new Correction.
err_corr:

    End Sub

    ''' <summary>
    ''' Windowed-sinc FIR filter applied to pCalData in place. FilterType 2 gives a low-pass;
    ''' FilterType 3 gives a high-pass by spectral inversion of the same kernel. The kernel has nmln
    ''' + 1 taps, where nmln is FilterKernel clamped to 10–200.
    ''' </summary>
    Public Sub LowPassFilter(ByVal ID As Short, ByVal ch As Short)  'pCalData is a Single array with calibrated values
        On Error GoTo err_lowpass
        Dim FirstArrayPosition, SecondArrayPosition, ThirdArrayPosition, i, k, j As Integer
        Dim temp As Single
        Dim cutoff, sum As Single
        Dim nmln As Short
        Dim TempCalData() As Single
        Dim ManipulatedArray() As Single

        nmln = Folder(FID).File(ID).Channel(ch).FilterKernel
        If nmln < 10 Then nmln = 10
        If nmln > 200 Then nmln = 200

        If (Folder(FID).File(ID).Channel(ch).FilterType = 2) Then
            'low-pass filter
            cutoff = Folder(FID).File(ID).Channel(ch).FilterLow
            ' Normalised cutoff as a fraction of the sample rate. Frequency 0.1 samples per ms is
            ' 100 samples per second, so FilterLow 1000 gives 1000 / 10000 = 0.1, or 10 per
            ' second. The clamp below keeps the value between 0.0001 and 0.5.
            cutoff = cutoff / (Folder(FID).File(ID).Channel(ch).Frequency * 100000) 'in this section cuttoff is < 0.5
            'which is the maximum frequency (nyquist)

        Else
            'high-pass filter
            cutoff = Folder(FID).File(ID).Channel(ch).FilterHigh
            cutoff = cutoff / (Folder(FID).File(ID).Channel(ch).Frequency * 100000) 'in this section cuttoff is < 0.5
            'which is the maximum frequency (nyquist)

        End If

        If (cutoff < 0.0001) Then cutoff = 0.0001
        If (cutoff > 0.5) Then cutoff = 0.5

        ReDim ManipulatedArray(nmln)

        ReDim TempCalData(UBound(pCalData))

        ' Sinc kernel centred on tap nmln/2. At the centre, sin(2πfc·x)/x has the limit 2πfc,
        ' which is used directly to avoid dividing by zero. With an odd nmln, no tap sits exactly
        ' on the centre.
        For k = 0 To nmln          'Low-pass filter kernel
            If (k - nmln / 2 = 0) Then
                ManipulatedArray(k) = 6.2831854 * cutoff
            Else
                ManipulatedArray(k) = Sin(6.2831854 * cutoff * (k - nmln / 2)) / (k - nmln / 2)
            End If
            'Window kernel
            Select Case Folder(FID).File(ID).Channel(ch).FilterWindow
                ' Window applied to each tap. Case 0 multiplies by 0.54 − 0.46·cos(2πk/nmln). Case
                ' 1 multiplies by 0.42 − 0.5·cos(2πk/nmln) + 0.08·cos(4πk/nmln). Case 2 multiplies
                ' by 0.5 − 0.5·cos(2πk/nmln). Case 3 and any other value leave the sinc
                ' unwindowed.
                Case 0 'hanning
                    ManipulatedArray(k) = ManipulatedArray(k) * (0.54 - 0.46 * Cos(6.2831854 * k / nmln))
                Case 1 'blackman
                    ManipulatedArray(k) = ManipulatedArray(k) * (0.42 - 0.5 * Cos(6.2831854 * k / nmln) + 0.08 * Cos(2 * 6.2831854 * k / nmln))
                Case 2 'hamming
                    ManipulatedArray(k) = ManipulatedArray(k) * (0.5 - 0.5 * Cos(6.2831854 * k / nmln))
                Case 3 'rectangular, none
            End Select

        Next

        ' Scaling the taps to sum to 1 gives unit gain at zero frequency, so a constant signal
        ' passes through the low-pass unchanged.
        sum = 0
        For k = 0 To nmln
            sum = sum + ManipulatedArray(k)
        Next

        For k = 0 To nmln
            ManipulatedArray(k) = ManipulatedArray(k) / sum
        Next

        ' Spectral inversion: negating every tap and adding 1 at the centre turns the low-pass
        ' into identity minus low-pass, which is a high-pass with the same cutoff. CInt rounds
        ' halves to even, so for nmln 15 the centre tap is 8.
        If (Folder(FID).File(ID).Channel(ch).FilterType = 3) Then 'high-pass filter is implemented (spectral inversion)
            For k = 0 To nmln
                ManipulatedArray(k) = -ManipulatedArray(k)
            Next
            ManipulatedArray(CInt(nmln / 2)) = ManipulatedArray(CInt(nmln / 2)) + 1
        End If ' spectral inversion

        'Filter data by convolution

        FirstArrayPosition = CInt(nmln / 2)
        ' Output sample i is Σ pCalData(i + j − half) × tap j. The first half samples skip taps
        ' that would reach before index 0, the middle loop uses the full kernel, and the last loop
        ' skips taps past the end. The output is therefore not shifted relative to the input.
        For i = 0 To FirstArrayPosition - 1
            TempCalData(i) = 0
            For j = FirstArrayPosition - i To nmln
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray(j)
            Next j
        Next i

        For i = FirstArrayPosition To UBound(pCalData) - 1 - FirstArrayPosition 'rectangular shift
            TempCalData(i) = 0
            For j = 0 To nmln
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray(j)
            Next j
        Next i

        SecondArrayPosition = UBound(pCalData)

        For i = SecondArrayPosition - FirstArrayPosition To SecondArrayPosition - 1
            TempCalData(i) = 0
            For j = 0 To nmln + SecondArrayPosition - FirstArrayPosition - i
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray(j)
            Next j
        Next i

        pCalData = TempCalData

        Exit Sub
' An error, such as an array shorter than the kernel, jumps here before the final assignment and
' leaves pCalData unfiltered.
err_lowpass:
    End Sub

    ''' <summary>
    ''' FIR band filter applied to pCalData in place. A low-pass kernel at FilterLow plus a
    ''' high-pass kernel at FilterHigh forms a band-reject kernel when FilterLow is the lower
    ''' cutoff. FilterType 4 inverts it into a band-pass between the two cutoffs; FilterType 5 keeps
    ''' the band-reject. Kernel size, clamping, windowing and convolution follow LowPassFilter.
    ''' </summary>
    Public Sub BandPassFilter(ByVal ID As Short, ByVal ch As Short) ' pCalData is a SINGLE array with calibrated values
        On Error GoTo err_bandpass

        Dim FirstArrayPosition, SecondArrayPosition, ThirdArrayPosition, i, k, j As Integer
        Dim temp As Single
        Dim cutoff1, cutoff2, sum As Single
        Dim nmln As Short
        Dim ManipulatedArray1(), ManipulatedArray2(), TempCalData() As Single

        ReDim TempCalData(UBound(pCalData))

        nmln = Folder(FID).File(ID).Channel(ch).FilterKernel
        If nmln < 10 Then nmln = 10
        If nmln > 200 Then nmln = 200

        ReDim ManipulatedArray1(nmln)
        ReDim ManipulatedArray2(nmln)

        cutoff1 = Folder(FID).File(ID).Channel(ch).FilterLow
        cutoff1 = cutoff1 / (Folder(FID).File(ID).Channel(ch).Frequency * 100000) 'in this section cuttoff is < 0.5

        If (cutoff1 < 0.0001) Then cutoff1 = 0.0001
        If (cutoff1 > 0.5) Then cutoff1 = 0.5

        For k = 0 To nmln          'Low-pass filter kernel
            If (k - nmln / 2 = 0) Then
                ManipulatedArray1(k) = 6.2831854 * cutoff1
            Else
                ManipulatedArray1(k) = Sin(6.2831854 * cutoff1 * (k - nmln / 2)) / (k - nmln / 2)
            End If
            'Window kernel
            Select Case Folder(FID).File(ID).Channel(ch).FilterWindow
                Case 0 'hanning
                    ManipulatedArray1(k) = ManipulatedArray1(k) * (0.54 - 0.46 * Cos(6.2831854 * k / nmln))
                Case 1 'blackman
                    ManipulatedArray1(k) = ManipulatedArray1(k) * (0.42 - 0.5 * Cos(6.2831854 * k / nmln) + 0.08 * Cos(2 * 6.2831854 * k / nmln))
                Case 2 'hamming
                    ManipulatedArray1(k) = ManipulatedArray1(k) * (0.5 - 0.5 * Cos(6.2831854 * k / nmln))
                Case 3 'rectangular, none
            End Select

        Next

        sum = 0
        For k = 0 To nmln
            sum = sum + ManipulatedArray1(k)
        Next

        For k = 0 To nmln
            ManipulatedArray1(k) = ManipulatedArray1(k) / sum
        Next

        cutoff2 = Folder(FID).File(ID).Channel(ch).FilterHigh
        cutoff2 = cutoff2 / (Folder(FID).File(ID).Channel(ch).Frequency * 100000) 'in this section cuttoff is < 0.5

        If (cutoff2 < 0.0001) Then cutoff2 = 0.0001
        If (cutoff2 > 0.5) Then cutoff2 = 0.5

        For k = 0 To nmln          'Low-pass filter kernel
            If (k - nmln / 2 = 0) Then
                ManipulatedArray2(k) = 6.2831854 * cutoff2
            Else
                ManipulatedArray2(k) = Sin(6.2831854 * cutoff2 * (k - nmln / 2)) / (k - nmln / 2)
            End If
            'Window kernel
            Select Case Folder(FID).File(ID).Channel(ch).FilterWindow
                Case 0 'hanning
                    ManipulatedArray2(k) = ManipulatedArray2(k) * (0.54 - 0.46 * Cos(6.2831854 * k / nmln))
                Case 1 'blackman
                    ManipulatedArray2(k) = ManipulatedArray2(k) * (0.42 - 0.5 * Cos(6.2831854 * k / nmln) + 0.08 * Cos(2 * 6.2831854 * k / nmln))
                Case 2 'hamming
                    ManipulatedArray2(k) = ManipulatedArray2(k) * (0.5 - 0.5 * Cos(6.2831854 * k / nmln))
                Case 3 'rectangular, none
            End Select

        Next

        sum = 0
        For k = 0 To nmln
            sum = sum + ManipulatedArray2(k)
        Next

        ' Negating the normalised second kernel, then adding 1 at its centre on the next
        ' statement, turns it into a high-pass at cutoff2.
        For k = 0 To nmln
            'spectral inversion implemented for second kernel
            ManipulatedArray2(k) = -ManipulatedArray2(k) / sum
        Next

        ManipulatedArray2(CInt(nmln / 2)) = ManipulatedArray2(CInt(nmln / 2)) + 1 ' second spectral inversion


        'Convolute the two kernels to generate a band pass filter on the fly

        For k = 0 To nmln          'Low-pass filter kernel
            ' Adding the low-pass and high-pass kernels passes frequencies below cutoff1 and above
            ' cutoff2. With cutoff1 < cutoff2, the sum rejects the band between them.
            ManipulatedArray1(k) = ManipulatedArray1(k) + ManipulatedArray2(k)
        Next

        ' Inverting again gives the band-pass: identity minus band-reject passes only the band
        ' between cutoff1 and cutoff2.
        If (Folder(FID).File(ID).Channel(ch).FilterType = 4) Then 'band pass filter
            For k = 0 To nmln
                ManipulatedArray1(k) = -ManipulatedArray1(k)
            Next
            ManipulatedArray1(CInt(nmln / 2)) = ManipulatedArray1(CInt(nmln / 2)) + 1
        End If ' 2nd spectral inversion

        ' Same three-part convolution as LowPassFilter, which keeps the output aligned with the
        ' input.
        FirstArrayPosition = CInt(nmln / 2)
        For i = 0 To FirstArrayPosition - 1
            TempCalData(i) = 0
            For j = FirstArrayPosition - i To nmln
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray1(j)
            Next j
        Next i

        For i = FirstArrayPosition To UBound(pCalData) - 1 - FirstArrayPosition 'rectangular shift
            TempCalData(i) = 0
            For j = 0 To nmln
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray1(j)
            Next j
        Next i

        SecondArrayPosition = UBound(pCalData)

        For i = SecondArrayPosition - FirstArrayPosition To SecondArrayPosition - 1
            TempCalData(i) = 0
            For j = 0 To nmln + SecondArrayPosition - FirstArrayPosition - i
                TempCalData(i) = TempCalData(i) + pCalData(i + j - FirstArrayPosition) * ManipulatedArray1(j)
            Next j
        Next i

        pCalData = TempCalData

        Exit Sub
' Errors end the routine before pCalData is replaced, so the data stays unfiltered.
err_bandpass:

    End Sub

    ''' <summary>
    ''' True when any of the 16 outing slots of folder ID has FileLoaded set. The parameter is a
    ''' folder index, not an outing index.
    ''' </summary>
    Public Function OutingLoaded(ByVal ID As Short) As Boolean
        Dim i As Short
        Dim rtn As Boolean

        For i = 0 To 15
            If Folder(ID).File(i).FileLoaded Then
                rtn = True
                Exit For
            End If
        Next i
        OutingLoaded = rtn

    End Function

    ''' <summary>
    ''' Copies the engine totals and the eight logbook channel settings and results from
    ''' LoggerHeader into outing ID. It must run while LoggerHeader still holds that outing's
    ''' header, and ProcessHeader calls it last. Errors exit silently and keep the fields copied so
    ''' far.
    ''' </summary>
    Public Sub ReadLogBook(ByVal ID As Short)
        Dim ch As Short
        On Error GoTo err_ReadLogBook

        With Folder(FID).File(ID)

            .EngineName = LoggerHeader.EngineName
            .EngineNumber = LoggerHeader.EngineNumber

            .TotalTime = LoggerHeader.TotalTime
            .TotalDistance = LoggerHeader.TotalDistance

            .LowStartTime = LoggerHeader.LowStartTime
            .HighStartTime = LoggerHeader.HighStartTime
            .LoadTime = LoggerHeader.LoadTime

            .LastDistance = LoggerHeader.CurrentDistance ' only displayed on latest outing

            .TotalRevs = LoggerHeader.TotalRevs
            .MaximumRPM = LoggerHeader.MaximumRPM

            For ch = 0 To 7
                .Logbook(ch).Channel = LoggerHeader.Logbook(ch).Channel
                .Logbook(ch).Config = LoggerHeader.Logbook(ch).Config
                .Logbook(ch).Limit = LoggerHeader.Logbook(ch).Limit
                .LogbookData(ch).Maximums = LoggerHeader.LogbookData(ch).Maximums
                .LogbookData(ch).AboveLimit = LoggerHeader.LogbookData(ch).AboveLimit
                .LogbookData(ch).TotalTime = LoggerHeader.LogbookData(ch).TotalTime
            Next ch


        End With

        Exit Sub
err_ReadLogBook:
    End Sub

    ''' <summary>
    ''' Clears the data, FFT and statistics flags for every lap 0..LapCount − 1 and every channel of
    ''' each loaded outing in the current folder. The next request then recalibrates from the file.
    ''' The closing LapData(LapCount) entry is not touched.
    ''' </summary>
    Public Sub ResetCalibrationFlags()
        Dim lap, ch, FileNumber As Short

        For FileNumber = 0 To 15
            If Folder(FID).File(FileNumber).FileLoaded Then
                For lap = 0 To Folder(FID).File(FileNumber).LapCount - 1
                    For ch = 0 To Folder(FID).File(FileNumber).TotalChannels - 1
                        With Folder(FID).File(FileNumber)
                            .LapData(lap).Channel(ch).Loaded = False
                            .LapData(lap).Channel(ch).FFTloaded = False
                            .LapData(lap).Channel(ch).TimeMMA.MinMaxAvg = False
                        End With
                    Next ch
                Next lap
            End If
        Next FileNumber

    End Sub

    ''' <summary>
    ''' Clears only the statistics flag. FindTimeMMAvg recomputes on its next call while the cached
    ''' lap data stays loaded.
    ''' </summary>
    Public Sub ResetMinMaxAvgFlags()
        Dim lap, ch, FileNumber As Short

        For FileNumber = 0 To 15
            If Folder(FID).File(FileNumber).FileLoaded Then
                For lap = 0 To Folder(FID).File(FileNumber).LapCount - 1
                    For ch = 0 To Folder(FID).File(FileNumber).TotalChannels - 1
                        With Folder(FID).File(FileNumber)
                            .LapData(lap).Channel(ch).TimeMMA.MinMaxAvg = False
                        End With
                    Next ch
                Next lap
            End If
        Next FileNumber

    End Sub

    ''' <summary>
    ''' Same flag reset as ResetCalibrationFlags, limited to one channel of outing ID across all its
    ''' laps.
    ''' </summary>
    Public Sub ResetChannelFlags(ByVal ID As Short, ByVal ch As Short)
        Dim lap As Short

        For lap = 0 To Folder(FID).File(ID).LapCount - 1
            With Folder(FID).File(ID)
                .LapData(lap).Channel(ch).Loaded = False
                .LapData(lap).Channel(ch).FFTloaded = False
                .LapData(lap).Channel(ch).TimeMMA.MinMaxAvg = False
            End With
        Next lap

    End Sub

    ''' <summary>
    ''' Same flag reset as ResetCalibrationFlags, for the active outing CID only and without
    ''' checking FileLoaded.
    ''' </summary>
    Public Sub ResetCurrentIDFlags()
        Dim lap, ch As Short

        For lap = 0 To Folder(FID).File(CID).LapCount - 1
            For ch = 0 To Folder(FID).File(CID).TotalChannels - 1
                With Folder(FID).File(CID)
                    .LapData(lap).Channel(ch).Loaded = False
                    .LapData(lap).Channel(ch).FFTloaded = False
                    .LapData(lap).Channel(ch).TimeMMA.MinMaxAvg = False
                End With
            Next ch
        Next lap

    End Sub

    ''' <summary>
    ''' Maps a header sample-rate code to samples per millisecond, the unit of
    ''' GloChannelRecord.Frequency. Code 0 gives 1.0 (1000 per second), 3 gives 0.1, 9 gives 0.001,
    ''' and 10–12 give 2, 5 and 10 per ms. Unknown codes give 0, which makes every sample count for
    ''' that channel 0.
    ''' </summary>
    Public Function SampleRateMSec(ByVal rate_Renamed As Short, ByVal ID As Short) As Single
        Select Case rate_Renamed
            Case 0
                SampleRateMSec = 1.0#
            Case 1
                SampleRateMSec = 0.5
            Case 2 ' 5 Hz replacing 4
                ' And -1 keeps every bit, so this tests whether UserVersion is nonzero: nonzero
                ' gives 0.25 and zero gives 0.2.
                If Folder(FID).File(ID).UserVersion And -1 Then SampleRateMSec = 0.25 Else SampleRateMSec = 0.2
            Case 3
                SampleRateMSec = 0.1
            Case 4
                SampleRateMSec = 0.05
            Case 5
                SampleRateMSec = 1 / 50 '0.02
            Case 6
                SampleRateMSec = 0.01
            Case 7
                SampleRateMSec = 0.005
            Case 8
                SampleRateMSec = 0.002
            Case 9
                SampleRateMSec = 0.001
            Case 10
                SampleRateMSec = 2.0#
            Case 11
                SampleRateMSec = 5.0#
            Case 12
                SampleRateMSec = 10.0#
            Case Else
                SampleRateMSec = 0.0#
        End Select

    End Function

    ''' <summary>
    ''' Dispatches on ChannelID. Select Case takes the first matching range, so 1024 and 1025 go to
    ''' DoInternalChannel and 1026–1281 go to DoMathChannel. IDs outside these ranges load nothing
    ''' and stay unloaded. Each target returns at once when the lap is already Loaded.
    ''' </summary>
    Public Sub CalibrateChannel(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)
        Select Case Folder(FID).File(ID).Channel(ch).ChannelID

            Case 0 To 511
                DoStandardChannel(ID, lap, ch) 'ddf openrace expanded format
            Case 512 To 1023
                DoRacepakChannel(ID, lap, ch) ' Racepak format
            Case 1024 To 1025
                DoInternalChannel(ID, lap, ch) ' internal sample rate and lap counter
            Case 1025 To 1281
                DoMathChannel(ID, lap, ch) 'math channels
            Case Else

        End Select
    End Sub


    ''' <summary>
    ''' Reads the distance channel's value at each lap boundary, 0..LapCount inclusive, from the
    ''' open file Filenumber and stores it in LapData(lap).Distances, then recomputes lap
    ''' corrections. The handle must still be open, and LoadDataFile calls this before closing it.
    ''' </summary>
    Public Sub GetLapDistances(ByVal ID As Short, ByVal Filenumber As Short)
        Dim Lap As Short
        On Error GoTo err_GetLapDistances

        Dim SpeedChannel, FilePosition, sValue, pValue, dOffset, pOffset, j As Integer
        Dim p, distance As Single
        Dim fDistance As Single

        SpeedChannel = Folder(FID).File(ID).DistanceChannel
        If SpeedChannel <> -1 Then
            For Lap = 0 To Folder(FID).File(ID).LapCount
                dOffset = Folder(FID).File(ID).LapData(Lap).LapTimes
                FilePosition = Folder(FID).File(ID).Channel(SpeedChannel).FileOffset
                FilePosition = FilePosition + (Int(dOffset * Folder(FID).File(ID).Channel(SpeedChannel).Frequency) * Folder(FID).File(ID).Channel(SpeedChannel).DataLength)
                If Folder(FID).File(ID).SerialNumber <> 9999 Then
                    ' FileGet with a position reads the 32-bit Integer at the sample under the lap
                    ' start. The following FileGet reads the next 32-bit value after it.
                    FileGet(Filenumber, pOffset, FilePosition)
                    FileGet(Filenumber, sValue)
                    j = Int(dOffset * Folder(FID).File(ID).Channel(SpeedChannel).Frequency)
                    ' Interpolates between the two values by the fractional sample position. A lap
                    ' start of 12345 ms at 0.01 gives 123.45, so j is 123 and p is 0.45; values
                    ' 1000 and 1020 then give 1009. A decreasing pair stores 0.
                    p = dOffset * Folder(FID).File(ID).Channel(SpeedChannel).Frequency - j
                    distance = p * (sValue - pOffset)
                    If (sValue - pOffset) >= 0 Then
                        Folder(FID).File(ID).LapData(Lap).Distances = pOffset + distance
                    Else
                        Folder(FID).File(ID).LapData(Lap).Distances = 0
                    End If
                Else
                    ' Serial 9999 files store distance as a Single, which is read without
                    ' interpolation.
                    FileGet(Filenumber, fDistance, FilePosition)
                    Folder(FID).File(ID).LapData(Lap).Distances = fDistance
                End If
            Next Lap
        End If

        ' The corrections depend on the distances just read, so they are recomputed after them.
        GetLapCorrections(ID)

        Exit Sub

' Any error skips GetLapCorrections and leaves the remaining laps' distances unchanged.
err_GetLapDistances:
    End Sub

    ''' <summary>
    ''' Converts pRawData into pCalData sample by sample, choosing the formula by the channel's
    ''' ChannelID and, for analog channels, by CalType. Both arrays must already be sized for the
    ''' lap. pCalData starts zero-filled from its ReDim, so any sample a branch does not write stays
    ''' 0.
    ''' </summary>
    Public Sub CalibrateValue(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short)
        'receives a raw array of signed integers 

        On Error GoTo err_calv

        Dim temp, p1, p2, temp100Hz, pValue As Single
        Dim lCV, i As Integer
        Dim j, SampleIndex As Integer
        Dim pEScale, pEOffset, pOffset, pMaximum, pInterval As Single
        Dim CH1 As Short
        pInterval = Folder(FID).File(ID).Channel(ch).Quadratic
        pEScale = Folder(FID).File(ID).Channel(ch).Slope
        pEOffset = Folder(FID).File(ID).Channel(ch).Intercept
        pOffset = Folder(FID).File(ID).Channel(ch).Offset
        pMaximum = Folder(FID).File(ID).Channel(ch).MaxBitPosition
        CH1 = Folder(FID).File(ID).Channel(ch).ChannelID

        ' Upper bound shared by both arrays. Every loop below runs up to it or to a few samples
        ' less.
        lCV = UBound(pRawData)
        Select Case CH1

            Case 0 To 63 'Analog Inputs

                Select Case Folder(FID).File(ID).Channel(ch).CalType

                    ' Piecewise-linear interpolation between breakpoints, which must ascend.
                    ' Example: bv 0, 100, 200 and cv 0, 50, 150 with MaxBitPosition 2. Raw 150
                    ' falls in the second segment and gives 100 / 100 × (150 − 100) + 50 = 100,
                    ' plus Offset. Raw below bv(0) clamps to cv(0), and raw at or above bv(2)
                    ' clamps to cv(2).
                    Case 0 'Break point calibration
                        For i = 0 To lCV
                            If pRawData(i) <= Folder(FID).File(ID).Channel(ch).bv(0) Then
                                pCalData(i) = Folder(FID).File(ID).Channel(ch).cv(0) + pOffset
                            ElseIf (pRawData(i) >= Folder(FID).File(ID).Channel(ch).bv(pMaximum)) Then
                                pCalData(i) = Folder(FID).File(ID).Channel(ch).cv(pMaximum) + pOffset
                            Else
                                For j = 0 To pMaximum - 1
                                    If (pRawData(i) <= Folder(FID).File(ID).Channel(ch).bv(j + 1)) Then
                                        p2 = Folder(FID).File(ID).Channel(ch).cv(j + 1) - Folder(FID).File(ID).Channel(ch).cv(j)
                                        p1 = Folder(FID).File(ID).Channel(ch).bv(j + 1) - Folder(FID).File(ID).Channel(ch).bv(j)
                                        pCalData(i) = p2 / p1 * (pRawData(i) - Folder(FID).File(ID).Channel(ch).bv(j)) + Folder(FID).File(ID).Channel(ch).cv(j) + pOffset
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    ' Example: raw 512 with Slope 0.1, Intercept −5 and Offset 0 gives 46.2. Types
                    ' 1 and 8 share this formula.
                    Case 1, 8 'Linear calibration
                        For i = 0 To lCV
                            pCalData(i) = (pRawData(i) * pEScale) + pEOffset
                            pCalData(i) = pCalData(i) + pOffset
                        Next
                    ' Quadratic holds the squared-term coefficient, applied as Quadratic·raw² +
                    ' Slope·raw + Intercept + Offset.
                    Case 2 'Quadratic calibration
                        For i = 0 To lCV
                            pCalData(i) = (pRawData(i) ^ 2 * pInterval) + (pRawData(i) * pEScale) + pEOffset
                            pCalData(i) = pCalData(i) + pOffset
                        Next
                    ' Step table without interpolation: a raw value takes cv(j) of the first j
                    ' whose upper breakpoint bv(j + 1) is at or above it. With bv 0, 100, 200 and
                    ' cv 5, 7, 9, raw 150 gives 7 plus Offset. Analog CalTypes other than 0, 1, 2,
                    ' 4 and 8 leave the lap at zero.
                    Case 4 'Upper London Extension calibration
                        For i = 0 To lCV
                            If (pRawData(i) >= Folder(FID).File(ID).Channel(ch).bv(pMaximum)) Then pCalData(i) = Folder(FID).File(ID).Channel(ch).cv(pMaximum) + pOffset : Continue For
                            For j = 0 To pMaximum
                                If (pRawData(i) <= Folder(FID).File(ID).Channel(ch).bv(j + 1)) Then
                                    pCalData(i) = Folder(FID).File(ID).Channel(ch).cv(j) + pOffset
                                    Exit For
                                End If
                            Next
                        Next

                End Select
            ' Scales each sample's rise since the lap's first raw sample by the lap's Correction
            ' and adds back that first sample, plus pValue. pValue is the fractional part of the
            ' lap start's sample position times the step between raw samples 0 and 1, because i is
            ' still 0 here. Example: Correction 1.01, raw(0) 5000, raw(i) 5100 and pValue 0 give
            ' 5101.
            Case 70
                temp100Hz = Folder(FID).File(ID).LapData(lap).LapTimes
                SampleIndex = CInt(Int(temp100Hz * Folder(FID).File(ID).Channel(ch).Frequency))
                temp = temp100Hz * Folder(FID).File(ID).Channel(ch).Frequency - SampleIndex
                pValue = (pRawData(i + 1) - pRawData(i)) * temp
                For i = 0 To lCV
                    p1 = (pRawData(i) - pRawData(0)) * Folder(FID).File(ID).LapData(lap).Correction
                    pCalData(i) = pRawData(0) + p1 + pValue
                Next
            Case 64 To 69 '* digital channels
                ' And 10 tests the bits worth 2 and 8 of the digital input's Type. When either bit
                ' is set, sample i takes raw sample i + 2 divided by 10, so the last two samples
                ' stay 0.
                If (Folder(FID).File(ID).Digitals(CH1 - 64).Type And 10) > 0 Then
                    For i = 0 To lCV - 2
                        pCalData(i) = pRawData(i + 2) / 10
                    Next
                Else
                    For i = 0 To lCV
                        pCalData(i) = pRawData(i)
                    Next
                End If
            Case 83, 84 '* digital channels
                ' Maps channels 83 and 84 onto digital inputs 6 and 7.
                If (Folder(FID).File(ID).Digitals(CH1 - 77).Type And 10) > 0 Then
                    For i = 0 To lCV
                        pCalData(i) = pRawData(i) / 10
                    Next
                Else
                    For i = 0 To lCV
                        pCalData(i) = pRawData(i)
                    Next
                End If

            ' Pass-through. The Case list also matches the negative ID −3.
            Case 71, 72, 79, 94, 95, -3 'primary prod numbers
                For i = 0 To lCV
                    pCalData(i) = pRawData(i)
                Next
            Case 73 To 78 'secondary prod numbers
                For i = 0 To lCV
                    pCalData(i) = pRawData(i) / 10
                Next
            Case 82, 85 To 88, 93 'secondary prod numbers
                For i = 0 To lCV
                    pCalData(i) = pRawData(i) / 10
                Next
            Case 89 To 92 'secondary prod numbers
                For i = 0 To lCV
                    pCalData(i) = pRawData(i)
                Next
            Case 80, 81, 96 To 107 'the hundreds
                For i = 0 To lCV
                    pCalData(i) = pRawData(i) / 100
                Next
            ' Example: raw 128 gives 128 × 0.7813 − 100 ≈ 0.006, and raw 0 gives −100.
            Case 112 To 119 'ECU inputs
                For i = 0 To lCV
                    pCalData(i) = pRawData(i) * 0.7813 - 100
                Next
            ' Equal to raw × 1.56.
            Case 120 To 123
                For i = 0 To lCV
                    pCalData(i) = pRawData(i) * 0.0312 * 50
                Next
            Case 124 To 127 'left byte due to TPIC bug
                For i = 0 To lCV
                    pCalData(i) = pRawData(i)
                Next
            Case 128 To 191 'initialize exponential values from calibration record
                For i = 0 To lCV
                    ' Slope and Intercept come from LoadECUCal, and Offset is not applied here.
                    ' For the fuel-used channel, the raw value goes through CVInt before scaling.
                    If (ch = Folder(FID).File(ID).FuelUsedChannel) Then pCalData(i) = CVInt(pRawData(i)) * pEScale + pEOffset Else pCalData(i) = pRawData(i) * pEScale + pEOffset
                Next
            ' Uses the shared EGTScale and EGTOffset instead of the channel's own Slope and
            ' Intercept.
            Case 216 To 223
                For i = 0 To lCV
                    pCalData(i) = EGTScale * pRawData(i) + EGTOffset
                Next
            ' IDs 224–239 are always linear, whatever CalType LoadExpCal stored. Only 240–255 use
            ' it.
            Case 224 To 239

                For i = 0 To lCV
                    pCalData(i) = pEScale * pRawData(i) + pEOffset
                Next
            ' Output sample i is computed from raw sample i + 1, so the lap is shifted one sample
            ' earlier and the last sample stays 0. CalType 0 is linear, 1 is Slope·ln(raw) +
            ' Intercept, 2 is Slope·e^(Intercept·raw) and 3 is Slope·raw^Intercept. The zero
            ' checks look at raw sample i, and any other type copies raw i + 1.
            Case 240 To 255
                For i = 0 To lCV - 1
                    Select Case Folder(FID).File(ID).Channel(ch).CalType
                        Case 0 '/
                            pCalData(i) = pEScale * pRawData(i + 1) + pEOffset
                        Case 1 'log
                            If (pRawData(i) <> 0) Then pCalData(i) = pEScale * Log(pRawData(i + 1)) + pEOffset Else pCalData(i) = 0
                        Case 2 'exponential
                            If (pRawData(i) <> 0) Then pCalData(i) = pEScale * Exp(pEOffset * pRawData(i + 1)) Else pCalData(i) = 0
                        Case 3 'exponentiation
                            If (pRawData(i) <> 0) Then pCalData(i) = pEScale * pRawData(i + 1) ^ pEOffset Else pCalData(i) = 0
                        Case Else 'raw data vs. time ... no calibration
                            pCalData(i) = pRawData(i + 1)
                    End Select
                Next
            Case 256 To 288
                ' Sub-ID within the block. 0 multiplies by 0.022369, 8 and 9 divide by 10^7, 10
                ' multiplies by 0.0328, 11 divides by 100 and 12–14 multiply by 8. All other
                ' sub-IDs pass through.
                Select Case CH1 - 256
                    Case 0
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i) * 0.022369
                        Next
                    Case 8, 9
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i) / 10000000
                        Next
                    Case 10
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i) * 0.0328
                        Next
                    Case 11
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i) / 100
                        Next
                    Case 12 To 14
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i) * 8
                        Next
                    Case Else
                        For i = 0 To lCV
                            pCalData(i) = pRawData(i)
                        Next
                End Select
            Case 352 To 384
                For i = 0 To lCV
                    pCalData(i) = pRawData(i)
                Next
            Case 512 To 1023
                For i = 0 To lCV
                    pCalData(i) = pRawData(i)
                Next
        End Select

        Exit Sub
' An overflow (error 6) zeroes the current sample and resumes after the failing statement, so one
' bad sample does not abort the lap. Any other error writes its description to Callbacks.txt and
' ends the routine, leaving the rest of pCalData as it was.
err_calv:
        Select Case Err.Number
            Case 6
                pCalData(i) = 0
                Resume Next
        End Select
        Callbacks.txt = Err.Description
    End Sub


    ''' <summary>
    ''' Builds the lap start times of outing ID from the header's lap marks, sets the closing entry
    ''' at the end of the recording and finds the fastest lap. Any error falls back to a single lap
    ''' covering the whole recording.
    ''' </summary>
    Public Sub GetLapStartTimes(ByVal ID As Short)

        On Error GoTo GIVEUP
        Dim Segment As Integer
        Dim i As Short
        Dim ntime, LapTime_Renamed As Integer

        ' With a cyclic counter, ntime is how far the recording ran past Rollover / CyclicCounter.
        ' Example: Timer32Bit 900000, Rollover 1200000 and CyclicCounter 2 give ntime 300000, and
        ' Timer32Bit becomes 600000. LoggerHeader is changed here, so a second call on the same
        ' header would shift the marks again.
        If Folder(FID).File(ID).CyclicCounter > 0 Then
            ntime = CInt(LoggerHeader.Timer32Bit - LoggerHeader.Rollover / Folder(FID).File(ID).CyclicCounter)
            LoggerHeader.Timer32Bit = CInt(LoggerHeader.Rollover / Folder(FID).File(ID).CyclicCounter)
        Else
            ntime = 0
        End If

        ' Lap marks are used only when both ProcessBeacon and RoadRaceFormat are set. Otherwise
        ' the recording is treated as one lap.
        If ProcessBeacon And RoadRaceFormat Then
            Folder(FID).File(ID).LapData(0).LapTimes = 0
            Segment = 0
            For i = 0 To LoggerHeader.LapCount - 1
                ' Each mark is shifted back by ntime and stored as 0 when not positive. Segment
                ' advances for each mark no later than the end of the recording. A later mark does
                ' not open a new lap; it overwrites the current slot.
                LapTime_Renamed = LoggerHeader.LapTimes(i) - ntime
                If (LapTime_Renamed > LoggerHeader.Timer32Bit) Then
                    'Do nothing
                Else
                    Segment = Segment + 1
                End If
                If LapTime_Renamed > 0 Then
                    Folder(FID).File(ID).LapData(Segment).LapTimes = LapTime_Renamed
                Else
                    Folder(FID).File(ID).LapData(Segment).LapTimes = 0
                End If
            Next

            ' LapData holds header LapCount + 2 entries, so Segment plus the optional extra lap
            ' below still fit.
            Folder(FID).File(ID).LapCount = Segment

            ' If the recording continues more than 500 ms past the last mark, that tail becomes
            ' one more lap. Example: a last mark at 590000 with Timer32Bit 600000 adds a lap that
            ' closes at 599500.
            If LoggerHeader.Timer32Bit > (Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes + 500) Then
                Folder(FID).File(ID).LapCount = Folder(FID).File(ID).LapCount + 1
            End If
            'Offset by 500ms to eliminate the potential for a coincident sample
            Folder(FID).File(ID).LapData(Folder(FID).File(ID).LapCount).LapTimes = LoggerHeader.Timer32Bit - 500
        Else
            ' Single-lap layout: lap 0 runs from 0 to 500 ms before the end of the recording.
            Folder(FID).File(ID).StartLap = 1
            Folder(FID).File(ID).LapCount = 1
            Folder(FID).File(ID).LapData(0).LapTimes = 0
            Folder(FID).File(ID).LapData(1).LapTimes = LoggerHeader.Timer32Bit - 500
        End If

        FindFastestLap(ID)

        Exit Sub
GIVEUP:
        Folder(FID).File(ID).StartLap = 1
        Folder(FID).File(ID).LapCount = 1
        Folder(FID).File(ID).LapData(0).LapTimes = 0
        Folder(FID).File(ID).LapData(1).LapTimes = LoggerHeader.Timer32Bit - 500
    End Sub

    ''' <summary>
    ''' Picks the shortest of laps 1..LapCount − 1 whose duration exceeds MinimumLaptime seconds;
    ''' lap 0 is never considered. The starting bound 60·60·100·1000 is 360,000,000 ms. FastestLap
    ''' stays 0 when no lap qualifies, and the strict comparison keeps the earliest of equal laps.
    ''' </summary>
    Public Sub FindFastestLap(ByVal ID As Short)
        On Error GoTo err_FindFastestLap
        Dim lap As Integer
        Dim laptime, rate As Integer
        rate = 60 * 60 * 100 * 1000

        Folder(FID).File(ID).FastestLap = 0
        For lap = 1 To Folder(FID).File(ID).LapCount - 1
            laptime = Folder(FID).File(ID).LapData(lap + 1).LapTimes - Folder(FID).File(ID).LapData(lap).LapTimes 'Find fastest lap
            If (laptime < rate) And (laptime > Folder(FID).MinimumLaptime * 1000) Then
                rate = laptime
                Folder(FID).File(ID).FastestLap = lap
            End If
        Next lap

        Exit Sub
err_FindFastestLap:
    End Sub

    ''' <summary>
    ''' Copies each logger channel's ID, sample size and rate from the header and lays their data
    ''' blocks end to end in the file. The blocks start at position 16385, just after the first
    ''' 16384 bytes of the 1-based file. StartOfConstants ends up just past the last block.
    ''' </summary>
    Public Sub CalcChannelRanges(ByVal ID As Short)

        On Error GoTo err_calcchan
        Dim n As Short
        Dim temp, StartAddress, CurrentAddress, StartExtAddress, CurrentExtAddress As Integer

        temp = 16385

        For n = 0 To Folder(FID).File(ID).StandardChannels - 1
            Folder(FID).File(ID).Channel(n).ChannelID = LoggerHeader.SampleRate(n).ChannelID
            Folder(FID).File(ID).Channel(n).DataLength = LoggerHeader.SampleRate(n).DataLength
            Folder(FID).File(ID).Channel(n).Frequency = SampleRateMSec(LoggerHeader.SampleRate(n).SampleRate, ID)

            ' Without a cyclic counter, each channel's own current address marks its end. With
            ' one, the next channel's start address marks it, so SampleRate must hold an entry
            ' past the last standard channel.
            If Folder(FID).File(ID).CyclicCounter = 0 Then
                StartAddress = CVInt(LoggerHeader.SampleRate(n).StartAddress)
                CurrentAddress = CVInt(LoggerHeader.SampleRate(n).CurrentAddress)
                StartExtAddress = CVInt(LoggerHeader.SampleRate(n).StartExtAddress)
                CurrentExtAddress = CVInt(LoggerHeader.SampleRate(n).CurrentExtAddress)
            Else
                StartAddress = CVInt(LoggerHeader.SampleRate(n).StartAddress)
                CurrentAddress = CVInt(LoggerHeader.SampleRate(n + 1).StartAddress)
                StartExtAddress = CVInt(LoggerHeader.SampleRate(n).StartExtAddress)
                CurrentExtAddress = CVInt(LoggerHeader.SampleRate(n + 1).StartExtAddress)
            End If
            If InStr(Folder(FID).File(ID).SetupID, "ECU") Then 'is an ECU data set
                ' Bytes = extended-address difference × page size + address difference. The page
                ' is 8192 bytes when SetupID contains ECU and 16384 otherwise. Example: addresses
                ' 100 to 300 with one extended step give 16384 + 200 = 16584.
                Folder(FID).File(ID).Channel(n).NumberBytes = ((CurrentExtAddress - StartExtAddress) * 8192 + (CurrentAddress - StartAddress))
            Else
                Folder(FID).File(ID).Channel(n).NumberBytes = ((CurrentExtAddress - StartExtAddress) * 16384 + (CurrentAddress - StartAddress))
            End If


            Folder(FID).File(ID).Channel(n).FileOffset = temp
            temp = temp + Folder(FID).File(ID).Channel(n).NumberBytes
        Next n

        Folder(FID).File(ID).StartOfConstants = temp

        Exit Sub
err_calcchan:
        ' On error the description goes to Callbacks.txt, and the remaining channels keep their
        ' old offsets.
        Callbacks.txt = Err.Description
    End Sub

    ''' <summary>
    ''' Finds channels with special roles by their upper-cased, right-trimmed label, stores each
    ''' index on the outing and sets the channel's Type code. When two channels share a label, the
    ''' later one wins.
    ''' </summary>
    Public Sub IdentifyChannels(ByVal ID As Short)
        Dim j As Short
        Dim temp As String

        Folder(FID).File(ID).GForceChannel = -1
        Folder(FID).File(ID).DistanceChannel = -1
        Folder(FID).File(ID).FuelUsedChannel = 0
        Folder(FID).File(ID).GyroChannel = -1
        Folder(FID).File(ID).SpeedChannel = 0
        Folder(FID).File(ID).LapCountChannel = 0
        Folder(FID).File(ID).LapTimeChannel = 0
        Folder(FID).File(ID).SplitTimeChannel = 0
        Folder(FID).File(ID).BoxSerialChannel = 0
        Folder(FID).File(ID).EngineRPMChannel = 0
        Folder(FID).File(ID).MPGChannel = 0
        Folder(FID).File(ID).LapDistanceChannel = 0
        Folder(FID).File(ID).ThrottleChannel = 0
        Folder(FID).File(ID).ManifoldChannel = 0
        Folder(FID).File(ID).GPSLatChannel = -1
        Folder(FID).File(ID).GPSLongChannel = -1
        Folder(FID).File(ID).GPSAltChannel = -1
        Folder(FID).File(ID).DriveshaftChannel = -1
        Folder(FID).File(ID).SparkAdvanceChannel = -1
        Folder(FID).File(ID).LFShockChannel = -1
        Folder(FID).File(ID).RFShockChannel = -1
        Folder(FID).File(ID).LRShockChannel = -1
        Folder(FID).File(ID).RRShockChannel = -1
        Folder(FID).File(ID).LateralGChannel = -1
        Folder(FID).File(ID).LongGChannel = -1

        For j = 0 To Folder(FID).File(ID).StandardChannels - 1
            temp = RTrim(UCase(Folder(FID).File(ID).Channel(j).Label))
            ' Select Case takes the first matching Case, so LATERAL G sets both GForceChannel and
            ' LateralGChannel with Type 1. Unmatched labels get Type 0.
            Select Case temp
                Case "LATERAL G"
                    Folder(FID).File(ID).GForceChannel = j
                    Folder(FID).File(ID).LateralGChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 1
                Case "DISTANCE"
                    Folder(FID).File(ID).DistanceChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 2
                Case "FUEL USED", "FUEL", "ALL-FUEL"
                    Folder(FID).File(ID).FuelUsedChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 3
                Case "GYRO"
                    Folder(FID).File(ID).GyroChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 4
                Case "REARWHEEL", "SYSTEM SPEED" 'both now OK
                    Folder(FID).File(ID).SpeedChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 5
                Case "LAP COUNT"
                    Folder(FID).File(ID).LapCountChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 6
                Case "LAP TIME"
                    Folder(FID).File(ID).LapTimeChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 7
                Case "SPLIT TIME"
                    Folder(FID).File(ID).SplitTimeChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 8
                Case "BOX SERIAL #"
                    Folder(FID).File(ID).BoxSerialChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 9
                Case "RPM"
                    Folder(FID).File(ID).EngineRPMChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 10
                Case "MPG"
                    Folder(FID).File(ID).MPGChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 11
                Case "LAP DISTANCE"
                    Folder(FID).File(ID).LapDistanceChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 12
                Case "THROTTLE"
                    Folder(FID).File(ID).ThrottleChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 13
                Case "AIRBOX PRESSURE", "MANIFOLD PRESSURE", "MAP"
                    Folder(FID).File(ID).ManifoldChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 14
                Case "GPS_LAT"
                    Folder(FID).File(ID).GPSLatChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 15
                Case "GPS_LONG"
                    Folder(FID).File(ID).GPSLongChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 16
                Case "GPS_ALT"
                    Folder(FID).File(ID).GPSAltChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 17
                Case "DRIVESHAFT"
                    Folder(FID).File(ID).DriveshaftChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 18
                Case "SPARK ADVANCE"
                    Folder(FID).File(ID).SparkAdvanceChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 19
                Case "LF SHOCK"
                    Folder(FID).File(ID).LFShockChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 20
                Case "RF SHOCK"
                    Folder(FID).File(ID).RFShockChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 21
                Case "LR SHOCK"
                    Folder(FID).File(ID).LRShockChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 22
                Case "RR SHOCK"
                    Folder(FID).File(ID).RRShockChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 23
                Case "LATERAL G"
                    Folder(FID).File(ID).LateralGChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 24
                Case "LONGITUDINAL G"
                    Folder(FID).File(ID).LongGChannel = j
                    Folder(FID).File(ID).Channel(j).Type = 25
                Case Else
                    Folder(FID).File(ID).Channel(j).Type = 0

            End Select
        Next j

    End Sub

    ''' <summary>
    ''' Opens FileName, parses its header into outing CID of folder FID and returns True on success.
    ''' Names containing .ddf (a case-sensitive InStr) go to ProcessRPHeader, and that path skips
    ''' lap distances, the report refresh and the recent-files update. All other files go to
    ''' ProcessHeader. The handle is closed only after header processing, because GetLapDistances
    ''' and ProcessHeader read through it.
    ''' </summary>
    Public Function LoadDataFile(ByVal FileName As String) As Boolean
        Dim Filenumber As Short
        On Error GoTo err_loaddatafile
        Filenumber = FreeFile()
        If FileExists(FileName) Then
            FileOpen(Filenumber, FileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

            If InStr(FileName, ".ddf") <> 0 Then
                If Racepak.ProcessRPHeader(Filenumber, FileName) Then
                    Folder(FID).File(CID).DataFileName = FileName
                    Folder(FID).File(CID).FileLoaded = True
                    Folder(FID).File(CID).OutingHidden = False
                    LoadDataFile = True
                Else
                    MsgBox("Unable to process header", MsgBoxStyle.Exclamation, "Process header")
                End If
            Else
                If ProcessHeader(Filenumber, FileName) Then
                    Folder(FID).File(CID).DataFileName = FileName
                    Folder(FID).File(CID).FileLoaded = True
                    Folder(FID).File(CID).OutingHidden = False
                    GetLapDistances(CID, Filenumber)
                    Folder(FID).RefreshReports = True
                    LoadDataFile = True
                    UpdateRecentFiles(FileName)
                Else
                    MsgBox("Unable to process header", MsgBoxStyle.Exclamation, "Process header")
                End If
            End If
            FileClose(Filenumber)

            ' GetLapDistances runs on successful file open
        Else
            MsgBox("Unable to open file " & FileName, MsgBoxStyle.Exclamation, "File Open")
        End If

        Exit Function

' On any error the file is closed, a message is shown and the function returns False. File(CID)
' may be partly filled.
err_loaddatafile:
        FileClose(Filenumber)
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "File Open")

    End Function

    ''' <summary>
    ''' Reloads the calibration of each logger channel of outing ID from LoggerHeader, chosen by
    ''' ChannelID. Analog 0–63 come from Calibration, 128–191 from ECUCal and 224–255 from ECUExp.
    ''' IDs 112–127 are indirect: Telltales(ID − 112).Channel names the source, which is why
    ''' ProcessHeader copies Telltales before calling this.
    ''' </summary>
    Public Sub ReadCalibration(ByVal ID As Short)
        Dim i, ChanIndex As Short
        Dim Lsngdiv As Single
        On Error GoTo err_calread

        For i = 0 To Folder(FID).File(ID).StandardChannels - 1
            ' clear old values
            Folder(FID).File(ID).Channel(i).Initialize()
            ChanIndex = Folder(FID).File(ID).Channel(i).ChannelID
            Select Case ChanIndex
                Case 0 To 63
                    LoadAnalogCal(ID, i, ChanIndex)
                Case 128 To 191
                    LoadECUCal(ID, i, ChanIndex)
                Case 224 To 255
                    LoadExpCal(ID, i, ChanIndex)
                Case 112 To 127
                    ChanIndex = Folder(FID).File(ID).Telltales(ChanIndex - 112).Channel
                    Select Case ChanIndex
                        Case 0 To 63
                            LoadAnalogCal(ID, i, ChanIndex)
                        Case 128 To 191
                            LoadECUCal(ID, i, ChanIndex)


                    End Select
            End Select
        Next i

        Exit Sub
' An error shows a message and skips the remaining channels.
err_calread:
        MsgBox("Error loading calibration : ", MsgBoxStyle.Exclamation, "Load Calibration")
    End Sub

    ''' <summary>
    ''' Copies header calibration slot index into outing channel ch. For indirect channels the slot
    ''' differs from the channel's own ID.
    ''' </summary>
    Public Sub LoadAnalogCal(ByVal ID As Short, ByVal ch As Short, ByVal index As Short)
        With Folder(FID).File(ID).Channel(ch)
            .Offset = LoggerHeader.Calibration(index).Offset ' used to offset calibration to zero
            .MaxBitPosition = LoggerHeader.Calibration(index).MaxBitPosition 'max table position of calibration
            .CalType = LoggerHeader.Calibration(index).CalType 'Breakpoint, linear, quadratic, upper london
            Dim i As Short
            For i = 0 To 12
                .bv(i) = LoggerHeader.Calibration(index).BV(i) ' bin array
                .cv(i) = LoggerHeader.Calibration(index).cv(i) 'cal array
            Next
            .Quadratic = LoggerHeader.Calibration(index).Quadratic ' Equation Type 2
            .Slope = LoggerHeader.Calibration(index).Slope  ' Equation Types 0,1,3,5,6,7,10
            .Intercept = LoggerHeader.Calibration(index).Intercept ' Equation Types 0,1,3,5,6,7,10
        End With
    End Sub

    ''' <summary>
    ''' ECU channel IDs start at 128, so index − 128 gives ECUCal slots 0 to 63. Only Slope and
    ''' Intercept are set.
    ''' </summary>
    Public Sub LoadECUCal(ByVal ID As Short, ByVal ch As Short, ByVal index As Short)
        Folder(FID).File(ID).Channel(ch).Slope = LoggerHeader.ECUCal(index - 128).EScale  ' Equation Types 0,1,3,5,6,7,10
        Folder(FID).File(ID).Channel(ch).Intercept = LoggerHeader.ECUCal(index - 128).EOffset
    End Sub

    ''' <summary>
    ''' IDs 224–255 map to slots 0–31. The CalType stored here selects the formula that
    ''' CalibrateValue uses for IDs 240–255.
    ''' </summary>
    Public Sub LoadExpCal(ByVal ID As Short, ByVal ch As Short, ByVal index As Short)
        With Folder(FID).File(ID).Channel(ch)
            .Slope = LoggerHeader.ECUExp(index - 224).EScale  ' Equation Types 0,1,3,5,6,7,10
            .Intercept = LoggerHeader.ECUExp(index - 224).EOffset
            .CalType = LoggerHeader.ECUExpType(index - 224)
        End With
    End Sub

    ''' <summary>
    ''' Reads the header of an ordinary logger file into LoggerHeader and builds outing CID from it.
    ''' The call order matters. Channel IDs must exist before ProcessChannels maps definitions.
    ''' IdentifyChannels then overrides Type. Lap times follow channel setup. Telltales are copied
    ''' before ReadCalibration, and ReadLogBook reads LoggerHeader last. Returns True only when
    ''' every step completes.
    ''' </summary>
    Public Function ProcessHeader(ByVal FileNumber As Short, ByVal FileName As String) As Boolean
        Dim i As Short
        Dim temp As String
        Dim tmp As String
        Dim Segment, t32 As Integer
        Dim ClockValue As Integer

        On Error GoTo err_processhead
        ReadConfiguration()
        LoggerHeader.Initialize()
        ' Reads the whole header structure from the start of the file (position 1).
        Seek(FileNumber, 1)
        FileGet(FileNumber, LoggerHeader)
        temp = LoggerHeader.SetupVersion

        ' The first character of SetupVersion is taken as the major version. A non-numeric
        ' character makes CDbl raise an error, and the load fails.
        If CDbl(Left(temp, 1)) < 8 Then
            'convert calibrations changes the calibration data to V8 format
            Convert.ConvertCalibrations(FileName, FileNumber)
        End If

        Folder(FID).File(CID).LowEndTime = LoggerHeader.LowEndTime
        Folder(FID).File(CID).HighEndTime = LoggerHeader.HighEndTime
        Folder(FID).File(CID).LowStartTime = LoggerHeader.LowStartTime
        Folder(FID).File(CID).HighStartTime = LoggerHeader.HighStartTime
        Folder(FID).File(CID).SerialNumber = CVInt(LoggerHeader.SerialNumber)

        'analysis version 7
        If Folder(FID).File(CID).SerialNumber = 9999 Then
            'its a pritatia, use header start time
            Folder(FID).File(CID).FileDate = LoggerHeader.HolleyStartTime
            Folder(FID).File(CID).LongFileDate = LoggerHeader.HolleyStartTime
        Else
            Folder(FID).File(CID).FileDate = DownloadDate(FileName, LoggerHeader.SetupVersion, LoggerHeader.HighEndTime, LoggerHeader.LowEndTime, False) 'add short and long date function, use long date when opening the file
            Folder(FID).File(CID).LongFileDate = DownloadDate(FileName, LoggerHeader.SetupVersion, LoggerHeader.HighEndTime, LoggerHeader.LowEndTime, True)
        End If

        ' File length in KB, rounded: 1,572,864 bytes gives 1536KB.
        Folder(FID).File(CID).FileSize = Format(LOF(FileNumber) / 1024, "0") & "KB"
        Folder(FID).File(CID).CheckSum = LoggerHeader.CheckSum
        Folder(FID).File(CID).Firmware = LoggerHeader.Firmware
        Folder(FID).File(CID).UserVersion = LoggerHeader.UserVersion
        Folder(FID).File(CID).MemInstalled = LoggerHeader.MemInstalled

        'v7.09 fixed bug in bounds
        Folder(FID).File(CID).STBCResets = CVInt(LoggerHeader.STBCResets) Mod 256
        ClockValue = CVInt(LoggerHeader.LCUClock)
        ' Splits the clock value into two zero-padded fields by 60: 125 gives 02:05.
        Folder(FID).File(CID).LCUClock = Format(Int(ClockValue / 60), "00") & ":" & Format(ClockValue Mod 60, "00")

        ' The header counters are 0-based, and the outing stores them 1-based.
        Folder(FID).File(CID).Session = LoggerHeader.Session + 1
        Folder(FID).File(CID).Outing = LoggerHeader.Outing + 1
        Folder(FID).File(CID).StartLap = LoggerHeader.TotalLaps + 1

        Folder(FID).File(CID).nSession = LoggerHeader.nSession
        Folder(FID).File(CID).nOuting = LoggerHeader.nOuting

        If LoggerHeader.PaceLaps < 0 Then LoggerHeader.PaceLaps = 0
        Folder(FID).File(CID).PaceLaps = LoggerHeader.PaceLaps
        ' Example: TotalLaps 10 and PaceLaps 2 give RaceLap 9. Negative PaceLaps were clamped to 0
        ' just above.
        Folder(FID).File(CID).RaceLap = LoggerHeader.TotalLaps - LoggerHeader.PaceLaps + 1
        Folder(FID).File(CID).CyclicCounter = LoggerHeader.CyclicCounter

        ' Session 3, outing 12 and start lap 1 give [003.012.001].
        temp = "["
        temp = temp & Format(Folder(FID).File(CID).Session, "000") & "."
        temp = temp & Format(Folder(FID).File(CID).Outing, "000") & "."
        temp = temp & Format(Folder(FID).File(CID).StartLap, "000")
        temp = temp & "]"

        Folder(FID).File(CID).SessionInfo = temp
        Folder(FID).File(CID).SetupID = LoggerHeader.SetupID
        Folder(FID).File(CID).SetupVersion = LoggerHeader.SetupVersion
        Folder(FID).File(CID).Driver = LoggerHeader.Driver
        Folder(FID).File(CID).Track = LoggerHeader.TrackName
        Folder(FID).File(CID).CarName = LoggerHeader.CarName
        Folder(FID).File(CID).Comment1 = LoggerHeader.Comment1
        Folder(FID).File(CID).Comment2 = LoggerHeader.Comment2

        Folder(FID).File(CID).MetricUnits = LoggerHeader.MetricUnits
        For i = 0 To 7
            Folder(FID).File(CID).Digitals(i).Circumference = LoggerHeader.Digital(i).Circumference
            Folder(FID).File(CID).Digitals(i).Teeth = LoggerHeader.Digital(i).Teeth
            Folder(FID).File(CID).Digitals(i).Type = LoggerHeader.Digital(i).Type 'eventually must be the value in channel_def
        Next i

        ReDim Folder(FID).File(CID).MathFn(MathChannels)
        Folder(FID).File(CID).StandardChannels = LoggerHeader.StandardChannels
        ' Packet channels count as 0 here, so TotalChannels below is the logger channels plus two
        ' internal slots plus MathChannels.
        Folder(FID).File(CID).RacepakChannels = 0 ' Racepak channels are know apriori, so they do not need to be stored in the header
        ' they need to be included from the rp setup
        Folder(FID).File(CID).TotalChannels = Folder(FID).File(CID).StandardChannels + 2 + MathChannels

        ' The lap count is clamped to 0–255 before it sizes LapData.
        If (LoggerHeader.LapCount > 255) Then LoggerHeader.LapCount = 255
        If (LoggerHeader.LapCount < 0) Then LoggerHeader.LapCount = 0

        ' Indexes 0..LapCount + 1 leave room for GetLapStartTimes to add one lap beyond the header
        ' count together with its closing entry.
        ReDim Folder(FID).File(CID).LapData(LoggerHeader.LapCount + 1)

        ' Channel caches are created for entries 0..LapCount, each with one slot per outing
        ' channel plus one.
        For i = 0 To LoggerHeader.LapCount
            ReDim Folder(FID).File(CID).LapData(i).Channel(Folder(FID).File(CID).TotalChannels)
        Next i

        ReDim Folder(FID).File(CID).Channel(Folder(FID).File(CID).TotalChannels)

        ' Sets ChannelID for the logger channels, which ProcessChannels reads next.
        CalcChannelRanges(CID)

        ProcessChannels(CID, 0, Folder(FID).File(CID).StandardChannels)

        IdentifyChannels(CID)

        ' Assigns IDs 1024 and 1025 before the second ProcessChannels call reads them.
        CreateInternalChannels(CID)

        ProcessChannels(CID, Folder(FID).File(CID).StandardChannels, Folder(FID).File(CID).StandardChannels + 2)

        LoadOutingConstants(CID, FileNumber)

        CreateMathChannels(CID)

        ProcessChannels(CID, Folder(FID).File(CID).StandardChannels + 2, Folder(FID).File(CID).TotalChannels)

        ConvertMathStrings(CID)

        EnableMathChannels(CID)

        ' May rewrite LoggerHeader.Timer32Bit. The RunStartTime check and the window set-up below
        ' use the rewritten value.
        GetLapStartTimes(CID) 'v7.09 Bug fix for runstarttime greater than timer32bit

        LoadChannelColors() 'must follow max channels following the call to LoadOutingConstants
        For i = 0 To 15
            Folder(FID).File(CID).Telltales(i) = LoggerHeader.Telltales(i)
        Next i

        'added for version 7.12, -1 is a valid split count
        If LoggerHeader.SplitCount <= 8 Then
            ' Up to 8 splits fit SplitDistance, and −1 runs the loop zero times. The distances
            ' come from the header's SplitDistance(1) set.
            Folder(FID).File(CID).SplitCount = LoggerHeader.SplitCount
            ' split distances need to be calculated somewhere.

            For i = 0 To Folder(FID).File(CID).SplitCount
                Folder(FID).File(CID).SplitDistance(i) = LoggerHeader.SplitDistance(1).Distance(i)
            Next i

        Else
            Folder(FID).File(CID).SplitCount = 0

        End If


        Folder(FID).File(CID).RunStartTime = LoggerHeader.RunStartTime
        ' A run start past the end of the recording is treated as 0, which also skips the window
        ' set-up below.
        If Folder(FID).File(CID).RunStartTime > LoggerHeader.Timer32Bit Then 'added v7.08 to remove bogus files with an unattainably large runstarttime
            Folder(FID).File(CID).RunStartTime = 0
        End If

        'OVAL TRACK RECALIBRATION
        If Not RoadRaceFormat Then
            ' For files that are not road-race format and have a run start, the full span is saved
            ' as undo. The view window is then set relative to RunStartTime using UserStartTime
            ' and UserEndTime. EntireOuting is set for every file that is not road-race format, so
            ' later lap loads run to the end of the recording.
            If Folder(FID).File(CID).RunStartTime Then
                Folder(FID).File(CID).StartTime = 0
                Folder(FID).File(CID).EndTime = LoggerHeader.Timer32Bit - 500
                SaveUndoTimes()
                Folder(FID).File(CID).StartTime = Folder(FID).File(CID).RunStartTime + UserStartTime
                Folder(FID).File(CID).EndTime = Folder(FID).File(CID).RunStartTime + UserEndTime
            End If

            EntireOuting = True 'this applies only to the entireoutingbutton
        End If 'End recalibration


        ReadCalibration(CID)
        ReadLogBook(CID)
        ProcessHeader = True

        Exit Function

' Any error shows a message and returns False, leaving outing CID partly set up.
err_processhead:
        MsgBox("Error processing data file header", MsgBoxStyle.Exclamation, "File Open")

    End Function

    ''' <summary>
    ''' Maps outing channels FirstChannel..LastChannel − 1 (end exclusive) to channel-definition
    ''' records and copies their settings through LoadChannelData. Records match on the first 16
    ''' upper-cased, trimmed characters of the label. On no match, AddConfiguration is called and
    ''' the last record, DefRecordCount − 1, is used. The search also writes RecordNumber = k into
    ''' each record it scans.
    ''' </summary>
    Public Function ProcessChannels(ByVal ID As Short, ByVal FirstChannel As Short, ByVal LastChannel As Short) As Boolean
        Dim i, k As Short
        Dim temp As Short
        On Error GoTo err_processchan

        For i = FirstChannel To LastChannel - 1
            Dim Found As Boolean
            Select Case Folder(FID).File(ID).Channel(i).ChannelID

                Case 0 To 63 'Logger Channel numbers are recast. Use channel_def to identify channels.
                    Found = False
                    For k = 0 To DefRecordCount - 1
                        ChannelDef(k).RecordNumber = k
                        ' Logger channels are looked up by the header TagID of their ChannelID.
                        If Left(UCase(RTrim(ChannelDef(k).Label)), 16) = Left(UCase(RTrim(LoggerHeader.TagID(Folder(FID).File(ID).Channel(i).ChannelID))), 16) Then
                            LoadChannelData(ID, i, k)
                            Found = True
                            Exit For
                        End If
                    Next k
                    If Not Found Then ' new channel
                        ChlData.Label = LoggerHeader.TagID(Folder(FID).File(ID).Channel(i).ChannelID)
                        AddConfiguration()
                        k = DefRecordCount - 1
                        LoadChannelData(ID, i, k)
                    End If

                ' Reserved IDs use the definition record with the same index, without searching.
                Case 64 To 511 'reserved blocks
                    k = Folder(FID).File(ID).Channel(i).ChannelID
                    LoadChannelData(ID, i, k)

                Case 512 To 1023 'Loads sequentially and pads with unused channels for missing channels
                    Found = False
                    For k = 512 To DefRecordCount - 1
                        ChannelDef(k).RecordNumber = k
                        ' Packet-format channels are matched by the name at the same outing
                        ' channel index, searching from record 512.
                        If Left(UCase(RTrim(ChannelDef(k).Label)), 16) = Left(UCase(RTrim(Racepak.RPChannels(i).ChannelName)), 16) Then
                            LoadChannelData(ID, i, k)
                            Found = True
                            Exit For
                        End If
                    Next k
                    If Not Found Then ' new channel
                        ChlData.Label = RTrim(Racepak.RPChannels(i).ChannelName)
                        AddConfiguration()
                        k = DefRecordCount - 1
                        LoadChannelData(ID, i, k)
                    End If

                Case 1024 To 1025 'Loads the virtual channels
                    k = Folder(FID).File(ID).Channel(i).ChannelID
                    LoadChannelData(ID, i, k)

                Case Is > 1025 'Reads the constants, converts the strings into rpn format and creates the math channels

                    Found = False
                    For k = 1023 To DefRecordCount - 1
                        ChannelDef(k).RecordNumber = k
                        ' Math channel number: the outing index minus the logger channels, the
                        ' packet channels and the two internal ones. With 20 logger channels and
                        ' no packet channels, outing channel 23 is math channel 1.
                        temp = i - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2 ' this is the math channel number
                        If Left(UCase(RTrim(ChannelDef(k).Label)), 16) = Left(UCase(RTrim(MathData(temp).Name)), 16) Then
                            LoadChannelData(ID, i, k)
                            Found = True
                            Exit For
                        End If
                    Next k
                    If Not Found Then ' new channel
                        ChlData.Label = MathData(temp).Name
                        AddConfiguration()
                        k = DefRecordCount - 1
                        LoadChannelData(ID, i, k)
                    End If
                Case Else
            End Select

        Next i

        Exit Function

err_processchan:

    End Function

    ''' <summary>
    ''' Copies display, event, filter and FFT settings from definition record i into outing channel
    ''' ch. Color and ScreenMax pass through ValidateColor and ValidateScreenMax. RecordNumber keeps
    ''' the link back to the definition.
    ''' </summary>
    Public Sub LoadChannelData(ByVal ID As Short, ByVal ch As Short, ByVal i As Short)
        With Folder(FID).File(ID)
            .Channel(ch).Label = ChannelDef(i).Label
            .Channel(ch).Units = ChannelDef(i).Units
            .Channel(ch).LowerLimit = ChannelDef(i).LowerLimit
            .Channel(ch).UpperLimit = ChannelDef(i).UpperLimit
            .Channel(ch).Group = ChannelDef(i).Group
            .Channel(ch).FilterPoints = ChannelDef(i).FilterPoints
            .Channel(ch).AutoScale = ChannelDef(i).AutoScale
            .Channel(ch).Type = ChannelDef(i).Type
            .Channel(ch).Decimals = ChannelDef(i).Decimals
            .Channel(ch).ChlColor = ValidateColor(ChannelDef(i).ChlColor)

            .Channel(ch).TagID = Left(RTrim(ChannelDef(i).Label), 16)
            .Channel(ch).EventLimit = ChannelDef(i).EventLimit
            .Channel(ch).EventHigh = ChannelDef(i).EventHigh
            .Channel(ch).EventMarker = ChannelDef(i).EventMarker
            .Channel(ch).EventType = ChannelDef(i).EventType
            .Channel(ch).FilterType = ChannelDef(i).FilterType
            .Channel(ch).FilterWindow = ChannelDef(i).FilterWindow
            .Channel(ch).FilterKernel = ChannelDef(i).FilterKernel
            .Channel(ch).FilterLow = ChannelDef(i).FilterLow
            .Channel(ch).FilterHigh = ChannelDef(i).FilterHigh
            .Channel(ch).Precision = ChannelDef(i).Precision
            .Channel(ch).ScreenMin = ChannelDef(i).ScreenMin
            .Channel(ch).ScreenMax = ValidateScreenMax(ChannelDef(i).ScreenMax)
            .Channel(ch).FFTLowerLimit = ChannelDef(i).FFTLowerLimit
            .Channel(ch).FFTUpperLimit = ChannelDef(i).FFTUpperLimit
            .Channel(ch).FFTAutoScale = ChannelDef(i).FFTAutoScale
            .Channel(ch).FFTDecimals = ChannelDef(i).FFTDecimals
            .Channel(ch).RecordNumber = i
        End With
    End Sub

    ''' <summary>
    ''' Moving average of FilterPoints × 2 samples over pCalData, computed with a running sum. Runs
    ''' only when the window is shorter than the array's upper bound; otherwise pCalData is left as
    ''' it is.
    ''' </summary>
    Public Sub SmoothFilter(ByVal ID As Short, ByVal ch As Short)
        'moving average over the filter window
        On Error GoTo err_smooth
        Dim j, k, i, LocalMax, LocalWindow As Integer
        Dim temp As Single
        Dim RawData() As Single

        LocalMax = UBound(pCalData)
        LocalWindow = CShort(Folder(FID).File(ID).Channel(ch).FilterPoints * 2) 'two points per window
        If LocalWindow < LocalMax Then
            ' Sample j is the mean of samples j to j + LocalWindow - 1, read from RawData because
            ' pCalData is overwritten as it goes. The last samples repeat the final one.
            RawData = pCalData.Clone()
            For i = 0 To LocalWindow - 1
                temp = temp + pCalData(i)
            Next i
            ' Example: window 4 and samples 2, 4, 6, 8, 10, 12 give pCalData(0) = 20 / 4 = 5. The
            ' slide then drops sample 0 and adds sample 4, giving 28 / 4 = 7 for pCalData(1).
            pCalData(0) = temp / LocalWindow

            For j = 1 To LocalMax - LocalWindow

                temp = temp + RawData(j + LocalWindow - 1) - RawData(j - 1)
                pCalData(j) = temp / LocalWindow


            Next j
            k = 1

            For j = LocalMax - LocalWindow + 1 To LocalMax

                temp = temp + RawData(j + LocalWindow - k) - RawData(j - 1)
                pCalData(j) = temp / LocalWindow
                k = k + 1

            Next j

        End If

        Exit Sub
' Any error leaves pCalData partly smoothed.
err_smooth:
    End Sub

End Module
