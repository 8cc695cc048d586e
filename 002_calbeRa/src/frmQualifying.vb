' Works out split times and distances for the current lap in one of three ways and lets the user
' save them. The beacon option reads a split-time channel. The soft option cuts the lap at the
' SplitSegments distances. The distance option cuts it at the UserSegments distances, which are
' read from the registry on load. Each Calc method refills SplitData and NumberSplits, which
' ShowSplits and the OK export then read, so a Calc call must come first. Choosing an option runs
' its calculation, and closing the form stores the user segment distances again.
Option Strict Off
Option Explicit On

Friend Class frmQualifying
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Count of leading SplitData entries that are valid; ShowSplits and the export read only that
    ''' many, and every error path sets it to 0.
    ''' </summary>
    Private NumberSplits As Short
    ''' <summary>
    ''' Holds at most eight splits (indexes 0 to 7); each Calc method ReDims it, which clears every
    ''' slot to zero before filling.
    ''' </summary>
    Private SplitData() As SplitRecord
    Private Structure SplitRecord
        Dim Time As Single
        Dim Distance As Single
    End Structure
    ''' <summary>
    ''' Cuts the lap at the cumulative distances SplitSegments(1) onward, measured from the lap's
    ''' start distance, then adds a final segment for the rest of the lap.
    ''' </summary>
    Public Sub CalcSoftSplits(ByVal lap As Short)

        On Error GoTo errorhandler

        ' A fresh zeroed array means slots not reached this time add nothing to the sum taken
        ' further down.
        ReDim SplitData(7)

        Dim SpeedFactor As Single

        ' A value of -1 means the file has no distance channel, which gives zero splits.
        Dim Chan As Short = Folder(FID).File(CID).DistanceChannel

        If Chan <> -1 Then

            Dim ProjectedDistance As Single
            Dim ProjectedDistanceDiff As Single

            Dim CurrentSeg As Short
            Dim ElapsedSegTime As Single
            Dim RemainingSegTime As Integer

            Dim IDX As Integer
            Dim ui As Short
            Dim dist As Integer, LastDist As Integer

            ' Called before any CalData of this lap is read.
            CalibrateChannel(CID, lap, Chan)

            CurrentSeg = 0
            'Where are we in the distance reading?

            Dim curLapStart As Integer = _
                Folder(FID).File(CID).LapData(lap).LapTimes * Folder(FID).File(CID).Channel(Chan).Frequency
            ' Both lap starts are turned into sample positions with the channel frequency; their
            ' difference less one is the last sample index scanned.
            Dim nextLapStart As Integer = _
                Folder(FID).File(CID).LapData(lap + 1).LapTimes * Folder(FID).File(CID).Channel(Chan).Frequency

            RemainingSegTime = nextLapStart - curLapStart - 1
            LastDist = 0

            For IDX = 0 To RemainingSegTime

                dist = Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX)

                ' A split is crossed at the first sample whose calibrated distance reaches the
                ' segment distance plus the lap's start distance. Example: with a start of 1200
                ' and a segment of 400, the first sample at or past 1600 ends segment 0.
                If dist >= SplitSegments(CurrentSeg + 1) + Folder(FID).File(CID).LapData(lap).Distances Then

                    ProjectedDistance = _
                        dist - SplitSegments(CurrentSeg + 1) - Folder(FID).File(CID).LapData(lap).Distances

                    ' The overshoot is divided by the step to the next sample to give a fractional
                    ' sample added to IDX; a zero or negative step adds nothing. Example: dist
                    ' 1606, target 1600 and next sample 1618 give 6 / 12 = 0.5.
                    ProjectedDistanceDiff = _
                        Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX + 1) - _
                        Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX)

                    If ProjectedDistanceDiff > 0 Then
                        ProjectedDistance = ProjectedDistance / ProjectedDistanceDiff
                    Else
                        ProjectedDistance = 0
                    End If

                    ' Segment time is the samples since the previous crossing plus the fraction,
                    ' divided by the frequency and by 1000; LastDist holds that previous sample
                    ' index, not a distance.
                    SplitData(CurrentSeg).Time = CSng((IDX - LastDist + ProjectedDistance) / Folder(FID).File(CID).Channel(Chan).Frequency / 1000)

                    LastDist = IDX

                    CurrentSeg = CShort(CurrentSeg + 1)

                    ' Stopping at 7 keeps index 7 free for the closing segment; the loop also ends
                    ' once SplitCount crossings are found.
                    If CurrentSeg = SplitCount Or CurrentSeg = 7 Then Exit For

                End If

            Next

            ' The rest of the lap after the last crossing becomes the final segment; CInt rounds
            ' it to a whole value before the division by 1000.
            ElapsedSegTime = CInt((RemainingSegTime - LastDist) / Folder(FID).File(CID).Channel(Chan).Frequency)

            If ElapsedSegTime > 0 Then
                SplitData(CurrentSeg).Time = CSng(ElapsedSegTime / 1000)
            Else
                SplitData(CurrentSeg).Time = 0
            End If

            ' Counts the closing segment, so NumberSplits is the number of crossings plus one.
            CurrentSeg = CShort(CurrentSeg + 1)

            ElapsedSegTime = 0

            For ui = 0 To 7

                ElapsedSegTime = ElapsedSegTime + SplitData(ui).Time

            Next

            ' The summed segment times are stretched or shrunk to match the recorded lap time.
            ' Example: a lap of 60 against a sum of 59.4 gives a factor of about 1.0101, lifting
            ' each segment about 1%. A zero sum leaves the times unchanged.
            Dim lapTimeDiff As Single = (Folder(FID).File(CID).LapData(lap + 1).LapTimes - Folder(FID).File(CID).LapData(lap).LapTimes) / 1000

            If ElapsedSegTime > 0 Then
                SpeedFactor = lapTimeDiff / ElapsedSegTime
            Else
                SpeedFactor = 1
            End If

            For ui = 0 To CurrentSeg - 1

                SplitData(ui).Time = SplitData(ui).Time * SpeedFactor
                ' Distances come from SplitSegments shifted by one, matching the targets used in
                ' the crossing test.
                SplitData(ui).Distance = SplitSegments(ui + 1)

            Next

            NumberSplits = CurrentSeg

        Else

            NumberSplits = 0

        End If

        Exit Sub

        ' error return
