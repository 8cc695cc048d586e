' calbeRa's own part of frmFilters (frmFilters.vb and its designer are shared with vsConfig).
' Outside the calibration window, which works on tmpChannel, the form edits the filter of the
' selected channel of the current outing, Folder(FID).File(CID).Channel(SelectedChannel), and
' sets it in every loaded outing of the folder that has the channel.
Partial Friend Class frmFilters

	Private Function OutingChannel() As Boolean
		Return My.Application.OpenForms("frmCalibration") Is Nothing
	End Function

	Private Sub GetFilter(ByRef Done As Boolean)
		If Not OutingChannel() Then Exit Sub
		With Folder(FID).File(CID).Channel(SelectedChannel)
			Rec.FilterType = .FilterType : Rec.FilterWindow = .FilterWindow : Rec.FilterPoints = .FilterPoints
			Rec.FilterKernel = .FilterKernel : Rec.FilterLow = .FilterLow : Rec.FilterHigh = .FilterHigh
		End With
		Done = True
	End Sub

	Private Sub PutFilter(ByRef Done As Boolean)
		Dim i, ch As Short
		Dim Tag As String
		If Not OutingChannel() Then Exit Sub
		Tag = Folder(FID).File(CID).Channel(SelectedChannel).TagID
		For i = 0 To 15
			If Folder(FID).File(i).FileLoaded Then
				ch = FindChannelIndex(FID, i, Tag)
				If ch <> -1 Then
					With Folder(FID).File(i).Channel(ch)
						.FilterType = Rec.FilterType : .FilterWindow = Rec.FilterWindow : .FilterPoints = Rec.FilterPoints
						.FilterKernel = Rec.FilterKernel : .FilterLow = Rec.FilterLow : .FilterHigh = Rec.FilterHigh
					End With
					' The loaded laps are filtered again when next drawn.
					ResetChannelFlags(i, ch)
				End If
			End If
		Next i
		Done = True
	End Sub
End Class
