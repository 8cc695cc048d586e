' Edits a working copy of the math channel definitions. On load, MathData is copied into
' TempMathData, and every later edit changes only that copy and sets BoolDirty: typing, inserting
' names from the four pick lists, adding, renaming, deleting and importing. CurrentMathChannel
' indexes the copy entry shown in txtMath, and -1 means there is none. ValidateString normalises
' and checks the shown text, then writes it back into the copy, so the actions that move to
' another channel or add one call it first and stop if it fails. SaveMathChanges copies the
' working set back to MathData and persists it, and both Save and closing with unsaved changes go
' through it, while export and print read only the working copy.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmEditMath
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Index into TempMathData of the channel shown in txtMath. LoadMathChannel sets it to -1 when
	''' the working set is empty, and several handlers test for -1 before indexing.
	''' </summary>
	Dim CurrentMathChannel As Short
	''' <summary>
	''' Type-ahead prefix that filters lstFunction0. It is built from key codes in
	''' lstFunction0_KeyDown, so it holds only upper-case letters, spaces and "_". Empty shows every
	''' channel.
	''' </summary>
	Dim SortKey As String
	''' <summary>
	''' Set by edits, and cleared at load and by a successful save. FormClosing offers to save only
	''' while it is True.
	''' </summary>
	Dim BoolDirty As Boolean
		
    ''' <summary>
    ''' Compares the single character two places before MyPos with each symbolic operator (indices
    ''' 23 and up). Positions 1 and 2 return True outright. For example, MyPos = 5 checks character
    ''' 3. Because Mid takes one character, only operators that are one character long after RTrim
    ''' can match.
    ''' </summary>
    Function OperatorExists(ByVal TextIn As String, ByVal MyPos As Short) As Boolean
        Dim I As Short
        OperatorExists = False
        If MyPos > 2 Then
            ' Indices 23 to NumberOperators are the symbolic operators loaded into lstFunction2.
            ' Indices 0 to 22 are the function names loaded into lstFunction1.
            For I = 23 To NumberOperators
                If Mid(TextIn, MyPos - 2, 1) = RTrim(Operator_Renamed(I)) Then
                    OperatorExists = True
                    Exit For
                End If
            Next I
        Else
            OperatorExists = True
        End If
    End Function
	
	''' <summary>
	''' Returns False only when ValidateString rejects the shown text. With a channel shown, the
	''' count and each entry are copied back to MathData, FullString is rebuilt, and
	''' SaveMathChannels persists the result. With none, the count becomes zero and MATHCHL.DEF is
	''' deleted.
	''' </summary>
	Function SaveMathChanges() As Boolean
        Dim I, CurrentMathChl As Short
        Dim tBuffer As String
        Dim OutputFile As Short

        SaveMathChanges = False
        If CurrentMathChannel <> -1 Then
            ' ValidateString writes the normalised text into TempMathData before the copy below,
            ' so the saved strings are the normalised ones.
            If ValidateString() = True Then
                MathChannels = TempMathChannels
                For CurrentMathChl = 0 To MathChannels - 1
                    MathData(CurrentMathChl) = TempMathData(CurrentMathChl)
                    With MathData(CurrentMathChl)
                        ' Index padded to three digits. For example, channel 2 named SPD becomes
                        ' "SPD[002] = " followed by its string, the same layout the print page
                        ' uses.
                        .FullString = RTrim(MathData(CurrentMathChl).Name) & "[" & Format(CurrentMathChl, "000") & "] = " & MathData(CurrentMathChl).MathString
                    End With
                Next CurrentMathChl
                SaveMathChannels()
                BoolDirty = False
                SaveMathChanges = True
            Else
                SaveMathChanges = False
            End If
        Else
            ' Only LoadMathChannel sets -1, and it does so when the working set is empty, so this
            ' branch persists an empty set by removing the definition file.
            MathChannels = 0
            OutputFile = FreeFile()
            tBuffer = SetupDirectory & "\MATHCHL.DEF"
            If FileExists(tBuffer) = True Then
                Kill(tBuffer)
            End If
            BoolDirty = False
            SaveMathChanges = True
        End If


    End Function

    ''' <summary>
    ''' Fills lstFunction0 with the current file's channel labels whose upper-cased start equals
    ''' SortKey, or with every label when SortKey is empty. Any runtime error ends the sub silently
    ''' through LoadError.
    ''' </summary>
    Sub LoadChannels()
        On Error GoTo LoadError

        Dim I As Short

        lstFunction0.Items.Clear()
        For I = 0 To Folder(FID).File(CID).TotalChannels - 1
            If UCase(VB.Left(Folder(FID).File(CID).Channel(I).Label, Len(SortKey))) = SortKey Or SortKey = "" Then
                lstFunction0.Items.Add(RTrim(Folder(FID).File(CID).Channel(I).Label))
            End If
        Next I
        ' Selecting the first item updates status panel 2. On an empty list this raises an error,
        ' which LoadError absorbs.
        lstFunction0.SelectedIndex = 0

        Exit Sub