errorhandler:

        ' Any runtime error, such as an index beyond CalData or the lap arrays, yields an empty
        ' list.
        NumberSplits = 0

        Exit Sub

    End Sub

    ''' <summary>
    ''' Same steps as CalcSoftSplits, but the targets are UserSegments counted from index 0, and the
    ''' list of targets ends at the first value that is zero or less.
    ''' </summary>
    Public Sub CalcUserSplits(ByVal lap As Short)

        On Error GoTo errorhandler

        ReDim SplitData(7)

        Dim SpeedFactor As Single

        Dim Chan As Short = Folder(FID).File(CID).DistanceChannel

        If Chan <> -1 Then

            Dim ProjectedDistance As Single
            Dim ProjectedDistanceDiff As Single

            Dim CurrentSeg As Short
            Dim ElapsedSegTime As Single
            Dim RemainingSegTime As Integer

            Dim IDX As Integer
            Dim ui As Short
            Dim dist As Integer, LastDist As Integer

            CalibrateChannel(CID, lap, Chan)

            'Where are we in the distance reading?

            Dim curLapStart As Integer = _
                Folder(FID).File(CID).LapData(lap).LapTimes * Folder(FID).File(CID).Channel(Chan).Frequency
            Dim nextLapStart As Integer = _
                Folder(FID).File(CID).LapData(lap + 1).LapTimes * Folder(FID).File(CID).Channel(Chan).Frequency

            CurrentSeg = 0

            RemainingSegTime = nextLapStart - curLapStart - 1
            LastDist = 0

            For IDX = 0 To RemainingSegTime

                ' Load stores missing user segments as 0, so the first non-positive entry ends the
                ' scan and all later entries are ignored, even positive ones.
                If UserSegments(CurrentSeg) <= 0 Then Exit For

                dist = Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX)

                If dist >= UserSegments(CurrentSeg) + Folder(FID).File(CID).LapData(lap).Distances Then

                    ProjectedDistance = _
                        dist - UserSegments(CurrentSeg) - Folder(FID).File(CID).LapData(lap).Distances

                    ProjectedDistanceDiff = _
                    Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX + 1)  _
                        - Folder(FID).File(CID).LapData(lap).Channel(Chan).CalData(IDX)

                    If ProjectedDistanceDiff > 0 Then
                        ProjectedDistance = ProjectedDistance / ProjectedDistanceDiff
                    Else
                        ProjectedDistance = 0
                    End If

                    SplitData(CurrentSeg).Time = CSng((IDX - LastDist + ProjectedDistance) / Folder(FID).File(CID).Channel(Chan).Frequency / 1000)

                    LastDist = IDX

                    CurrentSeg = CShort(CurrentSeg + 1)

                    ' Only the limit of seven crossings applies here, leaving slot 7 for the
                    ' closing segment.
                    If CurrentSeg = 7 Then Exit For

                End If

            Next

            ElapsedSegTime = CInt((RemainingSegTime - LastDist) / Folder(FID).File(CID).Channel(Chan).Frequency)

            If ElapsedSegTime > 0 Then
                SplitData(CurrentSeg).Time = CSng(ElapsedSegTime / 1000)
            Else
                SplitData(CurrentSeg).Time = 0
            End If

            CurrentSeg = CShort(CurrentSeg + 1)

            ElapsedSegTime = 0

            For ui = 0 To 7

                ElapsedSegTime = ElapsedSegTime + SplitData(ui).Time

            Next

            Dim lapTimeDiff As Single = (Folder(FID).File(CID).LapData(lap + 1).LapTimes - Folder(FID).File(CID).LapData(lap).LapTimes) / 1000

            If ElapsedSegTime > 0 Then
                SpeedFactor = lapTimeDiff / ElapsedSegTime
            Else
                SpeedFactor = 1
            End If

            ' Unlike the soft method, this loop scales and labels all eight slots; slots past
            ' NumberSplits are never shown or saved.
            For ui = 0 To 7

                SplitData(ui).Time = SplitData(ui).Time * SpeedFactor
                ' When the scan stopped at a non-positive entry, the closing segment takes that
                ' entry as its distance.
                SplitData(ui).Distance = UserSegments(ui)

            Next

            NumberSplits = CurrentSeg

        Else

            NumberSplits = 0

        End If

        Exit Sub

        ' error return
