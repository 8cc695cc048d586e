''' <summary>
''' Loads, parses and saves onboard math channel definitions and their constants, and compiles each
''' channel's infix expression into a fixed-size postfix record list. Each loader checks a header
''' line and fills module-level arrays, which the save routines write back in the same form. The
''' needed order is LoadOBConstants and LoadMathChannels (which builds the operator table), then
''' ProcessMathStrings to split each line into name, ID and expression, then ConvertMathStrings.
''' Conversion swaps channel and constant labels for "$nnn" and "%nnn" tokens and calls
''' PostfixConversion, which fills MathFn and pools numeric literals through GetNextIndex.
''' </summary>
Module modOBMath
    Public Const MAXCONSTANTS As Short = 512
    ''' <summary>
    ''' Split point of the operator table: entries 0 to 16 are named functions and 17 onward are
    ''' infix operators, as GetOperatorType applies it.
    ''' </summary>
    Public Const OPERATORSTART As Short = 17
    ''' <summary>
    ''' Type codes stored in PostfixRecord.Type, telling which table PostfixRecord.Index points
    ''' into.
    ''' </summary>
    Public Const IDOBCHANNEL As Short = &H0
    Public Const IDOBNUMERIC As Short = &H1
    Public Const IDOBCONSTANT As Short = &H2
    Public Const IDOBOPERATOR As Short = &H4
    Public Const IDOBFUNCTION As Short = &H8

    'Export functions
    Public Const MAXEXPORTCHANNELS As Short = 512
    ''' <summary>
    ''' One math channel at each stage: FullString as read from file, Name and ID parsed by
    ''' ProcessMathStrings, MathString holding the text after "=", and Converted holding it with
    ''' channels and constants replaced by tokens.
    ''' </summary>
    Public Structure OBMathDefinition
        <VBFixedString(32)> Dim Name As String
        Dim ID As Short
        Dim FullString As String
        Dim MathString As String
        Dim Converted As String
    End Structure
    ''' <summary>
    ''' One postfix entry; Index is a channel number, constant number, MathNumerics slot or
    ''' Operator_Renamed index, depending on Type.
    ''' </summary>
    Public Structure PostfixRecord
        Dim Type As Short
        Dim Index As Short
    End Structure

    ''' <summary>
    ''' Compiled postfix form of one channel; Dimensions counts the valid Fn entries and is 0 when
    ''' conversion fails, while Fn holds 15 entries (0 to 14) once Initialize has run.
    ''' </summary>
    Public Structure OBMathRecord
        Dim Dimensions As Short
        <VBFixedArray(14)> Dim Fn() As PostfixRecord
        Public Sub Initialize()
            ReDim Fn(14)
        End Sub
    End Structure
    Public Structure ConstantRecord
        <VBFixedString(32)> Dim Label As String
        Dim Value As String
    End Structure

    'data for conversion
    Public TempMathChannels As Short
    Public TempMathData(31) As OBMathDefinition
    Public TempMathLabels(31) As String
    Public TempChannels As Short
    Public TempLabels(512) As String
    Public TempMath(512) As String
    Public NumberOperators As Short
    Public MathData() As OBMathDefinition
    Public MathFn() As OBMathRecord
    ''' <summary>
    ''' Pool of distinct numeric literals shared by all channels in one conversion pass, filled
    ''' through GetNextIndex with NumericIndex as its count.
    ''' </summary>
    Public MathNumerics(31) As Single
    ''' <summary>
    ''' Scratch operator stack and saved stack heights per open parenthesis, re-created on every
    ''' PostfixConversion call.
    ''' </summary>
    Public MathStack() As String
    Public Parenthesis() As Short
    Public Operator_Renamed() As String

    'data for channels & operators
    'constants array
    Public gConstant() As ConstantRecord
    Public GlobalConstants As Short
    Public oConstant() As ConstantRecord
    Public OnboardConstants As Short
    Public NumericIndex As Short
    Public MathChanged As Boolean

    ''' <summary>
    ''' Rewrites CONSTANT.DEF from scratch: a header line, then one "label = value" line per
    ''' constant, the form LoadGlobalConstants splits back at the first "=".
    ''' </summary>
    Public Sub SaveGlobalConstants()
        Dim Filename As String
        Dim fileNum As Short
        Dim OutTxt As String
        Dim Index As Short
        fileNum = FreeFile()
        Filename = SetupDirectory & "\CONSTANT.DEF"
        If FileExists(Filename) Then Kill(Filename)
        FileOpen(fileNum, Filename, OpenMode.Output)
        OutTxt = "[EFI Global Constants]"
        PrintLine(fileNum, OutTxt)
        For Index = 0 To GlobalConstants - 1
            ' RTrim drops the trailing space the loader keeps on labels, so label "Gain " with
            ' value "2" is written back as "Gain = 2".
            OutTxt = RTrim(gConstant(Index).Label) & " = " & gConstant(Index).Value
            PrintLine(fileNum, OutTxt)
        Next
        FileClose(fileNum)
    End Sub

    ''' <summary>
    ''' Classifies an Operator_Renamed index: e.g. 5 (GAvg) is below 17 and gives IDOBFUNCTION,
    ''' while 19 ("*") gives IDOBOPERATOR.
    ''' </summary>
    Public Function GetOperatorType(ByVal Index As Short) As Short
        If Index < OPERATORSTART Then
            GetOperatorType = IDOBFUNCTION
        Else
            GetOperatorType = IDOBOPERATOR
        End If
    End Function

    Public Sub LoadGlobalConstants()
        Dim Filename As String
        Dim fileNum As Short
        Dim InTxt As String
        Dim Count As Short
        Dim TempPos As Short

        InTxt = ""
        On Error GoTo badLoad
        fileNum = FreeFile()
        'create filename
        Filename = SetupDirectory & "\CONSTANT.DEF"
        ' ReDim with 512 gives slots 0 to 512; resetting the count means a missing file leaves an
        ' empty list.
        ReDim gConstant(MAXCONSTANTS)
        GlobalConstants = 0
        'if file exists add it to the list
        If FileExists(Filename) Then
            FileOpen(fileNum, Filename, OpenMode.Input)
            ' The loop bounds how many fields are read, header and skipped lines included, not how
            ' many constants are stored.
            For Count = 0 To MAXCONSTANTS - 1
                If Not EOF(fileNum) Then
                    Input(fileNum, InTxt)
                    ' The header written by SaveGlobalConstants is recognized by its text and
                    ' skipped.
                    If InStr(InTxt, "EFI Global Constants") > 0 Then
                        'do nothing
                    Else
                        'look for = sign
                        TempPos = InStr(InTxt, "=")
                        ' Requiring "=" past the first character skips lines without "=" and lines
                        ' with an empty label; for "Gain = 2" TempPos is 6, Label becomes "Gain "
                        ' and Value "2".
                        If TempPos > 1 Then
                            gConstant(GlobalConstants).Label = Left(InTxt, TempPos - 1)
                            gConstant(GlobalConstants).Value = LTrim(Right(InTxt, Len(InTxt) - TempPos))
                            GlobalConstants += 1
                        End If
                    End If
                Else
                    Exit For
                End If
            Next
            FileClose(fileNum)
        End If
        Exit Sub
