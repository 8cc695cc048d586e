' The main window's outing, folder, lap, datum, channel and group jobs and the session saved on exit,
' each through the window's own menu item (PerformClick) or handler (Boot.Raise), on generated ovals.
Public Class MainWindowTests
    ''' <summary>Answers a name prompt (InputBox) with text.</summary>
    Private Shared Function Typing(text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox)().First().Text = text
                   Press("OK")(f)
               End Sub
    End Function

    ''' <summary>Answers the palette (frmChlColor) by clicking swatch index and OK.</summary>
    Private Shared Function Swatch(index As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim p = f.Controls.Find("picColor" & index, True).First()
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p, {EventArgs.Empty})
                   DirectCast(f, frmChlColor).cmdOK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Picks file in the file dialog that item opens. The folder the program keeps from the path is put
    ''' back: Mono's dialog gives "/" paths, in which ExtractDirectory (made for "\") finds no folder.
    ''' </summary>
    Private Shared Function ChooseFile(item As ToolStripMenuItem, file As String) As String
        Dim dir = DataDirectory
        ChooseFile = Answering(Sub() item.PerformClick(), PickFile(file))
        DataDirectory = dir
    End Function

    <Fact>
    Sub OutingsAreAddedReplacedAndReplacedAllFromTheFileDialog()
        TestData.LoadOval(0)
        Dim b = TestData.WriteDat("OVALB.DAT"), c = TestData.WriteDat("OVALC.DAT"), d = TestData.WriteDat("OVALD.DAT")
        With Folder(FID)
            .File(0).LapData(0).Channel(1).Displayed = True
            ' A new slot, opened on its fastest lap with the channels of the outing that was current.
            Assert.Equal("Add New Outing", ChooseFile(Main.mnuAddOuting, b))
            Assert.Equal({1, 2}, {CID, .File(1).CurrentLap})
            Assert.Equal(b, .File(1).DataFileName)
            Assert.Equal({True, True, False}, .File(1).LapData(2).Channel.Take(3).Select(Function(x) x.Displayed))
            Assert.Equal(2, Main.tvwChannels.Nodes(0).Nodes.Cast(Of TreeNode).Count(Function(n) Len(n.Tag) = 7))
            ' Replacing keeps the outing's lap colour and channels.
            For i = 0 To .File(1).LapCount - 1 : .File(1).LapData(i).LapColor = 4 : Next
            ChooseFile(Main.mnuReplaceOuting, c)
            Assert.Equal(c, .File(1).DataFileName)
            Assert.All(.File(1).LapData.Take(4), Sub(l) Assert.Equal(4, CInt(l.LapColor)))
            Assert.True(.File(1).LapData(.File(1).CurrentLap).Channel(1).Displayed)
            ' Replacing all loads the file into the current slot and unloads the others.
            .DatumID = 0
            ChooseFile(Main.mnuReplaceAllOutings, d)
            Assert.Equal({False, True}, {.File(0).FileLoaded, .File(1).FileLoaded})
            Assert.Equal(d, .File(1).DataFileName)
            Assert.Equal(-1, CInt(.DatumID))
        End With
    End Sub

    <Fact>
    Sub FoldersAreCreatedRenamedSwitchedSharedAndDeleted()
        TestData.LoadOval(0)
        Folder(FID).Description = "First"
        Dim b = TestData.WriteDat("OVALB.DAT"), c = TestData.WriteDat("OVALC.DAT"), d = TestData.WriteDat("OVALD.DAT")
        Dim tabs = Main.tabFolder, dir = DataDirectory
        Try
            ' A new tab, named at the prompt, holding the chosen outing on its fastest lap; the tab shows it.
            Assert.Equal({"New Folder", "Add New Folder"}, AnsweringInTurn(Sub() Main.mnuAddFolder.PerformClick(), Typing("Second"), PickFile(b)))
            Assert.Equal({2, 1}, {tabs.TabCount, tabs.SelectedIndex})
            Raise("tabFolder_SelectedIndexChanged")
            Assert.Equal({1, 0, 2}, {FID, CID, Folder(1).File(0).CurrentLap})
            Assert.Equal({"Second", b}, {tabs.TabPages(1).Text, Folder(1).File(0).DataFileName})
            Assert.Equal("Folder - Second", Main.tvwChannels.Nodes(0).Text)
            Answering(Sub() Main.mnuEditFolder.PerformClick(), Typing("Renamed"))
            Assert.Equal({"Renamed", "Renamed"}, {Folder(1).Description, tabs.TabPages(1).Text})
            ' A global outing goes into every folder; replacing it globally replaces it in each.
            ChooseFile(Main.mnuAddGlobalOuting, c)
            Assert.Equal({c, c}, {Folder(0).File(1).DataFileName, Folder(1).File(1).DataFileName})
            Assert.Equal({1, 1}, {FID, CID})
            ChooseFile(Main.mnuReplaceGlobalOuting, d)
            Assert.Equal({d, d}, {Folder(0).File(1).DataFileName, Folder(1).File(1).DataFileName})
            ' Back to the first folder by its tab.
            tabs.SelectedIndex = 0
            Raise("tabFolder_SelectedIndexChanged")
            Assert.Equal({0, 1}, {FID, CID})
            Assert.Equal("Folder - First", Main.tvwChannels.Nodes(0).Text)
            ' The pane with the folder's tree hides and shows again.
            Main.mnuHideFolder.PerformClick()
            Assert.True(Main.SplitMain.Panel1Collapsed And Main.mnuHideFolder.Checked)
            Main.mnuHideFolder.PerformClick()
            Assert.False(Main.SplitMain.Panel1Collapsed)
            ' Deleting the first folder leaves the second in its place.
            Main.mnuDeleteFolder.PerformClick()
            Assert.Equal({1, 0}, {tabs.TabCount, FID})
            Assert.Equal({"Renamed", b}, {Folder(0).Description, Folder(0).File(0).DataFileName})
            Assert.False(Folder(1).FolderLoaded)
        Finally
            While tabs.TabCount > 1 : tabs.TabPages.RemoveAt(1) : End While
            For i = 1 To 15 : Folder(i).FolderLoaded = False : Next
            FID = 0 : Folder(0).FolderLoaded = True : DataDirectory = dir
        End Try
    End Sub

    <Fact>
    Sub AnOutingIsHiddenColouredAndUnloaded()
        TestData.LoadOval(0, 1)
        CID = 1 : Folder(FID).CurrentID = 1
        With Folder(FID).File(1)
            ' Hidden: greyed in the tree, and ticked in the outing's context menu.
            Main.mnuOutingHidden.PerformClick()
            Assert.True(.OutingHidden)
            Dim lap = Main.tvwChannels.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) Len(n.Tag) = 7 AndAlso Mid(n.Tag, 5, 3) = "001").Nodes(0)
            Assert.Equal(Drawing.Color.Gray, lap.ForeColor)
            Raise("mnuOuting_Opening", New ComponentModel.CancelEventArgs())
            Assert.True(Main.mnuOutingHidden.Checked)
            Main.mnuOutingHidden.PerformClick()
            Assert.False(.OutingHidden)
            ' A colour from the palette for every lap, and undone.
            Assert.Equal("Select Color", Answering(Sub() Main.mnuOutingColor.PerformClick(), Swatch(3)))
            Assert.All(.LapData.Take(.LapCount), Sub(l) Assert.Equal(3, CInt(l.LapColor)))
            Main.mnuUndoOutingColor.PerformClick()
            Assert.All(.LapData.Take(.LapCount), Sub(l) Assert.Equal(-1, CInt(l.LapColor)))
        End With
        ' Unloading makes the other outing current.
        Main.mnuDeleteOuting.PerformClick()
        Assert.False(Folder(FID).File(1).FileLoaded)
        Assert.Equal({0, 0}, {CID, Folder(FID).CurrentID})
    End Sub

    <Fact>
    Sub OutingPropertiesShowAndItsNumberingIsWrittenToTheFile()
        TestData.LoadOval(0)
        TestData.Load(DataDirectory & "\OVAL0.DAT") ' as Windows names it
        Answering(Sub() Main.mnuOutingProperties.PerformClick(), Sub(f)
            Dim p = DirectCast(f, frmProperties)
            Assert.Equal({"OVAL0.DAT", "Tester", "Oval", "[001.001.001]"}, {p.lblName.Text, RTrim(p.lblDriver.Text), RTrim(p.lblTrack.Text), p.lblSession.Text})
            p.cmdOK.PerformClick()
        End Sub)
        Answering(Sub() Main.mnuEditOuting.PerformClick(), Sub(f)
            Dim o = DirectCast(f, frmOuting)
            o.txtSession.Text = "3" : o.txtOuting.Text = "2" : o.txtLap.Text = "12" : o.txtPace.Text = "3" : o.cmdOK.PerformClick()
        End Sub)
        Assert.Equal("[003.002.012]", Folder(FID).File(0).SessionInfo)
        Assert.StartsWith("[003.002.012]", Main.tvwChannels.Nodes(0).Nodes(1).Text)
        TestData.Load()
        With Folder(FID).File(0)
            Assert.Equal({3, 2, 12, 3, 9}, {.Session, .Outing, .StartLap, .PaceLaps, .RaceLap})
        End With
    End Sub

    <Fact>
    Sub TheSetupSheetShowsTheOutingHeaderAndWritesItBack()
        TestData.LoadOval(0)
        Dim sheet = Sub(fill As Action(Of frmSetupSheet)) Answering(Sub() Main.mnuEditSetup.PerformClick(), Sub(f) fill(DirectCast(f, frmSetupSheet)))
        sheet(Sub(s)
                  Assert.Equal({"Oval", "Tester"}, {s.txtName.Text, s.txtDriver.Text})
                  ' Weather gives the air figures: 68 °F, 50 % and 29.92 inHg.
                  s.txtDriver.Text = "Pilot" : s.txtTemp.Text = "68" : s.txtHumidity.Text = "50" : s.txtBarometer.Text = "29.92"
                  Assert.Equal(1.019, Val(s.txtCorr.Text), 2)
                  Assert.Equal(48.7, Val(s.txtDew.Text), 0)
                  s.txtElapsed.Text = "10.5" : s.cboSession.SelectedIndex = 2
                  s.cmdOK.PerformClick()
              End Sub)
        With Folder(FID).File(0)
            Assert.Equal({"Pilot", "2"}, {RTrim(.Driver), CStr(.nSession)})
        End With
        sheet(Sub(s)
                  Assert.Equal({"Pilot", "68", "29.92", "10.500", "Qualify"}, {s.txtDriver.Text, s.txtTemp.Text, s.txtBarometer.Text, s.txtElapsed.Text, s.cboSession.Text})
                  s.cmdCancel.PerformClick()
              End Sub)
    End Sub

    <Fact>
    Sub LapsStepOverlayTakeAColourAreHiddenAndRemoved()
        TestData.LoadOval(0)
        Dim loaded = Function() Enumerable.Range(0, 4).Where(Function(l) Folder(FID).File(0).LapData(l).Loaded).ToArray()
        With Folder(FID).File(0)
            ' Next and previous move the lap's channels along; adding the next or previous overlays it.
            Main.mnuNextLap.PerformClick()
            Assert.Equal({1}, loaded())
            Assert.True(.LapData(1).Channel(0).Displayed)
            Main.mnuPreviousLap.PerformClick()
            Assert.Equal({0}, loaded())
            Main.mnuAddNextLap.PerformClick()
            Assert.Equal({0, 1}, loaded())
            Assert.Equal(NextColor(.LapData(0).Channel(0).Color), .LapData(1).Channel(0).Color)
            Main.mnuAddNextLap.PerformClick()
            Main.mnuAddPreviousLap.PerformClick()
            Assert.Equal({0, 1, 2}, loaded()) : Assert.Equal(1, CInt(.CurrentLap))
            ' The current lap's own colour, shown ticked on its menu, and undone.
            Answering(Sub() Main.mnuSetLapColor.PerformClick(), Swatch(5))
            Raise("mnuLap_Opening", New ComponentModel.CancelEventArgs())
            Assert.Equal({5, -1}, {.LapData(1).LapColor, .LapData(0).LapColor})
            Assert.True(Main.mnuSetLapColor.Checked)
            Main.mnuUndoLapColor.PerformClick()
            Assert.Equal(-1, CInt(.LapData(1).LapColor))
            ' Hidden laps (ticked in the list) leave the lap lists.
            Answering(Sub() Main.mnuHideLaps.PerformClick(), Sub(f)
                DirectCast(f, frmLapHide).lstLaps.SetItemChecked(3, True) : DirectCast(f, frmLapHide).cmdOK.PerformClick()
            End Sub)
            Assert.Equal({False, True}, {.LapData(2).Hidden, .LapData(3).Hidden})
            ' Removing laps one by one: the first loaded lap left becomes current; the last one unloads the outing.
            Main.mnuDeleteLap.PerformClick()
            Assert.Equal({0, 2}, loaded()) : Assert.Equal(0, CInt(.CurrentLap))
            Main.mnuDeleteLap.PerformClick()
            Main.mnuDeleteLap.PerformClick()
            Assert.False(.FileLoaded)
        End With
    End Sub

    <Fact>
    Sub TheDatumIsCleared()
        TestData.LoadOval(0, 1)
        Folder(FID).DatumID = 1 : Folder(FID).DatumLap = 2
        LoadTreeData()
        Assert.Equal("Datum - [001.001.001] - 003  (0:21.004)", Main.tvwChannels.Nodes(0).Nodes(0).Text)
        Main.mnuKillDatum.PerformClick()
        Assert.Equal({-1, 0}, {Folder(FID).DatumID, Folder(FID).DatumLap})
        Assert.Equal("Datum - (None)", Main.tvwChannels.Nodes(0).Nodes(0).Text)
        Assert.False(Main.mnuSelectDatumLap.Enabled)
    End Sub

    ''' <summary>Answers the channel list (frmChlSelect) with the channels at rows.</summary>
    Private Shared Function Channels(ParamArray rows As Integer()) As Action(Of Form)
        Return Sub(f)
                   Dim c = DirectCast(f, frmChlSelect)
                   c.lstChannel.ClearSelected()
                   For Each r In rows : c.lstChannel.SetSelected(r, True) : Next
                   c.cmdOK.PerformClick()
               End Sub
    End Function

    ''' <summary>The channels shown on a lap of an outing, e.g. "0,2".</summary>
    Private Shared Function Shown(id As Integer, Optional lap As Integer = 0) As String
        Return String.Join(",", Enumerable.Range(0, 5).Where(Function(c) Folder(FID).File(id).LapData(lap).Channel(c).Displayed))
    End Function

    ''' <summary>Puts the shipped channel file back after a test that changed it.</summary>
    Private Shared Sub ShippedChannelFile()
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Setup", "CHANNEL.DSC"), Path.Combine(Boot.AppFolder, "Setup", "CHANNEL.DSC"), True)
        ReadConfiguration()
    End Sub

    <Fact>
    Sub ChannelsAreAddedReplacedAndRemovedOnTheLapAndAcrossOutings()
        TestData.LoadOval(0, 1) ' both show RPM on lap 0
        Assert.Equal("Add Channel(s) to Lap", Answering(Sub() Main.mnuAddChannels.PerformClick(), Channels(1, 2)))
        Assert.Equal({"0,1,2", "0"}, {Shown(0), Shown(1)})
        Answering(Sub() Main.mnuReplaceCurrent.PerformClick(), Channels(3))
        Assert.Equal("0,1,3", Shown(0))
        Assert.Equal(3, CInt(Folder(FID).CurrentChannel))
        Main.mnuDeleteCurrent.PerformClick()
        Assert.Equal("0,1", Shown(0))
        ' Across the folder's outings: add, replace all, replace the current channel, delete.
        Answering(Sub() Main.mnuAddGlobalCh.PerformClick(), Channels(2))
        Assert.Equal({"0,1,2", "0,2"}, {Shown(0), Shown(1)})
        Answering(Sub() Main.mnuReplaceAllCh.PerformClick(), Channels(1, 4))
        Assert.Equal({"1,4", "1,4"}, {Shown(0), Shown(1)})
        Folder(FID).CurrentChannel = 1
        Answering(Sub() Main.mnuReplaceGlobalCh.PerformClick(), Channels(3))
        Assert.Equal({"3,4", "3,4"}, {Shown(0), Shown(1)})
        Main.mnuDeleteGlobalCh.PerformClick() ' the current channel, 3
        Assert.Equal({"4", "4"}, {Shown(0), Shown(1)})
        ' The lap left empty is unloaded, and with it the outing.
        Main.mnuDeleteGlobalCh.PerformClick()
        Assert.False(Folder(FID).File(0).FileLoaded Or Folder(FID).File(1).FileLoaded)
    End Sub

    <Fact>
    Sub TheAvailableListAddsAndReplacesChannels()
        TestData.LoadOval(0)
        Dim pick = Sub(label As String)
                       Dim n = Main.tvwAvailable.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode).First(Function(x) x.Text = label)
                       Raise("tvwAvailable_NodeMouseClick", New TreeNodeMouseClickEventArgs(n, MouseButtons.Right, 1, 0, 0))
                   End Sub
        pick("Speed")
        Main.mnuAddToAvail.PerformClick()
        Assert.Equal("0,1", Shown(0))
        Assert.DoesNotContain("Speed", Main.tvwAvailable.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(x) x.Text))
        pick("Gyro")
        Main.mnuReplaceCurrentAvail.PerformClick()
        Assert.Equal("0,3", Shown(0))
        Assert.Equal(3, CInt(Folder(FID).CurrentChannel))
    End Sub

    <Fact>
    Sub AChannelsScalingsParametersColourAndEventMarkerAreSet()
        TestData.LoadOval(0, 1)
        Main.mnuCloseAllWindows.PerformClick()
        CurrentPlot = 0 ' the time plot's scalings and parameters
        Folder(FID).CurrentChannel = 1
        Dim speed = Folder(FID).File(0).Channel(1).RecordNumber
        Try
            ' Scalings go to the channel in every outing and, as global ones, into the channel file.
            Answering(Sub() Main.mnuChannelScalings.PerformClick(), Sub(f)
                Dim e = DirectCast(f, frmScaleEdit)
                Assert.Equal("Speed", e.txtChannel.Text)
                e.chkAuto.Checked = False : e.txtscale0.Text = "0" : e.txtscale1.Text = "120" : e.txtscreen0.Text = "10" : e.txtscreen1.Text = "90"
                e.cboDec.SelectedIndex = 2 : e.chkGlobal.Checked = True : e.cmdOK.PerformClick()
            End Sub)
            For Each id In {0, 1}
                With Folder(FID).File(id).Channel(1)
                    Assert.Equal({0, 120, 10, 90, 2}, {.LowerLimit, .UpperLimit, .ScreenMin, .ScreenMax, .Decimals})
                    Assert.Equal(0, CInt(.AutoScale))
                End With
            Next
            Assert.Equal({0, 120, 2}, {ChannelDef(speed).LowerLimit, ChannelDef(speed).UpperLimit, ChannelDef(speed).Decimals})
            ' An event marker above 50 with the maximum shown, in every outing.
            Answering(Sub() Main.mnuEvents.PerformClick(), Sub(f)
                Dim e = DirectCast(f, frmEventEdit)
                e.chkEvent.Checked = True : e.txtEventLimit.Text = "50" : e.optCondition1.Checked = True : e.chkMax.Checked = True : e.cmdOK.PerformClick()
            End Sub)
            For Each id In {0, 1}
                With Folder(FID).File(id).Channel(1)
                    Assert.Equal({-1, 50, 513}, {CInt(.EventMarker), .EventLimit, .EventType})
                End With
            Next
        Finally
            ShippedChannelFile()
        End Try
        ' On the frequency plot they are the FFT limits.
        CurrentPlot = 4
        Answering(Sub() Main.mnuChannelScalings.PerformClick(), Sub(f)
            Dim e = DirectCast(f, frmFFTEdit)
            e.chkFFTAuto.Checked = False : e.txtFFTscale0.Text = "0.5" : e.txtFFTscale1.Text = "5" : e.cmdOK.PerformClick()
        End Sub)
        CurrentPlot = 0
        Assert.Equal({0.5, 5, 5}, {Folder(FID).File(0).Channel(1).FFTLowerLimit, Folder(FID).File(0).Channel(1).FFTUpperLimit, Folder(FID).File(1).Channel(1).FFTUpperLimit})
        ' The time window in seconds, kept within the longest lap.
        Answering(Sub() Main.mnuChannelParameters.PerformClick(), Sub(f)
            Dim p = DirectCast(f, frmChlParameters)
            p.txtMin.Text = "10" : p.txtMax.Text = "999" : p.cmdOK.PerformClick()
        End Sub)
        Assert.Equal({10000, CInt(FindMaxEndTime())}, {Folder(FID).File(0).StartTime, Folder(FID).File(0).EndTime})
        Folder(FID).UndoTimeIndex = 0
        ' The channel's colour on this lap and in the outing.
        Answering(Sub() Main.mnuChannelColor.PerformClick(), Swatch(6))
        Assert.Equal({6, 6}, {Folder(FID).File(0).LapData(0).Channel(1).Color, Folder(FID).File(0).Channel(1).ChlColor})
    End Sub

    <Fact>
    Sub TheCurrentChannelStepsTogglesAutoscaleAndItsPropertiesAreBrowsedAndRetagged()
        TestData.LoadOval(0)
        For c = 1 To 2 : Folder(FID).File(0).LapData(0).Channel(c).Displayed = True : Next
        Folder(FID).CurrentChannel = 0
        Main.mnuNextAxis.PerformClick()
        Main.mnuNextAxis.PerformClick()
        Assert.Equal(2, CInt(Folder(FID).CurrentChannel))
        Main.mnuNextAxis.PerformClick() ' round to the first
        Main.mnuPreviousAxis.PerformClick()
        Assert.Equal(2, CInt(Folder(FID).CurrentChannel))
        Dim auto = Folder(FID).File(0).Channel(2).AutoScale
        Main.ToolStripButton23.PerformClick()
        Assert.NotEqual(auto, Folder(FID).File(0).Channel(2).AutoScale)
        ' The browser lists every channel. A channel chosen there is edited into the channel file; a
        ' logger channel's tag ID is rewritten in the file's header (at security level 2).
        Dim level = SecurityLevel, throttle = Enumerable.Range(0, DefRecordCount).First(Function(i) RTrim(ChannelDef(i).Label) = "Throttle")
        SecurityLevel = 2
        Try
            Answering(Sub() Main.mnuChlData.PerformClick(), Sub(f)
                Dim d = DirectCast(f, frmChlData)
                Assert.Equal(Folder(FID).File(0).TotalChannels, d.lvwData.Items.Count)
                d.lvwData.Items(1).Selected = True
                Answering(Sub() d.mnuEditChannel.PerformClick(), Sub(x)
                    DirectCast(x, frmChlEdit).txtChlUnits.Text = "km/h" : DirectCast(x, frmChlEdit).cmdOK.PerformClick()
                End Sub)
                Assert.Equal({"km/h", "km/h"}, {d.lvwData.Items(1).SubItems(1).Text, RTrim(ChannelDef(Folder(FID).File(0).Channel(1).RecordNumber).Units)})
                d.lvwData.Items(2).Selected = True
                Answering(Sub() d.mnuEditTagID.PerformClick(), Sub(x)
                    DirectCast(x, frmChlDefID).lstChannels.SelectedIndex = throttle : DirectCast(x, frmChlDefID).cmdOK.PerformClick()
                End Sub)
                Assert.Equal("Throttle", d.lvwData.Items(2).Text)
                d.mnuClose.PerformClick()
            End Sub)
        Finally
            SecurityLevel = level
            ShippedChannelFile()
        End Try
        TestData.Load()
        Assert.Equal("Throttle", RTrim(Folder(FID).File(0).Channel(2).Label))
    End Sub

    <Fact>
    Sub ASavedGroupIsShownAndGroupsAreEdited()
        TestData.LoadOval(0)
        Dim group = Function(name As String) Array.FindIndex(Groups, Function(g) RTrim(g.Label) = name)
        ' Its menu item, named after the group, shows the group's channels that the outing has.
        Main.mnuChlMacro0.Owner.Items.OfType(Of ToolStripMenuItem).First(Function(m) m.Text = "Transmission").PerformClick()
        Assert.Equal("0,4", Shown(0))
        ' The editor saves the chosen channels as a group; choosing a group in its list selects its channels; the
        ' chosen group is deleted. The settings come back in another order than written, and the list follows them.
        Answering(Sub() Main.mnuOpenGroupEditor.PerformClick(), Sub(f)
            Dim c = DirectCast(f, frmChlSelect)
            Dim choose = Sub(name As String) c.lstGroup.SelectedIndex = c.lstGroup.FindStringExact(name)
            Assert.False(c.cmdOK.Enabled)
            c.lstChannel.ClearSelected() : c.lstChannel.SetSelected(1, True) : c.lstChannel.SetSelected(3, True)
            Answering(Sub() c.cmdSave.PerformClick(), Sub(x)
                DirectCast(x, frmChlGroups).cboGroups.Text = "Chassis Mine" : DirectCast(x, frmChlGroups).cmdOK.PerformClick()
            End Sub)
            Assert.Equal({"Speed", "Gyro"}, Groups(group("Chassis Mine")).Channel)
            c.lstGroup.Focus() ' entering the group list enables Delete
            choose("Transmission")
            Assert.Equal({0, 4}, c.lstChannel.SelectedIndices.Cast(Of Integer))
            choose("Chassis Mine")
            Assert.Equal({1, 3}, c.lstChannel.SelectedIndices.Cast(Of Integer))
            c.cmdDel.PerformClick()
            Assert.Equal(Groups.Take(NumberGroups).Select(Function(g) g.Label), c.lstGroup.Items.Cast(Of String))
            c.cmdCancel.PerformClick()
        End Sub)
        Assert.Equal(-1, group("Chassis Mine")) ' as read back from the settings on Cancel
        Assert.NotEqual(-1, group("Transmission"))
    End Sub

    <Fact>
    Sub OnExitTheSessionIsSavedAndTheNextStartRestoresIt()
        TestData.LoadOval(0, 1)
        Main.mnuCloseAllWindows.PerformClick()
        Main.mnuGraph.PerformClick()
        With Folder(0)
            .Description = "Oval day" : .DatumID = 0 : .DatumLap = 3 : .CurrentID = 1
            .File(1).LapData(2).Loaded = True : .File(1).LapData(2).LapColor = 5
            .File(1).LapData(2).Channel(1).Displayed = True : .File(1).LapData(2).Channel(3).Displayed = True
        End With
        Dim files = {Folder(0).File(0).DataFileName, Folder(0).File(1).DataFileName}, bins = HistogramBins
        HistogramBins = 12
        Raise("frmMDIForm_FormClosed", New FormClosedEventArgs(CloseReason.UserClosing))
        Main.mnuCloseAllWindows.PerformClick()
        Assert.Equal("0", GetSetting(AppAnalysis, "Graphs", "Time Plot", "")) ' reopened in its tab by the next start
        ' The next start reads it back into empty folders (the steps of frmMDIForm_Load).
        HistogramBins = 0
        For i = 0 To 15
            Folder(i).Initialize() : Folder(i).DatumID = -1
            For j = 0 To 15 : Folder(i).File(j).Initialize() : Next
        Next
        Main.ReadRegistryData()
        Main.ReadLastState()
        With Folder(0)
            Assert.Equal(files, {.File(0).DataFileName, .File(1).DataFileName})
            Assert.Equal({"0", "0", "1,3"}, {Shown(0), Shown(1), Shown(1, 2)})
            Assert.Equal({True, False, True}, {.File(1).LapData(0).Loaded, .File(1).LapData(1).Loaded, .File(1).LapData(2).Loaded})
            Assert.Equal({-1, 5}, {.File(1).LapData(0).LapColor, .File(1).LapData(2).LapColor})
            Assert.Equal({0, 3, 1, 1}, {.DatumID, .DatumLap, .CurrentID, CID})
            Assert.Equal({"Oval day", "12"}, {.Description, CStr(HistogramBins)})
        End With
        HistogramBins = bins
    End Sub
End Class