LoadError:
    End Sub
    ''' <summary>
    ''' Callers set CurrentMathChannel first. With a non-empty set, that entry's string is shown and
    ''' the editing menus are enabled. With an empty set, the text is cleared, the index becomes -1
    ''' and every channel-dependent control is disabled.
    ''' </summary>
    Sub LoadMathChannel()
        If TempMathChannels > 0 Then
            txtMath.Text = TempMathData(CurrentMathChannel).MathString
            txtMath.Enabled = True
            mnuSelectChannel.Enabled = True
            mnuNextChannel.Enabled = True
            mnuPreviousChannel.Enabled = True
            mnuDelete.Enabled = True
            mnuMathString.Enabled = True
            cmdChannel.Enabled = True
            mnuRename.Enabled = True
            mnuValidate.Enabled = True
        Else
            txtMath.Text = ""
            txtMath.Enabled = False
            CurrentMathChannel = -1
            mnuSelectChannel.Enabled = False
            mnuNextChannel.Enabled = False
            mnuPreviousChannel.Enabled = False
            mnuDelete.Enabled = False
            mnuMathString.Enabled = False
            cmdChannel.Enabled = False
            mnuRename.Enabled = False
            mnuValidate.Enabled = False
        End If
        UpdateStatusBar()
    End Sub

    ''' <summary>
    ''' Status panels 0 and 1 and txtChannel mirror the current channel's ID and name. Panel 2
    ''' belongs to the pick lists' selection handlers.
    ''' </summary>
    Sub UpdateStatusBar()

        If CurrentMathChannel <> -1 Then
            stbMath.Items.Item(0).Text = "ID : " & Format(CurrentMathChannel, "000")
            stbMath.Items.Item(1).Text = "Name : " & TempMathData(CurrentMathChannel).Name
            txtChannel.Text = TempMathData(CurrentMathChannel).Name
        Else
            stbMath.Items.Item(0).Text = "ID : " & -1
            stbMath.Items.Item(1).Text = "Name : None Defined"
            txtChannel.Text = "None Defined"
        End If

    End Sub
    ''' <summary>
    ''' Tokenises the first line of txtMath from left to right and rewrites it into a canonical
    ''' form. Function names and symbolic operators are wrapped in single spaces, constants and
    ''' channel labels take their listed spelling, and stray spaces are removed. For example, if A
    ''' and B are channel labels and + is an operator, "a+b" becomes "A + B", and running it again
    ''' leaves "A + B" unchanged. On success the result goes into txtMath and the working copy, and
    ''' the function returns True.
    ''' </summary>
    Function ValidateString() As Boolean
        On Error GoTo ValidateError

        Dim ErrDesc, TextBuffer, TextIn As String
        Dim CharVal As String
        Dim CharPos, I, J, K, OpenParen, StrLen As Short
        Dim HasError As Boolean

        ' Only text before the first carriage return is checked and kept, so any later lines in
        ' txtMath are dropped on success.
        TextIn = RTrim(LTrim(txtMath.Text))
        ErrDesc = ""
        CharPos = InStr(TextIn, Chr(13))
        If CharPos > 0 Then TextIn = VB.Left(TextIn, CharPos - 1)
        ' Empty text is accepted without touching TempMathData or CurrentMathChannel.
        If TextIn = "" Then
            ValidateString = True
            Exit Function
        End If

        I = 1
        Do
            TextBuffer = Mid(TextIn, I, 1)
            CharVal = UCase(TextBuffer)
            Select Case CharVal
                Case " "
                    CharPos = I
                    TextIn = RTrim(VB.Left(TextIn, CharPos - 1)) & LTrim(VB.Right(TextIn, Len(TextIn) - CharPos))
                Case "(", ")"
                    CharPos = I
                    I = I + 1
                ' A decimal point must be followed by a digit. Otherwise scanning stops at once
                ' and the error is reported.
                Case "."
                    CharPos = I + 1
                    If Mid(TextIn, CharPos, 1) < "0" Or Mid(TextIn, CharPos, 1) > "9" Then
                        HasError = True
                        ErrDesc = "Illegal character in math string !"
                        Exit Do
                    End If
                    I = I + 1
                Case "0" To "9"
                    I = I + 1
                Case "A" To "Z"
                    For J = 0 To 22
                        TextBuffer = RTrim(Operator_Renamed(J))
                        CharPos = InStr(I, UCase(TextIn), UCase(TextBuffer))
                        If CharPos = I Then
                            If ValidNextChr(TextIn, CharPos, TextBuffer) = True Then
                                TextIn = VB.Left(TextIn, CharPos - 1) & " " & TextBuffer & " " & LTrim(VB.Right(TextIn, Len(TextIn) - CharPos - Len(TextBuffer) + 1))
                                I = CharPos + Len(TextBuffer) + 2
                                GoTo NextI
                            End If
                        End If
                    Next J
                    For J = 0 To GlobalConstants - 1
                        TextBuffer = RTrim(Constant(J).Label)
                        CharPos = InStr(I, UCase(TextIn), UCase(TextBuffer))
                        If CharPos = I Then
                            If ValidNextChr(TextIn, CharPos, TextBuffer) = True Then
                                ' Constants and labels are not padded. Re-inserting TextBuffer
                                ' replaces the typed spelling with the listed one, for example
                                ' "rpm" becoming "RPM" if that is the label.
                                TextIn = VB.Left(TextIn, CharPos - 1) & TextBuffer & LTrim(VB.Right(TextIn, Len(TextIn) - CharPos - Len(TextBuffer) + 1))
                                I = CharPos + Len(TextBuffer)
                                GoTo NextI
                            End If
                        End If
                    Next J
                    For J = 0 To Folder(FID).File(CID).TotalChannels - 1
                        TextBuffer = RTrim(Folder(FID).File(CID).Channel(J).Label)
                        CharPos = InStr(I, UCase(TextIn), UCase(TextBuffer))
                        If CharPos = I Then
                            If ValidNextChr(TextIn, CharPos, TextBuffer) = True Then
                                TextIn = VB.Left(TextIn, CharPos - 1) & TextBuffer & LTrim(VB.Right(TextIn, Len(TextIn) - CharPos - Len(TextBuffer) + 1))
                                I = CharPos + Len(TextBuffer)
                                GoTo NextI
                            End If
                        End If
                    Next J
                    ' No name matched, so one character is skipped and scanning goes on. Only the
                    ' last error description found is kept for the warning.
                    HasError = True
                    ErrDesc = "Undefined channel or constant in math string !"
                    I = I + 1
NextI:
                Case Else
                    ' Any other character must begin a symbolic operator. These matches are
                    ' case-sensitive and, unlike names, are not checked with ValidNextChr.
                    For J = 23 To NumberOperators
                        TextBuffer = RTrim(Operator_Renamed(J))
                        CharPos = InStr(I, TextIn, TextBuffer)
                        If CharPos = I Then
                            TextIn = VB.Left(TextIn, CharPos - 1) & " " & TextBuffer & " " & LTrim(VB.Right(TextIn, Len(TextIn) - CharPos - Len(TextBuffer) + 1))
                            I = CharPos + Len(TextBuffer) + 2
                            GoTo NextY
                        End If
                    Next J
                    HasError = True
                    ErrDesc = "Unrecognized operator in math string !"
                    I = I + 1
NextY:
            End Select
            If I > Len(TextIn) Then Exit Do
        Loop
        ' Only the overall count of "(" against ")" is compared. For example, "((A)" leaves 1 and
        ' is reported.
        OpenParen = 0
        StrLen = Len(TextIn)
        For J = 1 To StrLen
            If Mid(TextIn, J, 1) = "(" Then OpenParen = OpenParen + 1
            If Mid(TextIn, J, 1) = ")" Then OpenParen = OpenParen - 1
        Next J
        If OpenParen <> 0 Then
            HasError = True
            ErrDesc = "Parenthesis error in math string !"
        End If

        ' When the user has ticked the alert's DontAsk box, MathDoNotWarn stays True. Later errors
        ' then skip this block, and the text is accepted and saved as normalised.
        If HasError = True And MathDoNotWarn = False Then
            Alert.Caption = "Validate Math"
            Alert.Label = "WARNING : " & ErrDesc
            frmAlert.ShowDialog()
            If Alert.DontAsk = True Then MathDoNotWarn = True
            txtMath.Focus()
            ' Leaving here returns False, which stops the caller from switching channel, adding
            ' one or saving.
            Exit Function
        End If

        txtMath.Text = TextIn

        ' Typing in txtMath only sets BoolDirty, so this line is how typed text reaches the
        ' working copy. Switching channels without validating first would lose it.
        TempMathData(CurrentMathChannel).MathString = txtMath.Text

        ValidateString = True


        System.Windows.Forms.Application.DoEvents()

        Exit Function
' Any runtime error during validation returns False without a message.
ValidateError:

    End Function

    ''' <summary>
    ''' NumericValue is set to the index the new channel will take before the name dialog opens, and
    ''' ReturnString supplies the name. The channel is appended and shown whether or not the scales
    ''' dialog is confirmed, but the function returns True only when it is.
    ''' </summary>
    Function NewMathChannel() As Boolean
        Dim I As Short
        Dim bFound, bFlag As Boolean

        NumericValue = TempMathChannels

        bFlag = frmNewMath.ShowDialog() = System.Windows.Forms.DialogResult.OK

        If bFlag = True Then
            txtMath.Text = ""
            txtMath.Enabled = True
            txtMath.Focus()
            ChlData.Label = ReturnString
            bFound = False
            ' Case-insensitive, trimmed lookup in ChannelDef. The scales dialog opens only for a
            ' name not found there.
            For I = 0 To DefRecordCount - 1
                If UCase(RTrim(ChlData.Label)) = UCase(RTrim(ChannelDef(I).Label)) Then
                    bFound = True
                    Exit For
                End If
            Next I
            If bFound = False Then
                If frmMathScales.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    NewMathChannel = True
                End If
            End If

            ' Appended at the end of the working set with an empty string, then shown through
            ' LoadMathChannel, which re-enables the editing controls.
            TempMathData(TempMathChannels).Name = ChlData.Label
            TempMathChannels = TempMathChannels + 1
            CurrentMathChannel = TempMathChannels - 1
            TempMathData(CurrentMathChannel).MathString = ""

            LoadMathChannel()
        Else
            NewMathChannel = False
        End If

    End Function

    ''' <summary>
    ''' The current text must validate before the picker opens. On OK, the picker's SelectedChannel
    ''' becomes the shown channel.
    ''' </summary>
    Private Sub cmdChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChannel.Click
        Dim I As Short
        If ValidateString() = True Then
            If frmChlOBMath.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                CurrentMathChannel = SelectedChannel
                txtMath.Text = TempMathData(CurrentMathChannel).MathString
                UpdateStatusBar()
            End If
        End If
    End Sub

    Private Sub frmEditMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves the modifier bits: 1 for Shift, 2 for Control and 4
        ' for Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape acts here. Closing still runs FormClosing, so unsaved changes are offered
        ' for saving.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmEditMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo LoadError

        Dim I As Short

        ' Configuration is read first because the lists below depend on NumberOperators,
        ' GlobalConstants and the current file's channels.
        ReadConfiguration()

        SortKey = ""

        TempMathChannels = MathChannels
        For I = 0 To TempMathChannels - 1
            TempMathData(I) = MathData(I)
            TempMathLabels(I) = Folder(FID).File(CID).Channel(Folder(FID).File(CID).StandardChannels + 2 + I).Label
        Next I

        ' Starts at the first channel. LoadMathChannel turns this into -1 when the set is empty.
        CurrentMathChannel = 0
        LoadMathChannel()
        LoadChannels()

        lstFunction1.Items.Clear()
        For I = 0 To 22
            ' Function entries carry a "( )" suffix, which is inserted with the name on
            ' double-click.
            lstFunction1.Items.Add(Operator_Renamed(I) & " ( )")
        Next I

        lstFunction2.Items.Clear()
        For I = 23 To NumberOperators
            lstFunction2.Items.Add(Operator_Renamed(I))
        Next I

        lstFunction3.Items.Clear()
        For I = 0 To GlobalConstants - 1
            lstFunction3.Items.Add(Constant(I).Label)
        Next I

        ' Cleared last so that filling the form does not count as an edit. Any load error exits
        ' silently with the lists partly filled.
        BoolDirty = False

        Exit Sub