' After the message, gConstant keeps whatever was read before the error and GlobalConstants its
' count.
badLoad:
        MsgBox("Error loading constant definitions", MsgBoxStyle.Exclamation, "Load Constants")
    End Sub

    'Sub to load constants in constants array
    Public Sub LoadOBConstants()
        ' Reads the per-car constants file, whose name combines MathDirectory, "OBCONST",
        ' CurrentCar and ".DEF", the same name SaveOBConstants writes.
        Dim Filename As String
        Dim fileNum As Short
        Dim InTxt As String
        Dim Count As Short
        Dim TempPos As Short
        On Error GoTo badLoad
        fileNum = FreeFile()
        'create filename
        Filename = MathDirectory & "\OBCONST" & CurrentCar & ".DEF"
        ReDim oConstant(63)
        OnboardConstants = 0
        'if file exists add it to the list
        If FileExists(Filename) Then
            FileOpen(fileNum, Filename, OpenMode.Input)
            ' LineInput takes the whole first line so the header can be checked before any fields
            ' are read.
            InTxt = LineInput(fileNum)
            'check that the file is for the right purpose
            If InStr(InTxt, "Onboard Constant") > 0 Then
                ' At most 63 fields are read, so OnboardConstants never exceeds 63 and stays
                ' within oConstant (0 to 63).
                For Count = 0 To 62
                    If Not EOF(fileNum) Then
                        Input(fileNum, InTxt)
                        'look for = sign
                        TempPos = InStr(InTxt, "=")
                        If TempPos > 1 Then
                            oConstant(OnboardConstants).Label = Left(InTxt, TempPos - 1)
                            oConstant(OnboardConstants).Value = LTrim(Right(InTxt, Len(InTxt) - TempPos))
                            OnboardConstants += 1
                        End If
                    Else
                        Exit For
                    End If
                Next
                FileClose(fileNum)
            Else
                FileClose(fileNum)
                MsgBox("Invalid Constant definitions file", MsgBoxStyle.Exclamation, "Load Constants")
            End If
        End If
        Exit Sub
