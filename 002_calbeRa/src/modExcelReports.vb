' Builds Excel worksheets of per-lap channel statistics from the loaded outing data, and keeps the
' report definitions in a binary file named EXCEL.RPT. LoadExcelReports reads that file into
' eData, SaveExcelReports rewrites it, and OpenExcelReports starts Excel and opens or creates the
' workbook. DoExcelReports then walks the active definitions and hands each, by its Type, to the
' lap, global, split, event or track routine. Each routine points the shared ws field at its own
' fixed sheet, writes cells through WriteToExcel and gets values from GetReportValue, which also
' leaves the sample and channel of its result in AtSameSample and AtSameChannel for a later "At
' Same" lookup. CloseExcelReports drops the COM objects and quits Excel, so the required order is
' Load, Open, DoExcelReports, then Close.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Excel = Microsoft.Office.Interop.Excel

Module modExcelReports

	''' <summary>
	''' Shared Excel objects. ws is reassigned by every report routine, and WriteToExcel always
	''' writes to whatever ws holds at that moment, so a routine must select its sheet before its
	''' first write. ra is overwritten on every cell write.
	''' </summary>
	Private xl As Excel.Application
    Private wb As Excel.Workbook
    Private ws As Excel.Worksheet
    Private ra As Excel.Range
	'************************************************************************************
	'*   Purpose: Generates the Excel reports                                           *
	'************************************************************************************

    Public Const MAXREPORTCHANNELS As Short = 31
    ''' <summary>
    ''' ClearReportCells blanks columns 1 to MAXGRAPHICCHANNELS + 1, which is 16 columns, on each
    ''' row it clears.
    ''' </summary>
    Public Const MAXGRAPHICCHANNELS As Short = 15

    ''' <summary>
    ''' Method codes are stored in eChannelRecord.Method inside EXCEL.RPT and are switched on by
    ''' GetReportValue and CurrentMethod, so the numbers must stay as they are for saved definitions
    ''' to keep their meaning.
    ''' </summary>
    Public Const IDREPORTMAXIMUM As Short = 0
    Public Const IDREPORTMINIMUM As Short = 1
    Public Const IDREPORTAVERAGE As Short = 2
    Public Const IDREPORTENTRY As Short = 3
    Public Const IDREPORTEXIT As Short = 4
    Public Const IDREPORTDELTA As Short = 5
    Public Const IDREPORTATSAME As Short = 6
    Public Const IDREPORTMIDDLE As Short = 7
    Public Const IDREPORTSTDDEV As Short = 8

    ''' <summary>
    ''' STARTROW is the first row a report writes, and it also marks a sheet that has not been
    ''' written yet in this pass. A routine clears its whole sheet only when its row cursor equals
    ''' STARTROW. FIXEDCOLS is the first value column on the Global and Splits sheets, and FIXEDROWS
    ''' is the header row of the split table.
    ''' </summary>
    Private Const STARTROW As Short = 2
    Private Const FIXEDCOLS As Short = 3
    Private Const FIXEDROWS As Short = 10

    '===============================================================================
    '==                                                                           ==
    '==  Excel Report variables                                                  ==
    '==                                                                           ==
    '===============================================================================
    Public Structure ReportHeaderRecord
        ''' <summary>
        ''' The fixed lengths give the header a constant size, 32 + 8 + 88 = 128 characters, which
        ''' LoadExcelReports subtracts from the file length when it counts records.
        ''' </summary>
        <VBFixedString(32)> Public ReportType As String '  32 Bytes - Allocate for expansion
        <VBFixedString(8)> Public Version As String '    8 Bytes - reading current version
        <VBFixedString(88)> Public Spare As String '  88 Bytes - Allocate for expansion
    End Structure
    ''' <summary>
    ''' Shared buffer for the file header. Both load and save go through it.
    ''' </summary>
    Public ReportHeader As ReportHeaderRecord

    ''' <summary>
    ''' Count of stored definitions. eData is dimensioned with this as its upper bound, so it has
    ''' one more slot than there are definitions. The spare last slot is initialized but never read
    ''' from or written to the file.
    ''' </summary>
    Public NumberExcelReports As Short

    ''' <summary>
    ''' One report column. Channel is a channel name padded to 16 characters, and Method is one of
    ''' the IDREPORT codes. Where is a code that CurrentWhere turns into a label. The lap and global
    ''' routines treat a slot whose name contains "empty" as unused.
    ''' </summary>
    Public Structure eChannelRecord
        <VBFixedString(16)> Public Channel As String
        Public Method As Short
        Public Where As Short
    End Structure

    ''' <summary>
    ''' On-disk form of one definition. The fixed-string and fixed-array attributes make FileGet and
    ''' FilePut read and write it as a constant-size record. Report has MAXREPORTCHANNELS + 1 = 32
    ''' elements, because the bound is an upper index.
    ''' </summary>
    Public Structure ExcelReportRecord
        <VBFixedString(40)> Public Name As String
        Public Type As Short
        Public Filter_Renamed As Short
        ' Array of Report Channels
        <VBFixedArray(MAXREPORTCHANNELS)> Public Report() As eChannelRecord
        ''' <summary>
        ''' Must run before Report is used. It allocates the array that the fixed-size attribute
        ''' only describes.
        ''' </summary>
        Public Sub Initialize()
            ReDim Report(MAXREPORTCHANNELS)
        End Sub
    End Structure
    ''' <summary>
    ''' A single buffer reused for every record read in LoadExcelReports and every record written in
    ''' SaveExcelReports.
    ''' </summary>
    Public eReports As ExcelReportRecord
    ' Here is a record for the current report
    '  It is separate
    Public Structure ExcelDataRecord
        ''' <summary>
        ''' In-memory form of a definition. It holds the same fields as ExcelReportRecord plus
        ''' runtime state that SaveExcelReports does not write.
        ''' </summary>
        <VBFixedString(40)> Public Name As String
        Public Type As Short
        Public Filter_Renamed As Short
        ' Array of Report Channels
        <VBFixedArray(MAXREPORTCHANNELS)> Public Report() As eChannelRecord
        ''' <summary>
        ''' Number is the definition's own index in eData and Active switches it on for
        ''' DoExcelReports. LastCell is the row after the report's last output. Template is only
        ''' reset here, by ClearTemplateFlags.
        ''' </summary>
        Public Number As Short
        Public Active As Boolean
        Public LastCell As Short
        Public Template As Boolean
        ''' <summary>
        ''' Each array holds 946 entries. They are allocated by Initialize and are never saved to
        ''' the file.
        ''' </summary>
        <VBFixedArray(945)> Public XPos() As Short
        <VBFixedArray(945)> Public YPos() As Short
        Public Sub Initialize()
            ReDim Report(MAXREPORTCHANNELS)
            ReDim XPos(945)
            ReDim YPos(945)
        End Sub
    End Structure
    ''' <summary>
    ''' Definitions as loaded, indexed 0 to NumberExcelReports.
    ''' </summary>
    Public eData() As ExcelDataRecord

    ''' <summary>
    ''' Split table indexed (split, lap), filled by DoSplitTimes and then read by DoBestTime and
    ''' DoRollingLap. Those two routines depend on it having been filled in the same run.
    ''' </summary>
    Private LapData(,) As Integer
    Public ExcelReportName As String
    Public ExcelPathName As String
    Public ExcelVersion As String
    ''' <summary>
    ''' Set only once a workbook has been obtained. DoExcelReports and CloseExcelReports do nothing
    ''' while it is False.
    ''' </summary>
    Private ExcelLoaded As Boolean
    ''' <summary>
    ''' Once the user ticks "don't ask" on an Open Reports alert, later open errors stop showing the
    ''' dialog.
    ''' </summary>
    Private ReportDoNotWarn As Boolean
    ''' <summary>
    ''' DoExcelReports sets this to the definition's index just before it opens the Track Report
    ''' graph.
    ''' </summary>
    Public SelectedReport As Short ' 27, Take the selected report from Option 1 and place it at the cell for drawing

    ''' <summary>
    ''' Corner coordinates and a hidden flag for one graphic item, stored in GraphicData.
    ''' </summary>
    Public Structure GraphicReportData
        Dim X0 As Integer
        Dim Y0 As Integer
        Dim X1 As Integer
        Dim Y1 As Integer
        Dim Hidden As Boolean
    End Structure
    Public GraphicData() As GraphicReportData
    ''' <summary>
    ''' Spare set of 32 channel records, with the same bound as a definition's Report array.
    ''' </summary>
    Public tmpData(MAXREPORTCHANNELS) As eChannelRecord

    ''' <summary>
    ''' DoExcelReports resets all four cursors to STARTROW at the start of each pass. Only LapCell
    ''' is advanced afterwards, by DolapReport, so several lap reports stack down the Lap sheet. The
    ''' Global and Event routines start at STARTROW every time and clear their sheet.
    ''' </summary>
    Private LapCell As Short '   These variables keep track of the position of each
    Private GlobalCell As Short '  sheet.  Note the positions must remain constant between
    Private TimesCell As Short ' Multiple reports on the same sheet
    Private EventCell As Short

    ' These variables are for Max and Min At the same time processing
    ' At Same contains the SAMPLE number the Max occured at
    Public AtSameSample As Integer
    ''' <summary>
    ''' Every method in GetReportValue except At Same, and except an unknown code, writes both of
    ''' these values. A call with an empty sample range writes neither, so they keep the values from
    ''' the previous call.
    ''' </summary>
    Public AtSameChannel As Short


    '=================================================================================
    '={  Common Functions                                                            =
    '=================================================================================
    ' 06, Added standard deviation processing 05/25/06
    Public Function GetStdDeviation(ByVal st As Integer, ByVal et As Integer, ByVal ID As Short, ByVal lap As Short, ByVal ch As Short) As Single
        ' Any run-time error jumps to the end and returns the Single default of 0.
        On Error GoTo NoStdDev

        Dim TempValue As Single
        Dim I As Integer
        Dim Number As Integer
        Dim Total As Double
        Dim TotalSquares As Double

        ' Number is the count of samples from st to et - 1. The sample at et is not part of the
        ' set, unlike the inclusive scans in GetReportValue.
        Number = et - st
        Total = 0
        TotalSquares = 0
        For I = st To et - 1
            TempValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(I)
            Total = Total + TempValue
            TotalSquares = TotalSquares + TempValue ^ 2
        Next I

        ' Sample standard deviation from running sums, sqrt((sum of squares - sum^2 / n) / (n -
        ' 1)). For the values 2, 4 and 6, n is 3, the sum is 12 and the sum of squares is 56; 56 -
        ' 144/3 = 8, 8 / 2 = 4, and the square root is 2.
        GetStdDeviation = Math.Sqrt((TotalSquares - Total ^ 2 / Number) / (Number - 1))

