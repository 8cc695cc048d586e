''' <summary>
''' Zeroes the selected channels of the current file at the current time: each chosen channel's
''' offset is shifted so its reading at that instant equals the value typed in txtZero. On load, the
''' form lists the channels that are displayed in the current lap and have a ChannelID below 63,
''' showing each one's label, current value and offset. It records the channel index for each row in
''' ItemData. OK writes every new offset both to the in-memory channel and to the data file, then
''' saves the typed value as the next default. OK is enabled only while a row is selected.
''' </summary>
Friend Class frmCalOffset
	Inherits System.Windows.Forms.Form
	
	Dim Offset As Single
	''' <summary>
	''' Maps list row position to channel index, because filtered rows skip channels; it is sized
	''' from StandardChannels when the form is constructed.
	''' </summary>
	Dim ItemData(Folder(FID).File(cid).StandardChannels) As Short
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim i As Short
        Dim ch As Short
		Dim srec As CalibrationRecord
        Dim tmpZero As Integer, ZData As Single, Value As Single, Pos As Integer
        Dim idx As Short, iOffset As Integer
		
		On Error GoTo UpdateErr
		
        If MsgBox("Apply offsets to selected channels", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Zero Channel") = MsgBoxResult.Yes Then
            idx = FreeFile()
            FileOpen(idx, Folder(FID).File(cid).DataFileName, OpenMode.Binary)
            ' Offset records start at byte 8193 (Binary mode positions are 1-based).
            iOffset = 8193
            For i = 0 To lvwChannel.Items.Count - 1
                ch = ItemData(i)
                If lvwChannel.Items.Item(i).Selected = True Then
                    ' The sample index is the current time times the channel frequency, e.g. 2.5 s
                    ' at 20 Hz gives sample 50.
                    tmpZero = CInt(Folder(FID).File(cid).CurrentTime * Folder(FID).File(cid).Channel(ch).Frequency)
                    ZData = Folder(FID).File(cid).LapData(Folder(FID).File(cid).CurrentLap).Channel(ch).CalData(tmpZero)
                    Offset = Val(txtZero.Text)

                    ' Adding the old offset keeps the shift relative, e.g. target 0, reading 12.5
                    ' and old offset 1.0 give a new offset of -11.5.
                    Value = Offset - ZData + Folder(FID).File(cid).Channel(ch).Offset
                    Folder(FID).File(cid).Channel(ch).Offset = Value
                    ' Records are Len(CalibrationRecord) bytes each, indexed by ChannelID, with
                    ' the offset Single 2 bytes in; a 40-byte record and ChannelID 3 would give
                    ' 8193 + 120 + 2 = 8315.
                    Pos = iOffset + (Folder(FID).File(cid).Channel(ch).ChannelID * Len(srec)) + 2
                    FilePut(idx, Value, Pos)
                End If
            Next i
            FileClose(idx)
            ResetCurrentIDFlags()
            SaveSetting("Power to Win 9.0\Analysis", "UserOptions", "ChannelOffset", CStr(Offset))
            Me.Close()
        End If
		Exit Sub
		
' idx is still 0 if the error came before FreeFile, so the file is closed only if it was opened.
UpdateErr: 
		If idx <> 0 Then FileClose(idx)
		MsgBox("Error updating channel offsets", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Channel Offsets")
	End Sub
	
	Private Sub frmCalOffset_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
				
			Case System.Windows.Forms.Keys.Left
				
			Case System.Windows.Forms.Keys.Right
				
			Case System.Windows.Forms.Keys.Down
				
			Case System.Windows.Forms.Keys.Enter
				
			Case System.Windows.Forms.Keys.Tab
				
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmCalOffset_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
        Dim xValue As Single
        Dim pValue As Integer
        Dim tmpItem As System.Windows.Forms.ListViewItem, j As Short
		
		' The stored text is converted to Single, and "0" is used when no value has been saved
		' yet.
		Offset = GetSetting("Power to Win 9.0\Analysis", "UserOptions", "ChannelOffset", "0")
		
        lvwChannel.Items.Clear()
		j = 0
        For i = 0 To Folder(FID).File(cid).StandardChannels - 1
            If Folder(FID).File(cid).Channel(i).ChannelID < 63 Then
                If Folder(FID).File(cid).LapData(Folder(FID).File(cid).CurrentLap).Channel(i).Displayed Then
                    pValue = CInt(Folder(FID).File(cid).CurrentTime * Folder(FID).File(cid).Channel(i).Frequency)
                    xValue = Folder(FID).File(cid).LapData(Folder(FID).File(cid).CurrentLap).Channel(i).CalData(pValue)
                    tmpItem = lvwChannel.Items.Add("")
                    tmpItem.Text = Folder(FID).File(cid).Channel(i).Label
                    tmpItem.Tag = i
                    tmpItem.SubItems.Add(FormatDPS(cid, i, xValue))
                    tmpItem.SubItems.Add(LTrim(FormatDPS(cid, i, Folder(FID).File(cid).Channel(i).Offset)))
                    ItemData(j) = i
                    j = j + 1
                End If
            End If
		Next i
		txtZero.Text = FormatDecimal(Offset)
		' Selects the whole text so that typing replaces the default.
		txtZero.SelectionLength = Len(txtZero.Text)
	End Sub
	
	Private Sub lvwChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwChannel.SelectedIndexChanged
		Dim i As Short
		
		' Enabled as soon as any row is found selected.
		cmdOK.Enabled = False
		For i = 0 To lvwChannel.Items.Count - 1
			If lvwChannel.Items.Item(i).Selected = True Then
				cmdOK.Enabled = True
                Exit For
            End If
		Next i

    End Sub
End Class