errorhandler:

        NumberSplits = 0

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads split times straight from the beacon channel. Each change in its calibrated value
    ''' closes one split, whose time is the new value and whose distance is read from the distance
    ''' channel at the matching moment.
    ''' </summary>
    Public Sub CalcSplitData(ByVal lap As Short)

        On Error GoTo errorhandler

        ReDim SplitData(7)

        Dim BeaconChannel As Short
        Dim DistChannel As Short

        Dim lastbeacon As Single, beacon As Single

        Dim Index As Short, NextIndex As Integer, PrevIndex As Integer, lap2time As Integer

        Dim SplitIndex As Integer

        BeaconChannel = Folder(FID).File(CID).SplitTimeChannel
        DistChannel = Folder(FID).File(CID).DistanceChannel

        ' Converts a beacon sample index to a distance sample index. Example: distance at 20 and
        ' beacon at 10 gives 2, so beacon sample 50 reads distance sample 100. If DistChannel is
        ' -1, this line already fails and the handler reports zero splits.
        Dim DistFactor As Single = _
            Folder(FID).File(CID).Channel(DistChannel).Frequency / Folder(FID).File(CID).Channel(BeaconChannel).Frequency

        If DistChannel <> -1 Then

            lastbeacon = 0
            Index = 0

            CalibrateChannel(CID, lap, BeaconChannel)
            CalibrateChannel(CID, lap, DistChannel)

            ' Drops 1000 time units at each end of the lap before converting to beacon samples.
            ' Only the span length is used, and scanning still starts at sample 1 of the lap's
            ' data.
            PrevIndex = CInt((Folder(FID).File(CID).LapData(lap).LapTimes + 1000) * Folder(FID).File(CID).Channel(BeaconChannel).Frequency)
            NextIndex = CInt((Folder(FID).File(CID).LapData(lap + 1).LapTimes - 1000) * Folder(FID).File(CID).Channel(BeaconChannel).Frequency)

            lap2time = NextIndex - PrevIndex - 1

            ' Distances are given relative to the lap's first distance sample.
            Dim StartDist As Single = Folder(FID).File(CID).LapData(lap).Channel(DistChannel).CalData(0)

            For SplitIndex = 1 To lap2time

                beacon = Folder(FID).File(CID).LapData(lap).Channel(BeaconChannel).CalData(SplitIndex)

                ' The first change only opens slot 0; each later change writes into the slot it
                ' closes. Example: values 0, 12.3, 12.3, 25.1 give slot 0 a time of 25.1 and leave
                ' Index at 2, with slot 1 still open. More than eight changes run past the end of
                ' SplitData and land in the handler.
                If beacon <> lastbeacon Then

                    If Index <> 0 Then
                        SplitData(Index - 1).Time = beacon
                        SplitData(Index - 1).Distance = Folder(FID).File(CID).LapData(lap).Channel(DistChannel).CalData(CInt(SplitIndex * DistFactor)) - StartDist

                    End If

                    Index = CShort(Index + 1)

                    lastbeacon = beacon
                End If

            Next

            ' When a following lap exists, its first beacon change closes the open slot;
            ' lastbeacon carries over, so an unchanged value is not counted. lap is ByVal, so
            ' stepping it here does not reach the caller.
            If lap < Folder(FID).File(CID).LapCount - 1 Then

                lap = CShort(lap + 1)

                CalibrateChannel(CID, lap, BeaconChannel)
                CalibrateChannel(CID, lap, DistChannel)

                PrevIndex = CInt((Folder(FID).File(CID).LapData(lap).LapTimes + 1000) * Folder(FID).File(CID).Channel(BeaconChannel).Frequency)
                NextIndex = CInt((Folder(FID).File(CID).LapData(lap + 1).LapTimes - 1000) * Folder(FID).File(CID).Channel(BeaconChannel).Frequency)

                lap2time = NextIndex - PrevIndex - 1

                For SplitIndex = 1 To lap2time

                    beacon = Folder(FID).File(CID).LapData(lap).Channel(BeaconChannel).CalData(SplitIndex)

                    If beacon <> lastbeacon Then

                        ' With no change in the first lap, Index is 0 here and the out-of-range
                        ' slot sends control to the handler, giving zero splits.
                        SplitData(Index - 1).Time = beacon
                        ' Distance is still measured from StartDist of the earlier lap.
                        SplitData(Index - 1).Distance = Folder(FID).File(CID).LapData(lap).Channel(DistChannel).CalData(CInt(SplitIndex * DistFactor)) - StartDist

                        Exit For

                    End If

                Next

            End If

            ' If no closing change was found, the last counted slot keeps a zero time and
            ' distance.
            NumberSplits = Index

        Else

            NumberSplits = 0

        End If

        Exit Sub

        ' error return
errorhandler:

        NumberSplits = 0

        Exit Sub

    End Sub

    ''' <summary>
    ''' Fills the list with one tab-separated time and distance per split, selects the first row,
    ''' and enables OK only when there is something to save.
    ''' </summary>
    Public Sub ShowSplits()

        lstSplits.Items.Clear()

        Dim string1 As String, loopcounter As Short

        For loopcounter = 0 To NumberSplits - 1

            ' Example: a time of 7.5 and a distance of 412.6 are shown as 07.500 and 413.
            string1 = (Format(SplitData(loopcounter).Time, "00.000") & vbTab _
                        & Format(SplitData(loopcounter).Distance, "0"))

            lstSplits.Items.Add(string1)

        Next

        If lstSplits.Items.Count > 0 Then
            lstSplits.SelectedIndex = 0
        End If

        If NumberSplits > 0 Then
            cmdOK.Enabled = True
        Else
            cmdOK.Enabled = False
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdDistance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDistance.Click

        Dim tlap As Short

        ' The lap's length is the next lap's start distance minus this lap's, placed in
        ' NumericValue before the user split dialog opens.
        tlap = Folder(FID).File(CID).CurrentLap

        'Find the Maximum Distance

        NumericValue = CSng(Folder(FID).File(CID).LapData(tlap + 1).Distances - Folder(FID).File(CID).LapData(tlap).Distances)

        frmUserSplits.ShowDialog()

        ' ChannelChanged is read after the dialog closes; only then are the user splits
        ' recalculated and relisted.
        If ChannelChanged = True Then

            CalcUserSplits(Folder(FID).File(CID).CurrentLap)
            ShowSplits()

        End If

    End Sub

    ''' <summary>
    ''' Exports the shown splits to a .QMT text file: a header line, the comment text, then one
    ''' "time, distance" line per split.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        If NumberSplits > 0 Then

            ' From here on, any runtime error jumps to the empty handler at the end, so the save
            ' stops without a message.
            On Error GoTo errorhandler

            Dim tfile As String
            Dim tunit As Short
            Dim loopcounter As Short

            Dim LineText As String

            frmMDIForm.CMDialog1Save.OverwritePrompt = True
            frmMDIForm.CMDialog1Save.InitialDirectory = SetupDirectory
            frmMDIForm.CMDialog1Save.Title = "Qualify Mode"
            frmMDIForm.CMDialog1Save.Filter = "Qualify Mode (*.QMT)|*.QMT"
            frmMDIForm.CMDialog1Save.FileName = ""

            If frmMDIForm.CMDialog1Save.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                tfile = frmMDIForm.CMDialog1Save.FileName

                tunit = CShort(FreeFile)

                ' An existing file is deleted before it is opened for output.
                If FileExists(tfile) Then Kill(tfile)

                FileOpen(tunit, tfile, OpenMode.Output)

                LineText = "[Export Qualifying Mode V2]"

                PrintLine(tunit, LineText)

                PrintLine(tunit, txtComment.Text)

                For loopcounter = 0 To NumberSplits - 1
                    ' Example: 7.5 and 412.6 are written as "7.500, 412.6", with three and one
                    ' decimals, unlike the list display.
                    LineText = Format(SplitData(loopcounter).Time, "0.000") & ", " & Format(SplitData(loopcounter).Distance, "0.0")
                    PrintLine(tunit, LineText)
                Next

                FileClose(tunit)

                ' Closing goes through the Cancel button, so a save ends the form the same way as
                ' cancelling.
                cmdCancel.PerformClick()

            End If

        Else

            MsgBox("Error calculating data", MsgBoxStyle.Exclamation, "Qualify Mode")

        End If

        Exit Sub
        'Error Handler 
