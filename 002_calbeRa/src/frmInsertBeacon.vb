''' <summary>
''' A dialog for editing where the lap beacons fall in the current file: it lets the user split a
''' lap with a new beacon or merge laps by removing one, and then writes the result back. On load it
''' copies the file's lap boundary times into the private LapTimes array, and every edit changes
''' only that copy and redraws the list. OK replaces the file's lap data with the copy, recomputes
''' the fastest lap and lap distances, and rewrites the lap times in the data file's header; Cancel
''' discards the copy. Values pass to and from the child dialogs through the shared NumericValue,
''' NumericValue2 and ChannelChanged variables.
''' </summary>
Friend Class frmInsertBeacon
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index of the selected lap; lap N runs from boundary LapTimes(N) to LapTimes(N+1).
    ''' </summary>
    Private CurrentLap As Short
    Private LapCount As Short
    ''' <summary>
    ''' Holds LapCount+1 boundary times at indexes 0..LapCount, so there is room for at most 255
    ''' laps.
    ''' </summary>
    Private LapTimes(255) As Integer

	''' <summary>
	''' Each row shows the lap number, offset by the file's RaceLap, and the lap's duration as the
	''' difference of two neighbouring boundaries; any error leaves the list as it is without a
	''' message.
	''' </summary>
	Sub DisplayLapTimes()
		Dim I As Short
		Dim LapString As String
        On Error GoTo ErrorHandler

        lstLaps.Items.Clear()

		For I = 0 To LapCount - 1
            LapString = Format(Folder(FID).File(CID).RaceLap + I, "000") & Space(4) & FormatTime(LapTimes(I + 1) - LapTimes(I))
            lstLaps.Items.Add(LapString)
		Next 
		lstLaps.SelectedIndex = CurrentLap
		Exit Sub
ErrorHandler: 
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Close()
	End Sub
	
	''' <summary>
	''' Removes one boundary, which merges the selected lap with a neighbour. For boundaries
	''' 0,60,125,190, selecting lap 0 removes 60 to give 0,125,190, and selecting the last lap
	''' removes 125 to give 0,60,190.
	''' </summary>
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Dim I As Short
		
		On Error GoTo ErrorHandler

        CurrentLap = lstLaps.SelectedIndex
		
		' At least one lap must remain after the merge.
		If (LapCount > 1 And CurrentLap < LapCount) Then
			' The last lap has no later boundary to remove, so its start boundary is overwritten
			' and the lap merges with the one before it.
			If (CurrentLap = LapCount - 1) Then
                LapTimes(CurrentLap) = LapTimes(CurrentLap + 1)
			Else
                LapTimes(CurrentLap + 1) = LapTimes(CurrentLap + 2)
				' Shifts the later boundaries down one slot to close the gap.
				For I = CurrentLap + 2 To LapCount - 1
                    LapTimes(I) = LapTimes(I + 1)
				Next 
			End If
			LapCount = LapCount - 1

            If (CurrentLap > 0) Then
                CurrentLap = CurrentLap - 1
            End If

			Call DisplayLapTimes()
		End If
		Exit Sub
