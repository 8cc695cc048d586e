' Lists each enabled channel from the 1024-entry tmpChannel table in a grouped list view, filtered
' by a prefix typed into the list, and opens editor dialogs for the selected channel.
' LoadChannelData rebuilds the whole list from tmpChannel and SortKey, and it runs again after an
' accepted edit, a filter keystroke, a group-name change or a Tag ID change. SelectedChannel is
' shared state: the list's selection handler writes it, and the edit paths and the reload read it.
' Selecting a row also fills the status bar, whose fourth slot shows the current filter.
Option Strict Off
Option Explicit On
Friend Class frmChlData
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Prefix typed while the list has focus. It holds only upper-case letters, spaces and
    ''' underscores, and an empty value means no filter.
    ''' </summary>
    Private SortKey As String

    Public Sub EditOneChannel()
        ' A value of -1 means no channel is chosen, so no editor opens.
        If SelectedChannel = -1 Then Exit Sub
        ' The list is rebuilt only when the editor returns OK, so cancelling leaves the rows as
        ' they were.
        If frmChlEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LoadChannelData()
        End If
    End Sub

    Public Sub LoadChannelData()

        Dim I As Short
        Dim L1 As Short
        Dim tmpListItem As System.Windows.Forms.ListViewItem

        ' An error while building a row resumes at the next statement, so that row is still added
        ' with whatever sub-items succeeded and the loop carries on.
        On Error GoTo NoItemAdded

        lvwData.Items.Clear()
        For I = 0 To 1023
            ' Case-insensitive prefix match: with SortKey "OIL", a label "Oil Temp" passes because
            ' its first three characters upper-cased are "OIL". The clause SortKey = "" lets every
            ' channel through.
            If UCase(Strings.Left(tmpChannel(I).Label, Len(SortKey))) = SortKey Or SortKey = "" Then
                If tmpChannel(I).Enabled = True Then
                    tmpListItem = lvwData.Items.Add("") 'Add one item to the list
                    tmpListItem.Text = RTrim(tmpChannel(I).Label) 'Add the Channel label
                    ' The channel index is kept as a string in Tag. The reselect loop below and
                    ' the selection handler both read it back.
                    tmpListItem.Tag = CStr(I)
                    L1 = I
                    ' The index range picks the icon and the group. Indexes 128–255 all go to
                    ' group 3, but 192–255 use image 8. Indexes 288–351 and 368 upwards fall to
                    ' Case Else, group 7, and no case assigns group 4.
                    Select Case L1
                        Case 0 To 63
                            tmpListItem.ImageIndex = 0 'To the Sensor Bitmap
                            tmpListItem.Group = lvwData.Groups(0)
                        Case 64 To 111
                            tmpListItem.ImageIndex = 1 'To the Digital Bitmap
                            tmpListItem.Group = lvwData.Groups(1)
                        Case 112 To 127
                            tmpListItem.ImageIndex = 2 'To the Digital Telltale
                            tmpListItem.Group = lvwData.Groups(2)
                        Case 128 To 191
                            tmpListItem.ImageIndex = 3 'Assign ECU Calibration Bitmap
                            tmpListItem.Group = lvwData.Groups(3)
                        Case 192 To 223
                            tmpListItem.ImageIndex = 8
                            tmpListItem.Group = lvwData.Groups(3)
                        Case 224 To 255
                            tmpListItem.ImageIndex = 8
                            tmpListItem.Group = lvwData.Groups(3)
                        Case 256 To 287
                            tmpListItem.ImageIndex = 5 'Assign GPS Bitmap
                            tmpListItem.Group = lvwData.Groups(5)
                        Case 352 To 367
                            tmpListItem.ImageIndex = 6 'Assign Paddle Bitmap
                            tmpListItem.Group = lvwData.Groups(6)
                        Case Else
                            tmpListItem.ImageIndex = 7 'Assign Math Bitmap
                            tmpListItem.Group = lvwData.Groups(7)
                    End Select


                    'Determine the Display Units for this Channel
                    tmpListItem.SubItems.Add(RTrim(tmpChannel(I).Units))
                    ' Sub-items fill the list columns in the order they are added, so adding,
                    ' removing or moving one shifts every later column.
                    tmpListItem.SubItems.Add(RTrim(GroupNames(tmpChannel(I).Group)))
                    'Determine the Lower Limit
                    tmpListItem.SubItems.Add(FormatDecimal(tmpChannel(I).LowerLimit))
                    'Determine the Upper Limit
                    tmpListItem.SubItems.Add(FormatDecimal(tmpChannel(I).UpperLimit))
                    'Determine the Filter Used
                    tmpListItem.SubItems.Add(DisplayFilter(tmpChannel(I).FilterType))
                    tmpListItem.SubItems.Add(CStr(tmpChannel(I).Decimals))
                    If tmpChannel(I).AutoScale <> 0 Then
                        tmpListItem.SubItems.Add("On")
                    Else
                        tmpListItem.SubItems.Add("-")
                    End If
                    If tmpChannel(I).EventMarker = True Then
                        tmpListItem.SubItems.Add("On")
                    Else
                        tmpListItem.SubItems.Add("-")
                    End If
                    tmpListItem.SubItems.Add(FormatDecimal(tmpChannel(I).ScreenMin))
                    tmpListItem.SubItems.Add(FormatDecimal(tmpChannel(I).ScreenMax))
                    tmpListItem.SubItems.Add(CStr(ColorPalette(tmpChannel(I).ChlColor))) 'Color
                    ' Zero-padded index, so channel 7 shows as "0007".
                    tmpListItem.SubItems.Add(Format(I, "0000")) 'Channel Number
                    'Determine the Length
                    tmpListItem.SubItems.Add(CStr(tmpChannel(I).DataLength))
                    tmpListItem.SubItems.Add(DisplayChannelType(tmpChannel(I).Type))
                End If
            End If
