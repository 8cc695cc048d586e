''' <summary>
''' Lets the user choose the current folder's datum outing and lap. The outing list shows only
''' loaded slots and maps rows back to slots through ItemData. Choosing an outing refills the lap
''' list, and OK stores both choices in Folder(FID).DatumID and DatumLap.
''' </summary>
Friend Class frmDatumFile
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' File slot of each row of lstOutings, because only loaded slots are listed.
	''' </summary>
	Private ItemData() As Short

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Both an outing and a lap must be chosen, and setting None keeps the dialog open
		' otherwise.
		If lstOutings.SelectedIndex < 0 Or lstLaps.SelectedIndex < 0 Then
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			Exit Sub
		End If
		Folder(FID).DatumID = ItemData(lstOutings.SelectedIndex)
		' Every lap is listed from 0, so a row index is also the lap index.
		Folder(FID).DatumLap = lstLaps.SelectedIndex
	End Sub

	Private Sub frmDatumFile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short

		lstOutings.Items.Clear()
		lstLaps.Items.Clear()
		' There are 16 file slots, so the number of rows can never exceed ItemData.
		ReDim ItemData(15)
		For I = 0 To 15
			If Folder(FID).File(I).FileLoaded Then
				ItemData(lstOutings.Items.Count) = I
				lstOutings.Items.Add(Folder(FID).File(I).SessionInfo & " - " & RTrim(Folder(FID).File(I).Driver) & " - " & RTrim(Folder(FID).File(I).Track))
				' The datum outing is chosen first, else the current one.
				If I = Folder(FID).DatumID Or (Folder(FID).DatumID = -1 And I = CID) Then lstOutings.SelectedIndex = lstOutings.Items.Count - 1
			End If
		Next I
	End Sub

	Private Sub lstLaps_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstLaps.DoubleClick
		cmdOK.PerformClick()
	End Sub

	Private Sub lstOutings_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstOutings.SelectedIndexChanged
		Dim I, ID As Short

		lstLaps.Items.Clear()
		If lstOutings.SelectedIndex < 0 Then Exit Sub
		ID = ItemData(lstOutings.SelectedIndex)
		For I = 0 To Folder(FID).File(ID).LapCount - 1
			' A lap's time is the gap between consecutive LapTimes, and the lap is numbered from
			' RaceLap. For example, with RaceLap 5, row 2 reads "007".
			lstLaps.Items.Add(Format(Folder(FID).File(ID).RaceLap + I, "000") & Space(4) & GetTimeOrSpeed(Folder(FID).File(ID).LapData(I + 1).LapTimes - Folder(FID).File(ID).LapData(I).LapTimes))
		Next I
		' The datum outing shows its datum lap, any other outing its fastest lap.
		If ID = Folder(FID).DatumID Then I = Folder(FID).DatumLap Else I = Folder(FID).File(ID).FastestLap
		' A lap outside the list, such as a DatumLap of -1, leaves no lap selected.
		If I >= 0 And I < lstLaps.Items.Count Then lstLaps.SelectedIndex = I
	End Sub
End Class
