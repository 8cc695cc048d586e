' Turns text formulas into math channels computed over lap data. LoadMathChannels reads Name[ID] =
' formula lines from MATHCHL.DEF. ProcessMathStrings splits them, ReplaceChannels and
' ReplaceConstants swap labels for $nnn/@nnn tags and numbers, and PostfixConversion stores each
' result as postfix records in a file's MathFn. CalibrateMathValue walks one record, pushing a
' column of samples onto the shared MathCV array for each operand and letting ProcessOperator fold
' the top columns. Math channel references recurse through NestedMathChannel to NestedMathChannel8
' on the same stack. StackIndex, MathCV, MathData, Constant and Operator_Renamed are module state
' that all of these share.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module modMath
    ''' <summary>
    ''' Sizes the Constant array and caps how many lines LoadGlobalConstants reads from
    ''' CONSTANT.DEF, counting the header and skipped lines.
    ''' </summary>
    Public Const MAXCONSTANTS As Short = 512
    ' Max. elements on stack
    Public Const MAXSTACKSIZE As Short = 128
    ' Index location of first non-math function in Operator array
    Public Const OPERATORSTART As Short = 22
    ' Identifier numbers
    Public Const IDSTDCHANNEL As Short = 0
    ''' <summary>
    ''' IDSTDCHANNEL, IDMATHCHANNEL, IDNUMERIC and IDOPERATOR are the PostfixRecord.Type codes.
    ''' PostfixConversion turns a "$" tag into IDSTDCHANNEL and an "@" tag into IDMATHCHANNEL.
    ''' </summary>
    Public Const IDMATHCHANNEL As Short = 1
    Public Const IDNUMERIC As Short = 2
    Public Const IDOPERATOR As Short = 3
    ''' <summary>
    ''' A channel with this ChannelID makes the Delta operator take the DoDeltaTime path.
    ''' ReplaceChannels tags a channel "@" only when its ChannelID is above ELAPSEDTIMEID + 1, which
    ''' holds for the math slots (1026 and up).
    ''' </summary>
    Public Const ELAPSEDTIMEID As Integer = 1024

    ' Minimum reset value
    Public Const RESETMINVALUE As Double = -4294967296.0#
    ' Maximum reset value
    Public Const RESETMAXVALUE As Double = 4294967296.0#

    ' Math definition
    Structure MathDefinition
        ' Name of math channel
        <VBFixedString(32)> Public Name As String
        ' Channel Identifier
        Public ID As Short
        ' Actual math function
        Public FullString As String
        ''' <summary>
        ''' Formula text after the "=". It gets a leading space when it opens with a function name.
        ''' </summary>
        Public MathString As String
        Public Converted As String
    End Structure

    ''' <summary>
    ''' One postfix token. Value is a three-digit channel index, the text of a number, or an
    ''' operator or function name, and Type says which of these it is.
    ''' </summary>
    Structure PostfixRecord
        ' Value
        Public Value As String
        ' ID Type
        Public Type As Short
    End Structure
    ''' <summary>
    ''' Postfix program of one math channel for one file. Dimensions is the number of valid Fn
    ''' entries and is 0 when conversion failed.
    ''' </summary>
    Structure MathRecord
        ''' <summary>
        ''' Fn holds indexes 0 to MAXSTACKSIZE, so one formula can produce at most 129 tokens.
        ''' </summary>
        <VBFixedArray(128)> Public Fn() As PostfixRecord
        ' Dimensions of MathFn array
        Public Dimensions As Short
        ' Sample Rate at which this math channel is set
        Public SampleRate As Single

        ''' <summary>
        ''' Array fields of a structure start unallocated, so this must run (CreateMathChannels
        ''' calls it) before PostfixConversion writes Fn.
        ''' </summary>
        Public Sub Initialize()
            ReDim Fn(MAXSTACKSIZE)
        End Sub
    End Structure

    Structure ConstantRecord
        ''' <summary>
        ''' Fixed at 32 characters in binary records, so labels read back with trailing padding and
        ''' are compared after RTrim.
        ''' </summary>
        <VBFixedString(32)> Public Label As String
        ''' <summary>
        ''' Kept as text. ReplaceConstants turns it into a number with Val when it substitutes it.
        ''' </summary>
        Public Value As String
    End Structure

    ''' <summary>
    ''' Header of the outing-constants block in a data file, found at StartOfConstants. Name carries
    ''' the marker that LoadOutingConstants checks, and Number is the count of ConstantRecord
    ''' entries that follow.
    ''' </summary>
    Structure ConstantsHeader
        <VBFixedString(32)> Public Name As String
        Public Number As Short
        ''' <summary>
        ''' Padding that keeps the header a fixed size on disk.
        ''' </summary>
        <VBFixedString(94)> Public Spare As String
    End Structure

    ' Total number of temporary math channels
    Public TempMathChannels As Short
    ' Total number of temporary channels
    Public TempChannels As Short
    ' Array of temp math definitions
    Public TempMathData(256) As MathDefinition
    ' Array of temp math labels
    Public TempMathLabels(256) As String
    ' Array of temp labels
    Public TempLabels(256) As String
    ' Array of converted math channels
    Public TempMath(256) As String

    ' Global math functions
    ' ---------------------
    ' Number of accepted operators
    Public NumberOperators As Short
    ''' <summary>
    ''' Number of loaded math definitions, so MathData entries 0 to MathChannels - 1 are valid. Math
    ''' slot i of a file lies at channel StandardChannels + RacepakChannels + 2 + i.
    ''' </summary>
    Public MathChannels As Short
    ' Array of math definitions
    Public MathData() As MathDefinition
    ' List of accepted operators
    Public Operator_Renamed() As String
    ''' <summary>
    ''' Global constants from CONSTANT.DEF. Only entries 0 to GlobalConstants - 1 are filled.
    ''' </summary>
    Public Constant() As ConstantRecord
    ''' <summary>
    ''' Count of valid Constant entries, reset to zero by each LoadGlobalConstants.
    ''' </summary>
    Public GlobalConstants As Short
    ''' <summary>
    ''' Number of constant records given in the last outing header read. SaveOutingConstants writes
    ''' this many records.
    ''' </summary>
    Public OutingConstants As Short

    ' Global Math Channel Variables
    ' -----------------------------
    ' Stack Array
    Public MathStack() As String
    ' Local parenthesis array
    Public Parenthesis() As Short
    ' Last integral value
    Public LastIntegral As Single
    ' Temporary data array for math values
    Public MathCV(,) As Single
    ' Current index into math stack
    Public StackIndex As Short
    ' If True, channels changed that are in stack
    Public MathChanged As Boolean
    ' Suppress multiple prompts in Eval command
    Public MathDoNotWarn As Boolean

    ' Does data processing of delta time channels
    Public Sub DoDeltaTime(ByVal ID As Short, ByVal lap As Short, ByVal Samples As Integer)

        Dim i As Single
        Dim point As Short
        Dim CurrentVelocityMCH As Single
        Dim DatumVelocityMCH As Single
        Dim Multiplier As Single
        Dim fileID As Short
        Dim channel As Short
        Dim DatumChannel As Short
        Dim j As Integer
        Dim k As Integer
        Dim Scale As Integer
        Dim Difference As Single
        Dim Start As Integer
        Dim temp As Single

        ' Any failure ends the sub with a beep and keeps the rows already written to the column.
        On Error GoTo ErrorHandler

        ' This routine calculates the value of one channel (Current) time minus
        ' another channel (datum)  using distance as a common axis

        channel = Folder(FID).File(ID).DistanceChannel
        ' Both distance channels are calibrated first because the loops below read their CalData.
        CalibrateChannel(ID, lap, channel)
        ' Datum values come from file DatumID, lap DatumLap, of the same folder, using that file's
        ' own distance channel.
        DatumChannel = Folder(FID).File(Folder(FID).DatumID).DistanceChannel
        CalibrateChannel(Folder(FID).DatumID, Folder(FID).DatumLap, DatumChannel)

        ' Find size of datum array
        Scale = UBound(Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(DatumChannel).CalData) - 1

        ' Start carries the datum index of the last match forward, so each search resumes there
        ' instead of at 0. This relies on both distance traces never decreasing, and it keeps the
        ' whole pass linear.
        Start = 0
        ' Find synchro distance for datum
        For j = 0 To Samples - 1
            ' Distance of current sample j, measured from the lap's Distances value.
            CurrentVelocityMCH = Folder(FID).File(ID).LapData(lap).Channel(channel).CalData(j) - Folder(FID).File(ID).LapData(lap).Distances

            point = Start
            ' k stops at Scale, one below the last datum index, because a match reads CalData(k +
            ' 1).
            For k = point To Scale
                DatumVelocityMCH = Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(DatumChannel).CalData(k) - Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Distances
                ' The first datum sample at or past the current distance is the match. If no datum
                ' sample reaches it, row j of the column is not written.
                If DatumVelocityMCH >= CurrentVelocityMCH Then
                    Difference = Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(DatumChannel).CalData(k + 1) - Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(DatumChannel).CalData(k)
                    If Difference > 0 Then
                        ' Multiplier is the fraction of one datum step by which the match
                        ' overshoots. Example: current sample j = 50 at distance 100, with datum k
                        ' = 48 at 102 and k = 49 at 105, gives Difference 3, Multiplier 0.667 and
                        ' temp = (50 - 48 + 0.667) * 0.1 = 0.267.
                        Multiplier = (DatumVelocityMCH - CurrentVelocityMCH) / Difference
                        temp = ((j - k) + Multiplier) * 0.1
                    Else
                        ' A flat datum step would divide by zero, so only the whole-sample
                        ' difference is used.
                        temp = (j - k) * 0.1
                    End If
                    ' The result overwrites the top MathCV column, which is the operand of the
                    ' Delta operator.
                    MathCV(j, StackIndex - 1) = temp
                    Start = k
                    Exit For
                End If
            Next k
        Next j

        Exit Sub

