' The setup editors of the support sections and the support windows (analog and ECU calibration, digital
' channels, telemetry, TX output, power, aux outputs, onboard constants and math, channel definitions), each
' opened from its menu item or its node in the setup tree, changed in its controls and saved; the saved values
' are read back from the file the job writes.
Public Class SupportEditorTests
    ''' <summary>Picks channel ch in the channel list and presses OK.</summary>
    Private Shared Sub Pick(c As frmChannels, ch As Short)
        ' Selects the entry by its text, so the padded label is trimmed to match the entry shown
        ' in the list.
        c.lstChannels.SelectedItem = RTrim(tmpChannel(ch).Label)
        c.cmdOK.PerformClick()
    End Sub

    ''' <summary>Selects row n of the list, clicks it and double-clicks it; the editor that opens is answered by edit.</summary>
    Private Shared Sub EditRow(Of T As Form)(list As ListView, n As Integer, edit As Action(Of T))
        ' The row is selected and focused before the click, as a user's click leaves it. The
        ' double-click then opens that row's editor, which edit answers.
        list.Items(n).Selected = True
        list.Items(n).Focused = True
        CarTests.Raise(list, "Click", EventArgs.Empty)
        CarTests.Answer(Of T)(Sub() CarTests.Raise(list, "DoubleClick", EventArgs.Empty), edit)
    End Sub

    ''' <summary>Answers the channel list of an export or import by picking all its channels.</summary>
    Private Shared Sub PickAll(f As Form)
        ' The same helper answers both export and import channel lists, and both are expected to
        ' be frmChlExport; any other window makes DirectCast throw.
        Dim x = DirectCast(f, frmChlExport)
        ' Every entry is selected one by one, which needs a list that allows several selections.
        ' An empty list just gets OK.
        For i = 0 To x.lstChannels.Items.Count - 1
            x.lstChannels.SetSelected(i, True)
        Next
        x.cmdOK.PerformClick()
    End Sub

    ''' <summary>Opens the window of a node in the setup tree as the user does: a click, then a double-click.</summary>
    Private Shared Function Tree(node As TreeNode) As Action
        ' Unlike the tree opener in SetupEditorTests, the args are built when Tree is called, so
        ' the node must already exist. Each call of the action raises the same click and
        ' double-click.
        Dim e As New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)
        Return Sub()
                   CarTests.Raise(Main.tvwChannels, "NodeMouseClick", e)
                   CarTests.Raise(Main.tvwChannels, "NodeMouseDoubleClick", e)
               End Sub
    End Function

    <Fact>
    Sub EcuCalsSaveScaleAndOffset()
        ' Boot.Start runs inside the open action, so start-up comes just before the menu click.
        CarTests.Answer(Of frmECUCal)(Sub() Boot.Start().mnuECuCals.PerformClick(),
                                      Sub(d)
                                          ' Row 5 gets scale 2.5 in column 1 and offset -7 in
                                          ' column 2.
                                          d.DGMaps.Item(1, 5).Value = 2.5
                                          d.DGMaps.Item(2, 5).Value = -7
                                          d.DGMaps.Item(1, 6).Value = "1.5x" ' typed text reads as far as it is a number
                                          d.cmdOK.PerformClick()
                                      End Sub)
        ' Read back from the saved car file, not from the dialog.
        Dim saved = CarTests.Cal(CurrentCar).ECUCal(5)
        Assert.Equal({2.5!, -7.0!}, {saved.EScale, saved.EOffset})
        Assert.Equal(1.5!, CarTests.Cal(CurrentCar).ECUCal(6).EScale)
    End Sub

    <Fact>
    Sub DigitalChannelsSaveTypeTeethTyreAndSystemSpeed()
        CarTests.Answer(Of frmDigital4)(Sub() Boot.Start().mnuDigitalChannels.PerformClick(),
                                        Sub(d)
                                            ' Every channel except 3 gets type index 4. Channel 3
                                            ' gets index 3, which the assert expects to be saved
                                            ' as Type 8.
                                            For Each c In {d.cboType0, d.cboType1, d.cboType2, d.cboType4, d.cboType5, d.cboType6, d.cboType7}
                                                c.SelectedIndex = 4
                                            Next
                                            d.cboType3.SelectedIndex = 3
                                            ' Four teeth and a circumference typed as 24 for
                                            ' channel 3.
                                            d.txtTeeth3.Text = "4"
                                            d.txtCirc3.Text = "24"
                                            CarTests.Answer(Of frmSysSpeed)(Sub() d.cmdSysSpeed.PerformClick(),
                                                                            Sub(s)
                                                                                For Each c In {s.chkSpeed0, s.chkSpeed1, s.chkSpeed2, s.chkSpeed3}
                                                                                    ' Only chkSpeed3 ends checked, and the other three
                                                                                    ' are cleared.
                                                                                    c.Checked = c Is s.chkSpeed3
                                                                                Next
                                                                                s.optSpeed1.Checked = True
                                                                                s.cmdOK.PerformClick()
                                                                            End Sub)
                                            d.cmdSave.PerformClick()
                                        End Sub)
        Dim saved = CarTests.Cal(CurrentCar)
        Assert.Equal({8, 4}, {CInt(saved.Digital(3).Type), CInt(saved.Digital(3).Teeth)})
        ' The stored circumference for a typed 24 depends on bit 0 of MetricUnits: it is expected
        ' as 75 when the bit is set and 1915 when it is clear.
        Assert.Equal(If((saved.MetricUnits And 1) > 0, 75, 1915), CInt(saved.Digital(3).Circumference))
        ' With only speed box 3 checked and optSpeed1 chosen, SystemSpeed is expected as 2048 + 2.
        Assert.Equal(2048 + 2, CInt(saved.SystemSpeed))
    End Sub

    <Fact>
    Sub TxOutputSavesTheChannelPickedForASlot()
        CarTests.Answer(Of frmLCUOut)(Sub() Boot.Start().mnuTXDOutput.PerformClick(),
                                      Sub(d)
                                          ' Row 3 of lvwADR2 gets channel 2, which is read back as
                                          ' slot 3 of LCUOut.
                                          EditRow(Of frmChannels)(d.lvwADR2, 3, Sub(c) Pick(c, 2))
                                          d.cmdSave.PerformClick()
                                      End Sub)
        Assert.Equal(2, CInt(CarTests.Cal(CurrentCar).LCUOut(3)))
    End Sub

    <Fact>
    Sub PowerSavesTheDelayInTheDialogOfTheHardwareLevel()
        ' HardwareLevel is global, so its value is kept here and put back in Finally, even when an
        ' assert or a dialog fails.
        Dim form = Boot.Start(), level = HardwareLevel
        Try
            ' At level 2 the power menu opens frmPower, and cboPower index 3 is expected to save
            ' 30.
            HardwareLevel = 2
            CarTests.Answer(Of frmPower)(Sub() form.mnuPower.PerformClick(), Sub(d)
                                                                                 d.cboPower.SelectedIndex = 3
                                                                                 d.cmdSave.PerformClick()
                                                                             End Sub)
            Assert.Equal(30, CInt(CarTests.Cal(CurrentCar).PowerControl))
            ' At level 4 the same menu opens frmPower4. Index 5 is expected to save 120, and
            ' cboSave2 index 1 to save PowerSave(2) as 5.
            HardwareLevel = 4
            CarTests.Answer(Of frmPower4)(Sub() form.mnuPower.PerformClick(), Sub(d)
                                                                                  d.cboPower.SelectedIndex = 5
                                                                                  d.cboSave2.SelectedIndex = 1
                                                                                  d.cmdSave.PerformClick()
                                                                              End Sub)
        Finally
            HardwareLevel = level
        End Try
        ' Read after the level is restored; the file still holds the level 4 save.
        Dim saved = CarTests.Cal(CurrentCar)
        Assert.Equal({120, 5}, {CInt(saved.PowerControl), CInt(saved.PowerSave(2))})
    End Sub

    <Fact>
    Sub AuxOutputsSaveTheOutputEditedInItsRow()
        CarTests.Answer(Of frmOutputs)(Sub() Boot.Start().mnuAuxOutputs.PerformClick(),
                                       Sub(d)
                                           ' Row 2 is edited, and its channel list picks channel
                                           ' 1.
                                           EditRow(Of frmOutputEdit)(d.lvwOutput, 2, Sub(e)
                                                                                         CarTests.Answer(Of frmChannels)(Sub() e.cmdBrowse.PerformClick(), Sub(c) Pick(c, 1))
                                                                                         e.txtThreshold.Text = "12.5"
                                                                                         ' A mask typed as 2.5 is expected back as 2500, so
                                                                                         ' it is stored times 1000.
                                                                                         e.txtMask.Text = "2.5"
                                                                                         e.btn3.Checked = True
                                                                                         e.chkEnable.Checked = True
                                                                                         e.chkRPM.Checked = False
                                                                                         e.cboOut.SelectedIndex = 2
                                                                                         e.cmdOK.PerformClick()
                                                                                     End Sub)
                                           d.cmdSave.PerformClick()
                                       End Sub)
        Dim saved = CarTests.Cal(CurrentCar).Outputs(2)
        ' btn3, chkEnable on, chkRPM off and cboOut index 2 are expected together to store
        ' Config_Renamed as 2 + 128 + 1024.
        Assert.Equal({1, 12.5, 2500, 2 + 128 + 1024}, {saved.Channel, saved.Threshold, saved.MaskTime, saved.Config_Renamed})
    End Sub

    <Fact>
    Sub OnboardConstantsAreWrittenToTheirFileAndIntoTheCar()
        CarTests.Answer(Of frmOBConstants)(Sub() Boot.Start().mnuConstants.PerformClick(),
                                           Sub(d)
                                               ' The new row is inserted first, so its value lands
                                               ' in MathConstants(0). Its line in the car's
                                               ' constants file reads name = value.
                                               d.grdConstants.Rows.Insert(0, "Gear1", "3.25")
                                               d.cmdOK.PerformClick()
                                           End Sub)
        ' The file name carries the car number: OBCONST, then CurrentCar, then .DEF, in the Math
        ' folder.
        Assert.Contains("Gear1 = 3.25", File.ReadAllLines(Path.Combine(AppFolder, "Math", "OBCONST" & CurrentCar & ".DEF")))
        Assert.Equal(3.25!, CarTests.Cal(CurrentCar).MathConstants(0))
    End Sub

    <Fact>
    Sub TelemetrySavesRatesPacketsServerAndSerialPort()
        Dim ch As Short
        CarTests.Answer(Of frmMRTelem)(Sub() Boot.Start().mnuTelemetry.PerformClick(),
                                       Sub(d)
                                           ' Clearing first leaves cell (1, 2) as the only
                                           ' selected cell when the rates are edited. Its Tag
                                           ' gives the channel id.
                                           d.DGMaps.ClearSelection()
                                           d.DGMaps(1, 2).Selected = True
                                           ch = d.DGMaps(1, 2).Tag
                                           CarTests.Answer(Of frmTelemRates)(Sub() d.mnuEditRates.PerformClick(), Sub(r)
                                                                                                                     ' optTelem5 is expected to store a rate of 5 for
                                                                                                                     ' that channel.
                                                                                                                     r.optTelem5.Checked = True
                                                                                                                     r.cmdOK.PerformClick()
                                                                                                                 End Sub)
                                           ' Switches to the second tab before its port button and
                                           ' port box are used.
                                           d.TabControl1.SelectedIndex = 1
                                           CarTests.Answer(Of frmSerialPort)(Sub() d.cmdPort.PerformClick(), Sub(p)
                                                                                                                 ' optBaud0 is expected to store TelemetryBaud 288,
                                                                                                                 ' and optParity1 to store parity "O" in the
                                                                                                                 ' settings.
                                                                                                                 p.optBaud0.Checked = True
                                                                                                                 p.optParity1.Checked = True
                                                                                                                 p.cmdOK.PerformClick()
                                                                                                             End Sub)
                                           d.txtPort.Text = "9191"
                                           d.cmdSave.PerformClick()
                                       End Sub)
        ' records(255) holds 256 elements, which FileGet fills in turn after the header.
        Dim saved = CarTests.Cal(CurrentCar), records(255) As mTelemRecord, header As mTelemHeader
        Dim f = FreeFile()
        ' The telemetry description file is read in binary, so the header and record structures
        ' must match its layout field for field.
        FileOpen(f, SetupDirectory & "\MTELEM.DSC", OpenMode.Binary, OpenAccess.Read)
        FileGet(f, header)
        FileGet(f, records)
        FileClose(f)
        ' Only the first TelemetryChannels records count, and Single requires the channel exactly
        ' once among them.
        Dim rec = records.Take(saved.TelemetryChannels).Single(Function(r) r.ChannelID = ch)
        Assert.Equal({5, CInt(tmpChannel(ch).DataLength)}, {CInt(rec.SampleRate), CInt(rec.DataLength)})
        ' Keeps packet ids whose low 10 bits (And 1023) equal the channel and that also have a bit
        ' above those set. At least one such id must appear across all packets.
        Assert.Contains(saved.MRTelemetry.SelectMany(Function(p) p.ChannelID), Function(id) (id And 1023) = ch AndAlso id > 1023)
        ' At 5 Hz the channel is placed once in every fifth packet, so in at most 7 of the 32.
        Assert.InRange(saved.MRTelemetry.Sum(Function(p) p.ChannelID.Count(Function(id) (id And 1023) = ch AndAlso id > 1023)), 1, 7)
        Assert.Equal(288, CInt(saved.TelemetryBaud))
        ' The parity and the multicast port are read back from the program's settings, not from
        ' the car file.
        Assert.Equal({"O", "9191"}, {GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "Parity"), GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Port")})
    End Sub

    <Fact>
    Sub AnalogCalibrationImportsFromTheLibraryAndSavesTheCalEditorsParameters()
        Dim form = Boot.Start()
        ' Excel is driven through late-bound automation to write the library workbook that the
        ' import reads.
        Dim xl As Microsoft.Office.Interop.Excel.Application = CreateObject("excel.application")
        Dim book = xl.Workbooks.Add()
        ' Each tuple is row, column, text. Column 2 of rows 20 to 22 gets 400, 2000 and 3600, and
        ' column 3 gets 0, 50 and 100.
        For Each c In {(2, 2, "Sensors"), (3, 2, "1.0"), (5, 2, "1"), (12, 2, "Brake 100"), (16, 2, "4"), (17, 2, "3"),
                       (20, 2, "400"), (20, 3, "0"), (21, 2, "2000"), (21, 3, "50"), (22, 2, "3600"), (22, 3, "100")}
            book.Worksheets(1).Cells(c.Item1, c.Item2).Value = c.Item3
        Next
        ' Close(True, path) saves the workbook under the name of the calibration library in the
        ' Libs folder.
        book.Close(True, Path.Combine(AppFolder, "Libs", "QD2 Calibration Library.xls"))
        ' Opened from node IDCALIBRATION under the car in the setup tree.
        CarTests.Answer(Of frmCalibration)(Tree(form.tvwChannels.Nodes(0).Nodes(0).Nodes(IDCALIBRATION)),
                                           Sub(d)
                                               ' The import window pumps messages while it loads the library: it is answered once loaded.
                                               Dim failure As Exception = Nothing
                                               CarTests.Answer(Of frmImportCals)(Sub() d.mnuImport.PerformClick(),
                                                                                 Sub(i)
                                                                                     ' The timer's first tick comes after the import
                                                                                     ' window is up and pumping messages. The handler
                                                                                     ' disposes the timer, so it fires only once.
                                                                                     Dim later As New Timer With {.Interval = 50}
                                                                                     AddHandler later.Tick, Sub()
                                                                                                                later.Dispose()
                                                                                                                ' A failure to select the first row is kept instead
                                                                                                                ' of being raised inside the tick. OK is still
                                                                                                                ' pressed, so the window closes and Answer returns.
                                                                                                                Try
                                                                                                                    i.lvwImport.Items(0).Selected = True
                                                                                                                Catch ex As Exception
                                                                                                                    failure = ex
                                                                                                                End Try
                                                                                                                i.cmdOK.PerformClick()
                                                                                                            End Sub
                                                                                     later.Start()
                                                                                 End Sub)
                                               ' Throws here, after the import window has closed,
                                               ' the exception caught in the tick.
                                               If failure IsNot Nothing Then Throw failure
                                               d.mnuSaveChanges.PerformClick()
                                           End Sub)
        Dim cal = CarTests.Cal(CurrentCar).Calibration(0)
        ' The three filled rows give breakpoints 400, 2000 and 3600, and the fourth is expected to
        ' stay 0.
        Assert.Equal({400, 2000, 3600, 0}, cal.bv.Take(4).Select(Function(v) CInt(v)))
        ' Column 3 of the same rows gives values 0, 50 and 100.
        Assert.Equal({0!, 50!, 100!}, cal.cv.Take(3))
        Assert.Equal(4, CInt(cal.CalType))
        ' Parameters changed in the cal editor make the window ask to save them when it closes.
        Dim prompt As String = Nothing
        ' The calibration window is opened a second time, now from a toolbar button.
        CarTests.Answer(Of frmCalibration)(Sub() form.ToolStripButton9.PerformClick(),
                                           Sub(d)
                                               CarTests.Answer(Of frmCalEdit)(Sub() d.mnuParameters.PerformClick(), Sub(e)
                                                                                                                        e.txtChlUnits.Text = "psi"
                                                                                                                        e.txtscale1.Text = "120"
                                                                                                                        e.cmdOK.PerformClick()
                                                                                                                    End Sub)
                                               ' Closing with changed parameters raises a prompt,
                                               ' which is answered Yes. The string Answer returns
                                               ' is checked against "Save Calibration".
                                               prompt = CarTests.Answer(Of Form)(Sub() d.Close(), Boot.Reply(DialogResult.Yes))
                                           End Sub)
        Assert.Equal("Save Calibration", prompt)
        ' Reread so that the definition below comes from the saved configuration.
        ReadConfiguration()
        Dim def = ChannelDef(tmpChannel(0).RecordNumber)
        Assert.Equal({"psi", "120"}, {RTrim(def.Units), CStr(def.UpperLimit)})
    End Sub

    <Fact>
    Sub ChannelDefinitionsSaveTheEditedChannelItsTagIdAndTheGroupNames()
        ' SecurityLevel and TagID(5) are global and kept to be restored in Finally. def is the
        ' definition record of channel 6, used later as the tag pick.
        Dim form = Boot.Start(), level = SecurityLevel, tag = SetupData.TagID(5)
        Dim def = tmpChannel(6).RecordNumber
        ' Level 1 and SelectedChannel 5 are set before the window opens.
        SecurityLevel = 1
        SelectedChannel = 5
        Try
            ' The support node is found by its Tag "SUP" among the car's children, and its
            ' IDCHANNELS child is opened.
            Dim support = form.tvwChannels.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Tag = "SUP")
            CarTests.Answer(Of frmChlData)(Tree(support.Nodes(IDCHANNELS)),
                                           Sub(d)
                                               ' Channel 5's row is the one whose Tag is "5".
                                               d.lvwData.Items.Cast(Of ListViewItem).First(Function(i) i.Tag = "5").Selected = True
                                               CarTests.Answer(Of frmGroupNames)(Sub() d.mnuGroupNames.PerformClick(), Sub(g)
                                                                                                                           ' Group 9 is renamed "Chassis", which is read back
                                                                                                                           ' through GroupNames(9).
                                                                                                                           g.lstGroups.SelectedIndex = 9
                                                                                                                           g.txtName.Text = "Chassis"
                                                                                                                           g.cmdOK.PerformClick()
                                                                                                                       End Sub)
                                               CarTests.Answer(Of frmChlEdit)(Sub() d.mnuEditChannel.PerformClick(),
                                                                              Sub(e)
                                                                                  e.txtChlUnits.Text = "kPa"
                                                                                  e.txtscale1.Text = "250"
                                                                                  e.txtscreen0.Text = "40000"
                                                                                  ' Leave applies the limit check: 40000 typed is
                                                                                  ' expected to read as FormatDecimal(100) afterwards.
                                                                                  CarTests.Raise(e.txtscreen0, "Leave", EventArgs.Empty)
                                                                                  Assert.Equal(FormatDecimal(100), e.txtscreen0.Text)
                                                                                  CarTests.Answer(Of frmChlColor)(Sub() e.cmdColor.PerformClick(), Sub(c)
                                                                                                                                                      ' Colour box 7 is expected to be saved as ChlColor
                                                                                                                                                      ' 7.
                                                                                                                                                      CarTests.Raise(c.picColor7, "Click", EventArgs.Empty)
                                                                                                                                                      c.cmdOK.PerformClick()
                                                                                                                                                  End Sub)
                                                                                  e.cmdOK.PerformClick()
                                                                              End Sub)
                                               CarTests.Answer(Of frmChlDefID)(Sub() d.mnuEditTagID.PerformClick(), Sub(i)
                                                                                                                        ' The tag list is indexed by definition record, so
                                                                                                                        ' def picks channel 6's definition.
                                                                                                                        i.lstChannels.SelectedIndex = def
                                                                                                                        i.cmdOK.PerformClick()
                                                                                                                    End Sub)
                                               d.mnuClose.PerformClick()
                                           End Sub)
            ' TagID(5) is expected to hold the first 16 characters of that definition's label.
            Assert.Equal(Strings.Left(RTrim(ChannelDef(def).Label), 16), RTrim(CarTests.Cal(CurrentCar).TagID(5)))
        Finally
            SecurityLevel = level
            ' TagID(5) is put back, and the setup file is closed and opened again before
            ' ReadConfiguration runs.
            SetupData.TagID(5) = tag
            CloseSetupFile()
            OpenSetupFile()
        End Try
        ReadConfiguration()
        Dim edited = ChannelDef(tmpChannel(5).RecordNumber)
        Assert.Equal({"kPa", "250", "7"}, {RTrim(edited.Units), CStr(edited.UpperLimit), CStr(edited.ChlColor)})
        Assert.Equal("Chassis", GroupNames(9))
    End Sub

    <Fact>
    Sub OnboardMathDefinesImportsPicksSavesAndExportsChannels()
        Dim form = Boot.Start()
        ' The first enabled channel among the first 64 whose label has no space, so that it can
        ' stand as a single token in a formula.
        Dim ch = RTrim(tmpChannel.Take(64).First(Function(c) c.Enabled AndAlso Not RTrim(c.Label).Contains(" ")).Label)
        Dim import = Path.Combine(AppFolder, "Setup", "IN.TXT"), export = Path.Combine(AppFolder, "Setup", "OUT.TXT")
        File.WriteAllLines(import, {"[Export Math Channels]", "Quarter = Flow_Rate / 4"})
        CarTests.Answer(Of frmOBMath)(Sub() form.mnuOBMath.PerformClick(),
                                      Sub(d)
                                          CarTests.Answer(Of frmNewOBMath)(Sub() d.mnuDefineNew.PerformClick(), Sub(n)
                                                                                                                    ' A new channel named "Flow Rate" is saved as
                                                                                                                    ' "Flow_Rate", with the space turned into an
                                                                                                                    ' underscore.
                                                                                                                    n.txtDataIn.Text = "Flow Rate"
                                                                                                                    n.cmdOK.PerformClick()
                                                                                                                End Sub)
                                          ' Typed without spaces; it is saved and exported as "ch
                                          ' * 2".
                                          d.txtMath.Text = ch & "*2"
                                          ' Import raises the file dialog first and then the
                                          ' channel list, and they are answered in that order.
                                          DialogTests.InTurn(Sub() d.mnuImport.PerformClick(), Sub(f) CarTests.Choose(f, import), AddressOf PickAll)
                                          CarTests.Answer(Of frmChlOBMath)(Sub() d.cmdChannel.PerformClick(), Sub(c)
                                                                                                                  c.lstChannels.SelectedItem = "Quarter"
                                                                                                                  c.cmdOK.PerformClick()
                                                                                                              End Sub)
                                          ' Picking Quarter shows its imported formula.
                                          Assert.Equal("Flow_Rate / 4", d.txtMath.Text)
                                          d.mnuSave.PerformClick()
                                      End Sub)
        ' Saved lines read name[three-digit slot] = formula, in slot order.
        Assert.Equal({"[Onboard Math Definitions]", "Flow_Rate[000] = " & ch & " * 2", "Quarter[001] = Flow_Rate / 4"},
                     File.ReadAllLines(Path.Combine(AppFolder, "Math", "OBMATH.DEF")))
        Dim saved = CarTests.Cal(CurrentCar)
        Assert.All(saved.MathFunction.Take(2), Sub(m) Assert.True(m.Enabled = 1 AndAlso m.Dimensions > 0))
        ' Definition record 193 is expected to carry the name Quarter.
        Assert.Equal("Quarter", RTrim(ChannelDef(193).Label))
        CarTests.Answer(Of frmOBMath)(Sub() form.mnuOBMath.PerformClick(),
                                      Sub(d)
                                          ' A typed letter that no channel starts with empties the pick list: OK then keeps it open.
                                          CarTests.Answer(Of frmChlOBMath)(Sub() d.cmdChannel.PerformClick(), Sub(c)
                                                                                                                  CarTests.Raise(c.lstChannels, "KeyDown", New KeyEventArgs(Keys.Z))
                                                                                                                  c.cmdOK.PerformClick()
                                                                                                                  ' After Z empties the list, OK leaves the window
                                                                                                                  ' visible, so Cancel is needed to close it.
                                                                                                                  Assert.True(c.Visible)
                                                                                                                  c.cmdCancel.PerformClick()
                                                                                                              End Sub)
                                          ' Export asks for the channels first and the file
                                          ' second, the reverse of import.
                                          DialogTests.InTurn(Sub() d.mnuExport.PerformClick(), AddressOf PickAll, Sub(f) CarTests.Choose(f, export))
                                          d.mnuExit.PerformClick()
                                      End Sub)
        ' Exported lines carry no slot index.
        Assert.Equal({"[Export Math Channels]", "Flow_Rate = " & ch & " * 2", "Quarter = Flow_Rate / 4"}, File.ReadAllLines(export))
        ' A blank line in the math file takes no slot: both channels load and are saved again.
        Dim mathFile = Path.Combine(AppFolder, "Math", "OBMATH.DEF")
        ' The blank line sits between the two channels.
        File.WriteAllLines(mathFile, {"[Onboard Math Definitions]", "Flow_Rate[000] = " & ch & " * 2", "", "Quarter[001] = Flow_Rate / 4"})
        ' Reloads the math channels from the file and processes their strings before the window
        ' opens.
        LoadMathChannels()
        ProcessMathStrings()
        CarTests.Answer(Of frmOBMath)(Sub() form.mnuOBMath.PerformClick(), Sub(d) d.mnuSave.PerformClick())
        ' Both channels keep slots 000 and 001, and the blank line is gone.
        Assert.Equal({"[Onboard Math Definitions]", "Flow_Rate[000] = " & ch & " * 2", "Quarter[001] = Flow_Rate / 4"}, File.ReadAllLines(mathFile))
        ' Imported with no channel defined, the channel is shown and saved; overwritten, it shows the new formula.
        File.WriteAllLines(mathFile, {"[Onboard Math Definitions]"})
        ' A header-only file leaves no math channel defined before the import.
        LoadMathChannels()
        ProcessMathStrings()
        Dim shown As New List(Of String)
        CarTests.Answer(Of frmOBMath)(Sub() form.mnuOBMath.PerformClick(),
                                      Sub(d)
                                          File.WriteAllLines(import, {"[Export Math Channels]", "Twice = " & ch & " * 2"})
                                          DialogTests.InTurn(Sub() d.mnuImport.PerformClick(), Sub(f) CarTests.Choose(f, import), AddressOf PickAll)
                                          shown.Add(d.txtMath.Text)
                                          File.WriteAllLines(import, {"[Export Math Channels]", "Twice = " & ch & " * 3"})
                                          ' Importing the same name again raises one more prompt,
                                          ' which is answered Yes to overwrite.
                                          DialogTests.InTurn(Sub() d.mnuImport.PerformClick(), Sub(f) CarTests.Choose(f, import), AddressOf PickAll, Boot.Reply(DialogResult.Yes))
                                          shown.Add(d.txtMath.Text)
                                          d.mnuSave.PerformClick()
                                      End Sub)
        Assert.Equal({ch & " * 2", ch & " * 3"}, shown)
        ' Only Twice is saved, in slot 000, with the second formula.
        Assert.Equal({"[Onboard Math Definitions]", "Twice[000] = " & ch & " * 3"}, File.ReadAllLines(mathFile))
    End Sub
End Class