errorhandler:

    End Sub

    ''' <summary>
    ''' Only Escape does anything, closing the form through the Cancel button; the other listed keys
    ''' fall through with no action.
    ''' </summary>
    Private Sub frmQualifying_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Tab


            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()

        End Select

    End Sub

    ''' <summary>
    ''' Loads the eight user segment distances, picks the first available calculation mode and fills
    ''' the heading labels.
    ''' </summary>
    Private Sub frmQualifying_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim loopcounter As Short

        For loopcounter = 0 To 7

            ' GetSetting reads the application's registry settings; a missing key yields the
            ' default 0, which CalcUserSplits treats as the end of the list.
            UserSegments(loopcounter) = _
                CSng(GetSetting(AppName:="Power to Win 9.0\Analysis", _
                Section:="UserOptions\Segments", _
                Key:="S" & CStr(loopcounter), _
                Default:=0))

        Next

        Dim ChannelSet As Boolean
        ChannelSet = False

        ' Beacon mode needs a split-time channel above index 0 and a split count on the file, and
        ' it takes priority when available.
        If Folder(FID).File(CID).SplitTimeChannel > 0 And Folder(FID).File(CID).SplitCount > 0 Then
            optSplit.Enabled = True
            ' Setting Checked to True on an unchecked option raises its CheckedChanged handler,
            ' which performs the first calculation and listing.
            optSplit.Checked = True
            ChannelSet = True
        End If

        ' Soft mode uses the global SplitCount rather than the file's and also needs a current
        ' track; it is checked only if beacon mode was not.
        If Folder(FID).CurrentTrack <> "" And Folder(FID).File(CID).DistanceChannel <> -1 And SplitCount > 0 Then

            optSoft.Enabled = True
            If ChannelSet = False Then
                optSoft.Checked = True
                ChannelSet = True
            End If

        End If

        ' Distance mode needs only a distance channel and is chosen last.
        If Folder(FID).File(CID).DistanceChannel <> -1 Then

            optDistance.Enabled = True
            If ChannelSet = False Then
                optDistance.Checked = True
            End If

        End If

        lblDate.Text = Folder(FID).File(CID).FileDate

        lblOuting.Text = Folder(FID).File(CID).SessionInfo & " - " & RTrim(Folder(FID).File(CID).Driver) & " - " & RTrim(Folder(FID).File(CID).Track)

        Dim string1 As String
        ' The lap label is RaceLap plus CurrentLap as three digits, so 10 and 4 give "014 - ",
        ' followed by the lap's duration from GetTimeOrSpeed.
        string1 = Format(Folder(FID).File(CID).RaceLap + Folder(FID).File(CID).CurrentLap, "000") & " - "

        Dim TimeDif As Integer

        TimeDif = CInt(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapTimes)
        string1 = string1 & "(" & GetTimeOrSpeed(TimeDif) & ")"

        lblLap.Text = string1

    End Sub

    ''' <summary>
    ''' Writes all eight UserSegments back under the same keys Load reads, so distances changed
    ''' while the form was open are kept.
    ''' </summary>
    Private Sub frmQualifying_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim ui As Short

        For ui = 0 To 7

            SaveSetting(AppName:="Power to Win 9.0\Analysis", _
                    Section:="UserOptions\Segments", _
                    Key:="S" & CStr(ui), _
                    setting:=CStr(UserSegments(ui)))
        Next ui

    End Sub

    ''' <summary>
    ''' Checked is read late-bound through the sender, which Option Strict Off allows. The work runs
    ''' only for the option turning on, not for the one turning off, and only this mode enables the
    ''' user split button.
    ''' </summary>
    Private Sub optDistance_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDistance.CheckedChanged
        If eventSender.Checked Then

            cmdDistance.Enabled = True

            CalcUserSplits(Folder(FID).File(CID).CurrentLap)
            ShowSplits()

        End If
    End Sub

    ''' <summary>
    ''' Soft mode disables the user split button, since its distances come from SplitSegments.
    ''' </summary>
    Private Sub optSoft_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSoft.CheckedChanged
        If eventSender.Checked Then

            cmdDistance.Enabled = False

            CalcSoftSplits(Folder(FID).File(CID).CurrentLap)
            ShowSplits()

        End If
    End Sub

    ''' <summary>
    ''' Beacon mode also disables the user split button and recalculates from the split-time
    ''' channel.
    ''' </summary>
    Private Sub optSplit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSplit.CheckedChanged
        If eventSender.Checked Then

            cmdDistance.Enabled = False

            CalcSplitData(Folder(FID).File(CID).CurrentLap)
            ShowSplits()

        End If
    End Sub

End Class