badLoad:
        MsgBox("Error loading constant definitions", MsgBoxStyle.Exclamation, "Load Constants")
    End Sub

    ''' <summary>
    ''' Fills the lookup table whose indices become postfix Index values; NumberOperators is the
    ''' last index (27), not the count of 28 entries.
    ''' </summary>
    Public Sub LoadOperators()
        NumberOperators = 27
        ReDim Operator_Renamed(NumberOperators)
        Operator_Renamed(0) = "Abs"
        Operator_Renamed(1) = "Avg"
        Operator_Renamed(2) = "Cos"
        Operator_Renamed(3) = "Deriv"
        Operator_Renamed(4) = "Exp"
        Operator_Renamed(5) = "GAvg"
        Operator_Renamed(6) = "Integ"
        Operator_Renamed(7) = "Inv"
        Operator_Renamed(8) = "Ln"
        Operator_Renamed(9) = "Log"
        Operator_Renamed(10) = "Max"
        Operator_Renamed(11) = "Min"
        Operator_Renamed(12) = "Not"
        Operator_Renamed(13) = "Pw2"
        Operator_Renamed(14) = "Sin"
        Operator_Renamed(15) = "Sqrt"
        Operator_Renamed(16) = "Tan"
        Operator_Renamed(17) = "+"
        Operator_Renamed(18) = "-"
        Operator_Renamed(19) = "*"
        Operator_Renamed(20) = "/"
        Operator_Renamed(21) = ">"
        Operator_Renamed(22) = "<"
        Operator_Renamed(23) = "="
        Operator_Renamed(24) = "!="
        Operator_Renamed(25) = "&"
        Operator_Renamed(26) = "|"
        Operator_Renamed(27) = "#"
    End Sub
    ''' <summary>
    ''' Linear search over the table; text with no match leaves the default result 0, the same index
    ''' as "Abs".
    ''' </summary>
    Public Function OperatorID(ByVal txt As String) As Short
        Dim Count As Short
        For Count = 0 To NumberOperators
            If Operator_Renamed(Count) = txt Then
                OperatorID = Count
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Rebuilds every channel's postfix form from MathString, so ProcessMathStrings must have run
    ''' first, and oConstant must be loaded for constant names to be replaced.
    ''' </summary>
    Public Sub ConvertMathStrings()
        Dim Count As Short
        Dim TempStr As String
        On Error GoTo badConvert
        'reset the numeric index
        NumericIndex = 0
        ' Clearing all 32 counts first means a channel whose conversion exits early keeps
        ' Dimensions 0 rather than an earlier length.
        For Count = 0 To 31
            'set upper level definitions to empty
            MathFn(Count).Dimensions = 0
        Next
        'go through all math channels
        For Count = 0 To OBMathChannels - 1
            'replace all onboard channels & constants by their index
            TempStr = MathData(Count).MathString
            ' Channels are replaced before constants; each label becomes a marker plus a
            ' three-digit index that PostfixConversion reads as four characters.
            TempStr = ReplaceChannels(TempStr)
            TempStr = ReplaceConstants(TempStr)
            'now process the math string for definitions
            'save the current string for later reference
            MathData(Count).Converted = TempStr
            PostfixConversion(Count)
        Next
        Exit Sub
