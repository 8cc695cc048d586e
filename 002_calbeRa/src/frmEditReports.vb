''' <summary>
''' Edits report eData(SelectedReport): name, type and its channels with method and where. A
''' SelectedReport of NumberExcelReports creates a new report in the spare slot. The channels are
''' edited in tmpData; on OK the used ones come first and the rest are marked "empty".
''' </summary>
Friend Class frmEditReports
	Inherits System.Windows.Forms.Form

	Private Count As Short ' used channels in tmpData

	Private Sub frmEditReports_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		cboType.Items.Clear()
		For i = 0 To 4 : cboType.Items.Add(CurrentType(i)) : Next i
		cboMethod.Items.Clear()
		For i = IDREPORTMAXIMUM To IDREPORTSTDDEV : cboMethod.Items.Add(CurrentMethod(i)) : Next i
		cboWhere.Items.Clear()
		For i = 0 To 3 : cboWhere.Items.Add(CurrentWhere(i)) : Next i
		cboChannel.Items.Clear()
		If Folder(FID).File(CID).FileLoaded Then
			For i = 0 To Folder(FID).File(CID).TotalChannels - 1
				cboChannel.Items.Add(RTrim(Folder(FID).File(CID).Channel(i).TagID))
			Next i
		End If

		Count = 0
		txtName.Text = ""
		cboType.SelectedIndex = 0
		If SelectedReport < NumberExcelReports Then
			With eData(SelectedReport)
				txtName.Text = RTrim(.Name)
				If .Type >= 0 And .Type <= 4 Then cboType.SelectedIndex = .Type
				' Blank slots and slots marked "empty" are skipped, so the used channels are
				' packed to the front of tmpData. For example, slots "A", "empty", "B" give Count
				' 2.
				For i = 0 To MAXREPORTCHANNELS
					If Trim(.Report(i).Channel) <> "" And InStr(1, .Report(i).Channel, "empty") = 0 Then
						tmpData(Count) = .Report(i)
						Count = Count + 1
					End If
				Next i
			End With
		End If
		cboMethod.SelectedIndex = 0
		cboWhere.SelectedIndex = 0
		ShowChannels()
	End Sub

	''' <summary>
	''' The list is rebuilt from tmpData(0) to tmpData(Count - 1), which clears the selection.
	''' </summary>
	Private Sub ShowChannels()
		Dim i As Short
		lstChannels.Items.Clear()
		For i = 0 To Count - 1
			lstChannels.Items.Add(RTrim(tmpData(i).Channel) & " - " & CurrentMethod(tmpData(i).Method) & " (" & CurrentWhere(tmpData(i).Where) & ")")
		Next i
	End Sub

	Private Sub SetChannel(ByVal i As Short)
		tmpData(i).Channel = Trim(cboChannel.Text)
		tmpData(i).Method = cboMethod.SelectedIndex
		tmpData(i).Where = cboWhere.SelectedIndex
		ShowChannels()
		' The row is selected again after the rebuild. This fires
		' lstChannels_SelectedIndexChanged, which reloads the combos from the entry just set.
		lstChannels.SelectedIndex = i
	End Sub

	Private Sub lstChannels_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.SelectedIndexChanged
		Dim i As Short = lstChannels.SelectedIndex
		If i < 0 Then Exit Sub
		cboChannel.Text = RTrim(tmpData(i).Channel)
		If tmpData(i).Method >= 0 And tmpData(i).Method < cboMethod.Items.Count Then cboMethod.SelectedIndex = tmpData(i).Method
		If tmpData(i).Where >= 0 And tmpData(i).Where < cboWhere.Items.Count Then cboWhere.SelectedIndex = tmpData(i).Where
	End Sub

	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		' Slots run from 0 to MAXREPORTCHANNELS, so Count can reach MAXREPORTCHANNELS + 1, and
		' further adds are ignored.
		If Count > MAXREPORTCHANNELS Or Trim(cboChannel.Text) = "" Then Exit Sub
		Count = Count + 1
		SetChannel(Count - 1)
	End Sub

	Private Sub cmdChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChange.Click
		If lstChannels.SelectedIndex < 0 Or Trim(cboChannel.Text) = "" Then Exit Sub
		SetChannel(lstChannels.SelectedIndex)
	End Sub

	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Dim i As Short
		If lstChannels.SelectedIndex < 0 Then Exit Sub
		' Later entries shift down one place. The old last entry stays in tmpData but lies beyond
		' Count, so it is neither shown nor saved.
		For i = lstChannels.SelectedIndex To Count - 2
			tmpData(i) = tmpData(i + 1)
		Next i
		Count = Count - 1
		ShowChannels()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim i As Short
		If SelectedReport >= NumberExcelReports Then
			' The new report takes the spare slot, and a new spare slot is kept after it.
			SelectedReport = NumberExcelReports
			NumberExcelReports = NumberExcelReports + 1
			ReDim Preserve eData(NumberExcelReports)
			eData(NumberExcelReports).Initialize()
			' Number records the slot index the report now occupies.
			eData(SelectedReport).Number = SelectedReport
		End If
		With eData(SelectedReport)
			' A slot that was never initialised gets its Report array first.
			If .Report Is Nothing Then .Initialize()
			.Name = txtName.Text
			.Type = cboType.SelectedIndex
			' The used entries are copied in order and the rest are reset to "empty" with method
			' and where 0, which Load skips the next time.
			For i = 0 To MAXREPORTCHANNELS
				If i < Count Then
					.Report(i) = tmpData(i)
				Else
					.Report(i).Channel = "empty"
					.Report(i).Method = 0
					.Report(i).Where = 0
				End If
			Next i
		End With
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Cancel leaves eData untouched, because all edits were made only in tmpData.
		Me.Close()
	End Sub
End Class