ErrorHandler: 
		
	End Sub
	
	Private Sub cmdInsert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInsert.Click
        Dim NewLapTime As Single
		Dim I As Short
		
		On Error GoTo ErrorHandler

        ' The child dialogs set ChannelChanged to True only when the user accepts a value, so it
        ' is reset here before either dialog opens.
        ChannelChanged = False

        CurrentLap = lstLaps.SelectedIndex

        If chkDistance.CheckState = CheckState.Checked Then
            If Folder(FID).File(CID).DistanceChannel <> -1 Then
                NumericValue = TrackDistance
                NumericValue2 = CurrentLap
                frmInsertDistance.ShowDialog()
            Else
                MsgBox("Error: No distance data for this function", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Insert Beacon")
            End If
        Else
            ' Passes the selected lap's duration so frmInsertLap can offer a time inside it.
            NumericValue = LapTimes(CurrentLap + 1) - LapTimes(CurrentLap)

            frmInsertLap.ShowDialog()

        End If
		
		If ChannelChanged = True Then
			NewLapTime = NumericValue
            ' The returned value is an offset from the start of the selected lap and must fall
            ' strictly inside that lap. If it does not, nothing changes.
            If NewLapTime > 0 And NewLapTime < (LapTimes(CurrentLap + 1) - LapTimes(CurrentLap)) Then
                ' Appends the new boundary after the last one and lets the sort below move it into
                ' place. For 0,60,125 with lap 1 selected and an offset of 30, the array becomes
                ' 0,60,125,90 and then 0,60,90,125.
                LapTimes(LapCount + 1) = NewLapTime + LapTimes(CurrentLap)
				LapCount = LapCount + 1

                Dim Sorted As Short
                Dim TempTime As Integer
                'Resort the laptimes
                Do
                    Sorted = 0
                    For I = 0 To LapCount - 1
                        If LapTimes(I) > LapTimes(I + 1) Then
                            TempTime = LapTimes(I)
                            LapTimes(I) = LapTimes(I + 1)
                            LapTimes(I + 1) = TempTime
                            Sorted = I
                        End If
                    Next I
                Loop Until Sorted = 0
                Call DisplayLapTimes()
			End If
		End If
		Exit Sub
ErrorHandler: 
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I As Short
		Dim SaveFN As Short
		Dim J As Short
		Dim LogTime As Integer

		On Error GoTo ErrorHandler

		' VB sizes the array to TotalChannels+1 entries, which is why the restore loop stops at
		' UBound-1.
		Dim CurrentCh(Folder(FID).File(CID).TotalChannels) As Boolean
		
		'Save the current channels displayed
		For I = 0 To Folder(FID).File(CID).TotalChannels - 1
            CurrentCh(I) = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(I).Displayed
		Next 

        'Clear current laps from memory
		For J = 0 To Folder(FID).File(CID).LapCount
			If Folder(FID).File(CID).LapData(J).Loaded = True Then
				For I = 0 To Folder(FID).File(CID).TotalChannels - 1
                    Folder(FID).File(CID).LapData(J).Channel(I).Displayed = False
				Next 
                Folder(FID).File(CID).LapData(J).Loaded = False
			End If
		Next 
        'Resize the laptime/lapchannel arrays
        Folder(FID).File(CID).LapCount = LapCount
        ' ReDim without Preserve discards every old lap entry, so the loaded flags were cleared
        ' first and the channel arrays are allocated again.
        ReDim Folder(FID).File(CID).LapData(LapCount)
        For J = 0 To LapCount
            ReDim Folder(FID).File(CID).LapData(J).Channel(Folder(FID).File(CID).TotalChannels)
        Next J

        For J = 0 To LapCount
            Folder(FID).File(CID).LapData(J).LapTimes = LapTimes(J)
        Next J

		'Save the new data to the file header
        Call FindFastestLap(CID)

        ' The file handle is kept in SaveFN so the error handler can close it if a later step
        ' fails.
        SaveFN = FreeFile()
        FileOpen(SaveFN, Folder(FID).File(CID).DataFileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        Call GetLapDistances(CID, SaveFN)

        Call LoadChannelColors()

        If EntireOuting = True Then
            Folder(FID).File(CID).CurrentLap = 0
        Else
            Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
        End If

        ' Copies the channel display choices captured at the start onto the lap that is now
        ' current, so the same channels stay visible.
        For I = 0 To UBound(CurrentCh) - 1
            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(I).Displayed = CurrentCh(I)
        Next
        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True

        Seek(SaveFN, 1)
        FileGet(SaveFN, LoggerHeader)

        If Folder(FID).File(CID).CyclicCounter > 0 Then
            ' Converts the logger's timer reading into an offset that is added to every lap time
            ' stored in the header. A CyclicCounter of zero would cause a division by zero, so
            ' that case uses an offset of 0.
            LogTime = CInt(LoggerHeader.Timer32Bit - LoggerHeader.Rollover / _
                          Folder(FID).File(CID).CyclicCounter)
        Else
            LogTime = 0
        End If

        LoggerHeader.LapCount = LapCount
        ' The header stores only lap end times, which are the boundaries from LapTimes(1) onward;
        ' LapTimes(0) is not written.
        For J = 0 To LapCount - 1
            LoggerHeader.LapTimes(J) = LapTimes(J + 1) + LogTime
        Next J

        Seek(SaveFN, 1)
        FilePut(SaveFN, LoggerHeader)

        FileClose(SaveFN)
        Me.Close()
        Exit Sub
ErrorHandler:
        If SaveFN <> 0 Then FileClose(SaveFN)
        MsgBox("Error updating beacon data", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Insert Beacon")

    End Sub
	
	Private Sub frmInsertBeacon_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Escape is the only key that acts, and it triggers Cancel; the other listed keys are
		' caught and ignored.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmInsertBeacon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
        CurrentLap = Folder(FID).File(CID).CurrentLap
        LapCount = Folder(FID).File(CID).LapCount
        ' The loop runs up to and including LapCount because there is one more boundary than there
        ' are laps.
        For I = 0 To Folder(FID).File(CID).LapCount
            LapTimes(I) = Folder(FID).File(CID).LapData(I).LapTimes
        Next I
		Call DisplayLapTimes()
	End Sub
End Class