ErrorHandler:
        Beep()

    End Sub

    ''' <summary>
    ''' Filters the top column of MathCV with channel ch's filter settings. Rows 0 to s - 1 are copied
    ''' into pCalData, the filter runs, and the same rows are copied back. FilterType 0, or any type
    ''' above 5, leaves the column untouched.
    ''' </summary>
    Public Sub DoNestedFilter(ByVal ID As Short, ByVal ch As Short, ByVal s As Integer)
        Dim j As Integer

        ' An error inside a filter exits quietly and skips the copy back, so the column keeps its
        ' unfiltered values.
        On Error GoTo ErrorHandler

        If Folder(FID).File(ID).Channel(ch).FilterType <> 0 Then

            ' The filter routines receive only ID and ch, so the column reaches them through the
            ' shared pCalData buffer, which must hold at least s entries.
            For j = 0 To s - 1
                pCalData(j) = MathCV(j, StackIndex - 1)
            Next j

            Select Case Folder(FID).File(ID).Channel(ch).FilterType
                Case 0
                    Exit Sub
                Case 1
                    SmoothFilter(ID, ch)
                Case 2, 3
                    LowPassFilter(ID, ch)
                Case 4, 5
                    BandPassFilter(ID, ch)
                Case Else
                    Exit Sub
            End Select

            For j = 0 To s - 1
                MathCV(j, StackIndex - 1) = pCalData(j)
            Next j

        End If

        Exit Sub

ErrorHandler:

    End Sub

    ' Enable math channels in the channel data structures as they are undefined
    Public Sub EnableMathChannels(ByVal ID As Short)

        Dim channel As Short
        Dim mch As Short
        Dim start As Short
        Dim i As Short
        Dim Temp As String

        On Error GoTo ErrorHandler

        ' Initialize sample rates for math channels to read an actual channel
        For i = 0 To MathChannels - 1
            ' Every math slot starts at 0.001. A formula with no "$" or "@" references keeps that
            ' value.
            Folder(FID).File(ID).Channel(Folder(FID).File(ID).StandardChannels + Folder(FID).File(ID).RacepakChannels + 2 + i).Frequency = 0.001
        Next i

        ' Pass 0 scans the converted formula for "$" standard channel tags and pass 1 scans it for
        ' "@" math channel tags. In pass 1 a referenced math slot has the frequency set for it in
        ' pass 0 or earlier in pass 1.
        For start = 0 To 1

            For i = 0 To MathChannels - 1

                ' Converted must already be filled by ConvertMathStrings, or no references are
                ' found.
                Temp = MathData(i).Converted
                ' Pass 0 starts from 1, and each pass lowers the rate to the slowest channel found,
                ' so pass 1 keeps the rate of the recorded channels.
                If start = 0 Then Folder(FID).File(ID).MathFn(i).SampleRate = 1

                ' mch is the InStr start position here. Below, it briefly holds the referenced
                ' channel index before being moved past the tag.
                mch = 1

nextChannel:


                If start = 0 Then
                    channel = InStr(mch, Temp, "$")
                Else
                    channel = InStr(mch, Temp, "@")
                End If
                If channel > 0 Then
                    ' The three digits after the tag are the channel index written by
                    ' ReplaceChannels, so "$017" refers to channel 17.
                    mch = Val(Mid(Temp, channel + 1, 3))
                    If Folder(FID).File(ID).Channel(mch).Frequency > 0 Then
                        ' SampleRate keeps the smallest referenced frequency: references at 0.01
                        ' and 0.002 leave 0.002, and the slot's Frequency follows it.
                        If Folder(FID).File(ID).Channel(mch).Frequency < Folder(FID).File(ID).MathFn(i).SampleRate Then
                            Folder(FID).File(ID).MathFn(i).SampleRate = Folder(FID).File(ID).Channel(mch).Frequency
                        End If
                        Folder(FID).File(ID).Channel(Folder(FID).File(ID).StandardChannels + Folder(FID).File(ID).RacepakChannels + 2 + i).Frequency = Folder(FID).File(ID).MathFn(i).SampleRate

                    Else
                        ' A reference to a channel with no positive frequency sets the math slot's
                        ' Frequency to 0 and skips the formula's remaining references for this
                        ' pass.
                        Folder(FID).File(ID).Channel(Folder(FID).File(ID).StandardChannels + Folder(FID).File(ID).RacepakChannels + 2 + i).Frequency = 0
                        GoTo NextMath
                    End If
                    ' Resume the search just past the four-character tag.
                    mch = channel + 4
                    GoTo nextChannel
                End If

NextMath:


            Next i
        Next start

        Exit Sub

ErrorHandler:

    End Sub

    ' Load settings for global constants
    Public Sub LoadGlobalConstants()

        Dim cn As Short
        Dim FileName As String
        Dim ch As Short
        Dim j As Short
        Dim i As Short
        Dim Buffer As String
        Dim msg As String

        On Error GoTo ErrorHandler

        cn = FreeFile()

        FileName = SetupDirectory & "\" & "CONSTANT.DEF"

        ' Constant is rebuilt on each load, so earlier entries are discarded. When the file is
        ' missing, GlobalConstants stays 0 and later constant lookups find nothing.
        ReDim Constant(MAXCONSTANTS)

        ch = 0
        Buffer = ""
        GlobalConstants = 0
        If FileExists(FileName) Then
            FileOpen(cn, FileName, OpenMode.Input)
            ' At most MAXCONSTANTS reads are made, so lines beyond that count are ignored.
            For i = 0 To MAXCONSTANTS - 1
                If Not EOF(cn) Then
                    ' The header written by SaveGlobalConstants contains "EFI Global Constants"
                    ' and is skipped below.
                    Input(cn, Buffer)
                    ' Compare string
                    If InStr(Buffer, "EFI Global Constants") > 0 Then
                        ' Do nothing
                    Else
                        ' A line counts only when "=" follows at least one character. Example:
                        ' "Gear = 4.1" gives Label "Gear " (the trailing space is kept and trimmed
                        ' at compare time) and Value "4.1".
                        ch = InStr(Buffer, "=")
                        If ch > 1 Then
                            Constant(GlobalConstants).Label = Left(Buffer, ch - 1)
                            Constant(GlobalConstants).Value = LTrim(Right(Buffer, Len(Buffer) - ch))
                            GlobalConstants = GlobalConstants + 1
                        End If
                    End If
                Else
                    Exit For
                End If
            Next i
            FileClose(cn)
        End If
        ' The message is logged whether or not the file existed.
        msg = ">Loading Global Constants"
        frmMDIForm.lstMessages.Items.Add(msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1


        Exit Sub

ErrorHandler:

        MsgBox("Error loading constant definitions", MsgBoxStyle.Exclamation + VB.MsgBoxStyle.OKOnly, "Load Constants")

    End Sub

    ' Find the outing constants and load into the channel structures.
    Public Sub LoadOutingConstants(ByVal ID As Short, ByVal FileNumber As Short)

        Dim Constants As ConstantRecord
        Dim Data As ConstantsHeader
        Dim j As Integer
        Dim i As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Each file starts from a copy of the global constants, so labels missing from the outing
        ' block keep their global values.
        ReDim Folder(FID).File(ID).Constants_Renamed(GlobalConstants)

        For i = 0 To GlobalConstants - 1
            Folder(FID).File(ID).Constants_Renamed(i).Label = Constant(i).Label
            Folder(FID).File(ID).Constants_Renamed(i).Value = Constant(i).Value
        Next i

        j = Folder(FID).File(ID).StartOfConstants
        ' FileNumber must already be open on the data file in a mode that allows Seek and FileGet.
        ' The block starts at StartOfConstants.
        Seek(FileNumber, j)
        FileGet(FileNumber, Data)
        ' Only a header whose Name contains the marker is read further. Otherwise the file keeps
        ' the global values and OutingConstants is unchanged.
        If InStr(Data.Name, "V9.00 Outing Constants") > 0 Then
            OutingConstants = Data.Number
            For i = 0 To OutingConstants - 1
                FileGet(FileNumber, Constants)
                ' Outing values override global ones by label after RTrim. A record whose label
                ' matches no global constant is read and dropped, and if global labels repeat,
                ' only the first match is updated.
                For k = 0 To GlobalConstants - 1
                    If RTrim(Folder(FID).File(ID).Constants_Renamed(k).Label) = RTrim(Constants.Label) Then
                        Folder(FID).File(ID).Constants_Renamed(k).Value = Constants.Value
                        Exit For
                    End If
                Next k
            Next i
        End If

ErrorHandler:

    End Sub

    ' Determine ID of operator selected
    Public Sub LoadOperators()

        ' Math functions, fixed
        NumberOperators = 37
        ' NumberOperators is the upper bound, so the array holds 38 names, indexes 0 to 37.
        ReDim Operator_Renamed(NumberOperators)
        ' Indexes 0 to OPERATORSTART are function names that ProcessMathStrings looks for at the
        ' start of a formula, and 23 to 37 are infix operators. Names are matched case-sensitively
        ' and must be spelled as in the Case labels of ProcessOperator.
        Operator_Renamed(0) = "ABS"

        Operator_Renamed(1) = "ACos"
        Operator_Renamed(2) = "ASin"
        Operator_Renamed(3) = "ATan"
        Operator_Renamed(4) = "Avg"
        Operator_Renamed(5) = "Ceil"
        Operator_Renamed(6) = "Cos"

        Operator_Renamed(7) = "Delta"
        Operator_Renamed(8) = "Deriv"

        Operator_Renamed(9) = "Exp"

        Operator_Renamed(10) = "Floor"

        Operator_Renamed(11) = "Gate_Avg"

        Operator_Renamed(12) = "Integ"

        Operator_Renamed(13) = "Ln"
        Operator_Renamed(14) = "Log"

        Operator_Renamed(15) = "Max"
        Operator_Renamed(16) = "Min"
        Operator_Renamed(17) = "Not"

        Operator_Renamed(18) = "Sin"
        Operator_Renamed(19) = "Sqrt"

        Operator_Renamed(20) = "Tan"

        Operator_Renamed(21) = "Start"
        Operator_Renamed(22) = "End"

        ' Math operators, fixed
        Operator_Renamed(23) = "+"
        Operator_Renamed(24) = "-"
        Operator_Renamed(25) = "*"
        Operator_Renamed(26) = "/"
        Operator_Renamed(27) = "^"

        Operator_Renamed(28) = ">="
        Operator_Renamed(29) = ">"
        Operator_Renamed(30) = "<="

        Operator_Renamed(31) = "<"
        Operator_Renamed(32) = "&"
        Operator_Renamed(33) = "|"

        Operator_Renamed(34) = "#"
        Operator_Renamed(35) = "%"

        ' = and != compare floating values for exact equality in ProcessOperator.
        Operator_Renamed(36) = "="
        Operator_Renamed(37) = "!="


    End Sub

    ''' <summary>
    ''' Linear exact-match search over indexes 0 to NumberOperators. A name not in the list returns
    ''' 0, the same result as "ABS".
    ''' </summary>
    Public Function OperatorID(ByVal txt As String) As Short

        Dim i As Short

        For i = 0 To NumberOperators
            If Operator_Renamed(i) = txt Then
                OperatorID = i
                Exit For
            End If
        Next i

    End Function

    ' Convert the general math functions into strings with channel numbers
    Public Sub ConvertMathStrings(ByVal ID As Short)

        Dim lvl As Short
        Dim tempStr As String

        On Error GoTo ErrorHandler

        ' ReplaceConstants works on text whose channel labels are already tags, and
        ' PostfixConversion reads the Converted text stored just before it, so these steps keep
        ' this order for each definition.
        For lvl = 0 To MathChannels - 1
            tempStr = MathData(lvl).MathString
            tempStr = ReplaceChannels(ID, tempStr)
            ' Either replace function returns an empty string on error, which leaves Converted
            ' empty for this definition.
            tempStr = ReplaceConstants(ID, tempStr)
            MathData(lvl).Converted = tempStr
            PostfixConversion(ID, lvl)
        Next lvl

        Exit Sub

ErrorHandler:

    End Sub

    ' Do operator
    Public Sub ProcessOperator(ByVal ID As Integer, ByVal lap As Short, ByVal Operator_Renamed As String, ByVal ch As Short, ByVal Samples As Integer, ByVal mch As Short)

        Dim Maximum As Single
        Dim Minimum As Single
        Dim Integration As Single
        Dim f As Single
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim k As Integer
        Dim Multiplier As Single
        Dim Scale As Single
        Dim channel As Short
        Dim fileID As Short

        On Error GoTo ErrorHandler

        ' Binary operators first lower StackIndex by one, then combine column StackIndex - 1 (left
        ' operand) with column StackIndex (right operand) sample by sample, leaving the result in
        ' the lower column. Unary operators and functions rewrite the top column in place.
        Select Case Operator_Renamed
            Case "+"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) + MathCV(i, StackIndex)
                Next i
            Case "-"
                ' With only one column on the stack, "-" negates it, so a formula such as "-x"
                ' works.
                If StackIndex > 1 Then
                    StackIndex = StackIndex - 1
                    For i = 0 To Samples - 1
                        MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) - MathCV(i, StackIndex)
                    Next i
                Else
                    ' Unary operator
                    For i = 0 To Samples - 1
                        MathCV(i, StackIndex - 1) = -MathCV(i, StackIndex - 1)
                    Next i
                End If
            Case "*"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) * MathCV(i, StackIndex)
                Next i
            Case "/"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    ' Division by zero yields 0 for that sample instead of infinity.
                    If MathCV(i, StackIndex) <> 0 Then
                        MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) / MathCV(i, StackIndex)
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "^"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) ^ MathCV(i, StackIndex)
                Next i
            ' Comparisons store 1 for true and 0 for false, so their results can feed &, | and #.
            Case ">"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case ">="
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) >= MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "<"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) < MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "<="
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) <= MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            ' And, Or and Xor on Single values round each operand to a whole Long and combine them
            ' bit by bit. So 1 & 1 gives 1 and 0 | 1 gives 1, matching the 0/1 comparison results.
            Case "&"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) And MathCV(i, StackIndex)
                Next i
            Case "|"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) Or MathCV(i, StackIndex)
                Next i
            Case "#"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) Xor MathCV(i, StackIndex)
                Next i
            ' Mod on Single keeps fractional remainders, so 7.5 % 2 gives 1.5.
            Case "%"
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) Mod MathCV(i, StackIndex)
                Next i
            Case "="
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) = MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "!="
                StackIndex = StackIndex - 1
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) <> MathCV(i, StackIndex) Then
                        MathCV(i, StackIndex - 1) = 1
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "ABS"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Abs(MathCV(i, StackIndex - 1))
                Next i
            Case "ACos"
                For i = 0 To Samples - 1
                    ' The result is 0 to π; when |x| > 1 it is NaN.
                    MathCV(i, StackIndex - 1) = Math.Acos(MathCV(i, StackIndex - 1))
                Next i
            Case "ASin"
                For i = 0 To Samples - 1
                    ' Arcsine is computed as atan(x / sqrt(1 - x²)) for |x| < 1. At |x| = 1 the
                    ' division gives infinity, so the result is ±π/2.
                    MathCV(i, StackIndex - 1) = Math.Atan(MathCV(i, StackIndex - 1) / Math.Sqrt(1 - Math.Pow(MathCV(i, StackIndex - 1), 2)))
                Next i
            Case "ATan"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Atan(MathCV(i, StackIndex - 1))
                Next i
            Case "Cos"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Cos(MathCV(i, StackIndex - 1))
                Next i
            Case "Deriv"
                ' The loop stops at Samples - 3 but reads row i + 3, which reaches row Samples;
                ' that row exists because columns are sized 0 to s. Rows Samples - 2 and Samples -
                ' 1 keep their input values. Overwriting row i does not disturb later steps, which
                ' read only higher rows.
                For i = 0 To Samples - 3
                    f = MathCV(i + 3, StackIndex - 1) - MathCV(i, StackIndex - 1)
                    ' Difference across three samples times 333 times the frequency of channel ch,
                    ' the index set by the calling loop's last channel token. Example: rows valued
                    ' 10 and 16 three apart, with Frequency 0.01, give 6 * 333 * 0.01 = 19.98.
                    MathCV(i, StackIndex - 1) = f * 333 * Folder(FID).File(ID).Channel(ch).Frequency
                Next i
            Case "Delta"
                ' Without a datum file (DatumID = -1) the column is zeroed.
                If Folder(FID).DatumID <> -1 Then
                    If Folder(FID).File(ID).Channel(ch).ChannelID = ELAPSEDTIMEID Then
                        ' DoDeltaTime replaces the top column with the distance-matched time
                        ' difference against the datum lap.
                        DoDeltaTime(ID, lap, Samples)
                        ' When AutoFilterET is set, the result channel mch gets filter type 1 with
                        ' 5 points.
                        If AutoFilterET Then
                            Folder(FID).File(ID).Channel(mch).FilterType = 1
                            Folder(FID).File(ID).Channel(mch).FilterPoints = 5
                        End If

                    Else

                        ' The datum channel is found by TagID. When the datum file has no such
                        ' channel, the column is zeroed below.
                        channel = FindChannelIndex(FID, Folder(FID).DatumID, Folder(FID).File(ID).Channel(ch).TagID)
                        If channel <> -1 Then
                            ' Scale maps a sample of this channel onto the datum channel's rate,
                            ' with fractional indexes rounded. Example: datum 0.002 over current
                            ' 0.001 gives 2, so sample 10 subtracts datum row 20.
                            Scale = Folder(FID).File(Folder(FID).DatumID).Channel(channel).Frequency / Folder(FID).File(ID).Channel(ch).Frequency
                            CalibrateChannel(Folder(FID).DatumID, Folder(FID).DatumLap, channel)

                            n = UBound(Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(channel).CalData)

                            ' Samples past the end of the datum lap have no datum value and are 0.
                            For i = 0 To Samples - 1
                                If CInt(i * Scale) <= n Then
                                    MathCV(i, StackIndex - 1) = MathCV(i, StackIndex - 1) - Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).Channel(channel).CalData(i * Scale)
                                Else
                                    MathCV(i, StackIndex - 1) = 0
                                End If
                            Next i

                        Else
                            For i = 0 To Samples - 1
                                MathCV(i, StackIndex - 1) = 0
                            Next i
                        End If
                    End If
                Else
                    For i = 0 To Samples - 1
                        MathCV(i, StackIndex - 1) = 0
                    Next i
                End If

            Case "Exp"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Exp(MathCV(i, StackIndex - 1))
                Next i
            Case "Integ"
                ' LastIntegral restarts at 0 on each use of Integ.
                LastIntegral = 0
                For i = 0 To Samples - 3
                    ' Each step adds the sum of four consecutive samples divided by Frequency *
                    ' 4000 to the running total. Example: a constant 2 at Frequency 0.001 adds 8 /
                    ' 4 = 2 per step, giving 2, 4, 6 and so on. As with Deriv, the last two rows
                    ' keep their input values.
                    Integration = MathCV(i, StackIndex - 1) + MathCV(i + 1, StackIndex - 1) + MathCV(i + 2, StackIndex - 1) + MathCV(i + 3, StackIndex - 1)
                    Integration = Integration / (Folder(FID).File(ID).Channel(ch).Frequency * 4000)
                    MathCV(i, StackIndex - 1) = Integration + LastIntegral
                    LastIntegral = MathCV(i, StackIndex - 1)
                Next i
            ' Ln, Log and Sqrt give 0 for inputs of 0 or below. Log is base 10, computed as Ln(x)
            ' / Ln(10).
            Case "Ln"
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > 0 Then
                        MathCV(i, StackIndex - 1) = Math.Log(MathCV(i, StackIndex - 1))
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "Log"
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > 0 Then
                        MathCV(i, StackIndex - 1) = Math.Log(MathCV(i, StackIndex - 1)) / Math.Log(10)
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "Sin"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Sin(MathCV(i, StackIndex - 1))
                Next i
            Case "Sqrt"
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > 0 Then
                        MathCV(i, StackIndex - 1) = Math.Sqrt(MathCV(i, StackIndex - 1))
                    Else
                        MathCV(i, StackIndex - 1) = 0
                    End If
                Next i
            Case "Tan"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Math.Tan(MathCV(i, StackIndex - 1))
                Next i
            ' Min and Max are running values: inputs 5, 3, 4 give Min 5, 3, 3 and Max 5, 5, 5.
            ' They start at RESETMAXVALUE and RESETMINVALUE, so the first sample replaces the
            ' start value whenever it lies within ±4294967296.
            Case "Min"
                Minimum = RESETMAXVALUE
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) < Minimum Then
                        Minimum = MathCV(i, StackIndex - 1)
                    End If
                    MathCV(i, StackIndex - 1) = Minimum
                Next i
            Case "Max"
                Maximum = RESETMINVALUE
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > Maximum Then
                        Maximum = MathCV(i, StackIndex - 1)
                    End If
                    MathCV(i, StackIndex - 1) = Maximum
                Next i
            ' Avg fills the column with the mean of rows 0 to Samples - 1.
            Case "Avg"
                Multiplier = 0
                For i = 0 To Samples - 1
                    Multiplier = Multiplier + MathCV(i, StackIndex - 1)
                Next i
                Multiplier = Multiplier / Samples
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Multiplier
                Next i
            ' Gate_Avg averages only the non-zero samples: inputs 0, 4, 0, 6 put 5 in every row,
            ' and an all-zero column stays 0.
            Case "Gate_Avg"
                Multiplier = 0
                n = 0
                For i = 0 To Samples - 1
                    f = MathCV(i, StackIndex - 1)
                    If f <> 0 Then
                        Multiplier = Multiplier + f
                        n = n + 1
                    End If
                Next i
                If n > 0 Then
                    Multiplier = Multiplier / n
                End If
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Multiplier
                Next i
            ' Not on a Single acts bit by bit on the rounded whole value, so 0 gives -1 and 1
            ' gives -2.
            Case "Not"
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Not MathCV(i, StackIndex - 1)
                Next i
            ' Ceil fills the column with its largest sample and Floor with its smallest: inputs 5,
            ' 3, 4 give 5 and 3 in every row.
            Case "Ceil"
                Minimum = RESETMINVALUE
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) > Minimum Then
                        Minimum = MathCV(i, StackIndex - 1)

                    End If
                Next i
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Minimum
                Next i
            Case "Floor"
                Maximum = RESETMAXVALUE
                For i = 0 To Samples - 1
                    If MathCV(i, StackIndex - 1) < Maximum Then
                        Maximum = MathCV(i, StackIndex - 1)
                    End If
                Next i
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Maximum
                Next i
            ' Start and End fill the column with its first or last sample.
            Case "Start"
                Maximum = MathCV(0, StackIndex - 1)
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Maximum
                Next i
            Case "End"
                Maximum = MathCV(Samples - 1, StackIndex - 1)
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = Maximum
                Next i
            ' An unrecognized operator name zeroes the top column.
            Case Else
                For i = 0 To Samples - 1
                    MathCV(i, StackIndex - 1) = 0
                Next i

        End Select

        Exit Sub

ErrorHandler:

        ' An overflow zeroes the sample being computed and resumes at the next statement. Any
        ' other error leaves the sub with the stack as it stands.
        Select Case Err.Number
            Case 6 ' Overflow
                MathCV(i, StackIndex - 1) = 0
                Resume Next
        End Select

    End Sub

    ''' <summary>
    ''' Evaluates the postfix form of math channel mch for one lap into MathCV and returns the index
    ''' of the top column: 0 for a well-formed formula, -1 on error or for an empty formula. mch
    ''' maps to MathFn(mch - StandardChannels - RacepakChannels - 2), the same layout
    ''' CreateMathChannels uses.
    ''' </summary>
    Public Function CalibrateMathValue(ByVal ID As Short, ByVal lap As Short, ByVal mch As Short, ByVal s As Integer) As Short

        Dim r As Short
        Dim k As Integer
        Dim i As Short
        Dim mult As Single
        Dim Channel As Short
        Dim Value As String
        Dim num As Single
        Dim ret As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = mch - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' r is the MathFn index of channel mch. StackIndex restarts at 0 because each evaluation
        ' builds MathCV from its first column.
        StackIndex = 0

        ' Process all postfix instructions within math channel
        For i = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(i).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(i).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    Channel = Val(Value)
                    ' Indexes below StandardChannels load through DoStandardChannel and the rest
                    ' through DoInternalChannel, before their CalData is read.
                    If Channel < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, Channel)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, Channel)
                    End If
                    ' mult maps a row of the math channel to a row of the source, with fractional
                    ' indexes rounded. Example: source 0.01 over math 0.002 gives 5, so row 3
                    ' reads source row 15. Rows past the end of the source repeat its last value.
                    mult = Folder(FID).File(ID).Channel(Channel).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ' ReDim Preserve can only grow the last dimension, so columns are stack levels
                    ' and rows are samples 0 to s.
                    ReDim Preserve MathCV(s, StackIndex)

                    For k = 0 To s - 1
                        MathCV(k, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(Channel).CalData(Math.Min(k * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(Channel).CalData)))
                    Next k

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    Channel = Val(Value)
                    ' The referenced channel is evaluated onto the same MathCV stack, continuing
                    ' from the current StackIndex. Its own filter settings are then applied to the
                    ' top column.
                    ret = NestedMathChannel(ID, lap, Channel, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, Channel, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    ' Val reads the number text, so "2.5" gives 2.5, and that constant fills every
                    ' row of the new column.
                    For k = 0 To s - 1
                        MathCV(k, StackIndex) = num
                    Next k
                    StackIndex = StackIndex + 1
                ' Channel, passed to ProcessOperator as ch, is the index from the most recent
                ' channel or math token. Deriv, Integ and Delta use it for frequency and datum
                ' lookup.
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, Channel, s, mch)
            End Select
        Next i
        CalibrateMathValue = CShort(StackIndex - 1)

        Exit Function

ErrorHandler:

        CalibrateMathValue = -1

    End Function

    ''' <summary>
    ''' Same token walk as CalibrateMathValue for math channel Channel, but StackIndex is not reset,
    ''' so its values stack on top of the caller's. Resampling still targets mch, the outermost math
    ''' channel, so every level shares one row count s and one rate. Math references inside it go
    ''' one level deeper, to NestedMathChannel2.
    ''' </summary>
    Public Function NestedMathChannel(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel2(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel = CShort(StackIndex - 1)

        Exit Function

ErrorHandler:

        NestedMathChannel = -1

    End Function

    ''' <summary>
    ''' Second nesting level. It matches NestedMathChannel except that math references go on to
    ''' NestedMathChannel3.
    ''' </summary>
    Public Function NestedMathChannel2(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel3(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel2 = CShort(StackIndex - 1)

        Exit Function

ErrorHandler:

        NestedMathChannel2 = -1

    End Function

    ''' <summary>
    ''' Third nesting level; math references go on to NestedMathChannel4.
    ''' </summary>
    Public Function NestedMathChannel3(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel4(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel3 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel3 = -1

    End Function

    ''' <summary>
    ''' Fourth nesting level; math references go on to NestedMathChannel5.
    ''' </summary>
    Public Function NestedMathChannel4(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel5(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel4 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel4 = -1

    End Function
    ''' <summary>
    ''' Fifth nesting level; math references go on to NestedMathChannel6.
    ''' </summary>
    Public Function NestedMathChannel5(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel6(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel5 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel5 = -1

    End Function

    ''' <summary>
    ''' Sixth nesting level; math references go on to NestedMathChannel7.
    ''' </summary>
    Public Function NestedMathChannel6(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel7(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel6 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel6 = -1

    End Function
    ''' <summary>
    ''' Seventh nesting level; math references go on to NestedMathChannel8.
    ''' </summary>
    Public Function NestedMathChannel7(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim ret As Short
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Evaluate the nested math channel
                    k = Val(Value)
                    ret = NestedMathChannel8(ID, lap, k, s, mch)
                    ' Nested filters
                    DoNestedFilter(ID, k, s)
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel7 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel7 = -1

    End Function
    ''' <summary>
    ''' Eighth and last level. A math channel referenced here is not evaluated, which bounds the
    ''' recursion even for formulas that refer to each other.
    ''' </summary>
    Public Function NestedMathChannel8(ByVal ID As Short, ByVal lap As Short, ByVal Channel As Short, ByVal s As Integer, ByVal mch As Short) As Short

        Dim r As Short
        Dim i As Integer
        Dim j As Short
        Dim mult As Single
        Dim Value As String
        Dim num As Single
        Dim k As Short

        On Error GoTo ErrorHandler

        ' Calculate math postfix functions to produce a value

        ' Add used as an accumulator
        r = Channel - Folder(FID).File(ID).StandardChannels - Folder(FID).File(ID).RacepakChannels - 2

        ' Process all postfix instructions within math channel
        For j = 0 To Folder(FID).File(ID).MathFn(r).Dimensions - 1
            Value = Folder(FID).File(ID).MathFn(r).Fn(j).Value
            ' Select Case
            Select Case Folder(FID).File(ID).MathFn(r).Fn(j).Type

                Case IDSTDCHANNEL
                    ' Convert number in stack to integer
                    k = Val(Value)
                    If k < Folder(FID).File(ID).StandardChannels Then
                        DoStandardChannel(ID, lap, k)
                    Else
                        ' Derived channel
                        DoInternalChannel(ID, lap, k)
                    End If
                    mult = Folder(FID).File(ID).Channel(k).Frequency / Folder(FID).File(ID).Channel(mch).Frequency
                    ReDim Preserve MathCV(s, StackIndex)

                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = Folder(FID).File(ID).LapData(lap).Channel(k).CalData(Math.Min(i * mult, UBound(Folder(FID).File(ID).LapData(lap).Channel(k).CalData)))
                    Next i

                    StackIndex = StackIndex + 1
                Case IDMATHCHANNEL
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Define math channels as nulls
                    k = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = 0
                    Next i
                Case IDNUMERIC
                    ReDim Preserve MathCV(s, StackIndex)
                    ' Convert to single
                    num = Val(Value)
                    For i = 0 To s - 1
                        MathCV(i, StackIndex) = num
                    Next i
                    StackIndex = StackIndex + 1
                Case IDOPERATOR
                    ' Do operator
                    ProcessOperator(ID, lap, Value, k, s, mch)
            End Select
        Next j
        NestedMathChannel8 = CShort(StackIndex - 1)


        Exit Function

ErrorHandler:

        NestedMathChannel8 = -1

    End Function

    ' Load math channel postfix notation
    Public Sub LoadMathChannels()

        Dim FileNumber As Short
        Dim FileName As String
        Dim i As Short
        Dim j As Short
        Dim Buffer As String
        Dim msg As String

        On Error GoTo ErrorHandler

        FileNumber = FreeFile()

        FileName = SetupDirectory & "\" & "MATHCHL.DEF"

        ' MathData is reallocated with entries 0 to 256, dropping any earlier definitions.
        ReDim MathData(256)

        Buffer = ""
        MathChannels = 0

        If FileExists(FileName) Then
            FileOpen(FileNumber, FileName, OpenMode.Input)
            ' At most 257 entries are read. Empty entries and the header containing "EFI Math
            ' Channels" are not counted as definitions.
            For i = 0 To 256
                If Not EOF(FileNumber) Then
                    Input(FileNumber, Buffer)
                    If Buffer <> "" Then
                        If InStr(Buffer, "EFI Math Channels") > 0 Then
                            ' Do nothing
                        Else
                            ' Trailing blanks are trimmed here. Splitting into name, ID and
                            ' formula happens later in ProcessMathStrings.
                            MathData(MathChannels).FullString = RTrim(Buffer)
                            MathChannels = MathChannels + 1
                        End If
                    End If
                Else
                    Exit For
                End If
            Next i
            FileClose(FileNumber)
        End If
        ' Operators are loaded even when MATHCHL.DEF is missing, so ProcessMathStrings can use
        ' Operator_Renamed.
        LoadOperators()

        msg = ">Loading Math Channels"
        frmMDIForm.lstMessages.Items.Add(msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        Exit Sub

ErrorHandler:

        MsgBox("Error loading math definitions", MsgBoxStyle.Exclamation + VB.MsgBoxStyle.OKOnly, "Load math channels")

    End Sub

    ''' <summary>
    ''' Splits each FullString of the form "Name[ID] = formula" into MathData fields. Example:
    ''' "Lateral[1040] = ABS (X - Y)" gives Name "Lateral", ID 1040 and MathString " ABS (X - Y)".
    ''' </summary>
    Public Sub ProcessMathStrings()

        Dim i As Short
        Dim j As Short
        Dim c As String
        Dim k As Short
        Dim m As Short
        Dim txt As String
        Dim temp As String

        On Error GoTo ErrorHandler

        For i = 0 To MathChannels - 1
            txt = MathData(i).FullString
            ' Determine math channel name
            j = InStr(txt, "[")
            ' Without a "[" at position 2 or later, the name is "Undefined".
            If j > 1 Then
                MathData(i).Name = Left(txt, j - 1)
            Else
                MathData(i).Name = "Undefined"
            End If
            ' Channel ID
            j = j + 1
            k = InStr(txt, "]")
            ' Without a "]", the ID falls back to the definition's index i.
            If k > 0 Then
                MathData(i).ID = Val(Mid(txt, j, k - j))
            Else
                MathData(i).ID = i
            End If
            ' Determine math channel function
            k = InStr(txt, "=")
            If k > 0 Then
            Else
            End If
            ' Everything after the first "=" is the formula. With no "=", k is 0 and the whole
            ' string is kept.
            txt = LTrim(Right(txt, Len(txt) - k))

            ' Check for operator
            m = 0
            ' A formula that opens with a function name (indexes 0 to OPERATORSTART) gets a
            ' leading space, because PostfixConversion reads operator and function tokens only
            ' after a space. The next-character test keeps a longer word such as "Sine" or
            ' "Max_RPM" from counting as "Sin" or "Max".
            Do
                j = InStr(txt, Operator_Renamed(m))
                If j = 1 Then
                    temp = UCase(Mid(txt, j + Len(Operator_Renamed(m)), 1))
                    If Not ((temp >= "A" And temp <= "Z") Or temp = "_") Then
                        txt = " " & txt
                        Exit Do
                    End If
                End If
                m = m + 1
            Loop While m <= OPERATORSTART
            MathData(i).MathString = txt
        Next i

        Exit Sub

ErrorHandler:

        MsgBox("Error processing math definitions", MsgBoxStyle.Exclamation + VB.MsgBoxStyle.OKOnly, "Process math channels")

    End Sub

    Public Sub CreateMathChannels(ByVal ID As Short)

        ' Create math channels in file structure

        Dim r As Short
        Dim i As Short

        On Error GoTo ErrorHandler


        For i = 0 To MathChannels - 1
            ' Math slots follow the standard and Racepak channels plus two. Their ChannelID is
            ' 1026 + i, which ReplaceChannels uses to tag them "@".
            r = Folder(FID).File(ID).StandardChannels + Folder(FID).File(ID).RacepakChannels + 2 + i
            Folder(FID).File(ID).Channel(r).ChannelID = IDMATHCHANNEL + 1025 + i
            ' Allocates the Fn array that PostfixConversion fills. Without it, the conversion
            ' fails and records Dimensions 0.
            Folder(FID).File(ID).MathFn(i).Initialize()
        Next i

        Exit Sub

ErrorHandler:

    End Sub

    ''' <summary>
    ''' Converts MathData(ch).Converted into postfix records in MathFn(ch) of file ID using an
    ''' operator stack. Operands go straight to the output, operators wait on MathStack, and each
    ''' "(" records the stack height so the matching ")" pops only what was pushed inside it.
    ''' </summary>
    Public Sub PostfixConversion(ByVal ID As Short, ByVal ch As Short)
        ' Assume that the string in the argument is an infix notation
        ' And that all spaces exist between operands and operators

        ' Define max size of stack
        ReDim MathStack(MAXSTACKSIZE)
        ' Parenthesis(0) stays 0 after ReDim and serves as the bottom frame, which is why
        ' leftParen starts at 1.
        ReDim Parenthesis(MAXSTACKSIZE)

        ' Create receiving postfix structure

        On Error GoTo ErrorHandler

        Dim i As Short
        Dim txt As String
        Dim TopOfStack As Short
        Dim Index As Short
        Dim fnIndex As Short
        Dim leftParen As Short
        Dim POS As Short
        Dim j As Short
        Dim rightSpace As Short
        Dim temp As String
        Dim operand As String
        Dim k As Short
        Dim InfixNotation As String

        InfixNotation = MathData(ch).Converted

        ' TopOfStack counts operators waiting on MathStack, and fnIndex counts records written to
        ' MathFn(ch).Fn.
        TopOfStack = 0
        leftParen = 1
        fnIndex = 0
        POS = 1

        ' POS walks the text from left to right, and each branch moves it past the token it
        ' consumed.
        Do
            ' Point to a character in the string
            operand = Mid(InfixNotation, POS, 1)

            ' Select Case
            Select Case operand

                ' A space starts an operator or function token that runs to the next space. POS
                ' then moves past that second space.
                Case " "
                    ' Operand was a space
                    rightSpace = InStr(POS + 1, InfixNotation, " ")
                    temp = RTrim(Mid(InfixNotation, POS + 1, rightSpace - POS))
                    ' Determine operator
                    k = Precedence(temp)
                    If k <> -1 Then
                        ' Programmed?
                        For i = TopOfStack To Parenthesis(leftParen - 1) + 1 Step -1
                            ' Stacked operators above the current parenthesis frame move to the
                            ' output while the new token's Precedence value is at least theirs. So
                            ' lower values bind tighter and equal values group left to right.
                            ' Example: "$001 + $002 * 2" gives 001, 002, 2, *, + when
                            ' Precedence("*") is below Precedence("+").
                            If k >= Precedence(MathStack(TopOfStack - 1)) Then
                                TopOfStack = TopOfStack - 1
                                Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = MathStack(TopOfStack)
                                Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDOPERATOR
                                fnIndex = fnIndex + 1
                            End If
                        Next i
                    End If
                    ' Push new one onto the stack
                    MathStack(TopOfStack) = temp
                    TopOfStack = TopOfStack + 1
                    POS = rightSpace + 1
                Case "("
                    ' Add to parenthesis stack
                    Parenthesis(leftParen) = TopOfStack
                    leftParen = leftParen + 1
                    POS = POS + 1
                Case ")"
                    ' Empty stack into postfix
                    leftParen = leftParen - 1
                    While TopOfStack > Parenthesis(leftParen)
                        TopOfStack = TopOfStack - 1
                        Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = MathStack(TopOfStack)
                        Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDOPERATOR
                        fnIndex = fnIndex + 1
                    End While
                    POS = POS + 1
                ' Tags are a symbol plus three digits, so four characters are consumed each time.
                ' This limits tagged channel indexes to 0 to 999.
                Case "$" ' Standard channel
                    ' Insert into postfix structure
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = Mid(InfixNotation, POS + 1, 3)
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDSTDCHANNEL
                    fnIndex = fnIndex + 1
                    POS = POS + 4
                Case "@" ' Math channel
                    ' Insert into postfix structure
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = Mid(InfixNotation, POS + 1, 3)
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDMATHCHANNEL
                    fnIndex = fnIndex + 1
                    POS = POS + 4
                ' A "-" reached here, without a space before it (for example right after "("),
                ' begins a number; subtraction arrives through the space branch instead. Following
                ' digits and dots are taken too, so "-2.5" becomes one numeric token.
                Case "0" To "9", ".", "-" ' Assumption, number
                    ' Determine size of number
                    j = POS + 1
                    While True
                        temp = Mid(InfixNotation, j, 1)
                        If (temp >= "0" And temp <= "9") Or temp = "." Then
                            j = j + 1
                        Else
                            Exit While
                        End If
                    End While
                    ' Set the new index
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = Mid(InfixNotation, POS, j - POS)
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDNUMERIC
                    fnIndex = fnIndex + 1
                    POS = j
                ' Any other character stops the conversion here and leaves Dimensions as it was.
                Case Else

                    Exit Sub
            End Select
            ' MathStack has MAXSTACKSIZE + 1 slots. Past that, the record is emptied with
            ' Dimensions 0.
            If TopOfStack > MAXSTACKSIZE Then
                MsgBox("Math Stack Overflow", MsgBoxStyle.Exclamation + VB.MsgBoxStyle.OKOnly, "Postfix Math")
                Folder(FID).File(ID).MathFn(ch).Dimensions = 0
                Exit Sub
            End If
            If POS > Len(InfixNotation) Then
                ' Empty out the remaining stack
                While TopOfStack > 0
                    TopOfStack = TopOfStack - 1

                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Value = MathStack(TopOfStack)
                    Folder(FID).File(ID).MathFn(ch).Fn(fnIndex).Type = IDOPERATOR
                    fnIndex = fnIndex + 1
                End While
                Exit Do
            End If
        Loop

        ' End of string
        Folder(FID).File(ID).MathFn(ch).Dimensions = fnIndex

        Exit Sub

' Any error, for example a token past Fn's last index, gives Dimensions 0, which
' CalibrateMathValue reports as -1.
ErrorHandler:

        Folder(FID).File(ID).MathFn(ch).Dimensions = 0

    End Sub

    ''' <summary>
    ''' Replaces every accepted occurrence of a channel label in TextIn with a tag. The tag is "@"
    ''' plus the three-digit channel index when ChannelID is above ELAPSEDTIMEID + 1, as for the
    ''' math slots, and "$" otherwise. Example: a label at index 7 becomes "$007". Returns "" on any
    ''' error.
    ''' </summary>
    Public Function ReplaceChannels(ByVal ID As Short, ByVal TextIn As String) As String

        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim dest As String
        Dim POS As Short
        Dim StartPOS As Short

        On Error GoTo ErrorHandler

        ' Insert channel tags into string before calculating
        For i = 0 To Folder(FID).File(ID).TotalChannels - 1
            ' Labels are tried in channel index order, so an earlier label is replaced before a
            ' later one is searched for. Each empty label beeps and is skipped.
            dest = RTrim(Folder(FID).File(ID).Channel(i).Label)
            If Not dest = "" Then

                StartPOS = 1
                Do
                    POS = InStr(CInt(StartPOS), TextIn, dest)
                    If POS > 0 Then
                        ' Once "Lap Distance" appears at or after the search start, the label
                        ' "Distance" is not replaced in the rest of the text, which leaves "Lap
                        ' Distance" whole for its own channel.
                        If dest = "Distance" And InStr(CInt(StartPOS), TextIn, "Lap Distance") Then Exit Do
                        If ValidNextChr(TextIn, POS, dest) Then
                            j = Folder(FID).File(ID).Channel(i).ChannelID
                            If j > ELAPSEDTIMEID + 1 Then
                                TextIn = Left(TextIn, POS - 1) & "@" & Format(i, "000") & Right(TextIn, Len(TextIn) - POS - Len(dest) + 1)
                            Else
                                TextIn = Left(TextIn, POS - 1) & "$" & Format(i, "000") & Right(TextIn, Len(TextIn) - POS - Len(dest) + 1)
                            End If
                        End If
                        ' The search resumes one character past the match whether or not it was
                        ' replaced, so a rejected match is not found again.
                        StartPOS = POS + 1
                    Else
                        Exit Do
                    End If
                Loop
            Else
                Beep()
            End If
        Next i

        ReplaceChannels = TextIn

        Exit Function

ErrorHandler:

        ReplaceChannels = ""

    End Function

    ''' <summary>
    ''' Replaces each accepted occurrence of a constant label of file ID with its value passed
    ''' through Val. Example: label "Gear" with value "4.10" becomes "4.1", and a non-numeric value
    ''' becomes "0". Constants_Renamed must already be filled by LoadOutingConstants. Returns "" on
    ''' error.
    ''' </summary>
    Public Function ReplaceConstants(ByVal ID As Short, ByVal TextIn As String) As String

        Dim i As Short
        Dim j As Short
        Dim srcString As String
        Dim POS As Short
        Dim StartPOS As Short
        Dim repString As String

        On Error GoTo ErrorHandler

        ' Insert channel tags into string before calculating
        For i = 0 To GlobalConstants - 1
            srcString = RTrim(Folder(FID).File(ID).Constants_Renamed(i).Label)
            StartPOS = 1
            Do
                POS = InStr(CInt(StartPOS), TextIn, srcString)
                If POS > 0 Then
                    If ValidNextChr(TextIn, POS, srcString) Then
                        repString = RTrim(Folder(FID).File(ID).Constants_Renamed(i).Value)
                        TextIn = Left(TextIn, POS - 1) & Val(repString) & Right(TextIn, Len(TextIn) - POS - Len(srcString) + 1)
                    End If
                    StartPOS = POS + 1
                Else
                    Exit Do
                End If
            Loop
        Next i

        ReplaceConstants = TextIn

        Exit Function

ErrorHandler:

        ReplaceConstants = ""

    End Function

    ' Save global constants to CONSTANT.DEF file
    Public Sub SaveGlobalConstants()

        Dim cn As Short
        Dim FileName As String
        Dim ch As Short
        Dim Buffer As String

        cn = FreeFile()

        FileName = SetupDirectory & "\" & "CONSTANT.DEF"

        ' The old file is deleted and rewritten. With no error handler here, a failure to open or
        ' write reaches the caller.
        If FileExists(FileName) Then Kill(FileName)

        FileOpen(cn, FileName, OpenMode.Output)
        ' The bracketed header contains the marker that LoadGlobalConstants skips.
        Buffer = "[EFI Global Constants]"
        PrintLine(cn, Buffer)
        For ch = 0 To GlobalConstants - 1
            ' Writes "label = value", the form LoadGlobalConstants splits at the first "=".
            Buffer = RTrim(Constant(ch).Label) & " = " & Constant(ch).Value
            PrintLine(cn, Buffer)
        Next ch
        FileClose(cn)

    End Sub

    ' Save math channels to MATHCHL.DEF file
    Public Sub SaveMathChannels()

        Dim cn As Short
        Dim FileName As String
        Dim ch As Short
        Dim Buffer As String

        cn = FreeFile()

        FileName = SetupDirectory & "\" & "MATHCHL.DEF"

        If FileExists(FileName) Then Kill(FileName)

        FileOpen(cn, FileName, OpenMode.Output)
        ' The bracketed header contains the marker that LoadMathChannels skips.
        Buffer = "[EFI Math Channels]"
        PrintLine(cn, Buffer)
        For ch = 0 To MathChannels - 1
            ' FullString is written unchanged, so a reload through LoadMathChannels and
            ' ProcessMathStrings rebuilds the same definitions.
            Buffer = MathData(ch).FullString
            PrintLine(cn, Buffer)
        Next ch
        FileClose(cn)

    End Sub

    ''' <summary>
    ''' Writes the outing-constants header and then OutingConstants records from the module Constant
    ''' array into the data file of file CID, at StartOfConstants. It uses the layout
    ''' LoadOutingConstants reads, with fixed-length fields padded to their declared sizes. Any
    ''' error exits silently.
    ''' </summary>
    Public Sub SaveOutingConstants()

        Dim TempConstant As ConstantRecord
        Dim Constants As ConstantsHeader

        On Error GoTo ErrorHandler

        Constants.Number = OutingConstants
        ' The same marker that LoadOutingConstants looks for before reading records.
        Constants.Name = "V9.00 Outing Constants"
        Constants.Spare = ""

        Dim fileID As Short = FreeFile()

        FileOpen(fileID, Folder(FID).File(CID).DataFileName, OpenMode.Binary)

        Seek(fileID, Folder(FID).File(CID).StartOfConstants)
        FilePut(fileID, Constants)

        Dim ch As Short
        For ch = 0 To OutingConstants - 1
            TempConstant.Label = Constant(ch).Label
            TempConstant.Value = Constant(ch).Value
            FilePut(fileID, TempConstant)
        Next ch

        FileClose(fileID)

        Exit Sub

ErrorHandler:

    End Sub


End Module
