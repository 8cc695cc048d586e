' Shifts the lap beacons of the current file, Folder(FID).File(CID), by the value typed into
' txtShift, either in time or along the distance channel. cmdOK picks the path from the option
' buttons. The time path adds the shift to each lap time and can write the new lap times into the
' logger header of the data file. The distance path finds, for each lap, where the calibrated
' distance reaches the lap's distance plus the shift. Both paths close the form on success and
' show a message box on any error.
Option Strict Off
Option Explicit On
Friend Class frmShiftBeacon
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Runs only when the file has a distance channel (not -1). Laps 1 to LapCount - 2 are each
	''' calibrated and then scanned from sample 1 up to the sample at FindEndTime.
	''' </summary>
	Public Sub ShiftDistance()
		Dim ShiftValue As Single
		Dim ChanNum As Short
		Dim NewLapTime As Integer
		Dim LapNum As Short
		Dim RefIndex As Integer
		Dim DataIndex As Integer
		Dim D1, D2 As Single

		On Error GoTo EarlyExit

		ShiftValue = Val(txtShift.Text)
		ChanNum = Folder(FID).File(CID).DistanceChannel

		If ChanNum <> -1 Then

			For LapNum = 1 To Folder(FID).File(CID).LapCount - 2
				CalibrateChannel(CID, LapNum, ChanNum)
				D1 = 0
				NewLapTime = 0
				D2 = FindEndTime(CID, LapNum)
				' D1 is 0 here, so the scan starts at index 1 and DataIndex - 1 never drops below
				' 0.
				DataIndex = CInt(D1 * Folder(FID).File(CID).Channel(ChanNum).Frequency)
				RefIndex = CInt(D2 * Folder(FID).File(CID).Channel(ChanNum).Frequency)
				For DataIndex = DataIndex + 1 To RefIndex
					' Stops at the first sample whose calibrated distance reaches the lap distance
					' plus the shift.
					If Folder(FID).File(CID).LapData(LapNum).Channel(ChanNum).CalData(DataIndex) >= (ShiftValue + Folder(FID).File(CID).LapData(LapNum).Distances) Then
						' Linear interpolation between the two samples. With a target of 100,
						' sample 9 at 98 and sample 10 at 102, the result is (100-102)/4 + 10 =
						' 9.5 samples.
						D2 = ShiftValue + Folder(FID).File(CID).LapData(LapNum).Distances - Folder(FID).File(CID).LapData(LapNum).Channel(ChanNum).CalData(DataIndex)
						D1 = Folder(FID).File(CID).LapData(LapNum).Channel(ChanNum).CalData(DataIndex) - Folder(FID).File(CID).LapData(LapNum).Channel(ChanNum).CalData(DataIndex - 1)

						' Skips the division when distance did not increase between the two
						' samples.
						If D1 > 0 Then
							D2 = D2 / D1
						End If
						D2 = D2 + DataIndex
						' Divides by the channel frequency to turn the sample position into time.
						' At 10, 9.5 becomes 0.95, and CInt rounds that to 1.
						NewLapTime = CInt(D2 / Folder(FID).File(CID).Channel(ChanNum).Frequency)

						Exit For
					End If
				Next DataIndex

				' If no sample reaches the target, NewLapTime stays 0 and only the distance moves.
				Folder(FID).File(CID).LapData(LapNum).LapTimes = Folder(FID).File(CID).LapData(LapNum).LapTimes + NewLapTime
				Folder(FID).File(CID).LapData(LapNum).Distances = Folder(FID).File(CID).LapData(LapNum).Distances + ShiftValue
			Next LapNum
			' Stored so the load handler shows it as the current offset.
			Folder(FID).File(CID).BeaconShift = ShiftValue
		End If

		Me.Close()
		Exit Sub
