' The file and application jobs with their dialogs: converting .ASC and .CSV logs to .CNV and editing the
' conversion name map, About, the licence agreement, user login and the setup password.
Public Class DialogTests
    ''' <summary>Runs action while the modal windows it opens one after another are answered in turn; a failure
    ''' inside an answer closes that window and is thrown here. Returns the windows' titles.</summary>
    Friend Shared Function InTurn(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim titles As New List(Of String), last As Form = Nothing, failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   If last IsNot Nothing Then Return
                                   Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal AndAlso o.Visible)
                                   If f Is Nothing Then Return
                                   If titles.Count = answers.Length Then
                                       failure = If(failure, New Exception("Unexpected window: " & f.Text))
                                       f.Close()
                                       Return
                                   End If
                                   last = f
                                   AddHandler f.VisibleChanged, Sub() If last Is f AndAlso Not f.Visible Then last = Nothing
                                   titles.Add(f.Text)
                                   Try
                                       answers(titles.Count - 1)(f)
                                   Catch ex As Exception
                                       failure = If(failure, ex)
                                       f.Close()
                                   End Try
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return titles
    End Function

    ''' <summary>Answers a file dialog as the user does: types the file's name and presses Open.</summary>
    Private Shared Function Choose(file As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Answers the converter's channel dialog with the definition named label ("" for a new one) and
    ''' the sample rate named rate.</summary>
    Private Shared Function MapTo(label As String, rate As String) As Action(Of Form)
        Return Sub(f)
                   Dim d = DirectCast(f, frmConvert)
                   d.lstChannels.SelectedIndex = If(label = "", 0, d.lstChannels.FindStringExact(label))
                   d.cboRate.SelectedIndex = d.cboRate.FindStringExact(rate)
                   d.cmdOK.PerformClick()
               End Sub
    End Function

    ''' <summary>Checks a .CNV as calbeRa's outing reader takes it (modAnalysis ProcessHeader, CalcChannelRanges,
    ''' ProcessChannels): one channel whose tag names a definition, its rate index and byte span as the
    ''' addresses give it, and its samples from byte 16385 on.</summary>
    Private Shared Sub AssertCnv(cnv As String, rate As Byte, values As Single(), lapTime As Integer)
        Dim h As SetupRecord
        h.Initialize()
        Dim read(values.Length - 1) As Single
        Dim f = FreeFile()
        FileOpen(f, cnv, OpenMode.Binary, OpenAccess.Read)
        FileGet(f, h)
        FileGet(f, read, 16385)
        FileClose(f)
        Dim s = h.SampleRate(0)
        Assert.Equal(1, h.StandardChannels)
        Assert.Equal("Speed", RTrim(h.TagID(s.ChannelID)))
        Assert.Equal({rate, 4}, {s.SampleRate, s.DataLength})
        Assert.Equal(values.Length * 4, (CVInt(s.CurrentExtAddress) - CVInt(s.StartExtAddress)) * 16384 + CVInt(s.CurrentAddress) - CVInt(s.StartAddress))
        Assert.Equal(values, read)
        Assert.Equal(16384 + values.Length * 4, FileLen(cnv))
        Assert.Equal(lapTime, h.LapTimes(0)) ' in milliseconds
    End Sub

    ''' <summary>Writes a log file with Windows line ends, as the loggers' PC software writes them.</summary>
    Private Shared Sub WriteLog(file As String, lines As IEnumerable(Of String))
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    Private Shared Sub ForgetNameMap()
        If GetAllSettings("Power to Win 9.0\Setup", "Convert") IsNot Nothing Then DeleteSetting("Power to Win 9.0\Setup", "Convert")
    End Sub

    <Fact>
    Sub AscAndCsvLogsConvertToCnvFilesTheOutingReaderTakes()
        Dim form = Boot.Start()
        Dim data = Path.Combine(Boot.AppFolder, "Data"), dsc = Path.Combine(Boot.AppFolder, "Setup", "CHANNEL.DSC")
        Dim csvLogs = Path.Combine(data, "csv logs")
        Dim defs = File.ReadAllBytes(dsc)
        ForgetNameMap()
        Try
            WriteLog(Path.Combine(data, "run.ASC"), {"1,", "2,", "Setup 9.0,", "0,", "4,", "Practice,", "Car 7,", "Track,", "Elapsed Time,Speed,", "s,mph"}.
                               Concat(Enumerable.Range(0, 40).Select(Function(i) (i / 10).ToString("0.0") & "," & (20 + i))))
            ' Both names are new: Elapsed Time becomes a new definition, Speed takes the existing one at 5 Hz, so every
            ' second row of the 10 Hz file is kept.
            Dim titles = InTurn(Sub() form.mnuConvert_0.PerformClick(), Choose(Path.Combine(data, "run.ASC")), MapTo("", "10Hz"), MapTo("Speed", "5Hz"))
            Assert.Equal({"Import ASC", "Select Channel", "Select Channel"}, titles)
            AssertCnv(Path.Combine(data, "run.CNV"), 7, Enumerable.Range(0, 20).Select(Function(i) CSng(20 + 2 * i)).ToArray(), 4000)
            Assert.Equal("Elapsed Time", RTrim(ChannelDef(DefRecordCount - 1).Label))

            ' The CSV's Speed column is now in the name map, so only the file is asked for; the rate is the file's (10 Hz).
            ' Its output goes beside it, though the folder's name holds "csv" too.
            Directory.CreateDirectory(csvLogs)
            WriteLog(Path.Combine(csvLogs, "log.csv"), {"Log", "Logger", "Driver X", "2020-01-02 10:00", "-", "Scan Rate(Hz): 10", "-", "-", "Note 1", "Note 2", "-",
                               "Scan#,Scan Time,Speed", "1,0.0,31", "2,0.1,32", "3,0.2,33"})
            titles = InTurn(Sub() form.mnuConvert_1.PerformClick(), Choose(Path.Combine(csvLogs, "log.csv")))
            Assert.Equal({"Import CSV"}, titles)
            AssertCnv(Path.Combine(csvLogs, "log.CNV"), 6, {31, 32, 33}, 300)

            ' An ASC log of more rows than a Short counts (33000 at 10 Hz) converts too.
            WriteLog(Path.Combine(data, "long.ASC"), {"1,", "2,", "Setup 9.0,", "0,", "3300,", "Practice,", "Car 7,", "Track,", "Elapsed Time,Speed,", "s,mph"}.
                               Concat(Enumerable.Range(0, 33000).Select(Function(i) (i / 10).ToString("0.0") & "," & i)))
            Assert.Equal({"Import ASC"}, InTurn(Sub() form.mnuConvert_0.PerformClick(), Choose(Path.Combine(data, "long.ASC"))))
            AssertCnv(Path.Combine(data, "long.CNV"), 7, Enumerable.Range(0, 16500).Select(Function(i) CSng(2 * i)).ToArray(), 3300000)
        Finally
            File.Delete(Path.Combine(data, "long.ASC"))
            File.Delete(Path.Combine(data, "long.CNV"))
            If Directory.Exists(csvLogs) Then Directory.Delete(csvLogs, True)
            File.WriteAllBytes(dsc, defs)
            ReadConfiguration()
            ForgetNameMap()
        End Try
    End Sub

    <Fact>
    Sub NameMapEditorChangesAndAddsNamesTheConverterReads()
        Dim form = Boot.Start()
        ForgetNameMap()
        SaveSetting("Power to Win 9.0\Setup", "Convert", "Oil P", "Oil Pressure, 0.1")
        Dim rows As String = Nothing
        Try
            InTurn(Sub() form.mnuEditConvert.PerformClick(),
                   Sub(f)
                       Dim d = DirectCast(f, frmEditConvert)
                       ' Edit the first row (selected when the list opens), then create a new one; each in frmNewConvert.
                       InTurn(Sub() d.mnuEditor.PerformClick(), Sub(n)
                                                                    CType(n, frmNewConvert).txtRate.Text = "0.05"
                                                                    CType(n, frmNewConvert).cmdOK.PerformClick()
                                                                End Sub)
                       InTurn(Sub() d.mnuCreate.PerformClick(), Sub(n)
                                                                    Dim c = DirectCast(n, frmNewConvert)
                                                                    c.txtSource.Text = "Eng Spd"
                                                                    c.txtChannel.Text = "RPM"
                                                                    c.cmdOK.PerformClick()
                                                                End Sub)
                       rows = String.Join(";", d.lvwConvert.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
                       d.mnuSave.PerformClick()
                   End Sub)
            Assert.Equal("Oil P|Oil Pressure|0.05;Eng Spd|RPM|0.1", rows)
            Assert.Equal("RPM", ConvertedName("Eng Spd"))
            Assert.Equal(0.1!, NumericValue)
            Assert.Equal("Oil Pressure", ConvertedName("Oil P"))
            Assert.Equal(0.05!, NumericValue)
        Finally
            ForgetNameMap()
        End Try
    End Sub

    <Fact>
    Sub AboutListsTheInstalledModulesAndTheLicenceAndShowsTheAgreement()
        Dim form = Boot.Start(), exe = Path.Combine(Boot.AppFolder, "vsConfig.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vsConfig.exe"), exe, True)
        Dim modules As String() = Nothing, licence As String = Nothing, agreement As String = Nothing
        Dim titles = InTurn(Sub() form.mnuAbout.PerformClick(),
                            Sub(f)
                                Dim d = DirectCast(f, frmAbout)
                                modules = d.lvwModules.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(3).Text).ToArray()
                                licence = d.lvwLicense.Items(0).SubItems(1).Text
                                InTurn(Sub() d.cmdLicense.PerformClick(), Sub(l)
                                                                              agreement = CType(l, frmLicense).txtLicense.Text
                                                                              l.Close()
                                                                          End Sub)
                                d.cmdOK.PerformClick()
                            End Sub)
        Dim written = File.GetLastWriteTime(exe)
        File.Delete(exe)
        Assert.StartsWith("About ", titles.Single())
        ' Its version stays blank here: Mono's FileVersionInfo does not map the C:\ path.
        Assert.Contains("vsConfig.exe|" & CStr(written), modules)
        Assert.StartsWith("License ID: ", licence)
        Assert.StartsWith("ELVENO TECHNOLOGY INC. END-USER LICENSE AGREEMENT", agreement)
    End Sub

    <Fact>
    Sub LicenceAgreementIsAskedAtStartUntilAccepted()
        Boot.Start()
        SaveSetting("Power to Win 9.0", "Install", "EULA", "False")
        Dim accepted(2) As Boolean
        ' Declined the program ends; accepted it is remembered and not asked again.
        Assert.Equal({"License Agreement"}, InTurn(Sub() accepted(0) = CheckEULA(), Sub(f) CType(f, frmLicense).cmdCancel.PerformClick()))
        Assert.Equal("False", GetSetting("Power to Win 9.0", "Install", "EULA"))
        Assert.Equal({"License Agreement"}, InTurn(Sub() accepted(1) = CheckEULA(), Sub(f) CType(f, frmLicense).cmdOK.PerformClick()))
        Assert.Equal("True", GetSetting("Power to Win 9.0", "Install", "EULA"))
        Assert.Empty(InTurn(Sub() accepted(2) = CheckEULA()))
        Assert.Equal({False, True, True}, accepted)
    End Sub

    <Fact>
    Sub LoginChecksThePasswordAndEnablesTheGuardedItems()
        Dim form = Boot.Start()
        Dim guarded = {form.mnuExtractSetup, form.mnuReadWriteData, form.mnuInitializeLCU}
        Dim refused As List(Of String) = Nothing, cleared As String = Nothing
        Try
            InTurn(Sub() form.mnuPassword.PerformClick(),
                   Sub(f)
                       Dim d = DirectCast(f, frmLogin)
                       d.cboName.SelectedIndex = Security.efitechnician
                       d.txtPassword.Text = "wrong"
                       refused = InTurn(Sub() d.cmdOK.PerformClick(), Boot.Reply(DialogResult.OK))
                       cleared = d.txtPassword.Text
                       d.txtPassword.Text = EFIPASSWORD
                       d.cmdOK.PerformClick()
                   End Sub)
            Assert.Equal({"Login"}, refused)
            Assert.Equal("", cleared)
            Assert.Equal(Security.efitechnician, CType(SecurityLevel, Security))
            Assert.All(guarded, Sub(m) Assert.True(m.Enabled))
        Finally
            SecurityLevel = Security.anyone
            Array.ForEach(guarded, Sub(m) m.Enabled = False)
        End Try
    End Sub

    ' EncryptPassword and ExtractPassword use different keys (placeholders for a hidden one), so a new password
    ' cannot be read back here; the job shows that the old one is checked and the new bytes are stored.
    <Fact>
    Sub ChangePasswordChecksTheOldOneAndStoresTheNewBytes()
        Dim form = Boot.Start()
        Dim before = CType(SetupData.Password.Clone(), Byte()), afterRefusals As Byte() = Nothing
        Dim refusals As New List(Of String)
        InTurn(Sub() form.mnuChangePassword.PerformClick(),
               Sub(f)
                   Dim d = DirectCast(f, frmSetPassword)
                   d.txtOld.Text = "not it"
                   d.txtNew.Text = "pit2"
                   d.txtConfirm.Text = "pit2"
                   refusals.AddRange(InTurn(Sub() d.cmdOK.PerformClick(), Boot.Reply(DialogResult.OK)))
                   d.txtOld.Text = RTrim(ExtractPassword())
                   d.txtConfirm.Text = "pit3"
                   refusals.AddRange(InTurn(Sub() d.cmdOK.PerformClick(), Boot.Reply(DialogResult.OK)))
                   afterRefusals = CType(SetupData.Password.Clone(), Byte())
                   d.txtConfirm.Text = "pit2"
                   d.cmdOK.PerformClick()
               End Sub)
        Assert.Equal({"Change Password", "Change Password"}, refusals)
        Assert.Equal(before, afterRefusals)
        Assert.NotEqual(before, SetupData.Password)
        Assert.Equal(SetupData.Password, CarTests.Cal(CurrentCar).Password)
    End Sub
End Class
