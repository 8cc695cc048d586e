Friend Class frmLapSelect
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Lap index of each row of lstLaps, because hidden laps are not listed.
	''' </summary>
	Private ItemData() As Short

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I As Short

		If lstLaps.SelectedIndices.Count = 0 Then
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			Exit Sub
		End If

		' One spare slot: the callers loop 0 To UBound(ReturnArray) - 1 or read ReturnArray(0).
		ReDim ReturnArray(lstLaps.SelectedIndices.Count)
		For I = 0 To lstLaps.SelectedIndices.Count - 1
			ReturnArray(I) = ItemData(lstLaps.SelectedIndices(I))
		Next I
	End Sub

	Private Sub frmLapSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short

		' The caller's title doubles as the mode: only adding takes several laps.
		Text = MessageText
		If MessageText = "Add Lap(s) To Outing" Then
			lstLaps.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Else
			lstLaps.SelectionMode = System.Windows.Forms.SelectionMode.One
		End If

		lstLaps.Items.Clear()
		ReDim ItemData(Folder(FID).File(CID).LapCount)
		For I = 0 To Folder(FID).File(CID).LapCount - 1
			If Not Folder(FID).File(CID).LapData(I).Hidden Then
				ItemData(lstLaps.Items.Count) = I
				lstLaps.Items.Add(Format(Folder(FID).File(CID).RaceLap + I, "000") & Space(4) & GetTimeOrSpeed(Folder(FID).File(CID).LapData(I + 1).LapTimes - Folder(FID).File(CID).LapData(I).LapTimes))
				If I = Folder(FID).File(CID).CurrentLap And lstLaps.SelectionMode = System.Windows.Forms.SelectionMode.One Then lstLaps.SelectedIndex = lstLaps.Items.Count - 1
			End If
		Next I
	End Sub

	Private Sub lstLaps_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstLaps.DoubleClick
		cmdOK.PerformClick()
	End Sub
End Class
