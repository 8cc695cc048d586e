Imports System.Reflection

' The car jobs: choosing, adding and deleting cars, exporting and importing a setup, copying a setup section to
' another car, printing the setup and the setup sheet.
Public Class CarTests
    ''' <summary>The setup record of car n as its .Cal file holds it.</summary>
    Friend Shared Function Cal(n As Integer) As SetupRecord
        ' Initializes the record before reading so that FileGet gets its fixed-length strings and
        ' arrays in the sizes the .Cal layout needs, then reads it from the file's first byte.
        Dim r As SetupRecord
        r.Initialize()
        Dim f = FreeFile()
        FileOpen(f, SetupDirectory & "\@LCU" & n & ".Cal", OpenMode.Binary, OpenAccess.Read)
        FileGet(f, r)
        FileClose(f)
        Return r
    End Function

    ''' <summary>Raises the event as the user's action does, through its On&lt;name&gt; method.</summary>
    Friend Shared Sub Raise(c As Object, name As String, e As EventArgs)
        ' Finds the protected On<name> method whose single parameter is exactly the argument's
        ' runtime type, so a TreeNodeMouseClickEventArgs picks
        ' OnNodeMouseClick(TreeNodeMouseClickEventArgs); if no such method exists, GetMethod gives
        ' Nothing and the Invoke throws.
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Runs action while the newest modal window of type T that it opens is answered by reply; a
    ''' failure inside reply closes the window and is thrown here. Returns the window's title.</summary>
    Friend Shared Function Answer(Of T As Form)(action As Action, reply As Action(Of T)) As String
        Dim failure As Exception = Nothing, title As String = Nothing
        ' The timer ticks on the UI thread, so it still fires while action sits inside the modal
        ' window's message loop; a 50 ms poll waits until the window is shown.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If f Is Nothing Then Return
                                   ' Stopped before replying, so only the first matching window is
                                   ' answered and a reply that opens another window does not
                                   ' re-enter this handler.
                                   timer.Stop()
                                   title = f.Text
                                   Try
                                       reply(f)
                                   Catch ex As Exception
                                       failure = ex
                                       ' Closing the window lets the modal call inside action
                                       ' return, so the failure is stored and thrown only once
                                       ' action has finished.
                                       f.Close()
                                   End Try
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Disposed even when action throws, so a stray tick cannot answer a window belonging
            ' to a later test.
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        ' Nothing if no matching modal window appeared while action ran.
        Return title
    End Function

    ''' <summary>Answers a file dialog as the user does: types the file's name and presses its Open or Save
    ''' button.</summary>
    Friend Shared Sub Choose(f As Form, file As String)
        ' The file-name box is taken as the first combo box with the DropDown style, which the
        ' other combo boxes on the dialog do not have.
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        ' Removing '&' lets "&Open" or "&Save" match by its plain text.
        f.Controls.OfType(Of Button)().First(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", ""))).PerformClick()
    End Sub

    Private Shared Function CarFile(n As Integer) As String
        Return Path.Combine(AppFolder, "Setup", "@LCU" & n & ".Cal")
    End Function

    ''' <summary>Runs test with the given cars added as copies of car 1, then removes them and reopens car 1.</summary>
    Private Shared Sub WithCars(test As Action(Of frmMDIForm), ParamArray cars() As Integer)
        Dim form = Boot.Start()
        For Each n In cars
            File.Copy(CarFile(1), CarFile(n))
        Next
        ' Rereads the car list, so the copied files appear as cars before test runs.
        LoadCarData()
        Try
            test(form)
        Finally
            ' Every car number from 2 to 10 is removed whatever was added, and File.Delete ignores
            ' files that do not exist; car 1 is then reopened so later tests start from it.
            For n = 2 To 10
                File.Delete(CarFile(n))
            Next
            CurrentCar = 1
            LoadCarData()
        End Try
    End Sub

    <Fact>
    Sub ChoosingTheCurrentCarOpensItsSetupAndRemembersIt()
        WithCars(Sub(form)
                     ' With only cars 1 and 3 present, the second node under the tree's root is
                     ' car 3, which the assertions below expect to become current.
                     Answer(Of frmCurrentCar)(Sub() form.ToolStripButton1.PerformClick(),
                                              Sub(d)
                                                  Raise(d.tvwChannels, "NodeMouseClick", New TreeNodeMouseClickEventArgs(d.tvwChannels.Nodes(0).Nodes(1), MouseButtons.Left, 1, 0, 0))
                                                  d.cmdOK.PerformClick()
                                              End Sub)
                     Assert.Equal(3, CInt(CurrentCar))
                     Assert.EndsWith("@LCU3.Cal", SetupFileName)
                     Assert.Equal("3", GetSetting("Power to Win 9.0\Setup", "Hardware", "CurrentCar"))
                     Assert.StartsWith("Car 03 - ", form.tvwChannels.Nodes(0).Nodes(0).Text)
                     ' Setting the index raises the combo box's selection change, which switches
                     ' the current car back to car 1 without a dialog.
                     form.cboCar.SelectedIndex = 0
                     Assert.Equal(1, CInt(CurrentCar))
                     Assert.EndsWith("@LCU1.Cal", SetupFileName)
                 End Sub, 3)
    End Sub

    <Fact>
    Sub AddNewCarCreatesTheNextCarFromCar1UnderItsNameAndDriver()
        WithCars(Sub(form)
                     ' No extra cars exist, so the next free number is 2, which the dialog shows
                     ' in its title.
                     Assert.Equal("Add New Car 02", Answer(Of frmCreateCar)(Sub() form.mnuAddNewFile.PerformClick(),
                                                                            Sub(d)
                                                                                d.txtName.Text = "Rookie"
                                                                                d.txtDriver.Text = "Ann"
                                                                                d.cmdOK.PerformClick()
                                                                            End Sub))
                     Dim car2 = Cal(2)
                     Assert.Equal({"Rookie", "Ann", RTrim(Cal(1).EngineName)}, {RTrim(car2.CarName), RTrim(car2.Driver), RTrim(car2.EngineName)})
                     Assert.Contains("Car 02 - Rookie - Ann", form.cboCar.Items.Cast(Of String))
                 End Sub)
    End Sub

    <Fact>
    Sub DeleteCarRemovesTheCurrentCarButNeverCar1()
        WithCars(Sub(form)
                     ' Index 1 is car 2, the only added car, so the first deletion confirms and
                     ' falls back to car 1.
                     form.cboCar.SelectedIndex = 1
                     Assert.Equal("Delete Car", Answer(Of Form)(Sub() form.mnuDeleteCar.PerformClick(), Boot.Reply(DialogResult.Yes)))
                     Assert.False(File.Exists(CarFile(2)))
                     Assert.Equal(1, CInt(CurrentCar))
                     Assert.Equal(1, form.cboCar.Items.Count)
                     ' With car 1 current, a different message appears and is only acknowledged;
                     ' the assertion after it shows car 1's file stays.
                     Assert.Equal("Delete Current Car", Answer(Of Form)(Sub() form.mnuDeleteCar.PerformClick(), Boot.Reply(DialogResult.OK)))
                     Assert.True(File.Exists(CarFile(1)))
                     ' Deleting the only car file left empties the list.
                     File.Copy(CarFile(1), CarFile(2))
                     LoadCarData()
                     form.cboCar.SelectedIndex = 1
                     ' Moving car 1's file aside leaves car 2 as the only car file, so deleting it
                     ' leaves no cars; the Finally puts car 1 back for later tests.
                     File.Move(CarFile(1), CarFile(1) & ".kept")
                     Try
                         Answer(Of Form)(Sub() form.mnuDeleteCar.PerformClick(), Boot.Reply(DialogResult.Yes))
                         Assert.Equal(0, form.cboCar.Items.Count)
                     Finally
                         File.Move(CarFile(1) & ".kept", CarFile(1))
                     End Try
                 End Sub, 2)
    End Sub

    <Fact>
    Sub ExportedSetupImportsBackIntoTheCar()
        Dim form = Boot.Start()
        Dim stp = Path.Combine(AppFolder, "Libs", "Export.STP"), driver = SetupData.Driver
        Assert.Equal("Export Setup", Answer(Of Form)(Sub() form.mnuSaveAs.PerformClick(), Sub(f) Choose(f, stp)))
        ' The export is compared byte for byte with the car's .Cal file, so it is a plain copy of
        ' the setup record.
        Assert.Equal(File.ReadAllBytes(CarFile(1)), File.ReadAllBytes(stp))
        Assert.True(form.mnuImport.Enabled)
        ' The driver is changed and the file closed so that the import has something to undo; the
        ' driver and byte checks afterwards show it restored the exported setup.
        SetupData.Driver = "Someone else"
        CloseSetupFile()
        Assert.Equal("Import Setup", Answer(Of Form)(Sub() form.mnuImport.PerformClick(), Sub(f) Choose(f, stp)))
        Assert.Equal(File.ReadAllBytes(stp), File.ReadAllBytes(CarFile(1)))
        Assert.Equal(RTrim(driver), RTrim(SetupData.Driver))
    End Sub

    <Fact>
    Sub CopiedAlarmsPasteIntoAnotherCar()
        WithCars(Sub(form)
                     Dim section = Function() form.tvwChannels.Nodes(0).Nodes(0).Nodes(IDALARMS)
                     SetupData.Alarms(5).Threshold = 77.5
                     CloseSetupFile()
                     ' The right click selects the alarm section of car 1's setup as the one the
                     ' copy command takes.
                     Raise(form.tvwChannels, "NodeMouseClick", New TreeNodeMouseClickEventArgs(section(), MouseButtons.Right, 1, 0, 0))
                     form.mnuCopySetup.PerformClick()
                     form.cboCar.SelectedIndex = 1
                     Raise(form.tvwChannels, "NodeMouseClick", New TreeNodeMouseClickEventArgs(section(), MouseButtons.Right, 1, 0, 0))
                     ' Opening is raised by hand because the menu is never shown here, and that
                     ' handler is what enables Paste.
                     Raise(form.mnuSetups, "Opening", New ComponentModel.CancelEventArgs())
                     Assert.True(form.mnuPasteSetup.Enabled)
                     form.mnuPasteSetup.PerformClick()
                     ' 77.5! is a Single literal, matching the stored threshold's type, so the
                     ' comparison is exact.
                     Assert.Equal(77.5!, Cal(2).Alarms(5).Threshold)
                 End Sub, 2)
    End Sub

    ''' <summary>No printer exists here, and Mono's PrintDocument.Print (mnuPrint_Click) refuses to start without
    ''' one, so the pages are drawn on a bitmap through the document's own PrintPage event, as Print raises it.</summary>
    <Fact>
    Sub PrintSetupDrawsFourPages()
        Dim form = Boot.Start()
        ' Reset so the first PrintPage event draws page one.
        PageNumber = 0
        Dim pages = 0, e As Drawing.Printing.PrintPageEventArgs
        Using page As New Drawing.Bitmap(850, 1100), g = Drawing.Graphics.FromImage(page)
            ' Repeats PrintPage with a fresh event argument each time until the handler leaves
            ' HasMorePages False, as Print does; an 850 by 1100 area is a letter page in
            ' hundredths of an inch.
            Do
                e = New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(0, 0, 850, 1100), New Drawing.Rectangle(0, 0, 850, 1100), Nothing)
                Raise(form.PrintDocument1, "PrintPage", e)
                pages += 1
            Loop While e.HasMorePages
        End Using
        Assert.Equal(4, pages)
    End Sub

    <Fact>
    Sub SetupSheetSavesItsRows()
        Dim form = Boot.Start()
        Answer(Of frmSetup)(Sub() form.SetupSheetToolStripMenuItem.PerformClick(), Sub(d)
                                                                                      ' Column 1 holds the values; rows 11 and 13 are the
                                                                                      ' weather conditions and the temperature, as the
                                                                                      ' assertions below read them back.
                                                                                      d.DGView.Item(1, 11).Value = "Sunny"
                                                                                      d.DGView.Item(1, 13).Value = "21.5"
                                                                                      d.cmdOK.PerformClick()
                                                                                  End Sub)
        Assert.Equal("Sunny", RTrim(Cal(1).Weather.Conditions))
        ' The temperature is stored in hundredths: "21.5" becomes 21.5 × 100 = 2150.
        Assert.Equal(2150, CInt(Cal(1).Weather.Temperature))
    End Sub
End Class
