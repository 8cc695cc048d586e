Friend Class frmConstants
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills the grid with the global constants, or with the values the current outing uses. An
	''' outing only overrides values, so its rows cannot be renamed, added or deleted.
	''' </summary>
	Private Sub DisplayConstants()
		Dim I As Short

		grdConstants.Rows.Clear()
		grdConstants.AllowUserToAddRows = optGlobal.Checked
		grdConstants.AllowUserToDeleteRows = optGlobal.Checked
		colLabel.ReadOnly = optOuting.Checked
		For I = 0 To GlobalConstants - 1
			If optGlobal.Checked Then
				grdConstants.Rows.Add(RTrim(Constant(I).Label), Constant(I).Value)
			Else
				grdConstants.Rows.Add(RTrim(Constant(I).Label), Folder(FID).File(CID).Constants_Renamed(I).Value)
			End If
		Next I
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I, N, fn As Short
		Dim Saved() As String

		On Error GoTo ErrorHandler

		grdConstants.EndEdit()
		If optGlobal.Checked Then
			' Rows without a label are dropped.
			N = 0
			For I = 0 To grdConstants.Rows.Count - 1
				If Trim(grdConstants.Rows(I).Cells(0).Value & "") <> "" And N < MAXCONSTANTS Then
					Constant(N).Label = Trim(grdConstants.Rows(I).Cells(0).Value)
					Constant(N).Value = Trim(grdConstants.Rows(I).Cells(1).Value & "")
					N = N + 1
				End If
			Next I
			GlobalConstants = N
			SaveGlobalConstants()
			' Every loaded outing takes the new globals under the values saved in its own file.
			For I = 0 To 15
				If Folder(FID).File(I).FileLoaded Then
					fn = FreeFile()
					FileOpen(fn, Folder(FID).File(I).DataFileName, OpenMode.Binary, OpenAccess.Read)
					LoadOutingConstants(I, fn)
					FileClose(fn)
				End If
			Next I
		Else
			' SaveOutingConstants writes the values of the Constant array, so the outing values
			' stand in for the global ones while it runs.
			ReDim Saved(GlobalConstants)
			For I = 0 To GlobalConstants - 1
				Saved(I) = Constant(I).Value
				Constant(I).Value = Trim(grdConstants.Rows(I).Cells(1).Value & "")
				Folder(FID).File(CID).Constants_Renamed(I).Value = Constant(I).Value
			Next I
			OutingConstants = GlobalConstants
			SaveOutingConstants()
			For I = 0 To GlobalConstants - 1
				Constant(I).Value = Saved(I)
			Next I
		End If
		Exit Sub

ErrorHandler:
		MsgBox("Error saving constants", MsgBoxStyle.Exclamation, "Edit Constants")
	End Sub

	Private Sub frmConstants_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Checking the option fills the grid through its CheckedChanged.
		If optGlobal.Checked Then DisplayConstants() Else optGlobal.Checked = True
	End Sub

	Private Sub optGlobal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optGlobal.CheckedChanged
		DisplayConstants()
	End Sub
End Class
