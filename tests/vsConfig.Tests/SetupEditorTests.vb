' Each setup section editor opened as the user opens it (from its node in the setup tree, a click and then a
' double-click, and from its menu item), its controls changed and saved; the values are read back from the car's
' .Cal file.
Public Class SetupEditorTests
    ''' <summary>Opens the editor by each of opens in turn; edit(dialog, n) changes it (n = 1, 2, ...) and saves.
    ''' Returns the car file as saved after each.</summary>
    Private Shared Function Saves(Of T As Form)(edit As Action(Of T, Integer), ParamArray opens() As Action) As SetupRecord()
        ' Started once before any open, so every open acts on the same main form and CurrentCar,
        ' and the file read after each pass shows the state that pass left.
        Boot.Start()
        ' Select passes a zero-based index, so the first open gets n = 1 and the second n = 2.
        ' ToArray runs the opens here, once each and in array order, instead of each time the
        ' result is enumerated.
        Return opens.Select(Function(open, n)
                                ' The edit gets the pass number, so each pass types different
                                ' values and the asserts can tell the saves apart. The value
                                ' Answer returns must not be Nothing.
                                Assert.NotNull(CarTests.Answer(Of T)(open, Sub(d) edit(d, n + 1)))
                                ' The car file is read right after each pass, so element k of the
                                ' result holds what open k saved.
                                Return CarTests.Cal(CurrentCar)
                            End Function).ToArray()
    End Function

    ''' <summary>Opens section sid from its node under the car in the setup tree.</summary>
    Private Shared Function Tree(sid As Short) As Action
        Return Sub()
                   ' The event args are built inside the action, so the node is looked up only
                   ' when the editor is opened, after Boot.Start has filled the tree. The path is
                   ' the first root, then its first child (the car), then child number sid, a
                   ' zero-based index that must be in range. The args give the left button with a
                   ' click count of 2 at (0, 0).
                   Dim e As New TreeNodeMouseClickEventArgs(Main.tvwChannels.Nodes(0).Nodes(0).Nodes(sid), MouseButtons.Left, 2, 0, 0)
                   CarTests.Raise(Main.tvwChannels, "NodeMouseClick", e)
                   ' The double-click follows the single click on the same node, the order in
                   ' which the tree gets them from a user.
                   CarTests.Raise(Main.tvwChannels, "NodeMouseDoubleClick", e)
               End Sub
    End Function

    Private Shared Function Menu(item As ToolStripItem) As Action
        ' Nothing runs until Saves calls the returned action, so the menu item must exist by then,
        ' not when Menu is called.
        Return Sub() item.PerformClick()
    End Function

    <Fact>
    Sub OutingDataSavesDriverAndScaledTrackLength()
        Dim saved = Saves(Of frmTrackData)(Sub(d, n)
                                               d.txtDriver.Text = "Driver " & n
                                               ' Typed as "1.5" and then "2.5"; the asserts expect
                                               ' 1500 and 2500, so the track length is stored times
                                               ' 1000.
                                               d.txtLength.Text = n & ".5"
                                               ' The mask is the same on both passes, so only the
                                               ' second save is checked: 1.5 is expected back as
                                               ' 15.
                                               d.txtMask.Text = "1.5"
                                               d.cmdSave.PerformClick()
                                           End Sub, Tree(IDOUTINGDATA), Menu(Main.mnuOutingData))
        ' RTrim drops the padding of the fixed-length field before comparing.
        Assert.Equal({"Driver 1", "Driver 2"}, saved.Select(Function(r) RTrim(r.Driver)))
        Assert.Equal({1500, 2500}, saved.Select(Function(r) CInt(r.TrackLength)))
        Assert.Equal(15, saved(1).BeaconMask)
    End Sub

    <Fact>
    Sub LoggingTableSavesTheRatePickedForAChannelAndTheFlags()
        Dim channel As Short
        Dim saved = Saves(Of frmLogTable)(Sub(d, n)
                                              ' The first row is selected and the channel id is
                                              ' taken from the Tag of its second cell. channel is
                                              ' rewritten on each pass, and both passes read the
                                              ' same row.
                                              d.DGMaps.Item(0, 0).Selected = True
                                              channel = d.DGMaps.Item(1, 0).Tag
                                              CarTests.Answer(Of frmChlRates)(Menu(d.mnuEditRates), Sub(r)
                                                                                                         ' Pass 1 chooses optRates5 and pass 2 chooses
                                                                                                         ' optRates7. The asserts expect stored rates 5 and
                                                                                                         ' 3, so the number in an option's name is not the
                                                                                                         ' stored value.
                                                                                                         If n = 1 Then r.optRates5.Checked = True Else r.optRates7.Checked = True
                                                                                                         r.cmdOK.PerformClick()
                                                                                                     End Sub)
                                              ' Checked only on pass 1, so bit 0 of LoggerFlag is
                                              ' expected as 1 and then 0.
                                              d.chkCyclic.Checked = (n = 1)
                                              d.cmdSave.PerformClick()
                                          End Sub, Tree(IDLOGTABLE), Menu(Main.mnuLoggingTable))
        ' Only the first StandardChannels rate records are searched, and Single fails unless
        ' exactly one of them belongs to the picked channel.
        Assert.Equal({5, 3}, saved.Select(Function(r) CInt(r.SampleRate.Take(r.StandardChannels).Single(Function(s) s.ChannelID = channel).SampleRate)))
        Assert.Equal({1, 0}, saved.Select(Function(r) r.LoggerFlag And 1))
    End Sub

    <Fact>
    Sub SystemAlarmsSaveTheAlarmEditedInItsRow()
        Dim saved = Saves(Of frmAlarms)(Sub(d, n)
                                            ' 5000 + n gives 5001 and 5002.
                                            d.txtRPM.Text = CStr(5000 + n)
                                            ' Row 3 is selected, focused and clicked before the
                                            ' double-click, as a user's first click leaves it, so
                                            ' the edit lands in Alarms(3).
                                            d.lvwAlarm.Items(3).Selected = True
                                            d.lvwAlarm.Items(3).Focused = True
                                            CarTests.Raise(d.lvwAlarm, "Click", EventArgs.Empty)
                                            CarTests.Answer(Of frmAlarmEdit)(Sub() CarTests.Raise(d.lvwAlarm, "DoubleClick", EventArgs.Empty),
                                                                             Sub(a)
                                                                                 ' n & "5.5" gives 15.5 on pass 1 and 25.5 on pass 2.
                                                                                 a.txtThreshold.Text = n & "5.5"
                                                                                 ' Typed in lower case, but the asserts expect "HOT1"
                                                                                 ' and "HOT2", so the label is stored upper-cased.
                                                                                 a.txtMessage.Text = "hot" & n
                                                                                 a.cmdOK.PerformClick()
                                                                             End Sub)
                                            d.cmdSave.PerformClick()
                                        End Sub, Tree(IDALARMS), Menu(Main.mnuSystemAlarms))
        Assert.Equal({5001, 5002}, saved.Select(Function(r) CInt(r.AlarmRPM)))
        Assert.Equal({15.5!, 25.5!}, saved.Select(Function(r) r.Alarms(3).Threshold))
        Assert.Equal({"HOT1", "HOT2"}, saved.Select(Function(r) RTrim(r.Alarms(3).Label)))
        ' A channel picked in the editor and then cancelled is not saved.
        CarTests.Answer(Of frmAlarms)(Menu(Main.mnuSystemAlarms),
                                      Sub(d)
                                          d.lvwAlarm.Items(3).Selected = True
                                          d.lvwAlarm.Items(3).Focused = True
                                          CarTests.Raise(d.lvwAlarm, "Click", EventArgs.Empty)
                                          CarTests.Answer(Of frmAlarmEdit)(Sub() CarTests.Raise(d.lvwAlarm, "DoubleClick", EventArgs.Empty),
                                                                           Sub(a)
                                                                               ' Entry 0 of the channel list is picked, and then
                                                                               ' the alarm edit is cancelled; the editor is still
                                                                               ' saved afterwards.
                                                                               PickChannel(Sub() a.cmdBrowse.PerformClick(), 0)
                                                                               a.cmdCancel.PerformClick()
                                                                           End Sub)
                                          d.cmdSave.PerformClick()
                                      End Sub)
        ' The channel of alarm 3 must still equal the one from the last save in the loop.
        Assert.Equal(saved(1).Alarms(3).Channel, CarTests.Cal(CurrentCar).Alarms(3).Channel)
    End Sub

    <Fact>
    Sub TellTalesSaveTheirLimitsAndRenameTheTelltaleChannels()
        Dim saved = Saves(Of frmTelltales)(Sub(d, n)
                                               d.txtRPM.Text = CStr(3000 + n)
                                               ' Exactly one reset option is set on each pass.
                                               ' TellTaleFlag is expected as 2 for optReset_1 and 3
                                               ' for optReset_2.
                                               d.optReset_1.Checked = (n = 1)
                                               d.optReset_2.Checked = (n = 2)
                                               d.cmdSave.PerformClick()
                                           End Sub, Tree(IDTELLTALES), Menu(Main.mnuTellTales))
        Assert.Equal({3001, 3002}, saved.Select(Function(r) CInt(r.TellTaleRPM)))
        Assert.Equal({2, 3}, saved.Select(Function(r) CInt(r.TellTaleFlag)))
        ' Label of the channel that telltale 0 reads, after its stored channel number goes through
        ' ValidateChannel.
        Dim source = tmpChannel(ValidateChannel(saved(1).Telltales(0).Channel)).Label
        ' The definition of tmpChannel(112) must carry that label plus " - Max" when bit 0 of
        ' telltale 0's Config_Renamed is set, or " - Min" when it is clear.
        Assert.Equal(RTrim(source) & If((saved(1).Telltales(0).Config_Renamed And 1) > 0, " - Max", " - Min"), RTrim(ChannelDef(tmpChannel(112).RecordNumber).Label))
    End Sub

    <Fact>
    Sub EngineLogbookSavesNameAndNumber()
        Dim saved = Saves(Of frmLogBook)(Sub(d, n)
                                             d.txtName.Text = "Engine " & n
                                             ' 40 + n gives 41 and 42.
                                             d.txtNumber.Text = CStr(40 + n)
                                             d.cmdSave.PerformClick()
                                         End Sub, Tree(IDLOGBOOK), Menu(Main.mnuEngineLogbook))
        Assert.Equal({"Engine 1", "Engine 2"}, saved.Select(Function(r) RTrim(r.EngineName)))
        Assert.Equal({41, 42}, saved.Select(Function(r) CInt(r.EngineNumber)))
    End Sub

    <Fact>
    Sub FuelCalibrationSavesTankAndCountMode()
        Dim saved = Saves(Of frmFuelCal)(Sub(d, n)
                                             ' Typed as "12.5" and "22.5" and expected back as
                                             ' 1250 and 2250, so the tank is stored times 100.
                                             d.txtTank.Text = n & "2.5"
                                             ' optCount0 on pass 1 and optCount1 on pass 2 store
                                             ' CountMode 1 and 0, the reverse of their numbers.
                                             d.optCount0.Checked = (n = 1)
                                             d.optCount1.Checked = (n = 2)
                                             d.cmdSave.PerformClick()
                                         End Sub, Tree(IDFUELCAL), Menu(Main.mnuFuelCalibration))
        Assert.Equal({1250, 2250}, saved.Select(Function(r) CInt(r.FuelTank)))
        Assert.Equal({1, 0}, saved.Select(Function(r) CInt(r.CountMode)))
    End Sub

    <Fact>
    Sub QualifyingModeImportsAQmtFileAndSavesItsSplits()
        Dim qmt = Path.Combine(AppFolder, "Setup", "Test.QMT")
        Dim saved = Saves(Of frmQualifying)(Sub(d, n)
                                                ' A header line, a track name, then one split per
                                                ' line as time,distance. Pass 1 writes 12.34,100 and
                                                ' 15.66,200; pass 2 writes 12.34,100 and 25.66,200.
                                                File.WriteAllLines(qmt, {"Qualifying Mode V2", "Track " & n, "12.34,100", n & "5.66,200"})
                                                ' The file dialog that Import raises is answered by
                                                ' choosing the file just written.
                                                CarTests.Answer(Of Form)(Sub() d.cmdImport.PerformClick(), Sub(f) CarTests.Choose(f, qmt))
                                                ' The import shows the track name from the second
                                                ' line of the file.
                                                Assert.Equal("Track " & n, d.txtImport.Text)
                                                ' Checked on both passes, so bit 128 of QualifyMode
                                                ' is expected set in every save.
                                                d.chkQualify.Checked = True
                                                d.cmdSave.PerformClick()
                                            End Sub, Tree(IDQUALIFY), Menu(Main.mnuQualifyingMode))
        ' Split times are stored times 100: 15.66 becomes 1566 and 25.66 becomes 2566.
        Assert.Equal({1566, 2566}, saved.Select(Function(r) CInt(r.SplitDatums(1))))
        ' Matches the sum of the two splits: 12.34 + 15.66 = 28.00 gives 2800, and 12.34 + 25.66 =
        ' 38.00 gives 3800.
        Assert.Equal({2800, 3800}, saved.Select(Function(r) CInt(r.FastLapTime)))
        Assert.All(saved, Sub(r)
                              ' The values that are the same on both passes: the first split 12.34
                              ' as 1234, the second split's distance 200, two splits in all, and
                              ' the qualify bit.
                              Assert.Equal({1234S, 200S, 2S, 128S}, {r.SplitDatums(0), r.SplitDistances(1), r.MaximumSplits, r.QualifyMode And 128S})
                          End Sub)
    End Sub

    ''' <summary>Picks entry n in the channel list that opens from action; returns its label.</summary>
    Private Shared Function PickChannel(action As Action, n As Integer) As String
        Dim label As String = Nothing
        CarTests.Answer(Of frmChannels)(action, Sub(c)
                                                    ' n is a zero-based list index. Text is read while
                                                    ' the entry is selected, before OK closes the list.
                                                    c.lstChannels.SelectedIndex = n
                                                    label = c.lstChannels.Text
                                                    c.cmdOK.PerformClick()
                                                End Sub)
        Return label
    End Function

    <Fact>
    Sub SwdDashSavesIntensityShiftLampsAndBarGraph()
        Dim saved = Saves(Of frmSteering)(Sub(d, n)
                                              ' optInt0 on pass 1 and optInt1 on pass 2 are
                                              ' expected to store Intensity 1 and 6.
                                              If n = 1 Then d.optInt0.Checked = True Else d.optInt1.Checked = True
                                              CarTests.Answer(Of frmShiftLamps)(Menu(d.mnuShiftLamps), Sub(l)
                                                                                                           ' The first cell of the shift lamp grid gets 9001
                                                                                                           ' and then 9002, read back as gear 0 of the first
                                                                                                           ' ShiftLampRPM set.
                                                                                                           l.DGMaps.Item(0, 0).Value = CStr(9000 + n)
                                                                                                           l.cmdOK.PerformClick()
                                                                                                       End Sub)
                                              CarTests.Answer(Of frmBarGraph)(Menu(d.mnuBarGraphs), Sub(b)
                                                                                                        ' 100 and 200, read back as the left bar graph's
                                                                                                        ' upper scale.
                                                                                                        b.txtscale1.Text = CStr(100 * n)
                                                                                                        b.cmdOK.PerformClick()
                                                                                                    End Sub)
                                              d.cmdSave.PerformClick()
                                          End Sub, Tree(IDDASHSETUP), Menu(Main.SWDDashToolStripMenuItem))
        Assert.Equal({1, 6}, saved.Select(Function(r) CInt(r.Intensity)))
        Assert.Equal({9001, 9002}, saved.Select(Function(r) CInt(r.ShiftLampRPM(0).Gear(0))))
        Assert.Equal({100.0!, 200.0!}, saved.Select(Function(r) r.LeftGraph.UpperScale))
    End Sub

    <Fact>
    Sub LedDashSavesTheSatelliteChannelPicked()
        ' Collects the label picked on each pass, in order, to compare with the saved satellite
        ' channels.
        Dim picked As New List(Of String)
        Dim saved = Saves(Of frmLEDDisplay)(Sub(d, n)
                                                CarTests.Answer(Of frmSatellites)(Menu(d.mnuSatellites), Sub(s)
                                                                                                             ' Clicking LED1 opens the channel list. The pass
                                                                                                             ' number is used as the entry index, so pass 1 picks
                                                                                                             ' entry 1.
                                                                                                             picked.Add(PickChannel(Sub() CarTests.Raise(s.LED1, "Click", EventArgs.Empty), n))
                                                                                                             s.cmdOK.PerformClick()
                                                                                                         End Sub)
                                                d.cmdSave.PerformClick()
                                            End Sub, Menu(Main.LEDDashToolStripMenuItem))
        Assert.Equal(picked, saved.Select(Function(r) RTrim(tmpChannel(r.Sats(0).Channel(0)).Label)))
    End Sub

    <Fact>
    Sub LcdDashSavesMaxRpmShiftPointBelowItAndThePageChannelPicked()
        Dim picked As String = Nothing
        Dim saved = Saves(Of frmLCDDisplay)(Sub(d, n)
                                                ' cboRPM index 1 and a shift of 8000 are expected to
                                                ' store StartRPM 20 and ShiftPoint 79.
                                                d.cboRPM.SelectedIndex = 1
                                                d.txtShift.Text = "8000"
                                                d.mnuRed.PerformClick()
                                                ' Double-clicking SevenSegmentAnalog1 opens the
                                                ' channel list, and entry 3 is picked.
                                                picked = PickChannel(Sub() CarTests.Raise(d.SevenSegmentAnalog1, "DoubleClick", EventArgs.Empty), 3)
                                                d.cmdSave.PerformClick()
                                            End Sub, Menu(Main.LCDDashToolStripMenuItem))(0)
        Assert.Equal({20S, 79S}, {saved.StartRPM, saved.ShiftPoint})
        ' The picked label must be that of channel 0 on page 0.
        Assert.Equal(picked, RTrim(tmpChannel(saved.Page(0).Channel(0)).Label))
        ' The red neutral lamp is stored as its bit value 8, as the LED and SWD dashes store it.
        Assert.Equal(8S, saved.NeutralLamp)
    End Sub
End Class