NextChannel:
        Next 'I
        ' Reselects the row whose Tag matches SelectedChannel. The selection survives a reload
        ' only if that channel still passes the filter.
        For Each tmpListItem In lvwData.Items
            If CStr(tmpListItem.Tag) = CStr(SelectedChannel) Then
                tmpListItem.Selected = True
                Exit For
            End If
        Next
        If SortKey = "" Then
            stbData.Items(3).Text = "Filter: (None)"
        Else
            stbData.Items(3).Text = "Filter: " & SortKey
        End If
        Exit Sub
' Target of On Error: Resume Next skips only the failing statement.
NoItemAdded:
        Resume Next
    End Sub

    Private Sub frmChlData_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier flags into the low bits: Shift gives 1,
        ' Control 2 and Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            ' Navigation keys fall into an empty case and do nothing.
            Case System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select 'KeyCode
    End Sub

    Private Sub frmChlData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        SortKey = ""
        LoadChannelData()
        ' The Tag ID menu is enabled only with a security level of at least 1 and a channel in
        ' 0–63, the same range mnuEditTagID_Click checks. This is decided once, when the form
        ' loads.
        If SecurityLevel < 1 Or SelectedChannel > 63 Then
            mnuEditTagID.Enabled = False
        Else
            mnuEditTagID.Enabled = True
        End If

        'SET FLAG TO INDICATE SCREEN HASN'T BEEN CHANGED YET
        BoolDirty = False

    End Sub

    Private Sub lvwData_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwData.DoubleClick
        EditOneChannel()
    End Sub

    Private Sub lvwData_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwData.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        System.Windows.Forms.Application.DoEvents()
        Select Case KeyCode
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Tab, Keys.ControlKey, Keys.ShiftKey
            Case Keys.Return
                EditOneChannel()
            Case Keys.Escape
                Me.Close()
            Case Keys.Back 'Backspace pressed
                ' Backspace removes the last filter character and does nothing when the filter is
                ' already empty.
                If Len(SortKey) > 0 Then
                    SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
                    LoadChannelData()
                End If
            Case Keys.OemMinus
                ' (Shift And 7) = 1 means Shift with no Control or Alt, so only Shift+minus adds
                ' "_".
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    LoadChannelData()
                End If
            Case Keys.A To Keys.Z, Keys.Space
                ' Keys.A to Keys.Z equal the codes 65–90, so Chr gives an upper-case letter,
                ' matching the UCase comparison. Space adds " ".
                SortKey = SortKey & Chr(KeyCode)
                LoadChannelData()
            Case Else 'Do nothing

        End Select
    End Sub
    Public Sub mnuClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Public Sub mnuGroupNames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGroupNames.Click
        frmGroupNames.ShowDialog()
        ' The list is rebuilt only if ChannelChanged is True after the group-names dialog closes.
        If ChannelChanged = True Then
            LoadChannelData()
        End If
    End Sub

    Private Sub lvwData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwData.SelectedIndexChanged
        If lvwData.SelectedItems.Count > 0 Then
            SelectedChannel = CShort(lvwData.SelectedItems(0).Tag)
        Else
            ' With no row selected, the status bar falls back to channel 0's label.
            SelectedChannel = 0
        End If
        ' Three-digit ID, so channel 5 shows as "ID : 005".
        stbData.Items(0).Text = "ID : " & Format(SelectedChannel, "000")
        stbData.Items(1).Text = RTrim(tmpChannel(SelectedChannel).Label)
        stbData.Items(2).Text = "Def Version : " & RTrim(DefVersion)
    End Sub

    Private Sub mnuEditChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditChannel.Click
        EditOneChannel()
    End Sub

    Public Sub mnuEditTagID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditTagID.Click

        ' Tag IDs exist only for channels 0–63, and both bounds are checked here again.
        If SelectedChannel < 0 Then Exit Sub
        If SelectedChannel >= 64 Then Exit Sub
        If frmChlDefID.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Copies the chosen definition's label, trimmed and cut to 16 characters, into this
            ' channel's TagID slot. The setup file is then closed and reopened before the list is
            ' rebuilt.
            SetupData.TagID(SelectedChannel) = Strings.Left(RTrim(ChannelDef(ReturnIndex).Label), 16)
            CloseSetupFile()
            OpenSetupFile()
            LoadChannelData()
        End If
    End Sub


End Class