NoStdDev:
    End Function
    '=================================================================================
    '={ DoExcelReports                                                                =
	'={   If anything has changed that affects the excel reports, create the reports  =
	'=================================================================================
    Public Sub DoExcelReports()
        ' Runs each active report once for the current folder, then clears that folder's refresh
        ' flag.
        Dim Number As Short


		' Check to see if excel is open and working
        On Error GoTo NotLoaded

        ' With no workbook open there is nothing to write to, so the whole pass is skipped.
        If ExcelLoaded Then

            ' Resetting the cursors makes each report routine start at the top row and clear its
            ' sheet again in this pass.
            LapCell = STARTROW
            GlobalCell = STARTROW
            TimesCell = STARTROW
            EventCell = STARTROW

            ' The Lap, Global and Event reports cover the outing slots up to the last one loaded.
            Folder(FID).FileCount = 0
            ' FileCount becomes one more than the highest loaded slot among the 16, not the number
            ' of loaded files. With slots 0 and 3 loaded it is 4, so the unloaded slots 1 and 2
            ' are still walked by the report loops.
            For Number = 0 To 15
                If Folder(FID).File(Number).FileLoaded Then Folder(FID).FileCount = Number + 1
            Next Number

            ' The loop runs to NumberExcelReports inclusive, so it also visits the spare slot.
            ' That slot is skipped unless something has set it Active.
            For Number = 0 To NumberExcelReports

                If eData(Number).Active = True Then

                    ' The type codes here match the labels from CurrentType: 0 Lap, 1 Global, 2
                    ' Splits, 3 Event, 4 Track.
                    Select Case eData(Number).Type

                        Case 0 ' Lap
                            ' The four table reports are rebuilt only when the folder is flagged
                            ' for refresh. A Track report instead runs on every pass in which a
                            ' track is set.
                            If Folder(FID).RefreshReports Then
                                DolapReport(Number)
                            End If

                        Case 1 ' Global
                            If Folder(FID).RefreshReports Then
                                DoGlobalReport(Number)
                            End If

                        Case 2 ' Splits
                            If Folder(FID).RefreshReports Then
                                DoSplitTimes(Number)
                            End If

                        Case 3 ' Event
                            If Folder(FID).RefreshReports Then
                                DoEventReport(Number)
                            End If
                        Case 4 ' Track
                            If Folder(FID).CurrentTrack <> "" Then
                                SelectedReport = Number
                                DataFolder.OpenSelectedGraph("Track Report")
                            End If
                    End Select
                End If
            Next Number
            ' Cleared only after every report has run. If an error jumps out earlier, the flag
            ' stays set and the next pass tries again.
            Folder(FID).RefreshReports = False
        End If
        Exit Sub

