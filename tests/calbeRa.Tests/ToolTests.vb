' The main window's graph, navigation, beacon, calibration, math, export, report and settings jobs,
' each through the window's own handler (menu PerformClick, or Boot.Raise for a Handles method whose
' event needs a window handle), on the generated oval outing.
Public Class ToolTests
    ''' <summary>Loads the oval into slot 0 (or the slots given) as the File menu does, in a folder not
    ''' zoomed (the tree sets the time window to the lap), closes the graphs, and shows lateral G, the
    ''' current channel, on lap 0.</summary>
    Private Shared Sub Oval(ParamArray ids As Short())
        TestData.LoadOval(If(ids.Length = 0, {0S}, ids))
        Folder(FID).UndoTimeIndex = 0
        LoadTreeData()
        Main.mnuCloseAllWindows.PerformClick()
        Folder(FID).File(CID).LapData(0).Channel(0).Displayed = False
        Folder(FID).File(CID).LapData(0).Channel(2).Displayed = True
        Folder(FID).CurrentChannel = 2
    End Sub

    Private Shared Sub Open(item As ToolStripMenuItem)
        item.PerformClick()
        Raise("tabGraphs_SelectedIndexChanged") ' a new tab is selected: the window draws it
    End Sub

    ''' <summary>Answers the number prompt (frmDataIn) with v.</summary>
    Friend Shared Function Value(v As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, frmDataIn).txtDataIn.Text = v
                   DirectCast(f, frmDataIn).cmdOK.PerformClick()
               End Sub
    End Function

    <Fact>
    Sub GraphViewsDrawTheCurrentChannelInTheirOwnTabs()
        Oval()
        Dim m = Main, corner = 30 ^ 2 / TestData.Radius / 9.80665, straight = 2 * TestData.Straight / TestData.LapLength
        For Each v In {(m.mnuGraph, "Lateral G vs Time", 0), (m.mnuDistance, "Lateral G vs Distance", 1), (m.mnuFrequencyPlot, "Lateral G vs Frequency", 4),
                       (m.mnuXYPlots, "Lateral G vs RPM", 2), (m.mnuHistogram, "Lateral G Histogram", 3), (m.mnuNumericData, "Lateral G vs Time", 6)}
            m.picGraph.Image = Nothing
            Open(v.Item1)
            Assert.Equal({v.Item2, CStr(v.Item3)}, {m.tabGraphs.SelectedTab.Text, CStr(CurrentPlot)})
            Assert.NotNull(m.picGraph.Image)
            If v.Item3 = 0 Then Assert.Contains("Max :  " & Format(corner, "0.00"), m.lblStatistics.Text)
        Next
        ' Frequency: the 0 Hz bin of lateral G's spectrum is the mean of the transformed samples.
        With Folder(FID).File(0).LapData(0).Channel(2)
            Dim first = CInt(Folder(FID).File(0).StartTime * Folder(FID).File(0).Channel(2).Frequency)
            Assert.Equal(CDbl(.CalData.Skip(first).Take(2 * UBound(.FFTData)).Average()), CDbl(.FFTData(0)), 3)
        End With
        ' An open view is brought forward, not opened twice.
        m.mnuGraph.PerformClick()
        Assert.Equal({6, 0}, {m.tabGraphs.TabCount, m.tabGraphs.SelectedIndex})
        ' XY: gyro as the X axis; lateral G = v/g * gyro (rad) in the corners, 0 on the straights.
        m.tabGraphs.SelectedIndex = 3 : Raise("tabGraphs_SelectedIndexChanged")
        ' A filter typed into the channel list that matches no channel leaves nothing to choose: OK keeps the list open.
        Answering(Sub() m.mnuSelectXAxis.PerformClick(), Sub(f)
                                                              Dim c = DirectCast(f, frmChannels)
                                                              GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.lstChannels, {New KeyEventArgs(Keys.Q)})
                                                              Assert.Equal(0, c.lstChannels.Items.Count)
                                                              c.cmdOK.PerformClick()
                                                              Assert.True(c.Visible)
                                                              c.cmdCancel.PerformClick()
                                                          End Sub)
        Answering(Sub() m.mnuSelectXAxis.PerformClick(), Sub(f)
                                                              DirectCast(f, frmChannels).lstChannels.SelectedIndex = 3
                                                              DirectCast(f, frmChannels).cmdOK.PerformClick()
                                                          End Sub)
        XYLineFit = False : XYCurveFit = False
        m.mnuXYLineFit.PerformClick()
        Assert.Equal("Lateral G vs Gyro", m.tabGraphs.SelectedTab.Text)
        Dim fit = m.lblStatistics.Text.Split({"("c, ")"c})
        Assert.Equal(30 / 9.80665 * Math.PI / 180, CDbl(fit(1)), 3)
        Assert.EndsWith("Correlation Coeff = 1", m.lblStatistics.Text)
        m.mnuXYCurveFit.PerformClick()
        Assert.False(XYLineFit)
        Assert.Contains("X²", m.lblStatistics.Text)
        ' Histogram: the share of samples at 0 g is the straights' share of the lap; bins are 4 to 32.
        m.tabGraphs.SelectedIndex = 4 : Raise("tabGraphs_SelectedIndexChanged")
        Answering(Sub() m.mnuHistoBins.PerformClick(), Value("40"))
        Assert.Equal(32, CInt(HistogramBins))
        With Folder(FID).File(0).LapData(0).Channel(2)
            Assert.Equal(33, .HistoArray.Length)
            Dim share = Function(x As Double) .HistoArray.First(Function(b) x >= b.LowestVal And x < b.HighestVal).BinSamples / .HistoSamples
            Assert.Equal(straight, share(0), 2)
            Assert.Equal(1 - straight, share(corner), 2)
        End With
    End Sub

    <Fact>
    Sub GraphTabsAreSwitchedListedTiledSavedAndClosed()
        Oval()
        Dim m = Main
        Open(m.mnuGraph) : Open(m.mnuHistogram) : Open(m.mnuDistance)
        ' Selecting a tab draws its graph.
        m.tabGraphs.SelectedIndex = 1 : Raise("tabGraphs_SelectedIndexChanged")
        Assert.Equal(3, CInt(CurrentPlot))
        ' The Window menu lists the tabs while it is open, the selected one ticked.
        Dim fixedItems = m.mnuWindow.DropDownItems.Count
        Raise("mnuWindow_DropDownOpening")
        Assert.Equal({"Lateral G vs Time", "Lateral G Histogram", "Lateral G vs Distance"}, m.mnuWindow.DropDownItems.Cast(Of ToolStripItem).Skip(fixedItems).Select(Function(i) i.Text))
        Assert.True(DirectCast(m.mnuWindow.DropDownItems(fixedItems + 1), ToolStripMenuItem).Checked)
        Raise("mnuWindow_DropDownClosed")
        Assert.Equal(fixedItems, m.mnuWindow.DropDownItems.Count)
        ' Tiling gives each channel its own band: the time plot's image changes.
        m.tabGraphs.SelectedIndex = 0 : Raise("tabGraphs_SelectedIndexChanged")
        Dim before = Pixels(m.picGraph.Image)
        m.mnuTileGraphs.PerformClick()
        Assert.True(TileGraphs And m.mnuTileGraphs.Checked)
        Assert.NotEqual(before, Pixels(m.picGraph.Image))
        m.mnuTileGraphs.PerformClick()
        Assert.False(TileGraphs)
        ' Save Image copies the graph from the screen into a GIF named after the tab in the data
        ' folder (GDI+ writes it under its literal name in the working folder: MONO_IOMAP maps managed file calls only).
        m.mnuGraphSave.PerformClick()
        Assert.Contains(Path.Combine(Boot.Root, DataDirectory & "\Lateral G vs Time.gif"), Directory.GetFiles(Boot.Root))
        ' Close all but this one, then close it: the last tab stays, blank.
        m.tabGraphs.SelectedIndex = 2
        m.mnuGraphCloseAll.PerformClick()
        Assert.Equal({"Lateral G vs Distance"}, m.tabGraphs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        m.mnuCloseWindow.PerformClick()
        Assert.Equal({""}, m.tabGraphs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        ' A closed view opens again in the blank tab, which is already selected, so it draws at once.
        m.mnuDistance.PerformClick()
        Assert.Equal({"Lateral G vs Distance"}, m.tabGraphs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
    End Sub

    Private Shared Function Pixels(image As Drawing.Image) As String
        Dim b = DirectCast(image, Drawing.Bitmap), s As New Text.StringBuilder
        For x = 0 To b.Width - 1 Step 7
            For y = 0 To b.Height - 1 Step 7 : s.Append(b.GetPixel(x, y).ToArgb()) : Next
        Next
        Return s.ToString()
    End Function

    ''' <summary>The current outing's time window, in ms.</summary>
    Private Shared Function Window() As Integer()
        Return {Folder(FID).File(CID).StartTime, Folder(FID).File(CID).EndTime}
    End Function

    ''' <summary>Asserts the time window runs from start to finish (ms), give or take give (ms).</summary>
    Private Shared Sub InWindow(start As Double, finish As Double, Optional give As Double = 1)
        Assert.InRange(Window()(0), start - give, start + give)
        Assert.InRange(Window()(1), finish - give, finish + give)
    End Sub

    <Fact>
    Sub TheTimeWindowIsZoomedScrolledAndUndone()
        Oval()
        Dim m = Main, w = TestData.Beacons()(0)
        Open(m.mnuGraph)
        ZoomPercent = 50 : ScrollPercent = 25
        Assert.Equal({0, w}, Window())
        m.mnuZoomIn.PerformClick() ' the middle half
        InWindow(w / 4, w * 3 / 4)
        m.mnuScrolLeft.PerformClick() ' a quarter of the width, stopping at the start
        m.mnuScrolLeft.PerformClick()
        InWindow(0, w \ 2)
        m.mnuGotoEnd.PerformClick()
        InWindow(w - w \ 2, w)
        m.mnuScrollRight.PerformClick() ' no further than the end of the lap
        InWindow(w - w \ 2, w)
        m.mnuGotoStart.PerformClick()
        InWindow(0, w \ 2)
        m.mnuZoomOut.PerformClick() ' twice the width, from the start
        InWindow(0, w)
        Folder(FID).File(CID).CurrentTime = 10000
        m.mnuZoomCursor.PerformClick() ' half the width around the cursor
        InWindow(10000 - w \ 4, 10000 + w \ 4)
        ' Undo Last steps back through the windows.
        m.mnuUndoLast.PerformClick()
        InWindow(0, w)
        m.mnuUndoLast.PerformClick()
        InWindow(0, w \ 2)
        ' Zoom All shows the whole outing as lap 0.
        m.mnuZoomAll.PerformClick()
        Assert.True(EntireOuting And m.mnuEntireOuting.Checked)
        Assert.Equal({0, TestData.Beacons().Last()}, Window())
        EntireOuting = False
    End Sub

    ''' <summary>Moves the mouse over the graph to the time t (ms) of the current window; with a button held, releases it there.</summary>
    Private Shared Sub Mouse(t As Double, Optional button As MouseButtons = MouseButtons.None)
        Dim x = CInt(50 + (t - Window()(0)) * (Main.picGraph.Width - 100) / (Window()(1) - Window()(0)))
        Raise(If(button = MouseButtons.None, "picGraph_MouseMove", "picGraph_MouseUp"), New MouseEventArgs(button, 1, x, 100, 0))
    End Sub

    Private Shared Function Readout(name As String) As String
        Return Main.SplitCursor.Panel2.Controls.Cast(Of Control).First(Function(c) c.Name = name).Text
    End Function

    <Fact>
    Sub TheCursorFollowsTheMouseMeasuresAndZooms()
        Oval()
        Dim m = Main, pixel = Window()(1) / (m.picGraph.Width - 100), corner = Format(30 ^ 2 / TestData.Radius / 9.80665, "0.00")
        Open(m.mnuGraph)
        ' The read-out shows the cursor's time and lateral G there, in the first corner.
        Mouse(10000)
        Assert.InRange(Folder(FID).File(CID).CurrentTime, 10000 - pixel, 10000 + pixel)
        Assert.Equal({"0:10", corner}, {Readout("TData").Substring(0, 4), Readout("Data00").Trim()})
        ' The measure cursor marks the cursor's place; moving on shows the difference from it.
        m.mnuMeasure.PerformClick()
        Assert.True(MeasureCursor And m.mnuMeasure.Checked And m.ToolStripButton15.Checked)
        Mouse(15000)
        Assert.Matches("^Lateral G +dX : 0:05\.0\d\d +dY : -" & corner & "$", m.lblStatistics.Text)
        m.mnuMeasure.PerformClick()
        Assert.False(MeasureCursor)
        ' The arrow keys step the cursor a sample (Alt: ten).
        Dim now = Folder(FID).File(CID).CurrentTime
        Raise("tabGraphs_KeyDown", New KeyEventArgs(Keys.Right Or Keys.Alt))
        Assert.Equal(now + 10 * TestData.SampleMs, Folder(FID).File(CID).CurrentTime, 1)
        ' A drag with the left button zooms to the part dragged over.
        Mouse(4000)
        Mouse(12000, MouseButtons.Left)
        InWindow(4000, 12000, pixel)
        ' Move to Maximum puts the mouse on the first corner's entry.
        m.mnuMoveMax.PerformClick()
        Dim t = (Cursor.Position.X - m.SplitMain.SplitterDistance - 3 - 50) * (Window()(1) - Window()(0)) / (m.picGraph.Width - 100) + Window()(0)
        Assert.InRange(t, TestData.Straight / 30 * 1000, TestData.Straight / 30 * 1000 + 2 * pixel)
    End Sub

    Private Shared Function LapTimes() As Integer()
        With Folder(FID).File(CID)
            Return Enumerable.Range(0, .LapCount + 1).Select(Function(i) .LapData(i).LapTimes).ToArray()
        End With
    End Function

    <Fact>
    Sub BeaconsAreInsertedDeletedShiftedAndBumpedInTheOutingFile()
        Oval()
        Dim m = Main, b = TestData.Beacons()
        ' At the cursor, 5 s into lap 2 (cursor times are from the lap's start).
        Folder(FID).File(CID).CurrentLap = 2 : Folder(FID).File(CID).LapData(2).Loaded = True
        Folder(FID).File(CID).CurrentTime = 5000
        Assert.Equal("Insert Beacon", Answering(Sub() m.mnuInsertBeacon.PerformClick(), Press("Yes")))
        Dim inserted = {0, b(0), b(1), b(1) + 5000, b(2), b(3)}
        Assert.Equal(inserted, LapTimes())
        Assert.Equal(3, CInt(Folder(FID).File(CID).CurrentLap))
        TestData.Load()
        Assert.Equal(inserted, LapTimes())
        ' Deleting lap 2 in Insert/Delete joins it to the next lap.
        Answering(Sub() m.mnuDeleteBeacon.PerformClick(), Sub(f)
                                                              Dim e = DirectCast(f, frmInsertBeacon)
                                                              e.lstLaps.SelectedIndex = 2 : e.cmdDelete.PerformClick() : e.cmdOK.PerformClick()
                                                          End Sub)
        TestData.Load()
        Assert.Equal({0, b(0), b(1), b(2), b(3)}, LapTimes())
        ' Shift by time, saved: every beacon moves on; the end of the outing stays.
        Answering(Sub() m.mnuShiftBeacon.PerformClick(), Sub(f)
                                                             Dim e = DirectCast(f, frmShiftBeacon)
                                                             e.optShift0.Checked = True : e.txtShift.Text = "0.5" : e.chkSave.Checked = True : e.cmdOK.PerformClick()
                                                         End Sub)
        TestData.Load()
        Dim shifted = {0, b(0) + 500, b(1) + 500, b(2) + 500, b(3)}
        Assert.Equal(shifted, LapTimes())
        ' Bumping moves the beacons by 50 ms in memory only.
        m.mnuBumpLeft.PerformClick()
        Assert.Equal({0, b(0) + 450, b(1) + 450, b(2) + 450, b(3)}, LapTimes())
        m.mnuBumpRight.PerformClick()
        Assert.Equal(shifted, LapTimes())
        ' Shift by distance (in memory): laps 1 and 2 start 1200 in later, the time that takes at their speed.
        Dim d1 = Folder(FID).File(CID).LapData(1).Distances
        Answering(Sub() m.mnuShiftBeacon.PerformClick(), Sub(f)
                                                             Dim e = DirectCast(f, frmShiftBeacon)
                                                             e.optShift1.Checked = True : e.txtShift.Text = "1200" : e.cmdOK.PerformClick()
                                                         End Sub)
        Assert.Equal(d1 + 1200, Folder(FID).File(CID).LapData(1).Distances, 1)
        For lap = 1 To 2
            Assert.InRange(LapTimes()(lap) - shifted(lap), 1200 * 0.0254 / TestData.LapSpeeds(lap) * 1000 - TestData.SampleMs, 1200 * 0.0254 / TestData.LapSpeeds(lap) * 1000 + TestData.SampleMs)
        Next
        Assert.Equal(shifted(3), LapTimes()(3))
        ' Delete All leaves one lap, in the file too.
        Assert.Equal("Delete Beacons", Answering(Sub() m.mnuDeleteAll.PerformClick(), Press("Yes")))
        TestData.Load()
        Assert.Equal({0, b(3)}, LapTimes())
    End Sub

    <Fact>
    Sub RunStartsAreSetAtTheCursorAndSynchronised()
        Oval(0, 1)
        RoadRaceFormat = False ' Insert Beacon sets the run start instead
        UserStartTime = -1000 : UserEndTime = 5000
        For Each id In {1S, 0S}
            CID = id : Folder(FID).CurrentID = id
            Folder(FID).File(id).CurrentTime = 8000 + 1000 * id
            Assert.Equal("Start Run Time", Answering(Sub() Main.mnuInsertBeacon.PerformClick(), Press("Yes")))
        Next
        Main.mnuZoomAll.PerformClick()
        Main.mnuZoomIn.PerformClick()
        Main.mnuSynchronizeOuting.PerformClick()
        Assert.Equal({7000, 13000, 8000, 14000}, {Folder(FID).File(0).StartTime, Folder(FID).File(0).EndTime, Folder(FID).File(1).StartTime, Folder(FID).File(1).EndTime})
        ' The run start is kept in the file: reloaded, the outing opens on it.
        TestData.Load()
        Assert.Equal({8000, 7000, 13000}, {Folder(FID).File(0).RunStartTime, Folder(FID).File(0).StartTime, Folder(FID).File(0).EndTime})
        RoadRaceFormat = True
        EntireOuting = False
    End Sub

    Private Delegate Sub HeaderChange(ByRef h As modLogger.SetupRecord)

    ''' <summary>Rewrites the current outing's file header as change makes it, and reads the outing again.</summary>
    Private Shared Sub Patch(change As HeaderChange)
        Dim h As New modLogger.SetupRecord, fn = FreeFile()
        h.Initialize()
        FileOpen(fn, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
        FileGet(fn, h, 1)
        change(h)
        FilePut(fn, h, 1)
        FileClose(fn)
        TestData.Load()
    End Sub

    ''' <summary>Lateral G's largest value on lap 0, the lap an outing opens on, read again from the file.</summary>
    Private Shared Function CornerG() As Double
        TestData.Load()
        CalibrateChannel(CID, 0, 2)
        Return Folder(FID).File(CID).LapData(0).Channel(2).CalData.Max()
    End Function

    <Fact>
    Sub AnalogChannelsAreCalibratedAndZeroedInTheOutingFile()
        Oval()
        Dim m = Main
        ' The calibration editor opens on the first channel, RPM, a line through two table points;
        ' an offset is saved to the file.
        Patch(Sub(ByRef h As modLogger.SetupRecord)
                  h.Calibration(0).bv(1) = 10000 : h.Calibration(0).cv(1) = 10000 : h.Calibration(0).MaxBitPosition = 1
              End Sub)
        Assert.Equal("Calibration : RPM - ID(000)", Answering(Sub() m.mnuCalEdit.PerformClick(), Sub(f)
            Dim c = DirectCast(f, frmCalibration)
            Answering(Sub() c.mnuOffset.PerformClick(), Value("100"))
            c.mnuSaveChanges.PerformClick()
        End Sub))
        Assert.Equal(100, Folder(FID).File(CID).Channel(0).Offset)
        TestData.Load()
        CalibrateChannel(CID, 0, 0)
        Assert.Equal({100, 2000 + 150 * 30 + 100}, {Folder(FID).File(CID).Channel(0).Offset, Folder(FID).File(CID).LapData(0).Channel(0).CalData(10)})
        ' Zero G Sensors at the cursor, in the first corner: lateral G reads 0 there.
        Folder(FID).File(CID).LapData(0).Channel(2).Displayed = True
        Folder(FID).File(CID).CurrentTime = 10000
        Assert.Equal("Zero G Sensors", Answering(Sub() m.mnuZeroGSensors.PerformClick(), Press("Yes")))
        Assert.Equal(0, CornerG(), 2)
        ' Zero Channels sets the displayed channels chosen to the value typed, here 1 g.
        Folder(FID).File(CID).LapData(0).Channel(2).Displayed = True
        Open(m.mnuGraph)
        Answering(Sub() m.mnuOldZeroChannels.PerformClick(), Sub(f)
            Dim z = DirectCast(f, frmCalOffset)
            z.lvwChannel.Items.Cast(Of ListViewItem).Single(Function(i) RTrim(i.Text) = "Lateral G").Selected = True
            z.txtZero.Text = "1"
            Answering(Sub() z.cmdOK.PerformClick(), Press("Yes"))
        End Sub)
        Assert.Equal(1, CornerG(), 2)
        Assert.Equal("1", GetSetting(AppAnalysis, "UserOptions", "ChannelOffset"))
    End Sub

    <Fact>
    Sub EcuAndCanCalibrationsAreSavedInTheOutingFile()
        Oval()
        ' Speed logged as CAN channel 226 and the gyro as ECU channel 130, both 0.1 a bit.
        Patch(Sub(ByRef h As modLogger.SetupRecord)
                  h.SampleRate(1).ChannelID = 226 : h.ECUExp(2).EScale = 0.1
                  h.SampleRate(3).ChannelID = 130 : h.ECUCal(2).EScale = 0.1
              End Sub)
        Assert.Equal({0.1F, 0.1F}, {Folder(FID).File(CID).Channel(1).Slope, Folder(FID).File(CID).Channel(3).Slope})
        Dim edit = Function(slope As Object, type As Integer) As Action(Of Form)
                       Return Sub(f)
                                  Dim g = f.Controls.Find("DGMaps", True).Cast(Of DataGridView).Single()
                                  g(1, 0).Value = slope : g(2, 0).Value = 5
                                  If type >= 0 Then g(3, 0).Value = type
                                  f.Controls.Find("cmdOK", True).Cast(Of Button).Single().PerformClick()
                              End Sub
                   End Function
        ' Text that is no number is taken as 0 rather than failing the OK.
        Answering(Sub() Main.mnuECUCalibration.PerformClick(), edit("none", -1))
        Answering(Sub() Main.mnuCANCalibration.PerformClick(), edit("none", -1))
        Answering(Sub() Main.mnuECUCalibration.PerformClick(), edit(0.2, -1))
        Answering(Sub() Main.mnuCANCalibration.PerformClick(), edit(0.3, 1))
        TestData.Load()
        With Folder(FID).File(CID)
            Assert.Equal({0.3F, 5, 1}, {.Channel(1).Slope, .Channel(1).Intercept, .Channel(1).CalType})
            Assert.Equal({0.2F, 5}, {.Channel(3).Slope, .Channel(3).Intercept})
        End With
    End Sub

    <Fact>
    Sub AMathChannelIsDefinedExportedAndImported()
        Oval()
        Dim setup = Path.Combine(Boot.AppFolder, "Setup"), export = Path.Combine(setup, "MATH.TXT"), n = Folder(FID).File(CID).TotalChannels
        Try
            ' A new channel, twice the speed: named, given its scales (added to the channel file),
            ' written, exported and saved.
            Assert.Equal("Define Math Channels", Answering(Sub() Main.mnuDefineMath.PerformClick(), Sub(f)
                Dim e = DirectCast(f, frmEditMath)
                AnsweringInTurn(Sub() e.mnuDefineNew.PerformClick(), Sub(x)
                    DirectCast(x, frmNewMath).txtDataIn.Text = "Double Speed" : DirectCast(x, frmNewMath).cmdOK.PerformClick()
                End Sub, Sub(x)
                    DirectCast(x, frmMathScales).txtChlUnits.Text = "mph" : DirectCast(x, frmMathScales).cmdOK.PerformClick()
                End Sub)
                ' An undefined last letter is warned of (with warnings on).
                MathDoNotWarn = False
                e.txtMath.Text = "Speed * Q"
                Assert.Equal("Validate Math", Answering(Sub() e.mnuValidate.PerformClick(), Reply(DialogResult.OK)))
                e.txtMath.Text = "Speed * 2"
                e.mnuValidate.PerformClick()
                Answering(Sub() e.mnuExport.PerformClick(), PickFile(export))
                e.mnuSave.PerformClick()
            End Sub))
            Assert.Contains("Double_Speed = Speed * 2", File.ReadAllLines(export))
            Assert.Contains("Double_Speed[000] = Speed * 2", File.ReadAllLines(Path.Combine(setup, "MATHCHL.DEF")))
            ReadConfiguration()
            Assert.Contains(ChannelDef.Take(DefRecordCount), Function(d) RTrim(d.Label) = "Double_Speed" And RTrim(d.Units) = "mph")
            ' Every loaded outing gets it, calculated from its speed.
            With Folder(FID).File(CID)
                Assert.Equal({n + 1, 1}, {CInt(.TotalChannels), CInt(MathChannels)})
                Assert.Equal("Double_Speed", RTrim(.Channel(n).Label))
                CalibrateChannel(CID, 0, n)
                Assert.Equal(2 * 30 / 0.44704, .LapData(0).Channel(n).CalData(10), 0)
                ' to the lap's last sample
                CalibrateChannel(CID, 0, 1)
                Assert.Equal(2 * .LapData(0).Channel(1).CalData.Last(), .LapData(0).Channel(n).CalData.Last(), 0)
                ' as are the internal channels: the elapsed time's last step and the lap distance at the lap's end
                Dim t = .StandardChannels
                CalibrateChannel(CID, 0, t) : CalibrateChannel(CID, 0, t + 1)
                Dim e = .LapData(0).Channel(t).CalData
                Assert.Equal(e(0), e.Last() - e(UBound(e) - 1), 3)
                Assert.Equal(TestData.LapLength / 0.0254, .LapData(0).Channel(t + 1).CalData.Last(), 60.0)
            End With
            ' An imported file adds its channels to the list, and overwrites the one shown when asked.
            File.WriteAllLines(export, {"[Export Math Channels]", "Double_Speed = Speed * 4", "Triple_Speed = Speed * 3"})
            Answering(Sub() Main.mnuDefineMath.PerformClick(), Sub(f)
                AnsweringInTurn(Sub() DirectCast(f, frmEditMath).mnuImport.PerformClick(), PickFile(export), Press("Yes"))
                DirectCast(f, frmEditMath).mnuSave.PerformClick()
            End Sub)
            Assert.Equal({"Double_Speed = Speed * 4", "Triple_Speed = Speed * 3"}, MathData.Take(MathChannels).Select(Function(d) RTrim(d.Name) & " = " & d.MathString))
            ' Imported into an emptied list, they are saved too.
            Answering(Sub() Main.mnuDefineMath.PerformClick(), Sub(f)
                Dim e = DirectCast(f, frmEditMath)
                e.mnuDelete.PerformClick() : e.mnuDelete.PerformClick()
                Answering(Sub() e.mnuImport.PerformClick(), PickFile(export))
                e.mnuSave.PerformClick()
            End Sub)
            Assert.Equal({"Double_Speed", "Triple_Speed"}, MathData.Take(MathChannels).Select(Function(d) RTrim(d.Name)))
            ' ACos of a negative value is past a right angle; Delta to a shorter datum lap is 0 past its end.
            Folder(FID).DatumID = CID : Folder(FID).DatumLap = 2
            File.WriteAllLines(export, {"[Export Math Channels]", "Angle = ACos (Speed / Speed - 1.5)", "Speed_Delta = Delta (Speed)"})
            Answering(Sub() Main.mnuDefineMath.PerformClick(), Sub(f)
                Answering(Sub() DirectCast(f, frmEditMath).mnuImport.PerformClick(), PickFile(export))
                DirectCast(f, frmEditMath).mnuSave.PerformClick()
            End Sub)
            CalibrateChannel(CID, 2, 1) ' the datum lap's speed, as drawn
            CalibrateChannel(CID, 0, n + 2) : CalibrateChannel(CID, 0, n + 3)
            With Folder(FID).File(CID).LapData(0)
                Assert.Equal({"Angle", "Speed_Delta"}, {RTrim(Folder(FID).File(CID).Channel(n + 2).Label), RTrim(Folder(FID).File(CID).Channel(n + 3).Label)})
                Assert.Equal(2 * Math.PI / 3, .Channel(n + 2).CalData(10), 3)
                Assert.Equal((30 - 34) / 0.44704, .Channel(n + 3).CalData(10), 0)
                Assert.Equal(0, .Channel(n + 3).CalData.Last())
            End With
        Finally
            ' The shipped channel file and no math channels, for the other tests.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Setup", "CHANNEL.DSC"), Path.Combine(setup, "CHANNEL.DSC"), True)
            File.Delete(Path.Combine(setup, "MATHCHL.DEF"))
            ReadConfiguration()
            LoadMathChannels()
            ProcessMathStrings()
        End Try
    End Sub

    <Fact>
    Sub TheLapWindowIsExportedAsTextBinaryAndMatlab()
        Oval()
        Folder(FID).File(CID).LapData(0).Channel(0).Displayed = True
        Open(Main.mnuGraph) ' RPM and lateral G, calibrated as drawn
        Dim file = Function(type As Integer) Path.Combine(Boot.AppFolder, "Data", "LAP." & {"CSV", "BIN", "MAT"}(type - 1))
        For type = 1 To 3
            Answering(Sub() Main.mnuUserExport.PerformClick(), PickFile(file(type), type))
        Next
        Dim rows = TestData.Beacons()(0) \ TestData.SampleMs + 1, corner = CSng(Math.Round(30 ^ 2 / TestData.Radius / 9.80665, 3)), at10s = 10000 \ TestData.SampleMs
        ' Text: a header, the channel names, then a row a sample: time (s) and the values.
        Dim lines = IO.File.ReadAllLines(file(1))
        Assert.Equal({"""Time"",""RPM"",""Lateral G"",", "10,6500," & corner & ","}, {lines(8), lines(9 + at10s)})
        Assert.Equal(9 + rows, lines.Length)
        ' Binary: from byte 1024 a block a channel: name, units, rate, samples, then the values.
        Using r As New BinaryReader(IO.File.OpenRead(file(2)))
            r.BaseStream.Position = 1023
            For Each c In {("RPM", 6500.0F), ("Lateral G", corner)}
                Dim name = Text.Encoding.ASCII.GetString(r.ReadBytes(32)).Trim()
                r.ReadBytes(16) : r.ReadSingle()
                Dim n = CInt(r.ReadSingle()) + 1
                r.ReadBytes(72)
                Dim v = Enumerable.Range(0, n).Select(Function(i) r.ReadSingle()).ToArray()
                Assert.Equal({c.Item1, CStr(rows), CStr(c.Item2)}, {name, CStr(n), CStr(v(at10s))})
            Next
        End Using
        ' MATLAB level 4: a matrix a channel, named, of doubles.
        Using r As New BinaryReader(IO.File.OpenRead(file(3)))
            For Each c In {("RPM", 6500.0F), ("Lateral_G", corner)}
                Dim head = Enumerable.Range(0, 5).Select(Function(i) r.ReadInt32()).ToArray()
                Dim name = Text.Encoding.ASCII.GetString(r.ReadBytes(head(4))).TrimEnd(ChrW(0))
                Dim v = Enumerable.Range(0, head(1)).Select(Function(i) r.ReadDouble()).ToArray()
                Assert.Equal({c.Item1, CStr(rows), "1", CStr(c.Item2)}, {name, CStr(head(1)), CStr(head(2)), CStr(CSng(v(at10s)))})
            Next
        End Using
        ' Binary again over the same file, with lateral G hidden: the file holds the RPM block only.
        Folder(FID).File(CID).LapData(0).Channel(2).Displayed = False
        Answering(Sub() Main.mnuUserExport.PerformClick(), Sub(f) Answering(Sub() PickFile(file(2), 2)(f), Press("OK")))
        Assert.Equal(1023 + 128 + 4 * rows, CInt(New FileInfo(file(2)).Length))
    End Sub

    <Fact>
    Sub ASubsetAndTheLoggerSetupAreExported()
        Oval()
        TestData.Load("C:\Power to Win 9.0\Data\OVAL0.DAT") ' as the file dialog names it on Windows
        Dim source = Path.Combine(Boot.AppFolder, "Data", "OVAL0.DAT"), track = Path.Combine(Boot.AppFolder, "Track")
        ' The subset: the outing with RPM and lateral G only, in another folder, under its name.
        File.Copy(source, Path.Combine(track, "OVAL0.DAT"), True) ' an older, longer file of that name
        Answering(Sub() Main.mnuSubset.PerformClick(), Sub(f)
            Dim e = DirectCast(f, frmSubset)
            e.txtPath.Text = "C:\Power to Win 9.0\Track"
            e.lstChannel.SetSelected(2, True)
            e.cmdOK.PerformClick()
        End Sub)
        CID = 1 : Folder(FID).CurrentID = 1
        TestData.Load(Path.Combine(track, "OVAL0.DAT"))
        With Folder(FID).File(1)
            Assert.Equal({"RPM", "Lateral G"}, .Channel.Take(.StandardChannels).Select(Function(c) RTrim(c.Label)))
            CalibrateChannel(1, 0, 1)
            Assert.Equal(30 ^ 2 / TestData.Radius / 9.80665, .LapData(0).Channel(1).CalData.Max(), 2)
            Assert.Equal(TestData.Beacons().Length, CInt(.LapCount))
            Assert.Equal(CLng(.StartOfConstants - 1), New FileInfo(Path.Combine(track, "OVAL0.DAT")).Length) ' nothing of the older file is left after the data
        End With
        ' The setup file is the outing's header, the logger setup it was recorded with.
        CID = 0 : Folder(FID).CurrentID = 0
        Dim stp = Path.Combine(Boot.AppFolder, "Libs", "OVAL.STP")
        Assert.Equal("Export Setup", Answering(Sub() Main.mnuExportCalFile.PerformClick(), PickFile(stp)))
        Dim header = File.ReadAllBytes(stp)
        Assert.Equal(File.ReadAllBytes(source).Take(header.Length), header)
        Assert.InRange(header.Length, 8192, 16384)
    End Sub

    <Fact>
    Sub RunDataIsExportedAsTimeAndValueText()
        Oval()
        Dim setup = Path.Combine(Boot.AppFolder, "Setup", "CHANNEL.DSC")
        Try
            ' Speed logged as the driveshaft, the gyro as spark advance (both new to the channel file).
            Patch(Sub(ByRef h As modLogger.SetupRecord)
                      h.TagID(1) = "Driveshaft" : h.TagID(7) = "Spark Advance"
                  End Sub)
            LoadTreeData()
            Dim rows = TestData.Beacons()(0) \ TestData.SampleMs
            For Each r In {(Main.mnuDriveShaft, "Driveshaft", "10.00, " & Format(30 / 0.44704, "0.0")),
                           (Main.mnuSparkAdvance, "Spark Advance", "10.00, " & Format(Math.Round(30 / TestData.Radius * 180 / Math.PI, 1), "0.00"))}
                Dim file = Path.Combine(Boot.AppFolder, "Track", r.Item2 & ".TXT")
                Assert.Equal(r.Item2 & " Data", Answering(Sub() r.Item1.PerformClick(), PickFile(file)))
                Dim lines = IO.File.ReadAllLines(file)
                Assert.Equal({"[Export " & r.Item2 & " Data]", CStr(rows + 1), r.Item3}, {lines(0), CStr(lines.Length), lines(1 + 10000 \ TestData.SampleMs)})
            Next
        Finally
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Setup", "CHANNEL.DSC"), setup, True)
            ReadConfiguration()
        End Try
    End Sub

    <Fact>
    Sub AnExcelReportIsWrittenAndClosed()
        Oval()
        Dim n = NumberExcelReports
        ' A global report: RPM and lateral G, each lap's maximum.
        ReDim Preserve eData(n + 1)
        eData(n).Initialize() : eData(n + 1).Initialize()
        eData(n).Name = "Laps" : eData(n).Type = eReport.global
        For i = 0 To MAXREPORTCHANNELS : eData(n).Report(i).Channel = If(i < 2, {"RPM", "Lateral G"}(i), "empty") : Next
        eData(n).Report(0).Method = IDREPORTMAXIMUM : eData(n).Report(1).Method = IDREPORTMAXIMUM
        NumberExcelReports = n + 1
        Try
            Assert.Equal("Open Reports", Answering(Sub() Main.mnuReport.PerformClick(), Sub(f)
                Dim o = DirectCast(f, frmOpenReports)
                o.lvwReports.Items(n).Selected = True
                o.GetType().GetMethod("lvwReports_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, {Nothing, EventArgs.Empty})
                o.cmdOpen.PerformClick()
            End Sub))
            ' The workbook (the Excel stand-in's, in memory): a row a lap on the Global sheet.
            Dim book = GetType(frmMDIForm).Assembly.GetType("calbeRa.modExcelReports").GetField("wb", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            Dim sheet = book.GetValue(Nothing).Worksheets(2), cell = Function(r As Integer, c As Integer) Trim(CStr(sheet.Cells(r, c).Value))
            Assert.Equal({"Global Report (1)", "Laps", "Tester", "Lap", "RPM", "Max"}, {cell(2, 1), cell(2, 3), cell(6, 2).Trim(), cell(10, 1), cell(10, 3), cell(11, 3)})
            For lap = 0 To 2 ' (the next lap's first sample is still at this lap's speed)
                Dim v = TestData.LapSpeeds(lap)
                Assert.Equal({Format(lap + 1, "000"), Format(2000 + 150 * v, "0.00"), Format(v * v / TestData.Radius / 9.80665, "0.00")}, {cell(13 + lap, 1), cell(13 + lap, 3), cell(13 + lap, 4)})
            Next
            Main.mnuCloseReports.PerformClick()
            Assert.Null(book.GetValue(Nothing))
        Finally
            NumberExcelReports = n
        End Try
    End Sub

    <Fact>
    Sub TheLogbookDiagnosticsAndMemoryReportReadTheOutingHeader()
        Oval()
        Patch(Sub(ByRef h As modLogger.SetupRecord)
                  h.EngineName = "V8" : h.EngineNumber = 12 : h.TotalTime = 3723 : h.LoadTime = 60 : h.TotalDistance = 2 * 5280 : h.TotalRevs = 123456 : h.MaximumRPM = 7100
                  h.Logbook(0).Channel = 0 : h.Logbook(0).Limit = 7000 : h.LogbookData(0).Maximums = 7100 : h.LogbookData(0).AboveLimit = 1500 : h.LogbookData(0).TotalTime = 60000
                  h.MemInstalled = 1 ' 512 KB
              End Sub)
        Dim row = Function(l As ListView, i As Integer) l.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim()).ToArray()
        Assert.Equal("Engine Logbook ", Answering(Sub() Main.mnuLogBook.PerformClick(), Sub(f)
            Dim l = DirectCast(f, frmLogbook)
            Assert.Equal({"Name : V8  -  Serial : 0012", "Engine has run for 1:02:03.00 minutes (0:01:00.00 under full load)", "Engine has run for 2.00 miles, Total Revs : 123456, Max RPM : 7100"}, {l.lblName.Text, l.lblTime.Text, l.lblDistance.Text})
            Assert.Equal({"RPM", ">  7000", "7100", "0:00:01.50", "0:01:00.00"}, row(l.lvwLogBook, 0))
        End Sub))
        ' Diagnostics are the logger's counters in block 3 of the file.
        Dim fn = FreeFile()
        FileOpen(fn, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
        FilePut(fn, CByte(3), 769 + 13 * 32 + 8) : FilePut(fn, CByte(4), 769 + 13 * 32 + 10) ' no crank trigger below / above 1000 rpm
        FilePut(fn, CByte(31), 769 + 12) : FilePut(fn, CByte(64), 769 + 14) ' maximum RPM 31 * 256 + 64
        FileClose(fn)
        Assert.Equal("Engine Diagnostics", Answering(Sub() Main.mnuDiagnostics.PerformClick(), Sub(f)
            Dim d = DirectCast(f, frmDiagnostics).lvwDiagnostics
            Assert.Equal({"No Crank Trigger", "< 1000 rpm", "3"}, row(d, 0))
            Assert.Equal({"No Crank Trigger", "> 1000 rpm", "4"}, row(d, 1))
            Assert.Equal({"Maximum Engine RPM", "8000"}, row(d, 7))
        End Sub))
        ' The memory report shares the memory after the first 16 KB by each channel's bytes a second.
        Main.mnuMemoryReport.PerformClick()
        Dim m = Global.calbeRa.My.MyProject.Forms.frmMemory, share = (512 * 1024 - 16384) / 240.0 ' RPM..gyro 20 Hz x 2 bytes, distance 20 Hz x 4
        Assert.Equal({"0", "RPM", "20", "16384", CStr(Int(share * 40 / 4) * 4)}, row(m.lvwMemory, 0).Take(3).Concat(row(m.lvwMemory, 0).Skip(5).Take(2)))
        Assert.Equal({"70", "Distance", CStr(Int(share * 80 / 4) * 4)}, {row(m.lvwMemory, 4)(0), row(m.lvwMemory, 4)(1), row(m.lvwMemory, 4)(6)})
        m.Close()
        ' A metric engine file counts metres.
        Patch(Sub(ByRef h As modLogger.SetupRecord)
                  h.MetricUnits = 1 : h.TotalDistance = 2000
              End Sub)
        Global.calbeRa.My.MyProject.Forms.frmLogbook = Nothing ' a new window reads it
        Answering(Sub() Main.mnuLogBook.PerformClick(), Sub(f) Assert.Equal("Engine has run for 2.00 km, Total Revs : 123456, Max RPM : 7100", DirectCast(f, frmLogbook).lblDistance.Text))
    End Sub

    <Fact>
    Sub TheWireFrameModelReplaysLiveAndTheNgkBarsDraw()
        Oval()
        Main.mnuWireFrame.PerformClick()
        Dim c = Global.calbeRa.My.MyProject.Forms.frmChassis
        Assert.True(c.Visible And ChassisVisible)
        Assert.EndsWith(" 903", c.lblEngine.Text) ' the default displacement
        ' The setup's wheel rate: a 300 lb/in spring, upright and halfway out to the tyre, gives 300 * 0.5 ^ 2 = 75 at the wheel.
        Answering(Sub() c.mnuEdit.PerformClick(), Sub(f)
            Dim s = DirectCast(f, frmChassisSetup)
            s.txtCornerWeight.Text = "800" : s.txtSpringAngle.Text = "0" : s.txtSringCenter.Text = "10" : s.txtTireCenter.Text = "20" : s.txtSpringRate.Text = "300"
            Assert.Equal(FormatDecimal(75), s.txtWheelRate.Text)
            s.cmdCancel.PerformClick()
        End Sub)
        ' Live display at full speed: from the window's start, 100 ms a tick, the cursor following.
        c.mnuFullSpeed.PerformClick()
        Assert.True(Main.Timer2.Enabled)
        Raise("Timer2_Tick") : Raise("Timer2_Tick")
        Assert.Equal(200, Folder(FID).File(CID).CurrentTime)
        Assert.Equal(CInt(50 + 200 * (Main.picGraph.Width - 100) / Window()(1)), CInt(MxPos))
        ' Closing the model stops the replay at the next tick.
        c.mnuClose.PerformClick()
        Raise("Timer2_Tick")
        Assert.False(ChassisVisible Or Main.Timer2.Enabled)
        Main.mnuNGK.PerformClick()
        Dim g = Global.calbeRa.My.MyProject.Forms.frmNGK
        Assert.True(NGKVisible And g.Visible)
        Assert.NotNull(g.picNGK.Image)
        g.Close()
    End Sub

    <Fact>
    Sub OptionsThePaletteAndFrozenPanesApply()
        Oval()
        Dim m = Main
        Open(m.mnuGraph)
        Try
            ' Options: the black scheme, no statistics, 10 % zoom steps, runs from -2 s to 8 s, no toolbar.
            Answering(Sub() m.mnuOptions.PerformClick(), Sub(f)
                Dim o = DirectCast(f, frmOptions)
                o.cboScheme.SelectedIndex = 1 : o.lstOptions.SetItemChecked(9, False) : o.cboZoom.SelectedIndex = 0
                o.txtBegin.Text = "-2" : o.txtEnd.Text = "8" : o.chkTool.Checked = True
                o.cmdOK.PerformClick()
            End Sub)
            Assert.Equal({Drawing.Color.Black.ToArgb(), 10, -2000, 8000}, {BackgroundColor.ToArgb(), CInt(ZoomPercent), UserStartTime, UserEndTime})
            Assert.False(ToolBarOn Or ShowStatistics)
            Raise("tabGraphs_SelectedIndexChanged")
            Assert.Equal("", m.lblStatistics.Text)
            Assert.Equal(Drawing.Color.Black.ToArgb(), DirectCast(m.picGraph.Image, Drawing.Bitmap).GetPixel(5, 5).ToArgb())
            ' The palette's second colour, saved for the next start.
            Answering(Sub() m.mnuColorPalette.PerformClick(), Sub(f)
                DirectCast(f, frmEditPalette).lblColor1.BackColor = Drawing.Color.Teal : DirectCast(f, frmEditPalette).cmdOK.PerformClick()
            End Sub)
            ColorPalette(1) = 0
            LoadColorPalette()
            Assert.Equal(Drawing.Color.Teal.ToArgb(), ColorPalette(1))
            ' Freeze Panes fixes the splitters; again frees them.
            m.mnuLockLayout.PerformClick()
            Assert.True(m.SplitMain.IsSplitterFixed And m.SplitGraph.IsSplitterFixed And m.mnuLockLayout.Checked)
            m.mnuLockLayout.PerformClick()
            Assert.False(m.SplitMain.IsSplitterFixed)
        Finally
            ColorTheme = 0 : SetColorTheme()
            ShowStatistics = True : ToolBarOn = True : ZoomPercent = 50 : UserStartTime = -1000 : UserEndTime = 5000
            SaveSetting(AppAnalysis, "UserOptions\Palette", "Color01", CStr(Drawing.Color.Red.ToArgb())) ' the default
            LoadColorPalette()
        End Try
    End Sub

    <Fact>
    Sub ALoginNeedsTheRightPassword()
        Boot.Start()
        Try
            Answering(Sub() Main.mnuPassword.PerformClick(), Sub(f)
                Dim l = DirectCast(f, frmLogin)
                l.cboName.SelectedIndex = Security.efitechnician : l.txtPassword.Text = "wrong"
                Assert.Equal("Login", Answering(Sub() l.cmdOK.PerformClick(), Press("OK")))
                Assert.Equal({"0", ""}, {CStr(SecurityLevel), l.txtPassword.Text})
                l.txtPassword.Text = EFIPASSWORD : l.cmdOK.PerformClick()
            End Sub)
            Assert.Equal(Security.efitechnician, CType(SecurityLevel, Security))
        Finally
            SecurityLevel = Security.anyone
        End Try
    End Sub

    <Fact>
    Sub RemovingScalingsPutsTheChannelDefinitionsBack()
        Oval(0, 1)
        For Each id In {0, 1}
            Folder(FID).File(id).Channel(2).UpperLimit = 99 : Folder(FID).File(id).Channel(2).FilterType = 1
        Next
        Main.mnuRemoveScalings.PerformClick()
        For Each id In {0, 1}
            With Folder(FID).File(id)
                Assert.Equal({ChannelDef(2).UpperLimit, ChannelDef(2).FilterType}, {.Channel(2).UpperLimit, CSng(.Channel(2).FilterType)})
            End With
        Next
    End Sub

    <Fact>
    Sub HelpAboutAndTheLicenceStatusOpenWithTheLicenceRefused()
        Boot.Start()
        Dim m = Main
        ' Help goes to HTML Help with the shipped help file (its viewer is not there under Mono);
        ' the start names the file after the licence check.
        LoadHelpFile(My.Application.Info.Title)
        Assert.EndsWith("PTW9.chm", HelpFileName)
        m.mnuContents.PerformClick() : m.mnuIndex.PerformClick() : m.mnuSearch.PerformClick()
        Assert.StartsWith("About ", Answering(Sub() m.mnuAbout.PerformClick(), Sub(f) DirectCast(f, frmAbout).cmdOK.PerformClick()))
        ' The status shows the licence the start found (the refused one); activating it fails.
        m_CurrentLicense = m_License
        Answering(Sub() m.mnuLicenseStatus.PerformClick(), Sub(f)
            Dim l = DirectCast(f, LicenseStatus)
            Assert.Equal("Power to Win 9.0 - Enterprise Edition", l.lvwLicense.Items(0).Text)
            l.licenseIDTextBox.Text = "123" : l.passwordTextBox.Text = "secret"
            Assert.Equal("Activation", Answering(Sub() l.activateButton.PerformClick(), Press("OK")))
            l.exitButton.PerformClick()
        End Sub)
        Assert.False(m_CurrentLicense.Validate())
    End Sub

    <Fact>
    Sub MessagesAreSelectedCopiedAndCleared()
        Boot.Start()
        Dim m = Main
        m.lstMessages.Items.Clear()
        m.lstMessages.Items.AddRange({">one", ">two"})
        m.mnuSelectMessage.PerformClick()
        m.mnuCopyMessage.PerformClick()
        Assert.Equal(">one" & vbLf & ">two" & vbLf, Clipboard.GetText())
        Assert.Equal(0, m.lstMessages.SelectedItems.Count)
        m.mnuClearMessage.PerformClick()
        Assert.Equal(0, m.lstMessages.Items.Count)
    End Sub
End Class
