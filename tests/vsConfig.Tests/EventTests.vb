' The jobs that only the controls' own events reach: the per-channel editors of the engine logbook and of the
' tell-tales (a click and a double-click on a list row), the telemetry rate dialog, and the dashes' time format.
Public Class EventTests
    ''' <summary>Selects row n of the list, clicks it and double-clicks it; the editor that opens is answered by
    ''' edit.</summary>
    Private Shared Sub EditRow(Of T As Form)(list As ListView, n As Integer, edit As Action(Of T))
        list.Items(n).Selected = True
        list.Items(n).Focused = True
        ' The row is both selected and focused before the Click, so the list's handlers find row n
        ' whichever of the two they read; the Click comes first, as it does in a real
        ' double-click.
        CarTests.Raise(list, "Click", EventArgs.Empty)
        ' The double-click goes through CarTests.Answer because it opens the modal editor of type
        ' T, which edit fills in and closes from inside.
        CarTests.Answer(Of T)(Sub() CarTests.Raise(list, "DoubleClick", EventArgs.Empty), edit)
    End Sub

    ''' <summary>Picks a channel other than the one shown; returns its label.</summary>
    Private Shared Function OtherChannel(cbo As ComboBox) As String
        ' Index 1 becomes 2 and any other index becomes 1, so the new pick always differs from the
        ' one shown.
        cbo.SelectedIndex = If(cbo.SelectedIndex = 1, 2, 1)
        ' Trailing blanks are trimmed so the text compares equal to the RTrim'd channel labels in
        ' the asserts.
        Return RTrim(cbo.Text)
    End Function

    <Fact>
    Sub LogbookRowEditsItsChannelLimitAndModeAndSaveWritesThem()
        ' Both are filled inside the nested lambdas and only checked after the dialogs have
        ' closed.
        Dim chosen As String = Nothing, shown As String = Nothing
        CarTests.Answer(Of frmLogBook)(Sub() Boot.Start().mnuEngineLogbook.PerformClick(),
                              Sub(d)
                                  EditRow(Of frmLogEdit)(d.lvwLogBook, 2, Sub(e)
                                                                              chosen = OtherChannel(e.cboChannel)
                                                                              e.txtLimit.Text = "12.5"
                                                                              e.optUnder.Checked = True
                                                                              e.cmdOK.PerformClick()
                                                                          End Sub)
                                  ' Read after the editor closes and before Save, so it proves the
                                  ' list row shows the new channel at once, not only after a
                                  ' reload.
                                  shown = d.lvwLogBook.Items(2).Text
                                  d.cmdSave.PerformClick()
                              End Sub)
        ' The current car's setup as the Save wrote it, not the copy in memory.
        Dim saved = CarTests.Cal(CurrentCar).LogBook(2)
        Assert.Equal(chosen, shown)
        ' The stored channel number is mapped back through tmpChannel to a label, so it matches
        ' the name picked in the editor.
        Assert.Equal(chosen, RTrim(tmpChannel(saved.Channel).Label))
        ' 12.5 is exact in binary, so comparing it as a Single is exact.
        Assert.Equal(12.5!, saved.Limit)
        ' Masks bit 1 only, which the Under option sets; the other bits of Config_Renamed are not
        ' checked.
        Assert.Equal(1, saved.Config_Renamed And 1)
    End Sub

    <Fact>
    Sub TellTaleRowEditsItsChannelAndSaveWritesItAndItsMaxChannel()
        Dim chosen As String = Nothing
        CarTests.Answer(Of frmTelltales)(Sub() Boot.Start().mnuTellTales.PerformClick(),
                                Sub(d)
                                    ' Row 3 gets a new channel, an RPM and both Max and Enable;
                                    ' row 4 is used for the falling-channel case below.
                                    EditRow(Of frmChlTelltale)(d.lvwTell, 3, Sub(e)
                                                                                 chosen = OtherChannel(e.cboChannel)
                                                                                 e.txtRPM.Text = "6000"
                                                                                 e.optMax.Checked = True
                                                                                 e.chkEnable.Checked = True
                                                                                 e.cmdOK.PerformClick()
                                                                             End Sub)
                                    ' Extended ECU channel 255 with a falling calibration is marked as falling (bit 2).
                                    SetupData.ECUExp(31).EScale = -1
                                    EditRow(Of frmChlTelltale)(d.lvwTell, 4, Sub(e)
                                                                                 ' The channel is chosen by its label, so the combo
                                                                                 ' must list extended channel 255.
                                                                                 e.cboChannel.SelectedItem = tmpChannel(255).Label
                                                                                 e.cmdOK.PerformClick()
                                                                             End Sub)
                                    d.cmdSave.PerformClick()
                                End Sub)
        ' Row 4 must hold channel 255 with bit 2 set, because ECUExp(31) was given a negative
        ' scale just before.
        Assert.Equal({255, 2}, {CInt(CarTests.Cal(CurrentCar).Telltales(4).Channel), CarTests.Cal(CurrentCar).Telltales(4).Config_Renamed And 2})
        Dim saved = CarTests.Cal(CurrentCar).Telltales(3)
        Assert.Equal(chosen, RTrim(tmpChannel(saved.Channel).Label))
        ' CInt lets the Integer 6000 compare with EnableRPM whatever its numeric type.
        Assert.Equal(6000, CInt(saved.EnableRPM))
        ' Masking with 129 checks bits 1 and 128 together; both must be set after Max and Enable
        ' are chosen.
        Assert.Equal(129, saved.Config_Renamed And 129)
        ' The save also gives channel 115 a label built from the chosen channel's name plus " -
        ' Max".
        Assert.Equal(chosen & " - Max", RTrim(tmpChannel(115).Label))
    End Sub

    <Fact>
    Sub TelemetryRateDialogShowsTheSavedRateOfTheClickedChannel()
        Dim shown As New List(Of String)
        ' Opens the rate dialog for grid row n, notes the rate it shows, then picks rate (or cancels on Nothing).
        Dim rate = Sub(d As frmMRTelem, n As Integer, pick As String)
                       ' Any old selection is cleared so that only cell (1, n) is selected when
                       ' CellClick is raised with the same coordinates.
                       d.DGMaps.ClearSelection()
                       d.DGMaps(1, n).Selected = True
                       CarTests.Raise(d.DGMaps, "CellClick", New DataGridViewCellEventArgs(1, n))
                       CarTests.Answer(Of frmTelemRates)(Sub() d.mnuEditRates.PerformClick(),
                                                Sub(r)
                                                    ' Only the radio buttons in _fraRates_2 are searched
                                                    ' for the current and the picked rate.
                                                    Dim opts = r._fraRates_2.Controls.OfType(Of RadioButton)()
                                                    ' Single throws unless exactly one rate is checked,
                                                    ' so the dialog must always show a rate.
                                                    shown.Add(opts.Single(Function(o) o.Checked).Text)
                                                    ' With Nothing the dialog is cancelled and the
                                                    ' lambda returns before any rate is picked.
                                                    If pick Is Nothing Then r.cmdCancel.PerformClick() : Return
                                                    ' pick must match the text of exactly one button, or
                                                    ' Single throws.
                                                    opts.Single(Function(o) o.Text = pick).Checked = True
                                                    r.cmdOK.PerformClick()
                                                End Sub)
                   End Sub
        CarTests.Answer(Of frmMRTelem)(Sub() Boot.Start().mnuTelemetry.PerformClick(),
                              Sub(d)
                                  ' Rows 0 and 1 get different rates, so after the reopen row 0
                                  ' can show 50Hz only if each row's rate was saved separately.
                                  rate(d, 0, "50Hz")
                                  rate(d, 1, "2Hz")
                                  d.cmdSave.PerformClick()
                              End Sub)
        SetupData = CarTests.Cal(CurrentCar) ' the reopened window reads what the save wrote
        CarTests.Answer(Of frmMRTelem)(Sub() Main.mnuTelemetry.PerformClick(),
                              Sub(d)
                                  ' This third call adds shown(2), the rate that row 0 shows in
                                  ' the reopened window; shown(0) and shown(1) came from the first
                                  ' window.
                                  rate(d, 0, Nothing)
                                  ' Cancel closes the second window without saving anything.
                                  d.cmdCancel.PerformClick()
                              End Sub)
        Assert.Equal("50Hz", shown(2))
    End Sub

    <Fact>
    Sub DashEditorsSaveTheTimeFormatPickedFromTheirMenu()
        Dim main = Boot.Start()
        ' Starts at 1 so that the LCD's Truncated choice must change the value; the asserts expect
        ' Truncated to save 0 and Standard to save 1.
        SetupData.TimeFormat = 1
        CarTests.Answer(Of frmLCDDisplay)(Sub() main.LCDDashToolStripMenuItem.PerformClick(),
                                 Sub(d)
                                     d.mnuTruncated.PerformClick()
                                     d.cmdSave.PerformClick()
                                 End Sub)
        ' Read now, because the LED editor saves into the same TimeFormat field and would
        ' overwrite it.
        Dim lcd = CarTests.Cal(CurrentCar).TimeFormat
        CarTests.Answer(Of frmLEDDisplay)(Sub() main.LEDDashToolStripMenuItem.PerformClick(),
                                 Sub(d)
                                     d.mnuStandard.PerformClick()
                                     d.cmdSave.PerformClick()
                                 End Sub)
        Assert.Equal(0, CInt(lcd))
        Assert.Equal(1, CInt(CarTests.Cal(CurrentCar).TimeFormat))
    End Sub
End Class