' Any error from a report routine or from the graph call ends the pass silently.
NotLoaded:
        Exit Sub

    End Sub

    '=================================================================================
    '={ LoadExcelReports                                                              =
    '={  Loads all of the excel reports interface info                                =
    '=================================================================================
	Public Sub LoadExcelReports()

		' Rebuilds eData from EXCEL.RPT, or creates an empty file when none exists, and then posts
		' a progress line to the main form's message list.
		Dim Index As Short
		Dim Index2 As Short
		Dim I As Short
		Dim rType As String
		Dim rVersion As String
		Dim npRecFile As Short
		Dim ReportOpened As Boolean
		Dim ER As eChannelRecord
		Dim ReportName As String
		Dim Temp As String

		' FreeFile supplies an unused file number, so this open cannot clash with other open
		' files.
		npRecFile = FreeFile()
		ER = New eChannelRecord

		ReportName = ReportDirectory & "\EXCEL.RPT"
		ReportOpened = FileExists(ReportName)

		If ReportOpened Then

			FileOpen(npRecFile, ReportName, OpenMode.Binary)

			' In binary mode FileGet fills the fixed-length header fields from the first bytes of
			' the file.
			FileGet(npRecFile, ReportHeader)
			' Make sure this is the correct file type
			With ReportHeader
				rType = .ReportType
				rVersion = .Version
			End With

			' Only a file whose type field contains "Excel Report" is read. Any other content
			' leaves zero definitions and is not overwritten here.
			If InStr(1, rType, "Excel Report", CompareMethod.Binary) > 0 Then

				' The record count is (file length - header length) / record length, with the
				' record length taken as Len(eReports) plus 32 channel records. For a header of H
				' bytes and records of R bytes, a file of H + 3R bytes gives 3. CShort rounds to
				' the nearest whole number rather than truncating.
				NumberExcelReports = CShort((LOF(npRecFile) - Len(ReportHeader)) / (Len(eReports) + Len(ER) * (MAXREPORTCHANNELS + 1)))

				' The upper bound equals the count, giving one spare slot past the last stored
				' definition.
				ReDim eData(NumberExcelReports)

				' Every slot, the spare one included, needs Initialize before its arrays can be
				' indexed.
				For Index = 0 To NumberExcelReports
					eData(Index).Initialize()
				Next Index

				' Records are read in file order, so a definition's index in eData is its position
				' in the file.
				For Index = 0 To NumberExcelReports - 1

					FileGet(npRecFile, eReports)
					eData(Index).Name = eReports.Name
					eData(Index).Type = eReports.Type
					eData(Index).Filter_Renamed = eReports.Filter_Renamed

					For Index2 = 0 To MAXREPORTCHANNELS
						eData(Index).Report(Index2).Channel = eReports.Report(Index2).Channel
						eData(Index).Report(Index2).Method = eReports.Report(Index2).Method
						eData(Index).Report(Index2).Where = eReports.Report(Index2).Where
					Next Index2

                    ' Runtime fields start cleared. A freshly loaded definition is inactive until
                    ' something sets Active.
                    eData(Index).Active = False
                    eData(Index).Number = Index
                    ' vbEmpty has the value 0, so LastCell starts at row 0.
                    eData(Index).LastCell = VB.Constants.vbEmpty
                Next Index
            Else
                ' A file of the wrong type is treated as holding no reports. The single slot
                ' allocated here is only the spare.
                NumberExcelReports = 0
                ReDim eData(NumberExcelReports)
            End If
			FileClose(npRecFile)
		Else
			' With no file present, an empty list is saved, which writes a file holding only the
			' header.
			NumberExcelReports = 0
			ReDim eData(NumberExcelReports)
			SaveExcelReports()

		End If

		' Show Results of this
        Temp = ">Processing Excel Reports"
        ' The message is added to the list, and the list is then scrolled so the newest line is
        ' visible.
        My.Forms.frmMDIForm.lstMessages.Items.Add(Temp)
        My.Forms.frmMDIForm.lstMessages.TopIndex = My.Forms.frmMDIForm.lstMessages.Items.Count - 1

	End Sub
	'=================================================================================
	'={ SaveExcelReports                                                              =
	'={  Saves all of the excel reports interface info                                =
	'=================================================================================
	Public Sub SaveExcelReports()

		' Writes the header and then the first NumberExcelReports definitions to EXCEL.RPT,
		' replacing any existing file.
		Dim I As Short
		Dim Index As Object
		Dim Index2 As Short
		Dim npRecFile As Short
		Dim ReportOpened As Boolean
		Dim ReportName As String

		' MkDir fails if a parent folder is missing. This routine has no error handler, so that
		' error goes to the caller.
		If Not DirExists(ReportDirectory) Then

			MkDir(ReportDirectory)

		End If

		' Setup the header for the report records.
		npRecFile = FreeFile()
		ReportName = ReportDirectory & "\EXCEL.RPT"
		ReportOpened = FileExists(ReportName)

		' Binary mode does not shorten an existing file. Deleting it first stops leftover bytes
		' from a longer old list from being counted as records on the next load.
		If ReportOpened Then
			Kill(ReportName)
		End If

		FileOpen(npRecFile, ReportName, OpenMode.Binary)
		' This text is what LoadExcelReports searches for before it accepts the file.
		ReportHeader.ReportType = "Excel Report"
		ReportHeader.Version = AnalysisVersion
		FilePut(npRecFile, ReportHeader)

		' The shared buffer's channel array has to exist before the copy loop fills it.
		eReports.Initialize()
		' Only slots 0 to NumberExcelReports - 1 are written. The spare slot and the runtime-only
		' fields never reach the file.
		For Index = 0 To NumberExcelReports - 1
			eReports.Name = eData(Index).Name
			eReports.Type = eData(Index).Type
			eReports.Filter_Renamed = eData(Index).Filter_Renamed
			For Index2 = 0 To MAXREPORTCHANNELS
				eReports.Report(Index2).Channel = eData(Index).Report(Index2).Channel
				eReports.Report(Index2).Method = eData(Index).Report(Index2).Method
				eReports.Report(Index2).Where = eData(Index).Report(Index2).Where
			Next Index2
			' Each FilePut writes one fixed-size record at the current file position, directly
			' after the previous one.
			FilePut(npRecFile, eReports)
		Next Index

		FileClose(npRecFile)

	End Sub

	'=================================================================================
	'={ CurrentMethod                                                                =
	'={                                                                              =
	'={  Return the current method label for this report                            =
	'=================================================================================
	Public Function CurrentMethod(ByVal Method As Short) As String

		' Gives the column label for a method code. The lap and global routines write it under
		' each channel name. Codes outside 0 to 8 show as " --- ".
		Select Case Method
            Case IDREPORTMAXIMUM
                CurrentMethod = "Max"
            Case IDREPORTMINIMUM
                CurrentMethod = "Min"
            Case IDREPORTAVERAGE
                CurrentMethod = "Avg"
            Case IDREPORTENTRY
                CurrentMethod = "Entry"
            Case IDREPORTEXIT
                CurrentMethod = "Exit"
            Case IDREPORTDELTA
                CurrentMethod = "Delta"
            Case IDREPORTATSAME ' 06,
                CurrentMethod = "At Same"
            Case IDREPORTMIDDLE
                CurrentMethod = "Middle"
            Case IDREPORTSTDDEV
                CurrentMethod = "Std Dev"
            Case Else
                CurrentMethod = " --- "
        End Select

	End Function

	'=================================================================================
	'={ CurrentType                                                                  =
	'={                                                                              =
	'={  Return the current type label for this report                              =
	'=================================================================================
	Public Function CurrentType(ByVal t As Short) As String

		' Gives the label for a report type, using the same codes that DoExcelReports dispatches
		' on. Any other code shows as " --- ".
		Select Case t
            Case 0
                CurrentType = "Lap"
            Case 1
                CurrentType = "Global"
            Case 2
                CurrentType = "Splits"
            Case 3
                CurrentType = "Event"
            Case 4
                CurrentType = "Track"
            Case Else
                CurrentType = " --- "
        End Select

	End Function
	'=================================================================================
	'={ CurrentWhere                                                                  =
	'={                                                                              =
	'={  Return the current where label for this report                              =
	'=================================================================================
	Public Function CurrentWhere(ByVal Where As Short) As String

		' Gives the label for a location code. Only 0, 1 and 2 have names; any other code shows as
		' " --- ".
		Select Case Where
            Case 0
                CurrentWhere = "Corners"
            Case 1
                CurrentWhere = "Straight"
            Case 2
                CurrentWhere = "Segments"
            Case Else
                CurrentWhere = " --- "
        End Select

	End Function
	'=================================================================================
	'={ ClearTemplateFlags                                                                  =
	'={                                                                              =
	'={  Set Template flags to false                                                 =
	'=================================================================================
	Public Sub ClearTemplateFlags()
		' Clears Template on every stored definition, but not on the spare slot.
		Dim Index As Short
		For Index = 0 To NumberExcelReports - 1
			eData(Index).Template = False
		Next Index
	End Sub

	'=================================================================================
	'={ GetReportValue                                                               =
	'={  Return a value to a report based on the report method and channel           =
	'=================================================================================
    Public Function GetReportValue(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByVal StartSample As Integer, ByVal EndSample As Integer, ByVal RptType As Short) As Single

        ' On any error, such as an index past the end of CalData, the function returns whatever it
        ' had assigned so far, which is 0 unless a branch already set the result.
        On Error GoTo ERROROUT

        Dim TempValue As Single
        Dim I As Integer
        Dim Total As Integer
        Dim ValueIndex As Object
        Dim Middle As Integer
        Dim TmpIndex As Integer
        Dim Multiply As Single
        Dim ch2 As Short

        ' The range must hold at least two samples. Otherwise the result is 0 and AtSameSample and
        ' AtSameChannel keep their old values.
        If EndSample > StartSample Then
            Select Case RptType
                ' Scans StartSample to EndSample inclusive, starting from a large negative
                ' sentinel. The strict > keeps the first sample on a tie, and that sample's index
                ' is saved for At Same and for the Event report's time column.
                Case IDREPORTMAXIMUM
                    TempValue = -10000000#
                    For I = StartSample To EndSample
                        ValueIndex = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(I)
                        If ValueIndex > TempValue Then
                            TempValue = CSng(ValueIndex)
                            AtSameSample = I
                        End If
                    Next I
                    GetReportValue = TempValue
                    AtSameChannel = ch
                ' Mirror of the maximum scan with a large positive sentinel. A tie keeps the
                ' earliest sample.
                Case IDREPORTMINIMUM
                    TempValue = 10000000
                    For I = StartSample To EndSample
                        ValueIndex = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(I)
                        If ValueIndex < TempValue Then
                            TempValue = CSng(ValueIndex)
                            AtSameSample = I
                        End If
                    Next I
                    GetReportValue = TempValue
                    AtSameChannel = ch
                ' Sums every sample in the inclusive range and divides by the count. The samples
                ' 1, 2, 3 and 6 give 12 / 4 = 3. TempValue starts at 0 as a local default, and
                ' ValueIndex is an Object, so the addition is late bound.
                Case IDREPORTAVERAGE
                    For I = StartSample To EndSample
                        ValueIndex = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(I)
                        TempValue = TempValue + ValueIndex
                        Total += 1
                    Next I
                    GetReportValue = TempValue / Total
                    AtSameSample = StartSample
                    AtSameChannel = ch
                ' Entry, Exit and Delta read only the two end samples. Delta is the exit value
                ' minus the entry value.
                Case IDREPORTENTRY ' Entry
                    GetReportValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(StartSample)
                    AtSameSample = StartSample
                    AtSameChannel = ch
                Case IDREPORTEXIT ' Exit
                    GetReportValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(EndSample)
                    AtSameSample = EndSample
                    AtSameChannel = ch
                Case IDREPORTDELTA ' Delta
                    GetReportValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(EndSample) - Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(StartSample)
                    AtSameSample = StartSample
                    AtSameChannel = ch
                ' Reads this channel at the sample where the previous call found its result,
                ' scaled by the ratio of the two channels' frequencies. A maximum at sample 50 of
                ' a 100 Hz channel maps to sample 50 × 20 / 100 = 10 of a 20 Hz channel. The
                ' result therefore depends on the column computed just before this one.
                Case IDREPORTATSAME
                    Multiply = Folder(FID).File(ID).Channel(ch).Frequency / Folder(FID).File(ID).Channel(AtSameChannel).Frequency
                    GetReportValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(CInt(AtSameSample * Multiply))
                Case IDREPORTMIDDLE
                    ' Middle is StartSample plus half the span, rounded down. A span from 10 to 15
                    ' gives 10 + Int(2.5) = 12.
                    TmpIndex = StartSample + VB.Int((EndSample - StartSample) / 2)
                    GetReportValue = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(TmpIndex)
                    AtSameSample = TmpIndex
                    AtSameChannel = ch
                Case IDREPORTSTDDEV
                    ' The midpoint is computed here only to serve as AtSameSample. The deviation
                    ' itself covers StartSample to EndSample - 1.
                    TmpIndex = StartSample + VB.Int((EndSample - StartSample) / 2)
                    GetReportValue = GetStdDeviation(StartSample, EndSample, ID, lap, ch)
                    AtSameSample = TmpIndex
                    AtSameChannel = ch

                Case Else
                    GetReportValue = 0
            End Select

        Else
            GetReportValue = 0
        End If

        Exit Function

