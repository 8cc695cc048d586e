' The jobs the analysis dialogs serve, each through the routine or handler that opens the dialog, with
' the dialog answered as a user would.
Public Class DialogTests
    <Fact>
    Sub LapsAreAddedAndReplacedFromTheLapList()
        TestData.LoadOval(0)
        With Folder(FID).File(0)
            ' A hidden lap is not listed, so rows 1 and 2 are laps 2 and 3; each added lap shows the channels.
            .LapData(1).Hidden = True
            Assert.Equal("Add Lap(s) To Outing", Answering(AddressOf AddAnotherLap, Sub(f) PickLaps(f, 1, 2)))
            Assert.Equal({False, True, True}, {.LapData(1).Loaded, .LapData(2).Loaded, .LapData(3).Loaded})
            Assert.True(.LapData(3).Channel(0).Displayed)
            Assert.Equal(3, CInt(.CurrentLap))
            ' Replacing moves the current lap's channels to the chosen lap.
            .LapData(1).Hidden = False
            Answering(AddressOf ReplaceCurrentLap, Sub(f) PickLaps(f, 1))
            Assert.Equal(1, CInt(.CurrentLap))
            Assert.Equal({True, False, False}, {.LapData(1).Channel(0).Displayed, .LapData(3).Channel(0).Displayed, .LapData(3).Loaded})
        End With
    End Sub

    Private Sub PickLaps(f As Form, ParamArray rows As Integer())
        Dim l = DirectCast(f, frmLapSelect)
        l.lstLaps.ClearSelected()
        For Each r In rows : l.lstLaps.SetSelected(r, True) : Next
        l.cmdOK.PerformClick()
    End Sub

    <Fact>
    Sub ADatumOutingAndLapAreChosen()
        TestData.LoadOval(0, 2) ' slot 1 stays empty, so the second outing listed is slot 2
        Answering(AddressOf AddReplaceDatum, Sub(f)
            Dim d = DirectCast(f, frmDatumFile)
            d.lstOutings.SelectedIndex = 1 : d.lstLaps.SelectedIndex = 3 : d.cmdOK.PerformClick()
        End Sub)
        Assert.Equal({2, 3}, {Folder(FID).DatumID, Folder(FID).DatumLap})
        ' Another lap of the datum outing; the current outing stays current.
        Assert.Equal("Select Datum Lap", Answering(AddressOf ReplaceDatumLap, Sub(f) PickLaps(f, 1)))
        Assert.Equal({2, 1, 0}, {Folder(FID).DatumID, Folder(FID).DatumLap, CID})
    End Sub

    <Fact>
    Sub ABeaconInsertedByTimeSplitsTheLapInTheOutingFile()
        TestData.LoadOval(0)
        Dim b = TestData.Beacons()
        Answering(Sub() Main.mnuDeleteBeacon.PerformClick(), Sub(f)
            Dim e = DirectCast(f, frmInsertBeacon)
            e.lstLaps.SelectedIndex = 2 : e.chkDistance.Checked = False
            Answering(Sub() e.cmdInsert.PerformClick(), Sub(l)
                DirectCast(l, frmInsertLap).txtTime.Text = "5" : DirectCast(l, frmInsertLap).cmdOK.PerformClick()
            End Sub)
            e.cmdOK.PerformClick()
        End Sub)
        Assert.Equal(5, CInt(Folder(FID).File(0).LapCount))
        TestData.Load()
        With Folder(FID).File(0)
            Assert.Equal(5, CInt(.LapCount))
            Assert.Equal({b(1), b(1) + 5000, b(2)}, {.LapData(2).LapTimes, .LapData(3).LapTimes, .LapData(4).LapTimes})
        End With
    End Sub

    <Fact>
    Sub ConstantsAreSavedAndReadBack()
        TestData.LoadOval(0)
        ' A global constant goes to CONSTANT.DEF.
        Answering(AddressOf Main.OpenEditConstantWindow, Sub(f)
            Dim c = DirectCast(f, frmConstants)
            c.grdConstants.Rows.Add("Mass", "750") : c.cmdOK.PerformClick()
        End Sub)
        LoadGlobalConstants()
        Dim i = Array.FindIndex(Constant, Function(k) RTrim(k.Label) = "Mass")
        Assert.Equal("750", Constant(i).Value)
        ' An outing's own value goes into its file and applies when the outing is read again.
        Answering(AddressOf Main.OpenEditConstantWindow, Sub(f)
            Dim c = DirectCast(f, frmConstants)
            c.optOuting.Checked = True : c.grdConstants.Rows(i).Cells(1).Value = "800" : c.cmdOK.PerformClick()
        End Sub)
        TestData.Load()
        Assert.Equal({"800", "750"}, {Folder(FID).File(0).Constants_Renamed(i).Value, Constant(i).Value})
    End Sub

    <Fact>
    Sub TheShownChannelsAreSavedAsAGroup()
        TestData.LoadOval(0)
        Folder(FID).File(0).LapData(0).Channel(1).Displayed = True
        Dim save = Sub(name As String) Answering(Sub() Main.mnuSaveNewGroup.PerformClick(), Sub(f)
            DirectCast(f, frmChlGroups).cboGroups.Text = name : DirectCast(f, frmChlGroups).cmdOK.PerformClick()
        End Sub)
        save("Oval")
        Dim n = NumberGroups
        Assert.Equal({"RPM", "Speed"}, Groups.First(Function(g) RTrim(g.Label) = "Oval").Channel.Select(Function(c) RTrim(c)))
        ' The name of an existing group, in any case, replaces that group.
        save("OVAL")
        Assert.Equal(n, NumberGroups)
        ' With RPM alone shown no group is made, and the groups are saved and read back whole.
        Folder(FID).File(0).LapData(0).Channel(1).Displayed = False
        save("Single")
        Assert.Equal(n, NumberGroups)
        Main.SaveChannelGroups()
        Main.ReadChannelGroups()
        Assert.Equal(n, NumberGroups)
    End Sub

    <Fact>
    Sub GroupNamesAreSavedInTheChannelFile()
        TestData.LoadOval(0)
        Answering(Sub() Global.calbeRa.My.MyProject.Forms.frmChlData.mnuGroupNames_Click(Nothing, Nothing), Sub(f)
            Dim g = DirectCast(f, frmGroupNames)
            g.lstGroups.SelectedIndex = 8 : g.txtName.Text = "Chassis" : g.cmdOK.PerformClick()
        End Sub)
        GroupNames(8) = ""
        ReadConfiguration()
        Assert.Equal("Chassis", GroupNames(8))
    End Sub

    <Fact>
    Sub AFilterIsSetOnTheChannelInEveryOuting()
        TestData.LoadOval(0, 1)
        Folder(FID).CurrentChannel = 1
        CalibrateChannel(1, 0, 1)
        Answering(AddressOf GraphScalings, Sub(f)
            Dim s = DirectCast(f, frmScaleEdit)
            Answering(Sub() s.cmdFilter.PerformClick(), Sub(x)
                Dim fl = DirectCast(x, frmFilters)
                fl.cboType.SelectedIndex = 1 : fl.txtPoints.Text = "4" : fl.cmdOK.PerformClick()
            End Sub)
            s.cmdOK.PerformClick()
        End Sub)
        For Each id In {0, 1}
            Assert.Equal({1, 4}, {Folder(FID).File(id).Channel(1).FilterType, Folder(FID).File(id).Channel(1).FilterPoints})
        Next
        Assert.False(Folder(FID).File(1).LapData(0).Channel(1).Loaded) ' read again, filtered, when next drawn
        ' The moving average: each sample is the mean of the 8 from it on, here across lateral G's step into a corner.
        With Folder(FID).File(1)
            CalibrateChannel(1, 0, 2)
            Dim raw = .LapData(0).Channel(2).CalData.ToArray(), edge = Array.FindIndex(raw, Function(v) v <> raw(0))
            .Channel(2).FilterType = 1 : .Channel(2).FilterPoints = 4 : .LapData(0).Channel(2).Loaded = False
            CalibrateChannel(1, 0, 2)
            For Each i In {edge - 4, raw.Length - 9}
                Assert.Equal(raw.Skip(i).Take(8).Average(), .LapData(0).Channel(2).CalData(i), 3)
            Next
        End With
    End Sub

    <Fact>
    Sub AReportIsDefinedAndSaved()
        TestData.LoadOval(0)
        Dim n = NumberExcelReports
        Answering(Sub() Global.calbeRa.My.MyProject.Forms.frmReportSetup.ShowDialog(), Sub(f)
            Dim r = DirectCast(f, frmReportSetup)
            Answering(Sub() r.cmdCreate.PerformClick(), Sub(x)
                Dim e = DirectCast(x, frmEditReports)
                e.txtName.Text = "Laps" : e.cboChannel.Text = "RPM" : e.cmdAdd.PerformClick() : e.cmdOK.PerformClick()
            End Sub)
            r.cmdOK.PerformClick()
        End Sub)
        Assert.Equal(n + 1, CInt(NumberExcelReports))
        Assert.Equal({"Laps", "RPM", "empty"}, {RTrim(eData(n).Name), RTrim(eData(n).Report(0).Channel), RTrim(eData(n).Report(1).Channel)})
    End Sub

    <Fact>
    Sub DontAskAgainLetsTheNextMathWarningPass()
        Boot.Start()
        MathDoNotWarn = False
        Dim m As New frmEditMath, ok = True
        m.txtMath.Text = "RPM * 1.x"
        Assert.Equal("Validate Math", Answering(Sub() ok = m.ValidateString(), Sub(f)
            DirectCast(f, frmAlert).chkDontAsk.Checked = True : DirectCast(f, frmAlert).cmdOK.PerformClick()
        End Sub))
        Assert.False(ok)
        Assert.Null(Answering(Sub() ok = m.ValidateString(), Reply(DialogResult.OK)))
        Assert.True(ok)
    End Sub
End Class