badConvert:
        MsgBox("Error converting math definitions", MsgBoxStyle.Exclamation, "Convert Math")
    End Sub

    'Sub to load math channels in channels array
    Public Sub LoadMathChannels()
        Dim Filename As String
        Dim fileNum As Short
        Dim Count As Short
        Dim Status As String
        On Error GoTo badLoad
        fileNum = FreeFile()
        'create filename
        Filename = MathDirectory & "\OBMATH.DEF"
        ' Both arrays hold 32 channels (0 to 31), and each MathFn needs Initialize to allocate its
        ' 15 Fn slots before PostfixConversion writes into them.
        ReDim MathData(31)
        ReDim MathFn(31)
        For Count = 0 To 31
            'initialize array
            MathFn(Count).Initialize()
        Next
        ' OBMathChannels counts stored lines; at most 32 fields are read, so it stays within
        ' MathData.
        OBMathChannels = 0
        'if file exists add it to the list
        If FileExists(Filename) Then
            FileOpen(fileNum, Filename, OpenMode.Input)
            Status = LineInput(fileNum)
            'check that the file corresponds to the right purpose
            If InStr(Status, "Onboard Math") > 0 Then
                'step through file
                For Count = 0 To 31
                    If Not EOF(fileNum) Then
                        Input(fileNum, Status)
                        ' Empty lines are not counted and take no slot, though Count still advances.
                        If Status <> "" Then
                            MathData(OBMathChannels).FullString = RTrim(Status)
                            OBMathChannels += 1
                        End If
                    Else
                        Exit For
                    End If
                Next
            Else
                MsgBox("Invalid Math definitions file", MsgBoxStyle.Exclamation, "Load Math")
            End If
            FileClose(fileNum)
        End If
        ' The operator table is built on every load that does not hit an error, even with no file,
        ' and ProcessMathStrings and PostfixConversion rely on it.
        LoadOperators()
        Status = ">Loading math channels & operators"
        frmMDIForm.lstMessages.Items.Add(Status)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Exit Sub
badLoad:
        MsgBox("Error loading math definitions", MsgBoxStyle.Exclamation, "Load Math")
    End Sub

    ''' <summary>
    ''' Splits each FullString of the form Name[ID] = expression; e.g. "Ratio[4] = RPM / Speed"
    ''' gives Name "Ratio", ID 4 and MathString "RPM / Speed".
    ''' </summary>
    Public Sub ProcessMathStrings()
        Dim Count As Short
        Dim Index As Short
        Dim Search As String
        Dim TempPos1 As Short
        Dim TempPos2 As Short
        Dim TempStr As String
        On Error GoTo badLoad
        'rescan the math channels after the configuration
        For Count = 0 To OBMathChannels - 1
            'fix math strings so that they have the same format
            TempStr = MathData(Count).FullString
            TempPos1 = InStr(TempStr, "[")
            ' A name needs "[" past the first character; otherwise the channel is named
            ' "Undefined".
            If TempPos1 > 1 Then
                MathData(Count).Name = Left(TempStr, TempPos1 - 1)
            Else
                MathData(Count).Name = "Undefined"
            End If
            TempPos1 = TempPos1 + 1
            TempPos2 = InStr(TempStr, "]")
            ' Without "]" the channel's position in the list becomes its ID.
            If TempPos2 > 0 Then
                MathData(Count).ID = CType(Val(Mid(TempStr, TempPos1, TempPos2 - TempPos1)), Short)
            Else
                MathData(Count).ID = Count
            End If
            TempPos2 = InStr(TempStr, "=")
            If TempPos2 > 0 Then
            Else
            End If
            ' With no "=", TempPos2 is 0 and the whole line is kept as the expression.
            TempStr = LTrim(Right(TempStr, Len(TempStr) - TempPos2))
            Index = 0
            ' Checks whether the expression starts with one of the 17 function names not followed
            ' by a letter or underscore; "Abs(" qualifies, "Absolute" does not. A leading space is
            ' then added so PostfixConversion's space case reads the function name as an operator
            ' token.
            Do
                'check channel definitions
                'check for operator
                TempPos1 = InStr(TempStr, Operator_Renamed(Index))
                If TempPos1 = 1 Then
                    'if operator is part of word
                    Search = UCase(Mid(TempStr, TempPos1 + Len(Operator_Renamed(Index)), 1))
                    If ((Search >= "A") And (Search <= "Z")) Or Search = "_" Then
                    Else
                        TempStr = " " & TempStr   'add space at beginning
                        Exit Do
                    End If
                End If
                Index += 1
            Loop Until Index > 16
            MathData(Count).MathString = TempStr
        Next
        Exit Sub