LoadError:

    End Sub

    ''' <summary>
    ''' Prompts only while BoolDirty is set. Yes saves: if validation fails the close is cancelled
    ''' so the text can be fixed, and on success DialogResult becomes OK. No closes without saving.
    ''' </summary>
    Private Sub frmEditMath_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If BoolDirty = True Then
            If MsgBox("Save Math Changes ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save Math") = MsgBoxResult.Yes Then
                If Not (SaveMathChanges() = True) Then
                    Cancel = True
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Inserts the selected item at the caret and then moves the caret to the end. The RTrim covers
    ''' the inserted item and the text after it. For example, "A+" with the caret at 2 and item "B"
    ''' gives "A+B". The result goes straight into the working copy without validation. The other
    ''' three lists behave the same way.
    ''' </summary>
    Private Sub lstFunction0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction0.DoubleClick
        Dim CurrentIndex As Short
        If CurrentMathChannel <> -1 Then
            CurrentIndex = lstFunction0.SelectedIndex
            If CurrentIndex = -1 Then Exit Sub
            txtMath.Text = VB.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(lstFunction0.Items(CurrentIndex) & VB.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))
            txtMath.SelectionStart = Len(txtMath.Text)
            TempMathData(CurrentMathChannel).MathString = txtMath.Text
            BoolDirty = True
        End If
    End Sub

    Private Sub lstFunction1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction1.DoubleClick
        Dim CurrentIndex As Short
        If CurrentMathChannel <> -1 Then
            CurrentIndex = lstFunction1.SelectedIndex
            If CurrentIndex = -1 Then Exit Sub
            ' Function items include their "( )" suffix, so "SIN ( )" lands with an empty pair of
            ' brackets to fill in.
            txtMath.Text = VB.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(lstFunction1.Items(CurrentIndex) & VB.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))
            txtMath.SelectionStart = Len(txtMath.Text)
            TempMathData(CurrentMathChannel).MathString = txtMath.Text
            BoolDirty = True
        End If
    End Sub
    Private Sub lstFunction2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction2.DoubleClick
        Dim CurrentIndex As Short
        If CurrentMathChannel <> -1 Then
            CurrentIndex = lstFunction2.SelectedIndex
            If CurrentIndex = -1 Then Exit Sub
            txtMath.Text = VB.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(lstFunction2.Items(CurrentIndex) & VB.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))
            txtMath.SelectionStart = Len(txtMath.Text)
            TempMathData(CurrentMathChannel).MathString = txtMath.Text
            BoolDirty = True
        End If
    End Sub
    Private Sub lstFunction3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction3.DoubleClick
        Dim CurrentIndex As Short
        If CurrentMathChannel <> -1 Then
            CurrentIndex = lstFunction3.SelectedIndex
            If CurrentIndex = -1 Then Exit Sub
            txtMath.Text = VB.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(lstFunction3.Items(CurrentIndex) & VB.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))
            txtMath.SelectionStart = Len(txtMath.Text)
            TempMathData(CurrentMathChannel).MathString = txtMath.Text
            BoolDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the list's selection when focus leaves, as the other three lists also do. This raises
    ''' SelectedIndexChanged with index -1, which the handlers below ignore.
    ''' </summary>
    Private Sub lstFunction0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction0.Leave
        If Not lstFunction0.SelectedIndex = -1 Then
            lstFunction0.SetSelected(lstFunction0.SelectedIndex, False)
        End If
    End Sub

    Private Sub lstFunction1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction1.Leave
        If Not lstFunction1.SelectedIndex = -1 Then
            lstFunction1.SetSelected(lstFunction1.SelectedIndex, False)
        End If
    End Sub

    Private Sub lstFunction2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction2.Leave
        If Not lstFunction2.SelectedIndex = -1 Then
            lstFunction2.SetSelected(lstFunction2.SelectedIndex, False)
        End If
    End Sub
    Private Sub lstFunction3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFunction3.Leave
        If Not lstFunction3.SelectedIndex = -1 Then
            lstFunction3.SetSelected(lstFunction3.SelectedIndex, False)
        End If
    End Sub

    Private Sub lstFunction0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction0.SelectedIndexChanged
        Dim CurrentIndex As Short
        CurrentIndex = lstFunction0.SelectedIndex
        If CurrentIndex = -1 Then Exit Sub

        ' Status panel 2 shows the item under selection. Symbolic operators also get
        ' FnDescription's text in brackets.
        stbMath.Items.Item(2).Text = lstFunction0.Items(CurrentIndex)
    End Sub
    Private Sub lstFunction1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction1.SelectedIndexChanged
        Dim CurrentIndex As Short
        CurrentIndex = lstFunction1.SelectedIndex
        If CurrentIndex = -1 Then Exit Sub

        stbMath.Items.Item(2).Text = lstFunction1.Items(CurrentIndex)
    End Sub
    Private Sub lstFunction2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction2.SelectedIndexChanged
        Dim CurrentIndex As Short
        CurrentIndex = lstFunction2.SelectedIndex
        If CurrentIndex = -1 Then Exit Sub
        stbMath.Items.Item(2).Text = lstFunction2.Items(CurrentIndex) & " (" & FnDescription(lstFunction2.Items(CurrentIndex)) & ")"
    End Sub
    Private Sub lstFunction3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction3.SelectedIndexChanged
        Dim CurrentIndex As Short
        CurrentIndex = lstFunction3.SelectedIndex
        If CurrentIndex = -1 Then Exit Sub

        stbMath.Items.Item(2).Text = lstFunction3.Items(CurrentIndex)
    End Sub

    ''' <summary>
    ''' Type-ahead filter for the channel list. Keys.A to Keys.Z have the codes of the upper-case
    ''' letters and Space has 32, so Chr gives the typed character. Backspace drops the last
    ''' character. Each change reloads the list, so typing E then N shows labels starting with "EN"
    ''' in any case.
    ''' </summary>
    Private Sub lstFunction0_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstFunction0.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim KeyAscii As Short

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
            Case System.Windows.Forms.Keys.Back
                If Len(SortKey) > 0 Then
                    SortKey = VB.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If
            Case System.Windows.Forms.Keys.OemMinus ' Underscore
                ' Masking with 7 keeps the Shift, Control and Alt bits, so 1 means Shift alone,
                ' which types "_" on this key.
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If
            Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
                KeyAscii = KeyCode
                SortKey = SortKey & Chr(KeyAscii)
                LoadChannels()
            Case Else
        End Select
    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Public Sub mnuDefineNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDefineNew.Click
        ' The shown text must validate before a new channel is added. With no channel there is
        ' nothing to check.
        If CurrentMathChannel <> -1 Then
            If ValidateString() = True Then
                NewMathChannel()
            End If
        Else
            NewMathChannel()
        End If
    End Sub

    ''' <summary>
    ''' Shifts every entry after the current one down one place, reduces the count and shows channel
    ''' 0. For example, deleting 1 of 3 moves entry 2 to 1, leaving two channels. If the set is now
    ''' empty, LoadMathChannel sets -1.
    ''' </summary>
    Public Sub mnuDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDelete.Click
        Dim I As Short
        If CurrentMathChannel <> -1 Then
            For I = CurrentMathChannel To TempMathChannels - 1
                TempMathData(I) = TempMathData(I + 1)
                TempMathLabels(I) = TempMathLabels(I + 1)
            Next I
            TempMathChannels = TempMathChannels - 1
            CurrentMathChannel = 0
            LoadMathChannel()
            BoolDirty = True
        End If
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ' DialogResult is Cancel, but FormClosing may still save and change it to OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes a header line, then one "Name = MathString" line per working channel. This is the
    ''' format that mnuImport accepts. Any existing file is deleted first.
    ''' </summary>
    Public Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
        On Error GoTo CancelError

        Dim CurrentBufferLine As String
        Dim OutputFileName As String
        Dim OutputFile As Short
        Dim I As Short

        frmMDIForm.CMDialog1Save.OverwritePrompt = True
        frmMDIForm.CMDialog1Save.InitialDirectory = SetupDirectory
        frmMDIForm.CMDialog1Save.Title = "Export Math"
        frmMDIForm.CMDialog1Save.Filter = "Export Math (*.TXT)|*.TXT"
        frmMDIForm.CMDialog1Save.FileName = ""

        If frmMDIForm.CMDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            OutputFileName = frmMDIForm.CMDialog1Save.FileName
            OutputFile = FreeFile()
            If FileExists(OutputFileName) = True Then Kill(OutputFileName)
            FileOpen(OutputFile, OutputFileName, OpenMode.Output)
            CurrentBufferLine = "[Export Math Channels]"
            PrintLine(OutputFile, CurrentBufferLine)

            For I = 0 To TempMathChannels - 1
                CurrentBufferLine = RTrim(TempMathData(I).Name) & " = " & TempMathData(I).MathString
                PrintLine(OutputFile, CurrentBufferLine)
            Next I
            FileClose(OutputFile)
        End If
        Exit Sub
CancelError:
        Select Case Err.Number
            ' Error 76 is "path not found". The current directory is reset and execution resumes
            ' after the failing statement. Other errors show a message, close the file and end the
            ' export.
            Case 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case 2
                Exit Sub
            Case Else
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Export Math")
                If OutputFile > 0 Then FileClose(OutputFile)
        End Select

    End Sub
    ''' <summary>
    ''' Merges a file written by mnuExport, or one whose first line contains "Math Channel
    ''' Definitions", into the working set. A file with any other first line is rejected with a
    ''' message.
    ''' </summary>
    Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click
        On Error GoTo CancelError

        Dim I, J, K, Pos As Short
        Dim Buffer As String
        Dim FoundIt As Boolean
        Dim CurrentBufferLine As String
        Dim InputFileName As String
        Dim InputFile As Short

        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = SetupDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Import Math"
        frmMDIForm.CMDialog1Open.Filter = "Import Math (*.TXT)|*.TXT"

        If frmMDIForm.CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            InputFileName = frmMDIForm.CMDialog1Open.FileName
            InputFile = FreeFile()
            FileOpen(InputFile, InputFileName, OpenMode.Input)
            CurrentBufferLine = LineInput(InputFile)
            If InStr(CurrentBufferLine, "Export Math Channels") > 0 Or InStr(CurrentBufferLine, "Math Channel Definitions") > 0 Then
                J = 0
                ' Reads at most 257 values. Input reads a field ended by a comma or a line end, so
                ' a comma inside a line ends that value.
                For I = 0 To 256
                    If Not EOF(InputFile) Then
                        Input(InputFile, CurrentBufferLine)
                        If CurrentBufferLine <> "" Then
                            ' Values with no "=" are skipped. The name is what precedes the first
                            ' "=", and the string is what follows it, both trimmed.
                            Pos = InStr(CurrentBufferLine, "=")
                            If Pos > 0 Then
                                TempLabels(J) = RTrim(VB.Left(CurrentBufferLine, Pos - 1))
                                TempMath(J) = LTrim(VB.Right(CurrentBufferLine, Len(CurrentBufferLine) - Pos))
                                J = J + 1
                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next I
                ' An imported name equal to a working channel's trimmed name (case-sensitive) asks
                ' before overwriting that channel's string, and it is never appended. Other names
                ' are appended in file order. For example, importing A and C into A and B asks
                ' about A and adds C as index 2.
                For I = 0 To J - 1
                    FoundIt = True
                    For K = 0 To TempMathChannels - 1
                        If RTrim(TempLabels(I)) = RTrim(TempMathData(K).Name) Then
                            If MsgBox("Channel  """ & TempLabels(I) & """  exists. Overwrite existing channel ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Import Math") = MsgBoxResult.Yes Then
                                TempMathData(K).MathString = TempMath(I)
                                ' Refreshes the text box when the overwritten channel is the one
                                ' shown, so the old text is not validated back over it.
                                If K = CurrentMathChannel Then txtMath.Text = TempMath(I)
                            End If
                            FoundIt = False
                            Exit For
                        End If
                    Next K
                    If FoundIt = True Then
                        TempMathData(TempMathChannels).Name = TempLabels(I)
                        TempMathData(TempMathChannels).MathString = TempMath(I)
                        TempMathChannels = TempMathChannels + 1
                    End If
                Next I
                ' With no channel shown before, the first channel is shown, as the load does.
                If CurrentMathChannel = -1 Then
                    CurrentMathChannel = 0
                    LoadMathChannel()
                End If
                BoolDirty = True
            Else
                MsgBox("Invalid math definitions file", MsgBoxStyle.Exclamation, "Import Math")
            End If
            FileClose(InputFile)
        End If

        Exit Sub

CancelError:
        ' Error 76 resets the current directory and resumes after the failing statement, as in
        ' export. Other errors show a message and close the file.
        Select Case Err.Number
            Case 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case 2
                Exit Sub
            Case Else
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Import Math")
                If InputFile > 0 Then FileClose(InputFile)
        End Select

    End Sub

    Public Sub mnuMathString_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMathString.Click
        txtMath.Focus()
    End Sub

    ''' <summary>
    ''' Validates before moving. At the last channel the index stays put and nothing changes.
    ''' </summary>
    Public Sub mnuNextChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNextChannel.Click
        If ValidateString() = True Then
            If CurrentMathChannel < TempMathChannels - 1 Then
                CurrentMathChannel = CurrentMathChannel + 1
                txtMath.Text = TempMathData(CurrentMathChannel).MathString
                UpdateStatusBar()
            End If
        End If
    End Sub

    Public Sub mnuPreviousChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreviousChannel.Click
        If ValidateString() = True Then
            If CurrentMathChannel > 0 Then
                CurrentMathChannel = CurrentMathChannel - 1
                txtMath.Text = TempMathData(CurrentMathChannel).MathString
                UpdateStatusBar()
            End If
        End If
    End Sub

    Public Sub mnuRename_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRename.Click
        Dim I As Short
        Dim bFound As Boolean

        ' The guard tests SelectedChannel from the channel picker, while the rename itself applies
        ' to CurrentMathChannel.
        If Not (SelectedChannel = -1) Then
            NumericValue = CurrentMathChannel
            frmNewMath.ShowDialog()
            If ReturnValue = True Then
                ChlData.Label = ReturnString
                bFound = False
                ' Same ChannelDef lookup as NewMathChannel. The scales dialog opens only for names
                ' not yet defined.
                For I = 0 To DefRecordCount - 1
                    If UCase(RTrim(ChlData.Label)) = UCase(RTrim(ChannelDef(I).Label)) Then
                        bFound = True
                        Exit For
                    End If
                Next I
                If bFound = False Then
                    frmMathScales.ShowDialog()
                End If
                TempMathData(CurrentMathChannel).Name = ChlData.Label
                BoolDirty = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Closes only after a successful save. SaveMathChanges clears BoolDirty, so FormClosing does
    ''' not prompt again.
    ''' </summary>
    Public Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        If SaveMathChanges() = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Unlike cmdChannel, the picker's dialog result is ignored, and the switch depends only on
    ''' SelectedChannel not being -1.
    ''' </summary>
    Public Sub mnuSelectChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectChannel.Click
        If ValidateString() = True Then
            frmChlOBMath.ShowDialog()
            If Not (SelectedChannel = -1) Then
                CurrentMathChannel = SelectedChannel
                txtMath.Text = TempMathData(CurrentMathChannel).MathString
                UpdateStatusBar()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The result is discarded. ValidateString shows its own warning, and on success it rewrites
    ''' txtMath in canonical form.
    ''' </summary>
    Public Sub mnuValidate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuValidate.Click
        ValidateString()
    End Sub

    ''' <summary>
    ''' Starts from fresh page and printer settings each time. On OK they are applied to
    ''' PrintDocument1 and the Print menu item's click is raised.
    ''' </summary>
    Private Sub mnuPrintSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
        frmMDIForm.PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        frmMDIForm.PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        If frmMDIForm.PageSetupDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = frmMDIForm.PageSetupDialog1.PageSettings
            PrintDocument1.PrinterSettings = frmMDIForm.PageSetupDialog1.PrinterSettings
            mnuPrint.PerformClick()
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Draws the definition file path at y = 10, then one line per working channel, starting 30
    ''' units lower and 20 apart. For example, three channels land at y = 40, 60 and 80.
    ''' HasMorePages is never set, so all output goes on one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error GoTo PrintError

        Dim FontDraw As System.Drawing.Font
        Dim TextBuffer As String
        Dim FilePath As String
        Dim I As Short
        Dim YPos As Integer

        FilePath = SetupDirectory & "\MATHCHL.DEF"

        FontDraw = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)

        YPos = 10

        e.Graphics.DrawString(FilePath, FontDraw, System.Drawing.Brushes.Black, 10, YPos)
        YPos = YPos + 30

        For I = 0 To TempMathChannels - 1
            ' Same "Name[NNN] = string" layout that SaveMathChanges stores in FullString.
            TextBuffer = RTrim(TempMathData(I).Name) & "[" & Format(I, "000") & "] = " & TempMathData(I).MathString
            e.Graphics.DrawString(TextBuffer, FontDraw, System.Drawing.Brushes.Black, 10, YPos)
            YPos = YPos + 20
        Next I
        FontDraw.Dispose()

        Exit Sub
PrintError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing")

    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Opens HelpFileName through HtmlHelp, passing this form's window handle.
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)

    End Sub

    Private Sub txtMath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMath.KeyDown
        ' Any key, including arrows, marks the form dirty. The typed text still reaches
        ' TempMathData only through ValidateString.
        BoolDirty = True
    End Sub
End Class