EarlyExit:
		MsgBox("Error shifting beacons", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Shift Beacon")
	End Sub

	Public Sub ShiftTime()
		Dim LapNum As Short
		Dim ShiftValue As Single
		Dim FileNum As Integer
		Dim LapIncrement As Integer

		On Error GoTo EarlyExit

		' The entry is in seconds and is scaled by 1000, so "1.5" adds 1500 to each lap time.
		ShiftValue = CSng(Val(txtShift.Text) * 1000)

		For LapNum = 1 To Folder(FID).File(CID).LapCount - 1
			Folder(FID).File(CID).LapData(LapNum).LapTimes = Folder(FID).File(CID).LapData(LapNum).LapTimes + ShiftValue
		Next LapNum

		If chkSave.Checked Then
			FileNum = FreeFile()
			' Reads the header from byte 1, updates it and writes it back at byte 1, leaving the
			' rest of the file untouched.
			FileOpen(FileNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
			Seek(FileNum, 1)
			FileGet(FileNum, LoggerHeader)
			If Folder(FID).File(CID).CyclicCounter > 0 Then
				LapIncrement = LoggerHeader.Timer32Bit - LoggerHeader.Rollover / Folder(FID).File(CID).CyclicCounter
			Else
				LapIncrement = 0
			End If

			LoggerHeader.LapCount = Folder(FID).File(CID).LapCount - 1
			' The header's lap array is zero-based while LapData is one-based, so header entry n
			' takes lap n+1.
			For LapNum = 0 To LoggerHeader.LapCount - 1
				LoggerHeader.LapTimes(LapNum) = Folder(FID).File(CID).LapData(LapNum + 1).LapTimes + LapIncrement
			Next LapNum
			Seek(FileNum, 1)
			FilePut(FileNum, LoggerHeader)
			FileClose(FileNum)
		End If

		Me.Close()
		Exit Sub
EarlyExit:
		' FileNum is 0 until FreeFile runs, so the file is closed only if it was opened.
		If FileNum <> 0 Then
			FileClose(FileNum)
		End If
		MsgBox("Error shifting beacons", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Shift Beacon")
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		If optShift0.Checked Then
			ShiftTime()
		Else
			ShiftDistance()
		End If
	End Sub

	Private Sub frmShiftBeacon_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Right

			Case System.Windows.Forms.Keys.Left

			Case System.Windows.Forms.Keys.Down

			Case System.Windows.Forms.Keys.Up

			Case System.Windows.Forms.Keys.Tab

			Case System.Windows.Forms.Keys.Enter

			' Escape acts as Cancel. The other listed keys do nothing.
			Case System.Windows.Forms.Keys.Escape
				Call cmdCancel.PerformClick()

		End Select
	End Sub

	Private Sub frmShiftBeacon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		txtOffset.Text = LTrim(FormatDecimal(Folder(FID).File(CID).BeaconShift))
		txtShift.Text = LTrim(FormatDecimal(0))
		txtShift.SelectionLength = Len(txtShift.Text)

		' Bit 0 of MetricUnits chooses metres over feet.
		If (Folder(FID).File(CID).MetricUnits And 1) > 0 Then
			lblUnits.Text = "(mtrs)"
		Else
			lblUnits.Text = "(feet)"
		End If
		optShift0.Checked = True
	End Sub

	Private Sub txtDataIn_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		' Key code 13 (Enter) triggers OK.
		If KeyCode = 13 Then
			Call cmdOK.PerformClick()
		End If
	End Sub

	Private Sub optShift0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShift0.CheckedChanged
		If optShift0.Checked Then
			lblUnits.Text = "(secs)"
			' Only the distance path updates BeaconShift, so the offset label is greyed out in
			' time mode.
			lblOffset.Enabled = False
		End If
	End Sub

	Private Sub optShift1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShift1.CheckedChanged
		If optShift1.Checked Then
			If (Folder(FID).File(CID).MetricUnits And 1) > 0 Then
				lblUnits.Text = "(mtrs)"
			Else
				lblUnits.Text = "(feet)"
			End If
			lblOffset.Enabled = True
		End If
	End Sub
End Class
