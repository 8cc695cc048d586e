Imports System.Reflection

' The option jobs: hardware level, units, CAN bit rate and TMS type, TMS sensor registration (TMSREG.DEF),
' LCU registration (serials and download folders), the colour palette, and the window layout lock and splitters.
Public Class OptionsTests
    ''' <summary>Raises the control's event as the user's action does, through its On&lt;name&gt; method.</summary>
    Private Shared Sub Raise(c As Control, name As String)
        ' Finds the protected On<name>(EventArgs) overload by reflection and invokes it, so the
        ' control raises its event as it does for a real user; a control without that method gives
        ' Nothing and Invoke fails.
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens and closes the Channels menu, which refreshes its check marks.</summary>
    Private Shared Sub OpenChannelsMenu(form As frmMDIForm)
        ' Only opening the menu updates the check marks, so the asserts after it see the current
        ' state.
        form.mnuChannels.ShowDropDown()
        form.mnuChannels.HideDropDown()
    End Sub

    <Fact>
    Sub HardwareLevelEnablesItsChannelsAndIsCheckedInTheMenu()
        Dim form = Boot.Start()
        Try
            form.mnuLevel3.PerformClick()
            OpenChannelsMenu(form)
            Assert.Equal("Level : 3.0", form.stbMain.Items(2).Text)
            Assert.True(form.mnuLevel3.Checked AndAlso Not form.mnuLevel4.Checked)
            ' Level 3 logs analog channels 0-50 only.
            Assert.Equal({True, False}, {tmpChannel(50).Enabled, tmpChannel(51).Enabled})
        Finally
            ' Level 4 is put back even when an assert fails, since the checks after the Try expect
            ' it.
            form.mnuLevel4.PerformClick()
        End Try
        Assert.Equal(4, HardwareLevel)
        Assert.True(tmpChannel(51).Enabled)
    End Sub

    <Fact>
    Sub UnitsCanRateAndTmsTypeAreSavedToTheCarAndChecked()
        Dim form = Boot.Start()
        Try
            form.mnuMetric.PerformClick()
            form.mnuKBit250.PerformClick()
            form.mnuTMS_3.PerformClick()
            Dim saved = CarTests.Cal(CurrentCar)
            ' The three choices are saved to the car at once, without a separate Save.
            Assert.Equal({1S, 2S, 4S}, {CShort(saved.MetricUnits), CShort(saved.CANConfig), CShort(saved.TMSVersion)})
            ' With this TMS type the register menu is disabled.
            Assert.False(form.mnuTMSRegister.Enabled)
            OpenChannelsMenu(form)
            Assert.Equal({False, True, False, True, False, True}, {form.mnuImperial.Checked, form.mnuMetric.Checked, form.mnuMBit1000.Checked,
                                                                   form.mnuKBit250.Checked, form.mnuTMS_0.Checked, form.mnuTMS_3.Checked})
        Finally
            ' The Finally puts back the defaults, which the asserts below expect to read as 0.
            form.mnuImperial.PerformClick()
            form.mnuMBit1000.PerformClick()
            form.mnuTMS_0.PerformClick()
        End Try
        Dim restored = CarTests.Cal(CurrentCar)
        Assert.Equal({0S, 0S, 0S}, {CShort(restored.MetricUnits), CShort(restored.CANConfig), CShort(restored.TMSVersion)})
        Assert.True(form.mnuTMSRegister.Enabled)
    End Sub

    <Fact>
    Sub TmsRegistrationSavesSensorIdsAndBarometer()
        Dim form = Boot.Start()
        ' TMS type 0 keeps the register menu enabled, as the test before also asserts.
        form.mnuTMS_0.PerformClick()
        Dim shown As String = Nothing
        DialogTests.InTurn(Sub() form.mnuTMSRegister.PerformClick(),
                           Sub(f)
                               Dim d = DirectCast(f, frmTMSRegister)
                               d.lvwTMS.Items(5).Selected = True
                               d.lvwTMS.Items(5).Focused = True
                               ' Row 5 is selected, focused and clicked before the double-click
                               ' that opens its editor.
                               Raise(d.lvwTMS, "Click")
                               DialogTests.InTurn(Sub() Raise(d.lvwTMS, "DoubleClick"),
                                                  Sub(e)
                                                      Dim t = DirectCast(e, frmTMSEdit)
                                                      t.txtID0.Text = "12"
                                                      t.txtID1.Text = "34"
                                                      ' 300 does not fit a byte; the list and the file
                                                      ' both show 255.
                                                      t.txtID2.Text = "300"
                                                      t.txtID3.Text = "78"
                                                      t.cboType.SelectedIndex = 3
                                                      t.cboOffset.SelectedIndex = 6
                                                      t.cmdOK.PerformClick()
                                                  End Sub)
                               shown = d.lvwTMS.Items(5).SubItems(1).Text & " " & d.lvwTMS.Items(5).SubItems(2).Text
                               ' 14.7 is saved in tenths, as 147.
                               d.txtPressure.Text = "14.7"
                               d.cmdOK.PerformClick()
                           End Sub)
        Assert.Equal("012-034-255-078 R Rear", shown)
        Assert.Equal(147, CarTests.Cal(CurrentCar).TMSAmbient)
        ' Reloaded from TMSREG.DEF, so the asserts read the file, not the dialog.
        LoadTMSData()
        With tmsData(CurrentCar - 1).Data(5)
            Assert.Equal({12, 34, 255, 78, 3}, {CInt(.ID0), .ID1, .ID2, .ID3, .Type})
            Assert.Equal(130, CInt(.Offset))
        End With
        ' The file keeps this fixed size after the edit.
        Assert.Equal(128 + 10 * 512, New FileInfo(Path.Combine(Boot.AppFolder, "Setup", "TMSREG.DEF")).Length)
    End Sub

    ' A missing download folder is offered to be created; declined, the box falls back to the Sample folder. (Made
    ' here, the folder would get a literal name: Mono's MkDir does not map a C:\ path.)
    <Fact>
    Sub LcuRegistrationSavesSerialsAndDownloadFolders()
        Dim form = Boot.Start()
        Dim asked As List(Of String) = Nothing
        DialogTests.InTurn(Sub() form.mnuRegisterLCU.PerformClick(),
                           Sub(f)
                               Dim d = DirectCast(f, frmLCUPaths)
                               ' The letter is dropped; Serial3 is saved as "123".
                               d.txtLCU2.Text = "123x"
                               d.txtPath2.Text = "C:\Power to Win 9.0\Car 3"
                               ' Leaving the path box asks whether to create the missing folder;
                               ' No makes the box fall back to the Sample folder.
                               asked = DialogTests.InTurn(Sub() Raise(d.txtPath2, "Leave"), Boot.Reply(DialogResult.No))
                               d.cmdOK.PerformClick()
                           End Sub)
        Assert.Equal({"Create"}, asked)
        Assert.Equal("123", GetSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Serial"))
        Assert.Equal("C:\Power to Win 9.0\Sample", GetSetting("Power to Win 9.0\Setup\LCUs", "Serial3", "Download"))
        ' The first LCU's download folder defaults to DataDirectory.
        Assert.Equal(DataDirectory, GetSetting("Power to Win 9.0\Setup\LCUs", "Serial1", "Download"))
    End Sub

    <Fact>
    Sub PaletteColourChosenForASwatchIsSavedForTheNextStart()
        Dim form = Boot.Start()
        Dim old = ColorPalette(3)
        Try
            DialogTests.InTurn(Sub() form.mnuEditPalette.PerformClick(),
                               Sub(f)
                                   Dim d = DirectCast(f, frmEditPalette)
                                   DialogTests.InTurn(Sub() Raise(d.lblColor3, "Click"),
                                                      Sub(c)
                                                          ' The colour is set on the main form's colour dialog
                                                          ' component; setting DialogResult to OK closes it as
                                                          ' if OK were pressed.
                                                          form.CMDialog1Color.Color = Drawing.Color.Teal
                                                          c.DialogResult = DialogResult.OK
                                                      End Sub)
                                   d.cmdOK.PerformClick()
                               End Sub)
            ' Cleared before LoadColorPalette, so Teal can only come back from the saved setting.
            ColorPalette(3) = 0
            LoadColorPalette()
            Assert.Equal(Drawing.Color.Teal.ToArgb(), ColorPalette(3))
        Finally
            ' The old colour is saved back as well as restored in memory, so later starts read it
            ' again.
            SaveSetting(AppAnalysis, "UserOptions\Palette", "Color03", CStr(old))
            ColorPalette(3) = old
        End Try
    End Sub

    <Fact>
    Sub LockLayoutFixesTheSplittersWhoseMovesAreKept()
        Dim form = Boot.Start()
        ' The new distance is stored in MainSplitterSize as soon as the splitter moves.
        form.SplitMain.SplitterDistance = 240
        Assert.Equal(240, MainSplitterSize)
        form.mnuLockLayout.PerformClick()
        Assert.True(LayoutLocked AndAlso form.mnuLockLayout.Checked)
        Assert.True(form.SplitMain.IsSplitterFixed AndAlso form.SplitGraph.IsSplitterFixed)
        ' A second click unlocks both splitters and clears LayoutLocked.
        form.mnuLockLayout.PerformClick()
        Assert.False(LayoutLocked OrElse form.SplitMain.IsSplitterFixed OrElse form.SplitGraph.IsSplitterFixed)
    End Sub

    ' Exit itself (Close, then End) cannot run in the shared test program: its FormClosed handler also disposes the
    ' USB device the logger tests use. The folders it saves go through SaveDirectoryData, read at the next start.
    <Fact>
    Sub FoldersSavedAtExitAreReadAtTheNextStart()
        Boot.Start()
        Dim hex = HexDirectory
        Try
            HexDirectory = "C:\Power to Win 9.0\Firmware"
            SaveDirectoryData()
            ' Cleared so that only ReadDirectoryData can restore the value.
            HexDirectory = ""
            ReadDirectoryData()
            Assert.Equal("C:\Power to Win 9.0\Firmware", HexDirectory)
        Finally
            ' The original folder is put back and saved again, so the next start reads it
            ' unchanged.
            HexDirectory = hex
            SaveDirectoryData()
        End Try
    End Sub
End Class
