' Shows every channel of the current file, Folder(FID).File(CID), in a list view, with each row's
' icon and group chosen by channel ID range. Typing in the list narrows the rows to labels that
' start with the typed text, and each keystroke rebuilds the list. Selecting a row sets the shared
' SelectedChannel and updates the status bar. Enter, a double-click or the menu opens the channel
' editor, and the list reloads when the editor returns OK. Another menu item writes a new tag
' label into the data file header for channels with IDs 0–63.
Option Explicit On
Friend Class frmChlData
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Prefix filter built from keystrokes. Letters are added as uppercase, and labels are
	''' upper-cased before the match, so "TE" matches "temp1". An empty key shows every channel.
	''' </summary>
	Private SortKey As String

	Public Sub EditOneChannel()
		' A value of -1 means no channel is selected. The list reloads only when the editor
		' returns OK.
		If (SelectedChannel <> -1) Then
			If (frmChlEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then LoadChannelData()
		End If
	End Sub

	Public Sub LoadChannelData()
	Dim tmpItem As System.Windows.Forms.ListViewItem
	Dim i As Short
		
	' Any error while the rows are being built ends the method quietly, so the list keeps the rows
	' added so far.
	On Error GoTo UserOperationCancelledError

	lvwData.Items.Clear()
	For i = 0 To Folder(FID).File(CID).TotalChannels - 1
		' The first Len(SortKey) characters of the label are compared. An empty SortKey lets every
		' channel through.
		If (UCase(Strings.Left(Folder(FID).File(CID).Channel(i).Label, Len(SortKey))) = SortKey) Or (SortKey = "") Then
			tmpItem = lvwData.Items.Add("")
			tmpItem.Text = RTrim(Folder(FID).File(CID).Channel(i).Label)
			' The tag stores the channel's index in the file as text. The selection handler and
			' the reselect loop use it to map a row back to SelectedChannel.
			tmpItem.Tag = CStr(i)
			' Each ID range picks both an icon and a group. For example, ID 100 falls in 64–111
			' and gets image 1 and group 1. The ranges 192–255 and 288–351 share image 6 but go to
			' different groups, and any ID outside 0–351 goes to group 7.
			Select Case Folder(FID).File(CID).Channel(i).ChannelID
				Case 0 To 63
					tmpItem.ImageIndex = 0
					tmpItem.Group = lvwData.Groups(0)
				Case 64 To 111
					tmpItem.ImageIndex = 1
					tmpItem.Group = lvwData.Groups(1)
				Case 112 To 127
					tmpItem.ImageIndex = 2
					tmpItem.Group = lvwData.Groups(2)
				Case 128 To 191
					tmpItem.ImageIndex = 3
					tmpItem.Group = lvwData.Groups(3)
				Case 192 To 255
					tmpItem.ImageIndex = 6
					tmpItem.Group = lvwData.Groups(4)
				Case 256 To 287
					tmpItem.ImageIndex = 5
					tmpItem.Group = lvwData.Groups(5)
				Case 288 To 351
					tmpItem.ImageIndex = 6
					tmpItem.Group = lvwData.Groups(6)
				Case Else
					tmpItem.ImageIndex = 7
					tmpItem.Group = lvwData.Groups(7)
			End Select
			tmpItem.SubItems.Add(RTrim(Folder(FID).File(CID).Channel(i).Units))
			tmpItem.SubItems.Add(RTrim(GroupNames(Folder(FID).File(CID).Channel(i).Group)))
			tmpItem.SubItems.Add(FormatDecimal(Folder(FID).File(CID).Channel(i).LowerLimit))
			tmpItem.SubItems.Add(FormatDecimal(Folder(FID).File(CID).Channel(i).UpperLimit))
			tmpItem.SubItems.Add(DisplayFilter(Folder(FID).File(CID).Channel(i).FilterType))
			tmpItem.SubItems.Add(CStr(Folder(FID).File(CID).Channel(i).Decimals))
			' Any nonzero AutoScale value shows as "On".
			If (Folder(FID).File(CID).Channel(i).AutoScale <> 0) Then tmpItem.SubItems.Add("On") Else tmpItem.SubItems.Add("-")
			If (Folder(FID).File(CID).Channel(i).EventMarker) Then tmpItem.SubItems.Add("On") Else tmpItem.SubItems.Add("-")
			tmpItem.SubItems.Add(FormatDecimal(Folder(FID).File(CID).Channel(i).ScreenMin))
			tmpItem.SubItems.Add(FormatDecimal(Folder(FID).File(CID).Channel(i).ScreenMax))
			tmpItem.SubItems.Add(CStr(ColorPalette(Folder(FID).File(CID).Channel(i).ChlColor)))
			' The ID is zero-padded to four digits, so 7 shows as "0007".
			tmpItem.SubItems.Add(Format(Folder(FID).File(CID).Channel(i).ChannelID, "0000"))
			tmpItem.SubItems.Add(CStr(Folder(FID).File(CID).Channel(i).DataLength))
			tmpItem.SubItems.Add(DisplayChannelType(Folder(FID).File(CID).Channel(i).Type))
		End If
	Next i
	' Reselects the current channel after a reload, but only if its row still passes the filter.
	For Each tmpItem In lvwData.Items
		If (CStr(tmpItem.Tag) = CStr(SelectedChannel)) Then tmpItem.Selected = True
	Next tmpItem
	If (SortKey = "") Then
		stbData.Items(3).Text = "Filter: (None)"
	Else
		stbData.Items(3).Text = "Filter: " & SortKey
	End If
	Exit Sub
	
UserOperationCancelledError: 
	Exit Sub
	
	End Sub

	Private Sub frmChlData_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		' Of the keys listed, only Escape does anything: it closes the form.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				Close()
		End Select
	End Sub

    Private Sub frmChlData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The filter is cleared before the first load, so every channel is shown.
        SortKey = ""
        LoadChannelData()

        ' Tag-ID editing is allowed only at SecurityLevel 2 or higher, and only when the selected
        ' channel's ID is 63 or lower.
        If (SecurityLevel < 2) Or (Folder(FID).File(CID).Channel(SelectedChannel).ChannelID > 63) Then
            mnuEditTagID.Enabled = False
        Else
            mnuEditTagID.Enabled = True
        End If

	BoolDirty = False

	End Sub

	Private Sub lvwData_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwData.DoubleClick
		EditOneChannel()
	End Sub

	Private Sub lvwData_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwData.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 moves the modifier flags into the low bits: Shift becomes 1,
		' Control 2 and Alt 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		System.Windows.Forms.Application.DoEvents()
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.ControlKey
			Case System.Windows.Forms.Keys.ShiftKey
			Case System.Windows.Forms.Keys.Enter
				EditOneChannel()
			Case System.Windows.Forms.Keys.Escape
				Close()
			Case System.Windows.Forms.Keys.Back
				If Len(SortKey) > 0 Then
					' Backspace removes the last filter character and reloads. It does nothing
					' when the filter is already empty.
					SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
					LoadChannelData()
				End If
			Case System.Windows.Forms.Keys.OemMinus
				' A value of 1 means Shift is held without Control or Alt. Shift plus minus adds
				' "_" to the filter.
				If (Shift And 7) = 1 Then
					SortKey = SortKey & "_"
					LoadChannelData()
				End If
			Case Keys.A To Keys.Z, System.Windows.Forms.Keys.Space
				' Keys.A through Keys.Z equal the ASCII codes of the uppercase letters, so Chr
				' gives "A" to "Z", and Space gives " ".
				SortKey = SortKey & Chr(KeyCode)
				LoadChannelData()
			Case Else
		End Select
	End Sub

	Public Sub mnuClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClose.Click
		Close()
	End Sub

	Public Sub mnuGroupNames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGroupNames.Click
		frmGroupNames.ShowDialog()
		If (ChannelChanged) Then LoadChannelData()
	End Sub

    Private Sub lvwData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwData.SelectedIndexChanged
        If (lvwData.SelectedItems.Count > 0) Then
            ' The row's tag is turned back into a channel index. With no selection the index falls
            ' back to 0, so the status bar then shows channel 0.
            SelectedChannel = CShort(lvwData.SelectedItems(0).Tag)
        Else
            SelectedChannel = 0
        End If

        stbData.Items(0).Text = "ID : " & Format(Folder(FID).File(CID).Channel(SelectedChannel).ChannelID, "000")
        stbData.Items(1).Text = RTrim(Folder(FID).File(CID).Channel(SelectedChannel).Label)
        stbData.Items(2).Text = "Def Version : " & RTrim(DefVersion)
    End Sub

    Private Sub mnuEditChannel_Click(sender As Object, e As EventArgs) Handles mnuEditChannel.Click
        EditOneChannel()
    End Sub

    Public Sub mnuEditTagID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditTagID.Click
        Dim i, FN As Short
        On Error GoTo MsgError

        ' The ID is checked again here, because the header's TagID slot is indexed by ChannelID.
        If Folder(FID).File(CID).Channel(SelectedChannel).ChannelID < 64 Then
            If (frmChlDefID.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                FN = CShort(FreeFile)
                FileOpen(FN, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
                ' The header is read from the start of the file. The entry at the channel's ID is
                ' replaced with the chosen definition's label, cut to 16 characters. The header is
                ' then written back at position 1, so the bytes are overwritten in place.
                Seek(FN, 1)
                FileGet(FN, LoggerHeader)
                i = Folder(FID).File(CID).Channel(SelectedChannel).ChannelID
                LoggerHeader.TagID(i) = Strings.Left(RTrim(ChannelDef(ReturnIndex).Label), 16)
                Seek(FN, 1)
                FilePut(FN, LoggerHeader)
                FileClose((FN))
                ' After the header is written, ProcessChannels is called with SelectedChannel and
                ' SelectedChannel + 1, and then the list is rebuilt.
                ProcessChannels(CID, SelectedChannel, CShort(SelectedChannel + 1))
                LoadChannelData()
            End If
        End If
        Exit Sub

    ' Any error from opening, reading or writing the file ends here with a single message.
    MsgError: 
        MsgBox("Error writing converted ID's to disk", MsgBoxStyle.Exclamation, "Edit ID's")
    End Sub
End Class
