' The track jobs (Track menu, track window, splits, qualifying export, track report) on maps made by
' the program from lap 0 of the generated oval (distance in inches: straights end at 7874, the lap is
' 28116), each through the window's own handlers.
Public Class TrackTests
    Implements IDisposable

    ''' <summary>Each test ends with the track unloaded (Track › Unload Track), so other tests measure laps as logged.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.mnuUnloadTrack.PerformClick()
    End Sub

    Private Shared ReadOnly Property View As frmViewTrack
        Get
            Return Global.calbeRa.My.MyProject.Forms.frmViewTrack
        End Get
    End Property

    ''' <summary>Loads the oval into slot 0 with no track current (a current track would correct its distances).</summary>
    Private Shared Sub Oval()
        Boot.Start()
        Folder(FID).CurrentTrack = ""
        TestData.LoadOval(0)
    End Sub

    ''' <summary>
    ''' Loads the oval and makes lap 0's map through Track › Create New Map; inspect sees the dialog before
    ''' Save, and Track Data names the map. Saved, it is the current track; returns its file.
    ''' </summary>
    Private Shared Function NewMap(Optional name As String = "Oval", Optional inspect As Action(Of frmTrackNew) = Nothing) As String
        Oval()
        Answering(Sub() Main.mnuNewMap.PerformClick(), Sub(f)
            If inspect IsNot Nothing Then inspect(DirectCast(f, frmTrackNew))
            Answering(Sub() DirectCast(f, frmTrackNew).cmdSave.PerformClick(), Sub(d)
                DirectCast(d, frmTrackData).txtName.Text = name : DirectCast(d, frmTrackData).cmdOK.PerformClick()
            End Sub)
        End Sub)
        Assert.NotEqual("", Folder(FID).CurrentTrack)
        Return Folder(FID).CurrentTrack
    End Function

    ''' <summary>Lap distances (inches) at which the oval's first corner starts and ends and the second starts.</summary>
    Private Shared ReadOnly Turns As Double() = {TestData.Straight, TestData.Straight + Math.PI * TestData.Radius, 2 * TestData.Straight + Math.PI * TestData.Radius}.Select(Function(m) m / 0.0254).ToArray()

    ''' <summary>The colour drawn in image at map point i (PixelsPerMeter and TrackStartX/Y of the last map drawn).</summary>
    Private Shared Function Pixel(image As Drawing.Image, i As Integer) As Integer
        Return DirectCast(image, Drawing.Bitmap).GetPixel(CInt(TrackStartX + TrackData(i).TPXPos * PixelsPerMeter), CInt(TrackStartY + TrackData(i).TPYPos * PixelsPerMeter)).ToArgb()
    End Function

    <Fact>
    Sub ANewMapIsSavedLoadedBackAndDrawnInTheTrackWindow()
        Dim made As TrackPointRecord() = Nothing, bounds As Single() = Nothing
        Dim file = NewMap("Oval Test.trk", Sub(t)
                                                made = TrackData.Take(XYDataValues).ToArray()
                                                bounds = {MinXVal, MinYVal, MaxXVal, MaxYVal}
                                            End Sub)
        ' One point a distance unit; closed, the lap ends back at the start, and the map is the oval's size.
        Assert.Equal("C:\Power to Win 9.0\Track\Oval Test.MAP", file)
        Assert.InRange(made.Length, 28100, 28116)
        Assert.InRange(Math.Abs(made.Last().TPXPos) + Math.Abs(made.Last().TPYPos), 0, 20)
        Assert.Equal(TestData.Straight + 2 * TestData.Radius, (bounds(2) - bounds(0)) * 0.0254, 2.0)
        Assert.Equal(2 * TestData.Radius, (bounds(3) - bounds(1)) * 0.0254, 2.0)
        ' Saved and read back: the header, then the points as they were made.
        Assert.Equal(Len(TrackHeader) + 40 * made.Length, New FileInfo(Path.Combine(Boot.AppFolder, "Track", "Oval Test.MAP")).Length)
        Assert.Equal({"EFI Track Header", "Oval Test", CStr(made.Length)}, {TrackHeader.THTrackHeader, TrackName, CStr(TrackDistance)})
        Assert.Equal(bounds, {MinXVal, MinYVal, MaxXVal, MaxYVal})
        Assert.Equal(made, TrackData.Take(XYDataValues))
        ' Straight, corner, straight, corner: markers where the lateral G starts and ends.
        Assert.Equal({0S, 4S}, {FirstSegment, TrackSegments})
        Assert.Equal({0, made.Length}, {SegmentMarkers(0), SegmentMarkers(4)})
        For k = 1 To 3 : Assert.InRange(SegmentMarkers(k) - Turns(k - 1), 0, 70) : Next ' within a sample (59) and a segment (10)
        ' The track window shows it: straights in ColorOfStraights, corners in ColorOfTurns.
        Assert.True(View.Visible)
        Assert.Equal({ColorOfStraights, ColorOfTurns}, {Pixel(View.picTrack.Image, 3000), Pixel(View.picTrack.Image, 10000)})
    End Sub

    <Fact>
    Sub ACornerStartsAboveTheStartLimitAndEndsBelowTheEndLimit()
        Oval()
        Dim markers As New List(Of Integer())
        Answering(Sub() Main.mnuNewMap.PerformClick(), Sub(f)
            Dim t = DirectCast(f, frmTrackNew), limits = {t.txtStart.Text, t.txtEnd.Text}
            ' Lateral G of 1 (between the limits) on the first straight and from the first corner's end on.
            With Folder(FID).File(CID).LapData(0)
                For i = 0 To UBound(.Channel(4).CalData)
                    Dim d = .Channel(4).CalData(i)
                    If (d > 2000 And d < 3000) Or (d > Turns(1) And d < Turns(1) + 1500) Then .Channel(2).CalData(i) = 1
                Next
            End With
            For Each l In {({"1.5", "0.5"}), ({"1.5", "1.2"}), ({"2", "0.5"}), limits}
                t.txtStart.Text = l(0) : t.txtEnd.Text = l(1)
                t.cmdCreate.PerformClick()
                markers.Add(SegmentMarkers.Take(TrackSegments + 1).ToArray())
            Next
            t.cmdCancel.PerformClick()
        End Sub)
        ResetChannelFlags(CID, 2)
        ' Between the limits a segment keeps its state: the straight stays straight, the corner goes on to 1500 past its end.
        Assert.Equal(5, markers(0).Length)
        Assert.InRange(markers(0)(1) - Turns(0), 0, 70)
        Assert.InRange(markers(0)(2) - Turns(1) - 1500, 0, 70)
        ' Below the end limit the corner ends where the car leaves it; below the start limit no corner starts.
        Assert.InRange(markers(1)(2) - Turns(1), 0, 70)
        Assert.Equal({0, markers(0)(4)}, markers(2))
    End Sub

    ''' <summary>The Support branch's track line of the channel tree.</summary>
    Private Shared Function TreeTrack() As String
        Return Main.tvwChannels.Nodes(0).Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) CStr(n.Tag) = "TRAK").Text
    End Function

    ''' <summary>Lap 0's length as the distance channel now measures it.</summary>
    Private Shared Function LapDistance() As Single
        Return GetCurrentDistance(CID, Folder(FID).File(CID).LapData(1).LapTimes)
    End Function

    <Fact>
    Sub TheCurrentTrackIsSetCorrectingTheLapsAndUnloaded()
        Dim file = Path.Combine(Boot.AppFolder, "Track", "Oval.MAP"), h As New TrackHeaderRecord, fn = FreeFile()
        NewMap()
        Main.mnuUnloadTrack.PerformClick()
        Dim measured = CInt(TestData.Values((Folder(FID).File(CID).LapData(1).LapTimes \ TestData.SampleMs) * TestData.SampleMs)(4)) ' as logged at lap 0's last sample
        Assert.Equal({"", "(Empty)", "False"}, {Folder(FID).CurrentTrack, TreeTrack(), CStr(View.Visible)})
        Assert.Equal(measured, LapDistance(), 0)
        Assert.Equal("Track Window", Answering(Sub() Main.mnuShowTrack.PerformClick(), Press("OK")))
        ' The map made 3% longer than the laps measure: set current, it corrects their distances.
        h.Initialize()
        FileOpen(fn, file, OpenMode.Binary) : FileGet(fn, h, 1) : h.THTrackDistance = 29000 : FilePut(fn, h, 1) : FileClose(fn)
        Assert.Equal("Set Current Track", Answering(Sub() Main.mnuCurrentTrack.PerformClick(), PickFile(file)))
        Assert.Equal(file, Folder(FID).CurrentTrack)
        Assert.StartsWith("Oval - ", TreeTrack())
        Assert.True(View.Visible)
        Assert.Equal(measured * 29000 / Folder(FID).File(CID).LapData(1).Distances, LapDistance(), 0)
        ' Unloaded, the laps are measured as logged again.
        Main.mnuUnloadTrack.PerformClick()
        Assert.Equal({"", "(Empty)", "False"}, {Folder(FID).CurrentTrack, TreeTrack(), CStr(View.Visible)})
        Assert.Equal(measured, LapDistance(), 0)
    End Sub

    <Fact>
    Sub TheTrackWindowCrossHairFollowsTheCursor()
        NewMap()
        Main.mnuCloseAllWindows.PerformClick()
        Main.mnuGraph.PerformClick()
        Raise("tabGraphs_SelectedIndexChanged")
        View.Hide()
        Main.mnuShowTrack.PerformClick()
        Assert.True(View.Visible)
        Dim x0 = TrackStartX + MinXVal * PixelsPerMeter, y0 = TrackStartY + (MinYVal + MaxYVal) / 2 * PixelsPerMeter
        ' The cursor at the first corner's apex (the map's far left end), in the time graph.
        Dim t = (TestData.Straight + Math.PI * TestData.Radius / 2) / TestData.LapSpeeds(0) * 1000
        With Folder(FID).File(CID)
            Raise("picGraph_MouseMove", New MouseEventArgs(MouseButtons.None, 0, CInt(50 + (t - .StartTime) * (Main.picGraph.Width - 100) / (.EndTime - .StartTime)), 100, 0))
        End With
        Assert.InRange(xTrack.X1 - x0, -2, 2)
        Assert.InRange(yTrack.Y1 - y0, -2, 2)
        Assert.Equal({xTrack.X1, 0, View.picTrack.Height, 0, View.picTrack.Width}, {xTrack.X2, xTrack.Y1, xTrack.Y2, yTrack.X1, yTrack.X2})
    End Sub

    ''' <summary>The header of the map file as saved.</summary>
    Private Shared Function Saved(file As String) As TrackHeaderRecord
        Dim h As New TrackHeaderRecord, fn = FreeFile()
        h.Initialize()
        FileOpen(fn, file, OpenMode.Binary) : FileGet(fn, h, 1) : FileClose(fn)
        Return h
    End Function

    <Fact>
    Sub TrackDataIsWrittenIntoTheMapHeader()
        Dim file = NewMap(), before = TrackHeader, kept = {Folder(FID).TrackCorrection, Folder(FID).MinimumLaptime}
        Try
            Assert.Equal("Track Data", Answering(Sub() Main.mnuTrackData.PerformClick(), Sub(f)
                Dim d = DirectCast(f, frmTrackData)
                Assert.Equal({"Oval", "(miles)"}, {d.txtName.Text, d.lblUnits.Text})
                ' A track needs a name: the dialog says so and stays open.
                d.txtName.Text = ""
                Assert.Equal("Track Data", Answering(Sub() d.cmdOK.PerformClick(), Press("OK")))
                d.txtName.Text = "Oval Club" : d.txtLength.Text = "1.25" : d.txtComment.Text = "Club circuit" : d.optLapTime1.Checked = True
                d.txtCorrection.Text = "5" : d.txtMinLap.Text = "12"
                d.cmdOK.PerformClick()
            End Sub))
            Dim h = Saved(file)
            Assert.Equal({"Oval Club", "1.25", "Club circuit", "True"}, {RTrim(h.THTrackName), CStr(h.THOfficialLength), RTrim(h.THComment), CStr(h.THAverageSpeed)})
            Assert.Equal({before.THTrackDistance, before.THTrackSegments, before.THSegments(2)}, {h.THTrackDistance, h.THTrackSegments, h.THSegments(2)})
            Assert.Equal({5, 12}, {CInt(Folder(FID).TrackCorrection), Folder(FID).MinimumLaptime})
            Assert.Equal("Oval Club - 1.25", TreeTrack())
        Finally
            Folder(FID).TrackCorrection = kept(0) : Folder(FID).MinimumLaptime = kept(1) : AverageSpeed = False
        End Try
    End Sub

    <Fact>
    Sub SplitsAreAddedClearedAndSavedIntoTheMap()
        Dim file = NewMap(), markers = SplitSegments.Take(5).ToArray()
        Assert.Equal(4S, SplitCount) ' a new map's splits are its corners and straights
        Dim edit = Sub(act As Action(Of frmTrackSplits)) Answering(Sub() Main.mnuEditSplits.PerformClick(), Sub(f) act(DirectCast(f, frmTrackSplits)))
        ' A split added at 3000 (typed in at the cursor), saved with the lap end into the map.
        edit(Sub(t)
                 Answering(Sub() t.cmdAdd.PerformClick(), ToolTests.Value("3000"))
                 t.cmdSave.PerformClick()
             End Sub)
        Dim splits = {0, 3000, markers(1), markers(2), markers(3), TrackDistance}
        Assert.Equal(splits, SplitSegments.Take(6))
        Assert.Equal(5S, Saved(file).THSplitCount)
        Assert.Equal(splits, Saved(file).THSplitSegments.Take(6))
        ' Another split added at 4000, then the one at 3000 moved to 3500 (right-click near it, Edit): saved, none is lost.
        edit(Sub(t)
                 Answering(Sub() t.cmdAdd.PerformClick(), ToolTests.Value("4000"))
                 Dim p = TrackData(3100)
                 GetType(frmTrackSplits).GetMethod("picTrkSplit_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t,
                     {t.picTrkSplit, New MouseEventArgs(MouseButtons.Right, 1, CInt(TrackStartX + p.TPXPos * PixelsPerMeter), CInt(TrackStartY + p.TPYPos * PixelsPerMeter), 0)})
                 Answering(Sub() t.mnuEditSplit.PerformClick(), ToolTests.Value("3500"))
                 t.cmdSave.PerformClick()
             End Sub)
        splits = {0, 3500, 4000, markers(1), markers(2), markers(3), TrackDistance}
        Assert.Equal(splits, Saved(file).THSplitSegments.Take(7))
        ' Cleared, then cancelled: the splits are as they were.
        edit(Sub(t)
                 Assert.Equal("Edit Splits", Answering(Sub() t.cmdClear.PerformClick(), Press("Yes")))
                 t.cmdCancel.PerformClick()
             End Sub)
        Assert.Equal(splits, SplitSegments.Take(SplitCount + 1))
        ' Cleared and saved: one split, the whole lap.
        edit(Sub(t)
                 Answering(Sub() t.cmdClear.PerformClick(), Press("Yes"))
                 t.cmdSave.PerformClick()
             End Sub)
        Assert.Equal(1S, Saved(file).THSplitCount)
        Assert.Equal({0, TrackDistance}, Saved(file).THSplitSegments.Take(2))
    End Sub

    <Fact>
    Sub ABeaconInsertedByDistanceSplitsTheLapWhereTheDistanceIsReached()
        Oval()
        Dim b = TestData.Beacons()
        Answering(Sub() Main.mnuDeleteBeacon.PerformClick(), Sub(f)
            Dim e = DirectCast(f, frmInsertBeacon)
            e.lstLaps.SelectedIndex = 2 : e.chkDistance.Checked = True
            Answering(Sub() e.cmdInsert.PerformClick(), Sub(i)
                Dim d = DirectCast(i, frmInsertDistance)
                ' Past the lap's end: the dialog says so and stays open.
                d.txtDistance.Text = "99999"
                Assert.Equal("Insert Beacon", Answering(Sub() d.cmdOK.PerformClick(), Press("OK")))
                d.txtDistance.Text = "2000" : d.cmdOK.PerformClick()
            End Sub)
            e.cmdOK.PerformClick()
        End Sub)
        TestData.Load()
        With Folder(FID).File(0)
            Assert.Equal(5, CInt(.LapCount))
            Assert.InRange(.LapData(3).LapTimes - b(1) - 2000 * 0.0254 / TestData.LapSpeeds(2) * 1000, -TestData.SampleMs, TestData.SampleMs)
        End With
    End Sub

    ''' <summary>Times (s) and distances of a list of sections as frmQualifying shows them.</summary>
    Private Shared Function Sections(lines As IEnumerable(Of String), separator As Char) As Double()()
        Return lines.Select(Function(l) l.Split(separator).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray()).ToArray()
    End Function

    <Fact>
    Sub QualifyingSectionsAreExportedForTheLogger()
        NewMap()
        Dim file = Path.Combine(Boot.AppFolder, "Setup", "OVAL.QMT"), soft As Double()() = Nothing, v = TestData.LapSpeeds(0) / 0.0254
        Dim lap = Folder(FID).File(CID).LapData(1).LapTimes / 1000, ends = SplitSegments.Skip(1).Take(4).ToArray()
        Answering(Sub() Main.mnuQualifyMode.PerformClick(), Sub(f)
            Dim q = DirectCast(f, frmQualifying)
            ' Soft splits (a track is current): the map's splits.
            Assert.True(q.optSoft.Checked)
            soft = Sections(q.lstSplits.Items.Cast(Of String), vbTab)
            ' User distances, ended by a zero; the rest of the lap is one more section.
            q.optDistance.Checked = True
            Answering(Sub() q.cmdDistance.PerformClick(), Sub(u)
                Dim g = DirectCast(u, frmUserSplits).grdSplits
                For i = 0 To 7 : g.Rows(i).Cells(1).Value = {"5000", "20000", "0"}(Math.Min(i, 2)) : Next
                DirectCast(u, frmUserSplits).cmdOK.PerformClick()
            End Sub)
            q.txtComment.Text = "Oval"
            Answering(Sub() q.cmdOK.PerformClick(), PickFile(file))
        End Sub)
        ' Each section takes its distance at the lap's speed (within three samples); together they take the lap.
        Assert.Equal(ends.Select(Function(d) CDbl(d)), soft.Select(Function(x) x(1)))
        For k = 0 To 3 : Assert.Equal((ends(k) - If(k = 0, 0, ends(k - 1))) / v, soft(k)(0), 0.15) : Next
        Assert.Equal(lap, soft.Sum(Function(x) x(0)), 0.003)
        Dim lines = IO.File.ReadAllLines(file), user = Sections(lines.Skip(2), ","c)
        Assert.Equal({"[Export Qualifying Mode V2]", "Oval"}, lines.Take(2))
        Assert.Equal({5000, 20000, 0}, user.Select(Function(x) x(1)))
        Assert.Equal({5000 / v, 15000 / v, lap - 20000 / v}, user.Select(Function(x) x(0)), New Func(Of Double, Double, Boolean)(Function(a, b) Math.Abs(a - b) < 0.15))
        Assert.Equal(lap, user.Sum(Function(x) x(0)), 0.003)
        Assert.Equal({"5000", "20000", "0"}, {0, 1, 2}.Select(Function(i) GetSetting("Power to Win 9.0\Analysis", "UserOptions\Segments", "S" & i)))
    End Sub

    <Fact>
    Sub TheTrackReportShowsSegmentValuesAndBands()
        NewMap()
        Main.mnuCloseAllWindows.PerformClick()
        Dim n = NumberExcelReports, kept = (DoBanding, BandChannel, BandData.ToArray())
        ReDim Preserve eData(n + 1)
        eData(n).Initialize() : eData(n + 1).Initialize()
        eData(n).Name = "Oval G" : eData(n).Type = eReport.track
        For i = 0 To MAXREPORTCHANNELS : eData(n).Report(i).Channel = If(i = 0, "Lateral G", "empty") : Next
        eData(n).Report(0).Method = IDREPORTAVERAGE : eData(n).Report(0).Where = 2
        NumberExcelReports = n + 1
        DoBanding = False
        Try
            Answering(Sub() Main.mnuReport.PerformClick(), Sub(f)
                Dim o = DirectCast(f, frmOpenReports)
                o.lvwReports.Items(n).Selected = True
                o.GetType().GetMethod("lvwReports_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, {Nothing, EventArgs.Empty})
                o.cmdOpen.PerformClick()
            End Sub)
            ' The map in its colours, and each segment's mean lateral G: about 0 on the straights, v²/R in the corners.
            Assert.Equal("Oval G", Main.tabGraphs.SelectedTab.Text)
            Assert.Equal({ColorOfStraights, ColorOfTurns}, {Pixel(Main.picGraph.Image, 3000), Pixel(Main.picGraph.Image, 10000)})
            Dim values = Enumerable.Range(0, 4).Select(Function(i) CDbl(Main.SplitCursor.Panel1.Controls("Data" & Format(i, "00")).Text)).ToArray()
            Assert.Equal({0, 1.84, 0, 1.84}, values, New Func(Of Double, Double, Boolean)(Function(a, b) Math.Abs(a - b) < 0.05))
            ' Banding, on lateral G bands: the straights in band 1's colour, the corners in band 4's.
            Main.mnuTrackBands.PerformClick()
            Assert.True(DoBanding And Main.mnuTrackBands.Checked)
            Assert.Equal("Band Colors", Answering(Sub() Main.mnuTrackEditBands.PerformClick(), Sub(f)
                Dim e = DirectCast(f, frmEditBands)
                e.txtChannel.Text = "Lateral G"
                e.txtData0.Text = "-1" : e.txtData1.Text = "0.5" : e.txtData2.Text = "1" : e.txtData3.Text = "1.5" : e.txtData4.Text = "2" : e.txtData5.Text = "3"
                e.cmdOK.PerformClick()
            End Sub))
            Assert.Equal({BandColor(0), BandColor(3)}, {Pixel(Main.picGraph.Image, 3000), Pixel(Main.picGraph.Image, 10000)})
            Main.mnuTrackBands.PerformClick()
            Assert.False(DoBanding)
            ' Sixteen entries (four channels, four methods, every segment): each segment shows all sixteen values.
            For i = 0 To 15 : eData(n).Report(i).Channel = {"Lateral G", "Speed", "RPM", "Gyro"}(i Mod 4) : eData(n).Report(i).Method = CShort(i \ 4) : eData(n).Report(i).Where = 2 : Next
            Raise("tabGraphs_SelectedIndexChanged")
            Assert.Equal(16 * TrackSegments, Main.SplitCursor.Panel1.Controls.Cast(Of Control).Count(Function(c) c.Name.StartsWith("Data")))
            ' Closed, the report is no longer active and its tab is free.
            Main.mnuTrackClose.PerformClick()
            Assert.Equal({"", "False"}, {CStr(Main.tabGraphs.TabPages(0).Tag), CStr(eData(n).Active)})
        Finally
            NumberExcelReports = n : DoBanding = kept.Item1 : BandChannel = kept.Item2 : kept.Item3.CopyTo(BandData, 0)
            Main.mnuCloseReports.PerformClick()
        End Try
    End Sub
End Class