ERROROUT:
        Exit Function

    End Function
    ''' <summary>
    ''' Releases the COM objects from the cell range up to the application. GC.Collect runs after
    ''' the references are dropped so the released wrappers can be finalized. ExcelLoaded is cleared
    ''' only if every step succeeds; an error leaves it True.
    ''' </summary>
    Public Sub CloseExcelReports()
        ' Check to see if excel is open and working
        On Error GoTo NotLoaded

        If ExcelLoaded Then
            ' Close Excel here
            ra = Nothing
            ws = Nothing
            ' Close(False) discards unsaved changes, so the generated sheets are not written back
            ' to the template workbook.
            wb.Close(False)
            wb = Nothing
            xl.Quit()
            GC.Collect()
            ExcelLoaded = False
        End If

        Exit Sub

NotLoaded:

    End Sub

    '=================================================================================
    '={ DoSplitTimes                                                                 =
    '={  Run the reports for a current file                                          =
    '=================================================================================
    Public Sub DoSplitTimes(ByVal Number As Short)
        ' Builds the Splits sheet for the file CID. It writes a lap table with lap time, Diff and
        ' Datum columns, fills LapData with split times found from the distance channel, scales
        ' those splits to the lap time, and finally adds the Best and Roll rows.
        Dim FileIndex As Short
        Dim ChannelIndex As Short
        Dim Index As Short
        Dim Index2 As Short
        Dim Index3 As Short
        Dim StartSample As Integer
        Dim EndSample As Integer
        Dim ChannelValue As Integer
        Dim tChar As String
        Dim R As Short
        Dim C As Short
        Dim value As Short
        Dim HoldTime As Integer
        Dim TempValue As Single
        Dim IntTime As Integer
        Dim GoodTime As Single
        Dim SplitTime As Single
        Dim LastSplit As Single
        Dim CalTimes As Single
        Dim SplitOffset As Single
        Dim DistChannel As Short
        Dim tmp As Integer
        Dim CircuitDistance As Integer
        Dim ThisSplitValue As Single
        Dim NextSplitValue As Single
        Dim SplitSampleTotal As Integer
        Dim TotalLapTime As Integer
        Dim TotalBest As Integer
        Dim TimeBaseMultiply As Single
        Dim I As Integer
        Dim CellRow As Short

        ' Any error ends the report with no message, leaving whatever was already written on the
        ' sheet.
        On Error GoTo THEEND

        ' Switch to the correct worksheet
        ws = wb.Worksheets(3)
        ' The third worksheet is renamed and reused on every run.
        ws.Name = "Splits"

        ' The cursor is always STARTROW here, so the Splits sheet is always cleared and only one
        ' split report ever appears on it.
        CellRow = STARTROW
        Select Case CellRow
            Case STARTROW ' 2
                ws.Cells.Clear() ' Clear the entire sheet
        End Select

        ' Now write out the header
        tChar = "Split Report (" & FID + 1 & ")"
        WriteToExcel(CellRow, 1, tChar, True, "")

        tChar = ""
        ' Column 3 of the title row is blanked. The other reports put the definition's name there.
        WriteToExcel(CellRow, 3, tChar, False, "")
        CellRow = CellRow + 2

        ' The file header fills rows 4 to 8, ending before the table header at FIXEDROWS.
        WriteReportHeader(CID, CellRow)


        ' now the split times
        CellRow = FIXEDROWS
        ' Header layout: Lap and Time, then S1 to Sn from column 3, then Diff and Datum. With
        ' SplitCount 4, S1 to S4 sit in columns 3 to 6, Diff in 7 and Datum in 8.
        WriteToExcel(CellRow, 1, "Lap", True, "")
        'Draw Headers
        WriteToExcel(CellRow, 2, "Time", True, "")
        C = 3
        For R = 0 To SplitCount - 1
            tChar = "S" & CStr(R + 1)
            WriteToExcel(CellRow, C, tChar, True, "")
            C = C + 1
        Next R
        WriteToExcel(CellRow, FIXEDCOLS + SplitCount, "Diff", True, "")
        WriteToExcel(CellRow, FIXEDCOLS + SplitCount + 1, "Datum", True, "")

        CellRow = CellRow + 1

        ' Both bounds are upper indexes, so the table has one more split and one more lap than are
        ' used.
        ReDim LapData(SplitCount, Folder(FID).File(CID).LapCount)

        ' Draw Data
        For R = 0 To Folder(FID).File(CID).LapCount - 1

            ' Hidden laps use no row. The second pass below skips them in the same way, so its
            ' rows line up with these.
            If Folder(FID).File(CID).LapData(R).Hidden Then GoTo nextR

            'Draw Lap
            Select Case R
                ' Select Case takes the first match. Lap 0 is "Out" even when it is the fastest,
                ' and the fastest lap is labelled "Fast" even when it is the last lap.
                Case 0
                    tChar = "Out"
                Case Folder(FID).File(CID).FastestLap
                    tChar = "Fast"
                Case Folder(FID).File(CID).LapCount - 1
                    tChar = "In"
                Case Else
                    tChar = Format(Folder(FID).File(CID).RaceLap + R, "000")
            End Select
            WriteToExcel(CellRow, 1, tChar, True, "")

            ' A lap runs from its own LapTimes entry to the next one, so lap R needs LapData(R +
            ' 1).
            tmp = Folder(FID).File(CID).LapData(R + 1).LapTimes - Folder(FID).File(CID).LapData(R).LapTimes

            WriteToExcel(CellRow, 2, GetTimeOrSpeed(tmp), False, "")

            ' Calculate Lap Delta
            tmp = Folder(FID).File(CID).LapData(R + 1).LapTimes - Folder(FID).File(CID).LapData(R).LapTimes - (Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap).LapTimes)
            ' Diff is this lap's time minus the fastest lap's time, divided by 1000 and shown with
            ' two decimals. A difference of 1500 shows as "01.50".
            WriteToExcel(CellRow, FIXEDCOLS + SplitCount, Format(tmp / 1000, "00.00"), False, "")

            ' Calculate Datum Delta
            If Folder(FID).DatumID <> -1 Then
                ' A DatumID of -1 means no datum is chosen. Otherwise the lap is compared with lap
                ' DatumLap of file DatumID.
                tmp = Folder(FID).File(CID).LapData(R + 1).LapTimes - Folder(FID).File(CID).LapData(R).LapTimes - (Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap + 1).LapTimes - Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).LapTimes)
                tChar = Format(tmp / 1000, "00.00")
            Else
                tChar = " --- "
            End If
            WriteToExcel(CellRow, FIXEDCOLS + SplitCount + 1, tChar, False, "")

            CellRow = CellRow + 1

nextR:
        Next R

        ' Calibrate data and Distance
        ' Identify Distance channel
        DistChannel = Folder(FID).File(CID).DistanceChannel


        ' Without a distance channel there is no way to find split boundaries, so only the lap
        ' rows are written.
        If DistChannel <> -1 Then

            For Index = 0 To Folder(FID).File(CID).LapCount - 1
                ' Skip hidden laps
                If Folder(FID).File(CID).LapData(Index).Hidden Then GoTo nextIndex

                ChannelIndex = 0
                ' The distance channel is calibrated before its CalData is read.
                CalibrateChannel(CID, Index, DistChannel)
                ' Converting the lap's start and end LapTimes to samples gives the lap length.
                ' CircuitDistance holds the last sample index of the lap, not a distance.
                StartSample = CInt(Folder(FID).File(CID).LapData(Index).LapTimes * Folder(FID).File(CID).Channel(DistChannel).Frequency)
                EndSample = CInt(Folder(FID).File(CID).LapData(Index + 1).LapTimes * Folder(FID).File(CID).Channel(DistChannel).Frequency)
                CircuitDistance = EndSample - StartSample - 1
                ChannelValue = 0
                For I = 0 To CircuitDistance
                    ' TotalLapTime here holds the rounded distance reading at sample I. A split
                    ' ends when this reading reaches the next SplitSegments boundary, offset by
                    ' the lap's starting distance.
                    TotalLapTime = CInt(Folder(FID).File(CID).LapData(Index).Channel(DistChannel).CalData(I))
                    ' Did we pass the end of the current split
                    ' SplitSegments() = to the end of the split as measured from 0 or Start Line
                    ' LapData() = to the start of the laptimers
                    If TotalLapTime >= SplitSegments(ChannelIndex + 1) + Folder(FID).File(CID).LapData(Index).Distances Then
                        ' Fraction of the next sample step that lies past the boundary. A boundary
                        ' at 500 with readings 503 and then 508 gives 3 / 5 = 0.6. A zero or
                        ' negative step gives no fraction.
                        ThisSplitValue = TotalLapTime - SplitSegments(ChannelIndex + 1) - Folder(FID).File(CID).LapData(Index).Distances
                        NextSplitValue = Folder(FID).File(CID).LapData(Index).Channel(DistChannel).CalData(I + 1) - Folder(FID).File(CID).LapData(Index).Channel(DistChannel).CalData(I)
                        If NextSplitValue > 0 Then
                            ThisSplitValue = ThisSplitValue / NextSplitValue
                        Else
                            ThisSplitValue = 0
                        End If
                        ' Split length is (samples since the last boundary + fraction) /
                        ' frequency, rounded by CInt. From sample 40 to a crossing at 240 with
                        ' fraction 0.6 at 20 Hz, that is 200.6 / 20 = 10.03, stored as 10.
                        LapData(ChannelIndex, Index) = CInt((I - ChannelValue + ThisSplitValue) / Folder(FID).File(CID).Channel(DistChannel).Frequency)
                        ChannelValue = I
                        ChannelIndex = ChannelIndex + 1
                        ' Only SplitCount - 1 boundaries are searched for. The final split is
                        ' whatever remains to the end of the lap.
                        If ChannelIndex = SplitCount - 1 Then
                            Exit For
                        End If
                    End If

                Next I
                ChannelIndex = SplitCount - 1
                ' The last split runs from the last boundary found to the end of the lap. A
                ' negative length is stored as 0.
                SplitSampleTotal = CInt((CircuitDistance - ChannelValue) / Folder(FID).File(CID).Channel(DistChannel).Frequency)
                If SplitSampleTotal > 0 Then
                    LapData(ChannelIndex, Index) = SplitSampleTotal
                Else
                    LapData(ChannelIndex, Index) = 0
                End If
nextIndex:
            Next Index

            ' Second pass: the split values of each lap are scaled so they add up to the lap time.
            ' Splits of 10, 12 and 8 with a lap time of 30000 give a multiplier of 1000, producing
            ' 10000, 12000 and 8000, which display as "10.00", "12.00" and "08.00".
            CellRow = FIXEDROWS + 1
            For Index = 0 To Folder(FID).File(CID).LapCount - 1
                SplitSampleTotal = 0
                If Folder(FID).File(CID).LapData(Index).Hidden Then GoTo nextIndex2

                For ChannelIndex = 0 To SplitCount - 1
                    SplitSampleTotal = SplitSampleTotal + LapData(ChannelIndex, Index)
                Next ChannelIndex
                ' Get the multiplier
                TotalLapTime = CInt(Folder(FID).File(CID).LapData(Index + 1).LapTimes - Folder(FID).File(CID).LapData(Index).LapTimes)

                If SplitSampleTotal > 0 Then
                    TimeBaseMultiply = CSng(TotalLapTime / SplitSampleTotal)
                Else
                    ' When all splits are zero, a multiplier of 1 avoids a division by zero and
                    ' leaves them at 0.
                    TimeBaseMultiply = 1
                End If
                For ChannelIndex = 0 To SplitCount - 1
                    LapData(ChannelIndex, Index) = CInt(LapData(ChannelIndex, Index) * TimeBaseMultiply)
                    R = 3 + ChannelIndex
                    tChar = Format(LapData(ChannelIndex, Index) / 1000, "00.00")
                    WriteToExcel(CellRow, R, tChar, False, "")
                Next ChannelIndex
                CellRow = CellRow + 1
nextIndex2:
            Next Index

        Else

            ' Let the user know that no data is available
            MsgBox("No distance data", MsgBoxStyle.Exclamation, "Split Times")
        End If

        If DistChannel <> -1 Then
            ' CellRow is the row after the last lap. Best is written one row below it and Roll
            ' three rows below it.
            DoBestTime(CellRow)
            DoRollingLap(CellRow)
        End If

        ' Leaves room for the Best and Roll rows before recording where this report ends.
        CellRow = CellRow + 5

        eData(Number).LastCell = CellRow

        Exit Sub

THEEND:

    End Sub

    '=================================================================================
    '={ DoBestTime Function inside DoSplitTimes for best lap and best possible        =
    '={  Return the Best Times for Best lap and best possible.  Best PossibleTime     =
    '={  is the sum of the minimum split times.                                       =
    '=================================================================================
    Public Sub DoBestTime(ByVal nxtrow As Short)
        ' Writes a "Best" row from the fastest value of each split across the visible laps, the
        ' sum of those values, and the fastest lap's time minus that sum. It reads LapData as left
        ' by DoSplitTimes.
        Dim I As Short
        Dim J As Short
        Dim TempValue As Single
        Dim row As Short
        Dim col As Short
        Dim tChar As String
        Dim BestTime As Integer

        On Error GoTo THEEND

        ' Clean Row space
        ClearReportCells(nxtrow, nxtrow + 1)
        ' Write out Identifier

        row = nxtrow + 1
        ' The row above the Best row is blanked as well, giving a gap below the lap table.
        tChar = "Best"
        WriteToExcel(row, 1, tChar, True, "")
        Dim minsplit As Short
        Dim colmin As Short
        col = 3
        For I = 0 To SplitCount - 1 ' we've already offset the col number

            ' The sentinel is replaced by the first split value that qualifies.
            TempValue = 10000000
            colmin = 0
            minsplit = 0
            For J = 0 To Folder(FID).File(CID).LapCount - 1
                ' Skip hidden laps
                If Folder(FID).File(CID).LapData(J).Hidden Then GoTo SkipJ

                ' Skip for using a partial first or partial last laps
                If (I = 0) And (J = 0) Then GoTo NextJ
                ' The first split of lap 0 and the last split of the last lap are skipped, since
                ' those laps start or end part way round.
                If (I = SplitCount - 1) And (J = Folder(FID).File(CID).LapCount - 1) Then GoTo NextJ

                ' Get minimum
                If (LapData(I, J) <= TempValue) And (LapData(I, J) <> 0) Then
                    TempValue = LapData(I, J)
                    minsplit = colmin
                End If
NextJ:
                colmin = colmin + 1
SkipJ:
            Next J
            tChar = Format(TempValue / 1000, "00.00")
            WriteToExcel(row, col, tChar, False, "")
            ' BestTime adds up the per-split minimums. Best splits of 9800, 11900 and 7950 give
            ' 29650, which FormatTime turns into the value shown in the Time column.
            BestTime = BestTime + TempValue
            col = col + 1
        Next I

        ' Write total values
        ' Total Time 'Total value
        col = 2
        tChar = LTrim(FormatTime(BestTime))
        WriteToExcel(row, col, tChar, False, "")

        ' Lap Delta

        col = FIXEDCOLS + SplitCount
        ' Here the Diff column is the fastest lap's time minus the best total, the opposite order
        ' to the lap rows, so it is 0 or positive when every split has a value.
        tChar = Format((Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap).LapTimes - BestTime) / 1000, "00.00")
        WriteToExcel(row, col, tChar, False, "")


        Exit Sub

THEEND:
        Exit Sub

    End Sub

    '=================================================================================
    '={ DoRollingLap                                                                  =
    '={  Return a pace based on the best pace through the track, previous and forth   =
    '=================================================================================
    Public Sub DoRollingLap(ByVal nxtrow As Short)
        ' Finds the fastest run of SplitCount consecutive splits starting at any split boundary
        ' and wrapping into the next lap. It then writes those splits across one or two "Roll"
        ' rows and puts the total and its difference from the fastest lap on the first of them.
        Dim I As Short
        Dim J As Short
        Dim TempValue As Single
        Dim row As Short
        Dim col As Short
        Dim tChar As String
        Dim mintime As Integer
        Dim LapNext As Short
        Dim SplinNext As Short
        Dim BestLap As Short
        Dim BestSplit As Short

        On Error GoTo THEEND

        ' Clear space first
        ClearReportCells(nxtrow + 2, nxtrow + 4)


        ' Write out Identifier

        row = nxtrow + 3
        tChar = "Roll"
        WriteToExcel(row, 1, tChar, True, "")

        ' Now search ALL paths
        mintime = 10000000
        LapNext = 0
        SplinNext = 0
        Dim I2 As Short
        For I = 0 To Folder(FID).File(CID).LapCount - 1
            ' A start lap is tried only when both it and the lap after it are visible, since a
            ' window can run into the next lap.
            If (Not Folder(FID).File(CID).LapData(I).Hidden) And (Not Folder(FID).File(CID).LapData(I + 1).Hidden) Then
                ' start at this lap and splint and add a round
                LapNext = I
                SplinNext = 0
                For J = 0 To SplitCount - 1
                    ' Total time up to this point
                    TempValue = 0
                    ' Adds SplitCount split values in a row, moving to split 0 of the next lap
                    ' after the last split. With 3 splits, a start at lap 2 split 1 adds
                    ' LapData(1,2) + LapData(2,2) + LapData(0,3).
                    For I2 = 0 To SplitCount - 1
                        TempValue = TempValue + LapData(SplinNext, LapNext)
                        ' increment split and lap if required
                        SplinNext = SplinNext + 1
                        If SplinNext = SplitCount Then
                            SplinNext = 0
                            LapNext += 1
                        End If
                    Next I2
                    ' Get Min
                    If TempValue < mintime Then
                        mintime = CInt(TempValue)
                        BestLap = I
                        ' After a full window, SplinNext has wrapped back to the split it started
                        ' on, so BestSplit is the start split of the best window.
                        BestSplit = SplinNext
                    End If
                    ' increment start if required
                    LapNext = I
                    SplinNext = J + 1
                    ' On the last lap only the window starting at split 0 is tried.
                    If I = Folder(FID).File(CID).LapCount - 1 Then
                        Exit For
                    End If
                Next J
            End If
        Next I
        ' when we have the lowest value above
        ' draw the values that fall within this range
        SplinNext = BestSplit
        ' Replays the best window. Each split goes in its own column, and after a wrap the rest
        ' goes on the next row, so a window spanning two laps fills two rows.
        LapNext = BestLap
        For I = 0 To SplitCount - 1
            col = FIXEDCOLS + SplinNext
            tChar = Format(LapData(SplinNext, LapNext) / 1000, "00.00")
            WriteToExcel(row, col, tChar, False, "")
            SplinNext = SplinNext + 1
            If SplinNext = SplitCount Then
                SplinNext = 0
                LapNext += 1
                row = row + 1
            End If
        Next I
        ' Update total
        row = nxtrow + 3
        ' The total and the Diff are written on the first Roll row.
        col = 2
        tChar = LTrim(FormatTime(mintime))
        WriteToExcel(row, col, tChar, False, "")
        ' Update Rolling Lap Delta col
        col = FIXEDCOLS + SplitCount
        ' Diff is the fastest lap's time minus the best window total.
        tChar = Format((Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).FastestLap).LapTimes - mintime) / 1000, "00.00")
        WriteToExcel(row, col, tChar, False, "")

        Exit Sub
THEEND:
        Exit Sub

    End Sub

    '=================================================================================
    '={ ClearReportCells                                                              =
    '={                                                                               =
    '={  Clear Report Cells from offset row to endrow                                =
    '=================================================================================
    Public Sub ClearReportCells(ByVal STARTROW As Short, ByVal endrow As Short)

        ' Writes empty bold text into columns 1 to 16 for each row from STARTROW to endrow
        ' inclusive. The parameter STARTROW hides the module constant inside this method.
        Dim I As Short
        Dim J As Short
        Dim tChar As String

        On Error GoTo THEEND
        ' Blank line
        For I = STARTROW To endrow
            For J = 1 To MAXGRAPHICCHANNELS + 1
                tChar = ""
                WriteToExcel(I, J, tChar, True, "")
            Next J
        Next I

        Exit Sub
THEEND:

    End Sub

    '=================================================================================
    '={ DoGlobalReport                                                                =
    '={  Run the reports for a current file                                          =
    '=================================================================================
    Public Sub DoGlobalReport(ByVal Number As Short)
        ' Builds the Global sheet. For every file slot up to FileCount it writes the file header,
        ' the channel names, the method row and one row per visible lap, each channel value taken
        ' over the whole lap.
        Dim FileIndex As Short
        Dim ChannelIndex As Short
        Dim Index As Short
        Dim Index2 As Short
        Dim Index3 As Short
        Dim StartSample As Integer
        Dim EndSample As Integer
        Dim ChannelValue As Single
        Dim tChar As String
        Dim R As Short
        Dim C As Short
        Dim value As Short
        Dim HoldTime As Integer
        Dim TempValue As Single
        Dim NumberOfChannels As Short
        Dim ReportChannel As Short
        Dim CellRow As Short

        On Error GoTo THEEND

        ' The second worksheet is renamed to Global and reused on every run.
        ws = wb.Worksheets(2)
        ws.Name = "Global"

        ' GlobalCell is always STARTROW when this runs, so the sheet is cleared and each global
        ' report replaces the previous one.
        CellRow = GlobalCell
        Select Case CellRow
            Case STARTROW
                ws.Cells.Clear() ' Clear the entire sheet
        End Select

        ' Counts the slots whose name lacks "empty". Columns then take slots 0 to NumberOfChannels
        ' - 1, so the count matches only when the used slots come first.
        NumberOfChannels = 0
        For FileIndex = 0 To MAXREPORTCHANNELS
            If InStr(1, eData(Number).Report(FileIndex).Channel, "empty") = 0 Then
                NumberOfChannels = NumberOfChannels + 1
            End If
        Next FileIndex


        ' Write Report Identifier
        tChar = "Global Report (" & FID + 1 & ")"
        WriteToExcel(CellRow, 1, tChar, True, "")
        tChar = RTrim(eData(Number).Name)

        WriteToExcel(CellRow, 3, tChar, False, "")
        CellRow = CellRow + 2

        ' Each file block is 5 header rows plus a gap, then the names row, the methods row, a
        ' blank row, the lap rows, and two blank rows.
        For FileIndex = 0 To Folder(FID).FileCount - 1


            WriteReportHeader(FileIndex, CellRow)
            CellRow = CellRow + 6

            WriteToExcel(CellRow, 1, "Lap", True, "")
            WriteToExcel(CellRow, 2, "Time", True, "")
            For ChannelIndex = 0 To NumberOfChannels - 1
                tChar = RTrim(eData(Number).Report(ChannelIndex).Channel)
                WriteToExcel(CellRow, ChannelIndex + FIXEDCOLS, tChar, True, "")
            Next ChannelIndex
            CellRow = CellRow + 1

            For ChannelIndex = 0 To NumberOfChannels - 1
                tChar = CurrentMethod(eData(Number).Report(ChannelIndex).Method)
                WriteToExcel(CellRow, ChannelIndex + FIXEDCOLS, tChar, True, "")
            Next ChannelIndex
            CellRow = CellRow + 2
            For Index2 = 0 To Folder(FID).File(FileIndex).LapCount - 1
                If Folder(FID).File(FileIndex).LapData(Index2).Hidden Then GoTo NextIndex2

                ' When OnlyFastLaps is set, only each file's fastest lap is listed.
                If (OnlyFastLaps = False) Or (OnlyFastLaps And (Index2 = Folder(FID).File(FileIndex).FastestLap)) Then

                    ' Lap and time
                    WriteToExcel(CellRow, 1, Format(Folder(FID).File(FileIndex).RaceLap + Index2, "000"), True, "")

                    HoldTime = CInt(Folder(FID).File(FileIndex).LapData(Index2 + 1).LapTimes - Folder(FID).File(FileIndex).LapData(Index2).LapTimes)
                    tChar = GetTimeOrSpeed(HoldTime)
                    WriteToExcel(CellRow, 2, tChar, False, "")

                    For ChannelIndex = 0 To NumberOfChannels - 1
                        ' The channel is looked up by name in each file. A result of -1 means this
                        ' file has no channel of that name, and the cell shows " --- ".
                        ReportChannel = FindChannelIndex(FID, CShort(FileIndex), eData(Number).Report(ChannelIndex).Channel)
                        If ReportChannel > -1 Then
                            ' Get Channel value
                            CalibrateChannel(FileIndex, CShort(Index2), ReportChannel)

                            Index = 0
                            ' The range runs from sample 0 to the lap length in samples of this
                            ' channel, so each value covers the whole lap.
                            EndSample = CInt((Folder(FID).File(FileIndex).LapData(Index2 + 1).LapTimes - Folder(FID).File(FileIndex).LapData(Index2).LapTimes) * Folder(FID).File(FileIndex).Channel(ReportChannel).Frequency)

                            TempValue = GetReportValue(FileIndex, CShort(Index2), ReportChannel, Index, EndSample, eData(Number).Report(ChannelIndex).Method)
                            tChar = FormatDPS(CShort(FileIndex), ReportChannel, TempValue)

                        Else
                            tChar = " --- "
                        End If
                        WriteToExcel(CellRow, ChannelIndex + FIXEDCOLS, tChar, False, "")
                    Next ChannelIndex

                    CellRow = CellRow + 1
                End If
NextIndex2:
            Next Index2
            CellRow = CellRow + 2
        Next FileIndex
        ' Only the definition's LastCell is updated. GlobalCell stays at STARTROW.
        eData(Number).LastCell = CellRow

        Exit Sub

THEEND:

    End Sub

    '=================================================================================
    '={ DoEventReporting                                                              =
    '={  Run the reports for a current file                                          =
    '=================================================================================
    Public Sub DoEventReport(ByVal Number As Short)
        ' Builds the Event sheet from the first channel slot of the definition only. For each
        ' visible lap it writes the lap time, the method name, the time and distance at the sample
        ' the method picked, the channel name and the value.
        Dim FileIndex As Short
        Dim ChannelIndex As Short
        Dim DistChannel As Short
        Dim Index As Short
        Dim Index2 As Short
        Dim Index3 As Short
        Dim StartSample As Integer
        Dim EndSample As Integer
        Dim ChannelValue As Single
        Dim tChar As String
        Dim R As Short
        Dim C As Short
        Dim value As Short
        Dim HoldTime As Integer
        Dim TempValue As Single
        Dim TimeBaseMultiply As Single
        Dim CellRow As Short

        On Error GoTo THEEND

        ' The fourth worksheet is renamed to Event and reused.
        ws = wb.Worksheets(4)
        ws.Name = "Event"

        ' EventCell is always STARTROW when this runs, so the sheet is cleared each time.
        CellRow = EventCell
        Select Case CellRow
            Case STARTROW
                ws.Cells.Clear() ' Clear the entire sheet
        End Select

        ' Write Report Identifier
        tChar = "Event Report (" & FID + 1 & ")"
        WriteToExcel(CellRow, 1, tChar, True, "")
        tChar = RTrim(eData(Number).Name)

        WriteToExcel(CellRow, 3, tChar, False, "")
        CellRow = CellRow + 2

        For FileIndex = 0 To Folder(FID).FileCount - 1


            WriteReportHeader(FileIndex, CellRow)
            CellRow = CellRow + 6

            WriteToExcel(CellRow, 1, "Lap", True, "")
            WriteToExcel(CellRow, 2, "Time", True, "")
            WriteToExcel(CellRow, 3, "Event", True, "")
            WriteToExcel(CellRow, 4, "Time", True, "")
            WriteToExcel(CellRow, 5, "Distance", True, "")
            WriteToExcel(CellRow, 6, "Channel", True, "")
            WriteToExcel(CellRow, 7, "Value", True, "")

            CellRow = CellRow + 2
            For Index2 = 0 To Folder(FID).File(FileIndex).LapCount - 1
                If Folder(FID).File(FileIndex).LapData(Index2).Hidden Then GoTo NextIndex2

                If (OnlyFastLaps = False) Or (OnlyFastLaps And (Index2 = Folder(FID).File(FileIndex).FastestLap)) Then

                    ' Lap and time
                    WriteToExcel(CellRow, 1, Format(Folder(FID).File(FileIndex).RaceLap + Index2, "000"), True, "")

                    HoldTime = CInt(Folder(FID).File(FileIndex).LapData(Index2 + 1).LapTimes - Folder(FID).File(FileIndex).LapData(Index2).LapTimes)
                    tChar = GetTimeOrSpeed(HoldTime)
                    WriteToExcel(CellRow, 2, tChar, False, "")

                    ' Methol is 1 column over from first report.
                    tChar = CurrentMethod(eData(Number).Report(0).Method)
                    WriteToExcel(CellRow, 3, tChar, False, "")

                    ' Channel
                    tChar = eData(Number).Report(0).Channel
                    WriteToExcel(CellRow, 6, tChar, False, "")

                    ' Get Find Distance Channel
                    DistChannel = Folder(FID).File(FileIndex).DistanceChannel
                    ' The distance channel is calibrated only when the file has one. Without it,
                    ' the Distance column stays blank.
                    If DistChannel <> -1 Then CalibrateChannel(FileIndex, CShort(Index2), DistChannel)

                    ' Find the channel index of the data name
                    ChannelIndex = FindChannelIndex(FID, CShort(FileIndex), eData(Number).Report(0).Channel)
                    If ChannelIndex > -1 Then
                        CalibrateChannel(FileIndex, CShort(Index2), ChannelIndex)
                        ' Get Channel value
                        Index = 0
                        EndSample = CInt((Folder(FID).File(FileIndex).LapData(Index2 + 1).LapTimes - Folder(FID).File(FileIndex).LapData(Index2).LapTimes) * Folder(FID).File(FileIndex).Channel(ChannelIndex).Frequency)
                        TempValue = GetReportValue(FileIndex, CShort(Index2), ChannelIndex, Index, EndSample, eData(Number).Report(0).Method)
                        tChar = FormatDPS(CShort(FileIndex), ChannelIndex, TempValue)
                    Else
                        tChar = " --- "
                    End If

                    WriteToExcel(CellRow, 7, tChar, False, "")


                    If ChannelIndex > -1 Then

                        ' when Reporting at the same time use AtSameSample
                        ' Assume that the channels are different size data
                        HoldTime = CInt(AtSameSample / Folder(FID).File(FileIndex).Channel(ChannelIndex).Frequency)
                        tChar = FormatTime(HoldTime)
                        WriteToExcel(CellRow, 4, tChar, False, "")

                        ' The event sample is mapped to the distance channel by dividing by the
                        ' frequency ratio. Sample 250 on a 100 Hz channel with a 20 Hz distance
                        ' channel gives 250 / 5 = 50.
                        If DistChannel <> -1 Then
                        'Get Equiv Distance channel Point
                        TimeBaseMultiply = Folder(FID).File(FileIndex).Channel(ChannelIndex).Frequency / Folder(FID).File(FileIndex).Channel(DistChannel).Frequency

                        ' The distance reading is shown as a whole number with at least two
                        ' digits.
                        tChar = Format(Folder(FID).File(FileIndex).LapData(Index2).Channel(DistChannel).CalData(CInt(AtSameSample / TimeBaseMultiply)), "00")
                        WriteToExcel(CellRow, 5, tChar, False, "")
                        End If

                    End If

                    CellRow = CellRow + 1
                End If
NextIndex2:
            Next Index2
            CellRow = CellRow + 2
        Next FileIndex
        eData(Number).LastCell = CellRow

        Exit Sub

THEEND:

    End Sub

    '=================================================================================
    '={ DolapReport                                                                   =
    '={  Run the reports for a current file                                          =
    '=================================================================================
    Public Sub DolapReport(ByVal Number As Short)
        ' Builds the Lap sheet. For each visible lap it walks the distance channel and, at every
        ' split boundary, writes the split label, the split time and each report channel's value
        ' over that split. The remainder of the lap is written as the final split.
        Dim FileIndex As Short
        Dim ChannelIndex As Short
        Dim DistChannel As Short
        Dim Index As Integer
        Dim Index2 As Short
        Dim Index3 As Short
        Dim StartSample As Integer
        Dim EndSample As Integer
        Dim ChannelValue As Integer
        Dim tChar As String
        Dim R As Short
        Dim C As Short
        Dim value As Short
        Dim HoldTime As Integer
        Dim TempValue As Single
        Dim CircuitDistance As Integer
        Dim SplitIndex As Short
        Dim LastSplit As Single
        Dim ThisSplit As Single
        Dim NewChan As Single
        Dim NumberOfChannels As Short
        Dim TimeBaseMultiply As Single
        Dim ReportChannel As Short
        Dim CellRow As Short

        On Error GoTo THEEND

        ' The first worksheet is renamed to Lap and reused.
        ws = wb.Worksheets(1)
        ws.Name = "Lap"

        ' LapCell carries over between lap reports in one pass, so only the first clears the sheet
        ' and later ones are appended below it.
        CellRow = LapCell
        Select Case CellRow
            Case STARTROW
                ws.Cells.Clear() ' Clear the entire sheet
        End Select

        ' As in the global report, used slots are counted and then columns take the first
        ' NumberOfChannels slots.
        NumberOfChannels = 0
        For FileIndex = 0 To MAXREPORTCHANNELS
            If InStr(1, eData(Number).Report(FileIndex).Channel, "empty") = 0 Then
                NumberOfChannels = NumberOfChannels + 1
            End If
        Next FileIndex

        ' Write Report Identifier
        tChar = "Lap Report (" & FID + 1 & ")"
        WriteToExcel(CellRow, 1, tChar, True, "")
        tChar = RTrim(eData(Number).Name)

        WriteToExcel(CellRow, 3, tChar, False, "")
        CellRow = CellRow + 2

        For FileIndex = 0 To Folder(FID).FileCount - 1


            WriteReportHeader(FileIndex, CellRow)
            CellRow = CellRow + 6

            WriteToExcel(CellRow, 1, "Lap", True, "")
            WriteToExcel(CellRow, 2, "Split", True, "")
            WriteToExcel(CellRow, 3, "Time", True, "")
            For ChannelIndex = 0 To NumberOfChannels - 1
                tChar = RTrim(eData(Number).Report(ChannelIndex).Channel)
                WriteToExcel(CellRow, 4 + ChannelIndex, tChar, True, "")
            Next ChannelIndex
            CellRow = CellRow + 1

            For ChannelIndex = 0 To NumberOfChannels - 1
                tChar = CurrentMethod(eData(Number).Report(ChannelIndex).Method)
                WriteToExcel(CellRow, 4 + ChannelIndex, tChar, True, "")
            Next ChannelIndex
            CellRow = CellRow + 2
            For Index2 = 0 To Folder(FID).File(FileIndex).LapCount - 1
                If Folder(FID).File(FileIndex).LapData(Index2).Hidden Then GoTo NextIndex2

                If (OnlyFastLaps = False) Or (OnlyFastLaps And (Index2 = Folder(FID).File(FileIndex).FastestLap)) Then
                    ' Lap and time
                    WriteToExcel(CellRow, 1, Format(Folder(FID).File(FileIndex).RaceLap + Index2, "000"), True, "")

                    ' Calibrate data and Distance
                    ' Identify Distance channel
                    DistChannel = Folder(FID).File(FileIndex).DistanceChannel
                    ' The distance channel is calibrated for this lap before its readings decide
                    ' the split boundaries.
                    CalibrateChannel(FileIndex, Index2, DistChannel)

                    SplitIndex = 0
                    ' This sets the lap's sample range on the distance channel. CircuitDistance is
                    ' the last sample index of the lap.
                    StartSample = CInt(Folder(FID).File(FileIndex).LapData(Index2).LapTimes * Folder(FID).File(FileIndex).Channel(DistChannel).Frequency)
                    EndSample = CInt(Folder(FID).File(FileIndex).LapData(Index2 + 1).LapTimes * Folder(FID).File(FileIndex).Channel(DistChannel).Frequency)
                    CircuitDistance = EndSample - StartSample - 1
                    ChannelValue = 0

                    For Index = 0 To CircuitDistance
                        ' The same boundary test as in DoSplitTimes, with the reading rounded by
                        ' CInt.
                        TempValue = CInt(Folder(FID).File(FileIndex).LapData(Index2).Channel(DistChannel).CalData(Index))
                        ' Did we pass the end of the current split
                        ' SplitSegments() = to the end of the split as measured from 0 or Start Line
                        ' LapData() = to the start of the laptimers
                        If TempValue >= SplitSegments(SplitIndex + 1) + Folder(FID).File(FileIndex).LapData(Index2).Distances Then
                            ' Yes,
                            ' Save the info
                            ' Write the data to the interface
                            ' Figure out interpolated split time and prorate it back
                            ' how much is in one sample...we use the split point and the one left at the end
                            ' Interpolate
                            R = 2
                            ' Split labels here count from S0, while the Splits sheet counts from
                            ' S1.
                            WriteToExcel(CellRow, R, "S" & CStr(SplitIndex), False, "")
                            R = 3

                            ' Split time is a whole number of samples divided by frequency, with
                            ' no interpolation and no scaling to the lap time.
                            HoldTime = CInt((Index - ChannelValue) / Folder(FID).File(FileIndex).Channel(DistChannel).Frequency)
                            tChar = FormatTime(HoldTime)
                            WriteToExcel(CellRow, R, tChar, False, "")

                            ' output in reorted order
                            R = 4
                            'Iterate thru the report channels to output correctly
                            For ChannelIndex = 0 To NumberOfChannels - 1

                                ReportChannel = FindChannelIndex(FID, CShort(FileIndex), eData(Number).Report(ChannelIndex).Channel)
                                If ReportChannel <> -1 Then

                                    ' Synchronize channels as required for report
                                    CalibrateChannel(FileIndex, Index2, ReportChannel)

                                    'Get Equiv Distance Time Base
                                    ' Same as Calibrate routine Issue is I go from higher to lower
                                    TimeBaseMultiply = Folder(FID).File(FileIndex).Channel(ReportChannel).Frequency / Folder(FID).File(FileIndex).Channel(DistChannel).Frequency
                                    ' The split's sample bounds are converted from the distance
                                    ' channel to the report channel by the frequency ratio.
                                    ' Samples 40 to 240 at 20 Hz become 200 to 1200 at 100 Hz.
                                    TempValue = GetReportValue(FileIndex, Index2, ReportChannel, CInt(ChannelValue * TimeBaseMultiply), CInt(Index * TimeBaseMultiply), eData(Number).Report(ChannelIndex).Method)

                                    tChar = FormatDPS(CShort(FileIndex), ReportChannel, TempValue)

                                Else
                                    tChar = " --- "
                                End If

                                WriteToExcel(CellRow, R, tChar, False, "")
                                R = R + 1
                            Next ChannelIndex
                            CellRow = CellRow + 1

                            ' Now do the Entry sample
                            ChannelValue = Index
                            ' The next split starts at this boundary sample.
                            SplitIndex += 1
                            ' After SplitCount - 1 boundaries, the last split runs from here to
                            ' the end of the lap. It is written in the same way, and the sample
                            ' loop then ends.
                            If SplitIndex = SplitCount - 1 Then
                                ' Write out partial split
                                R = 2
                                WriteToExcel(CellRow, R, "S" & CStr(SplitIndex), False, "")
                                R = 3
                                HoldTime = CInt((CircuitDistance - ChannelValue) / Folder(FID).File(FileIndex).Channel(DistChannel).Frequency)
                                tChar = FormatTime(HoldTime)
                                WriteToExcel(CellRow, R, tChar, False, "")

                                ' output in reorted order
                                R = 4
                                'Iterate thru the report channels to output correctly
                                For ChannelIndex = 0 To NumberOfChannels - 1
                                    ReportChannel = FindChannelIndex(FID, CShort(FileIndex), eData(Number).Report(ChannelIndex).Channel)
                                    If ReportChannel <> -1 Then

                                        ' Synchronize channels as required for report
                                        CalibrateChannel(FileIndex, Index2, ReportChannel)

                                        'Get Equiv Distance Time Base
                                        ' Same as Calibrate routine Issue is I go from higher to lower
                                        TimeBaseMultiply = Folder(FID).File(FileIndex).Channel(ReportChannel).Frequency / Folder(FID).File(FileIndex).Channel(DistChannel).Frequency
                                        ' The final split's range ends at the lap's last sample.
                                        TempValue = GetReportValue(FileIndex, Index2, ReportChannel, CInt(ChannelValue * TimeBaseMultiply), CInt(CircuitDistance * TimeBaseMultiply), eData(Number).Report(ChannelIndex).Method)

                                        tChar = FormatDPS(CShort(FileIndex), ReportChannel, TempValue)

                                        ' Done.

                                    Else
                                        tChar = " --- "
                                    End If

                                    WriteToExcel(CellRow, R, tChar, False, "")

                                    R = R + 1
                                Next ChannelIndex
                                CellRow = CellRow + 1
                                Exit For
                            End If 'SplitIndex
                        End If
                    Next Index
                End If
NextIndex2:
            Next Index2
            CellRow = CellRow + 2
        Next FileIndex

        ' Saving the cursor lets the next lap report in the same pass continue below this one.
        LapCell = CellRow

        Exit Sub

THEEND:

    End Sub

    '=================================================================================
    '={ WriteReportHeader                                                             =
    '={  Writes the report header to the Lap file                                    =
    '*=================================================================================
    Public Sub WriteReportHeader(ByVal i As Short, ByVal r As Short)
        ' Writes five rows starting at row r, with bold labels in columns 1 and 4 and values in
        ' columns 2 and 5. Callers advance by 6 rows to leave a blank row after it.
        Dim tChar As String

        ' An error skips the rest of the header, and the caller carries on.
        On Error GoTo homer

        ' File Name
        WriteToExcel(r, 1, "Date:", True, "")
        WriteToExcel(r, 2, " " & Folder(FID).File(i).FileDate, False, "")

        WriteToExcel(r, 4, "Engine:", True, "")
        WriteToExcel(r, 5, RTrim(Folder(FID).File(i).EngineName), False, "")

        WriteToExcel(r + 1, 1, "Outing:", True, "")
        WriteToExcel(r + 1, 2, Folder(FID).File(i).SessionInfo, False, "")

        WriteToExcel(r + 1, 4, "Number:", True, "")
        WriteToExcel(r + 1, 5, "E" & Folder(FID).File(i).EngineNumber, False, "")

        WriteToExcel(r + 2, 1, "Driver:", True, "")
        WriteToExcel(r + 2, 2, Folder(FID).File(i).Driver, False, "")

        WriteToExcel(r + 2, 4, "Comment:", True, "")
        WriteToExcel(r + 2, 5, Folder(FID).File(i).Comment1, False, "")

        WriteToExcel(r + 3, 1, "Chassis:", True, "")
        WriteToExcel(r + 3, 2, Folder(FID).File(i).CarName, False, "")

        WriteToExcel(r + 4, 1, "Track:", True, "")
        WriteToExcel(r + 4, 2, Folder(FID).File(i).Track, False, "")

        Exit Sub

homer:
        Exit Sub

    End Sub

    '=================================================================================
    '={ OpenExcelReports                                                              =
    '={  Open Excel to write the report                                               =
    '=================================================================================
    Public Sub OpenExcelReports()
        ' Starts Excel once per session and opens the template workbook, or adds a new workbook
        ' when the file is missing. ErrorCount limits how often the handler retries.
        Dim ErrorCount As Short = 0


        On Error GoTo ErrorHand

        If ExcelReportName <> "" Then
            If Not ExcelLoaded Then

                ' CreateObject starts a new Excel instance through late binding. The instance is
                ' made visible and its version and path are recorded.
                xl = CreateObject("excel.application")
                xl.Visible = True
                ExcelVersion = xl.Version & " - " & xl.Path

                If FileExists(ExcelReportName) Then
                    ' The third argument opens the workbook for editing, and the seventh ignores
                    ' any read-only recommendation in the file.
                    wb = xl.Workbooks.Open(ExcelReportName, , False, , , , True)
                Else
                    wb = xl.Workbooks.Add
                End If
                ' The flag is set only after a workbook exists, so a failed open leaves reports
                ' disabled.
                ExcelLoaded = True
                System.Windows.Forms.Application.DoEvents()
            End If
        Else
            MsgBox("Error : Report Template not found", MsgBoxStyle.Exclamation, "Open Reports")
        End If
        Exit Sub

ErrorHand:
        ' Error 282 is retried up to 15 times, yielding to the message loop each time. Resume runs
        ' the failing line again.
        If (Err.Number = 282) And (ErrorCount < 15) Then
            ErrorCount = ErrorCount + 1
            System.Windows.Forms.Application.DoEvents()
            Resume
        End If
        ' Other errors show the alert dialog unless the user has chosen not to be asked again.
        If Not ReportDoNotWarn Then
            Alert.Caption = "Open Reports"
            Alert.Label = "Error: " & Err.Number & " -  " & Err.Description
            My.Forms.frmAlert.ShowDialog()
            If Alert.DontAsk Then ReportDoNotWarn = True
        End If
        ' If no workbook was obtained, the half-started Excel instance is shut down.
        If Not ExcelLoaded Then QuitUnloadedExcel()


    End Sub
    ''' <summary>
    ''' Quits the Excel instance if one was created, ignoring any error, and drops the reference so
    ''' the next open starts fresh.
    ''' </summary>
    Private Sub QuitUnloadedExcel()
        Try
            If xl IsNot Nothing Then xl.Quit()
        Catch
        End Try
        xl = Nothing
    End Sub
    '=================================================================================
    '={ WriteToExcel                                                                  =
    '={  Writes to and Clears the Excel template cell: row and col                     =
    '=================================================================================
    Public Function WriteToExcel(ByVal row As Short, ByVal col As Short, ByVal txt As String, ByVal fg As Boolean, ByVal colr As String) As Boolean

        ' Writes text to cell (row, col) of the current ws and sets its bold state, so writing
        ' empty text with fg True leaves a bold blank cell. A color is applied only when colr is
        ' non-empty; every caller here passes an empty string. Errors, such as ws being Nothing,
        ' are swallowed. The return value is never assigned, so it is always False.
        On Error GoTo NotOpen
        ra = ws.Cells(row, col)
        ra.Value = txt
        ra.Font.Bold = fg
        If colr <> "" Then
            ra.Font.Color = colr
        End If
        Exit Function

NotOpen:

    End Function

End Module