badLoad:
        MsgBox("Error loading math definitions", MsgBoxStyle.Exclamation, "Load math channels")
    End Sub

    ''' <summary>
    ''' Shunting-style conversion of MathData(ch).Converted into MathFn(ch).Fn, with Dimensions as a
    ''' 1-based character position and Index as the next output slot. Operands go straight to
    ''' output; operator tokens, read between spaces, go on MathStack and are popped by precedence,
    ''' at ")" or at the end. Trace "$001 + $002": channel 1 is emitted, "+" is pushed, channel 2 is
    ''' emitted, then the end pops "+" as operator 17, giving three entries.
    ''' </summary>
    Public Sub PostfixConversion(ByVal ch As Short)   'writes postfix conversion for math channel
        Dim _Value As Single
        Dim c As String
        Dim Index As Short, tempIndex As Short
        Dim parIndex As Short
        Dim OpIndex As Short
        Dim Dimensions As Short
        Dim tmp As String, tmpOp As String
        Dim topStack As Short, newPrecedence As Short

        ReDim MathStack(14)
        ReDim Parenthesis(14)

        On Error GoTo P_Err
        Dim TempText As String
        TempText = MathData(ch).Converted
        'initialize
        topStack = 0
        ' Parenthesis(0) stays 0, so at parIndex 1 the whole stack is the current level; each "("
        ' records the height to stop at.
        parIndex = 1
        Index = 0
        Dimensions = 1

        Do
            c = Mid$(TempText, Dimensions, 1)
            Select Case c
                Case " "    'operator ID located between spaces
                    ' The token runs from after this space to the next space; RTrim removes that
                    ' trailing space.
                    tempIndex = InStr(Dimensions + 1, TempText, " ")
                    tmpOp = RTrim(Mid$(TempText, Dimensions + 1, tempIndex - Dimensions))
                    newPrecedence = Precedence(tmpOp)
                    If newPrecedence <> -1 Then
                        ' Only operators above the innermost open parenthesis are candidates; when
                        ' Precedence returns -1 nothing is popped and the token is just pushed.
                        For OpIndex = topStack To Parenthesis(parIndex - 1) + 1 Step -1
                            'if the precedence of new op is higher or equal
                            If newPrecedence >= Precedence(MathStack(topStack - 1)) Then
                                topStack -= 1
                                MathFn(ch).Fn(Index).Index = OperatorID(MathStack(topStack))
                                MathFn(ch).Fn(Index).Type = GetOperatorType(MathFn(ch).Fn(Index).Index)
                                Index += 1
                            Else 'if the precedence of new op is lower
                            End If
                        Next
                    End If
                    MathStack(topStack) = tmpOp     ' and push the operator
                    topStack += 1
                    Dimensions = tempIndex + 1
                Case "("                'increase the parenthesis count, (precedence) and dimensions
                    ' Records the current stack height so the matching ")" pops only operators
                    ' pushed after this point.
                    Parenthesis(parIndex) = topStack
                    parIndex += 1
                    Dimensions += 1
                Case ")"
                    ' process everything in parenthesis
                    parIndex -= 1
                    ' Emits operators pushed since the matching "(" in last-in first-out order;
                    ' the parentheses themselves produce no entries.
                    For OpIndex = topStack To Parenthesis(parIndex) + 1 Step -1
                        topStack -= 1
                        MathFn(ch).Fn(Index).Index = OperatorID(MathStack(topStack))
                        MathFn(ch).Fn(Index).Type = GetOperatorType(MathFn(ch).Fn(Index).Index)
                        Index += 1
                    Next
                    Dimensions += 1
                Case "$"
                    ' A token is one marker plus three digits, so Dimensions advances by 4; e.g.
                    ' "$012" gives channel 12.
                    MathFn(ch).Fn(Index).Index = CType(Val(Mid$(TempText, Dimensions + 1, 3)), Short)
                    MathFn(ch).Fn(Index).Type = IDOBCHANNEL  'push channel ID
                    Index += 1
                    Dimensions += 4
                Case "%"
                    MathFn(ch).Fn(Index).Index = CType(Val(Mid$(TempText, Dimensions + 1, 3)), Short)
                    MathFn(ch).Fn(Index).Type = IDOBCONSTANT  'push constant ID
                    Index += 1
                    Dimensions += 4
                ' A "-" reached outside a space-delimited token is taken as a sign; following
                ' digits and dots are collected and Val converts them, e.g. "-2.5" gives -2.5.
                Case "0" To "9", ".", "-"          ' push numeric value
                    tempIndex = Dimensions + 1
                    Do
                        'find the end of the number
                        tmp = Mid$(TempText, tempIndex, 1)
                        If (tmp >= "0" And tmp <= "9") Or tmp = "." Then
                            tempIndex += 1
                        Else
                            Exit Do
                        End If
                    Loop
                    _Value = CType(Val(Mid$(TempText, Dimensions, tempIndex - Dimensions)), Single)
                    ' The literal goes into the shared MathNumerics pool and Index records its
                    ' slot; a full pool raises an error that lands in P_Err.
                    MathFn(ch).Fn(Index).Index = GetNextIndex(_Value)
                    MathFn(ch).Fn(Index).Type = IDOBNUMERIC      'push numeric ID
                    Index += 1
                    Dimensions = tempIndex
                ' Any other character ends conversion without setting Dimensions, so the 0 set by
                ' ConvertMathStrings remains.
                Case Else
                    Exit Sub
            End Select
            ' MathStack holds 15 entries (0 to 14); beyond that the channel is marked empty.
            If topStack > 14 Then
                MsgBox("Math Stack Overflow", MsgBoxStyle.Exclamation, "Postfix Math")
                MathFn(ch).Dimensions = 0
                Exit Sub
            End If
            ' At the end of the text the remaining operators are emitted from the top down,
            ' completing the postfix order.
            If Dimensions > Len(TempText) Then
                'store remaining operators in postfix order.
                For OpIndex = topStack To 1 Step -1
                    MathFn(ch).Fn(Index).Index = OperatorID(MathStack(OpIndex - 1))
                    MathFn(ch).Fn(Index).Type = GetOperatorType(MathFn(ch).Fn(Index).Index)
                    Index += 1
                Next
                Exit Do
            End If
        Loop
        MathFn(ch).Dimensions = Index
        Exit Sub

' Errors, including writes past Fn(14) or an exception from GetNextIndex, leave the channel with
' no usable entries.
P_Err:
        MsgBox("Math Postfix Conversion Error", MsgBoxStyle.Exclamation, "Postfix Math")
        MathFn(ch).Dimensions = 0
    End Sub

    'function to search and replace channel names for their index number.
    Public Function ReplaceChannels(ByVal TextIn As String) As String
        ' Replaces each channel label found in TextIn with "$" and its tmpChannel index in
        ' three-digit form, trying indices 0 to 1023; with "RPM" at index 7, "RPM*2" becomes
        ' "$007*2". Any error returns an empty string.
        Dim Count2 As Short
        Dim Search As String
        Dim TempPos As Short, TempPos2 As Short
        On Error GoTo badReplaceChannels
        'Look for all possible channels in the Math string
        For Count2 = 0 To 1023

            Search = RTrim(tmpChannel(Count2).Label)
            TempPos2 = 1
            'Search for channel label in string from current position
            Do
                TempPos = InStr(TempPos2, TextIn, Search)
                If TempPos > 0 Then
                    'look for Lap Distance conflict
                    If (Search = "Distance") And (InStr(TempPos2, TextIn, "Lap Distance") > 0) Then
                        Exit Do
                    Else
                        'check if label is complete
                        If ValidNextChr(TextIn, TempPos, Search) Then
                            'Replace the label by '$' & ID number
                            TextIn = Left(TextIn, TempPos - 1) & "$" & Format(Count2, "000") & Right(TextIn, Len(TextIn) - TempPos - Len(Search) + 1)
                        End If
                        ' Resuming one past the match start lets later occurrences be found
                        ' whether or not this one was replaced.
                        TempPos2 = TempPos + 1
                    End If
                Else
                    Exit Do
                End If
            Loop
        Next
        Return (TextIn)
badReplaceChannels:
        Return ("")
    End Function

    'function to search and replace constant names for their index number.
    Public Function ReplaceConstants(ByVal TextIn As String) As String
        ' Same scheme as ReplaceChannels for onboard constants, producing "%" plus the oConstant
        ' index; with no constants loaded the text comes back unchanged.
        Dim Count2 As Short
        Dim Search As String
        Dim TempPos As Short, TempPos2 As Short
        On Error GoTo badReplaceConstants
        'Look for all possible constants in the Math string
        For Count2 = 0 To OnboardConstants - 1
            Search = RTrim(oConstant(Count2).Label)
            TempPos2 = 1
            'Search for constant label in string from current position
            Do
                TempPos = InStr(TempPos2, TextIn, Search)
                If TempPos > 0 Then     'if match found
                    If ValidNextChr(TextIn, TempPos, Search) Then  'Check if label is complete
                        'Replace the label by '%' & ID number
                        TextIn = Left(TextIn, TempPos - 1) & "%" & Format(Count2, "000") & Right(TextIn, Len(TextIn) - TempPos - Len(Search) + 1)
                    End If
                    TempPos2 = TempPos + 1
                Else
                    Exit Do
                End If
            Loop
        Next
        Return (TextIn)
badReplaceConstants:
        Return ("")
    End Function

    ''' <summary>
    ''' Writes the per-car file with the header LoadOBConstants checks for, creating MathDirectory
    ''' first if needed.
    ''' </summary>
    Public Sub SaveOBConstants()
        Dim Filename As String
        Dim fileNum As Short
        Dim OutTxt As String
        Dim Index As Short
        If Not DirExists(MathDirectory) Then MkDir(MathDirectory)
        'Create file names and delete previous versions
        fileNum = FreeFile()
        Filename = MathDirectory & "\OBCONST" & CurrentCar & ".DEF"
        If FileExists(Filename) Then Kill(Filename)
        FileOpen(fileNum, Filename, OpenMode.Output)
        OutTxt = "[Onboard Constant Definitions]"
        PrintLine(fileNum, OutTxt)
        For Index = 0 To OnboardConstants - 1
            OutTxt = RTrim(oConstant(Index).Label) & " = " & oConstant(Index).Value
            PrintLine(fileNum, OutTxt)
        Next
        FileClose(fileNum)
    End Sub

    ''' <summary>
    ''' Writes the header LoadMathChannels checks for, then each FullString exactly as stored.
    ''' </summary>
    Public Sub SaveOBMathChannels()
        Dim Filename As String
        Dim fileNum As Short
        Dim OutTxt As String
        Dim Index As Short

        If Not DirExists(MathDirectory) Then MkDir(MathDirectory)
        fileNum = FreeFile()
        Filename = MathDirectory & "\OBMATH.DEF"
        If FileExists(Filename) Then Kill(Filename)
        FileOpen(fileNum, Filename, OpenMode.Output)
        OutTxt = "[Onboard Math Definitions]"
        PrintLine(fileNum, OutTxt)
        For Index = 0 To OBMathChannels - 1
            OutTxt = MathData(Index).FullString
            PrintLine(fileNum, OutTxt)
        Next
        FileClose(fileNum)
    End Sub

    ''' <summary>
    ''' Returns the pool slot for cv, reusing the slot of an equal value so repeated literals share
    ''' one entry. Slots 0 to 30 are filled; the 32nd distinct value shows a message and throws,
    ''' which PostfixConversion's error handler reports with its own message.
    ''' </summary>
    Public Function GetNextIndex(ByVal cv As Single) As Short
        Dim Count As Short
        'check if it is an already existing number
        For Count = 0 To NumericIndex - 1
            If cv = MathNumerics(Count) Then
                GetNextIndex = Count
                Exit Function
            End If
        Next

        If NumericIndex < 31 Then
            MathNumerics(NumericIndex) = cv
            GetNextIndex = NumericIndex
            NumericIndex += 1
        Else
            MsgBox("Numeric Index maximum exceeded", MsgBoxStyle.Exclamation, "Postfix Math")
            Throw New OverflowException("Numeric Index maximum exceeded")
        End If
    End Function
End Module
