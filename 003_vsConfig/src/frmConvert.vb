'-------------------------------------------------------------------------------
'	FUNCTIONAL DESCRIPTION:
'	This form selects the channel to be added to the config that has been selected in the DEF Import
'-------------------------------------------------------------------------------

Friend Class frmConvert
    Inherits System.Windows.Forms.Form
    '''''''''''''''''''''''''''''''''''''''''''''
    'declarations
    '''''''''''''''''''''''''''''''''''''''''''''
    Dim SortKey As String
    ''' <summary>
    ''' Maps each list position to its ChannelDef index, so a filtered list still returns the right
    ''' record; position 0 always holds -1 for "[New Definition]".
    ''' </summary>
    Dim ItemData(2047) As Short
    ''' <summary>
    ''' Maps each cboRate position to the rate code stored in ReturnIndex; it is filled in
    ''' frmConvert_Load in the same order the rates are added.
    ''' </summary>
    Dim RateData(8) As Short

    '''''''''''''''''''''''''''''''''''''''''''''
    'methods
    '''''''''''''''''''''''''''''''''''''''''''''
    Public Sub LoadChannels()
        Dim i As Short
        Dim n As Short
        Dim InsPos As Short


        ' Rebuilds the whole list on every filter change, so ItemData is rewritten from position 0
        ' in step with the list.
        lstChannels.Items.Clear()

        InsPos = 0
        ' The new-definition entry is added before filtering, so it stays first and is shown
        ' whatever SortKey holds.
        lstChannels.Items.Insert(InsPos, "[New Definition]")
        ItemData(InsPos) = -1
        InsPos = InsPos + 1

        For i = 0 To DefRecordCount - 1
            ' The first 256 records must also be enabled in tmpChannel to be listed; later records
            ' are filtered by label only.
            If i < 256 Then
                'compare only sort key number of characters
                If (tmpChannel(i).Enabled) And ((UCase(Strings.Left(ChannelDef(i).Label, Len(SortKey))) = SortKey) Or (SortKey = "")) Then
                    ' With SortKey "EN", a label "Engine" is listed because its first two
                    ' characters, upper-cased, equal "EN".
                    lstChannels.Items.Insert(InsPos, RTrim(ChannelDef(i).Label))
                    ItemData(InsPos) = i
                    InsPos = InsPos + 1
                End If
            Else
                If (UCase(Strings.Left(ChannelDef(i).Label, Len(SortKey))) = SortKey) Or (SortKey = "") Then
                    lstChannels.Items.Insert(InsPos, RTrim(ChannelDef(i).Label))
                    ItemData(InsPos) = i
                    InsPos = InsPos + 1
                End If
            End If
        Next i
        ' Defaults to "[New Definition]" unless a list entry equals txtChannel text, ignoring case
        ' and trailing spaces, in which case that entry is selected.
        lstChannels.SelectedIndex = 0

        For n = 0 To lstChannels.Items.Count - 1
            If (UCase(RTrim(CStr(lstChannels.Items(n)))) = UCase(RTrim(txtChannel.Text))) Then
                lstChannels.SelectedIndex = n
                Exit For
            End If
        Next n
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'User can press cancel in case of no changes in name or extraction
        'between channels 
        SelectedChannel = -2
        ' Cancel returns -2, which callers can tell apart from skip (-3) and new definition (-1).
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' The list position is turned into a ChannelDef index through ItemData, so "[New
        ' Definition]" yields -1.
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        ' 6 is value for 10Hz
        If UCase(RTrim(CStr(lstChannels.Items(lstChannels.SelectedIndex)))) = "DISTANCE" Then
            ReturnIndex = 6

        Else
            ' For example, choosing "100Hz" at position 6 gives RateData(6) = 3.
            ReturnIndex = RateData(cboRate.SelectedIndex)
        End If

        Me.Close()
    End Sub

    Private Sub cmdSkip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSkip.Click
        'User can press skip to ingore the channel in case of  
        'no changes in name or extraction between channels
        SelectedChannel = -3
        Me.Close()
    End Sub

    Private Sub frmConvert_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 leaves
        ' Shift=1, Control=2, Alt=4.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            ' Escape is the only key that acts here; it behaves the same as pressing Cancel.
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmConvert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SortKey = ""
        cboRate.Items.Clear()
        ' MessageText is placed in txtChannel so that LoadChannels can preselect a matching
        ' channel.
        txtChannel.Text = MessageText

        'initialise sample rate list and preselect 10Hz which is 
        '6 not 3
        cboRate.Items.Add("1Hz")
        ' Rate codes run backwards from frequency: 1Hz is 9 and 500Hz is 1.
        RateData(0) = 9
        cboRate.Items.Add("2Hz")
        RateData(1) = 8
        cboRate.Items.Add("5Hz")
        RateData(2) = 7
        cboRate.Items.Add("10Hz")
        RateData(3) = 6
        cboRate.Items.Add("20Hz")
        RateData(4) = 5
        cboRate.Items.Add("50Hz")
        RateData(5) = 4
        cboRate.Items.Add("100Hz")
        RateData(6) = 3
        cboRate.Items.Add("200Hz")
        RateData(7) = 2
        cboRate.Items.Add("500Hz")
        RateData(8) = 1


        ' Position 3 is "10Hz", which maps to code 6.
        cboRate.SelectedIndex = 3
        LoadChannels()
        ' Set after loading, so SelectedChannel stays 0 until a button, double-click or Return
        ' changes it.
        SelectedChannel = 0
    End Sub

    Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
        ' Double-click accepts the highlighted channel but leaves ReturnIndex unchanged.
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        System.Windows.Forms.Application.DoEvents()

        ' Navigation and modifier keys exit early, so they move the selection without changing the
        ' filter.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
                Exit Sub
            Case System.Windows.Forms.Keys.Right
                Exit Sub
            Case System.Windows.Forms.Keys.Up
                Exit Sub
            Case System.Windows.Forms.Keys.Down
                Exit Sub
            Case System.Windows.Forms.Keys.Tab
                Exit Sub
            Case System.Windows.Forms.Keys.ControlKey
                Exit Sub
            Case System.Windows.Forms.Keys.ShiftKey
                Exit Sub
            Case System.Windows.Forms.Keys.Return
                SelectedChannel = ItemData(lstChannels.SelectedIndex)
                Me.Close()
                Exit Sub
            Case System.Windows.Forms.Keys.Escape
                Exit Sub
            Case System.Windows.Forms.Keys.Back
                ' Backspace shortens the filter by one character and reloads; it does nothing when
                ' the filter is already empty.
                If Len(SortKey) > 0 Then
                    SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If
                Exit Sub
            Case 189
                'Underscore key
                If (Shift And 7) = vbShiftMask Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If
                Exit Sub
            Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
                ' Key codes A to Z equal the upper-case character codes, so the filter stays upper
                ' case to match the UCase labels; Space adds a blank.
                SortKey = SortKey & Chr(KeyCode)
                LoadChannels()
            Case Else
        End Select
    End Sub

End Class
