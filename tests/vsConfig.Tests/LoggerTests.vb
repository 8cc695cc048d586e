' The logger jobs over USB, against the simulated logger (stubs/LoggerDevice): its memory file holds the
' device's address space (0-FFFFH), then its RAM in 16 KB banks from 10000H, bank 0 being the header.
Imports System.Threading

Public Class LoggerTests
    Implements IDisposable

    Const HDR = &H10000 ' the header (RAM bank 0) in the memory file
    Private ReadOnly Mem As String = Path.Combine(Boot.Root, "logger.mem")
    ''' <summary>
    ''' xUnit builds a new instance for each test, so the constructor and Dispose run around every
    ''' test and each test gets its own form from Boot.Start.
    ''' </summary>
    Private ReadOnly form As frmMDIForm = Boot.Start()

    ' Each test starts with a blank logger on the USB, opened by the program's own poll (Timer1_Tick), and with
    ' no earlier download: a download's name changes once a second and Binary mode does not truncate the file.
    Sub New()
        For Each dat In Directory.GetFiles(Path.Combine(Boot.AppFolder, "Data"), "*.DAT")
            File.Delete(dat)
        Next
        ' An empty memory file is the blank logger; Poke grows it as offsets are written.
        File.WriteAllBytes(Mem, New Byte() {})
        ' Waits until the program's own poll has found the device and opened it.
        Pump(Function() USBConnected AndAlso UsbDevice.Instance.IsOpen)
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Removing the memory file takes the simulated logger off the USB, and the wait leaves the
        ' program disconnected before the next test starts.
        File.Delete(Mem)
        Pump(Function() Not USBConnected)
    End Sub

    Private Shared Sub Pump(done As Func(Of Boolean))
        Dim t = Environment.TickCount
        ' Application.DoEvents lets the form's timers run on the test thread while the condition
        ' is polled every 10 ms; after 10 s the test fails.
        Do Until done()
            Assert.True(Environment.TickCount - t < 10000, "timed out")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Poke(offset As Integer, ParamArray values() As Integer)
        Using f = File.Open(Mem, FileMode.Open)
            f.Position = offset
            For Each v In values
                ' Each value is stored as two bytes, as BitConverter lays out a UInt16; CUShort
                ' throws for values outside 0 to 65535.
                f.Write(BitConverter.GetBytes(CUShort(v)), 0, 2)
            Next
        End Using
    End Sub

    Private Sub Poke(offset As Integer, bytes() As Byte)
        Using f = File.Open(Mem, FileMode.Open)
            f.Position = offset
            f.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    Private Function Peek(offset As Integer, count As Integer) As Byte()
        Dim b(count - 1) As Byte
        Using f = File.OpenRead(Mem)
            f.Position = offset
            ' The result of Read is not checked, so bytes past the end of the file stay zero in
            ' the fresh array.
            f.Read(b, 0, count)
        End Using
        Return b
    End Function

    Private Shared Function Data(channel As Integer, length As Integer) As Byte()
        ' Byte k of channel c is (k + 31c) mod 251; for example channel 1 starts at 31 and reaches
        ' 0 at k = 220, so data taken from the wrong channel or offset does not match.
        Return Enumerable.Range(0, length).Select(Function(k) CByte((k + 31 * channel) Mod 251)).ToArray()
    End Function

    Private Shared Function Header() As EFI_Header
        Return UsbDevice.Instance.ReadHeader()
    End Function

    ' Sets channel i's memory window (start, current) as the logger keeps it: 16 KB offsets at 8000H-BFFFH
    ' and bank numbers, for the RAM offsets given.
    Private Sub Window(i As Integer, start As Integer, current As Integer)
        ' Writes four words at byte 4 of channel i's 12-byte record: start offset, start bank,
        ' current offset, current bank. For example start 14000H gives offset 8000H in bank 5, and
        ' current 18014H gives 8014H in bank 6.
        Poke(HDR + 2560 + 12 * i + 4, &H8000 + start Mod &H4000, start \ &H4000, &H8000 + current Mod &H4000, current \ &H4000)
    End Sub

    <Fact>
    Sub AttachedLoggerShowsOnStatusBarAndMonitor()
        Poke(HDR + 4, 321)   ' serial
        Poke(HDR + 10, 4000) ' rampnt
        Poke(HDR + 32, 135)  ' ecuclk, in minutes
        form.TabControl1.SelectedIndex = 0
        Dim label = form.TabControl1.TabPages(0).Controls.Cast(Of Control).First(Function(c) c.Name.StartsWith("Data"))
        ' The number after "Data" in the label's name is the channel id, which places the live
        ' value at C000H + 2 * id.
        Dim id = CInt(label.Name.Substring(4))
        Poke(&HC000 + 2 * id, 1234) ' the channel's live value
        ' The status bar only changes on a poll, so the test waits for it; the other panels are
        ' set on the same poll.
        Pump(Function() form.stbMain.Items(3).Text = "LCU: 321")
        Assert.Equal("Mem: 1000.00 KB", form.stbMain.Items(4).Text)
        ' 135 minutes is 2 h 15 min, shown as 02:15:00.
        Assert.Equal("Clk:02:15:00", form.stbMain.Items(5).Text)
        Assert.Equal("Connected", form.stbMain.Items(6).Text)
        Assert.Equal(1234, DataBuffer(id))
        ' With raw display off, the label shows the calibrated value, not the raw 1234.
        Assert.Equal(FormatDecimal(CalibrateValue(id, 1234)), label.Text)
        ' The GPS and Life tabs show their own channels' values too (raw: the setup calibrates none of them).
        form.mnuShowRawData.PerformClick()
        For Each page In {3, 4}
            form.TabControl1.SelectedIndex = page
            ' The event is also raised by hand, so the page's own setup runs whether or not
            ' setting the index raised it.
            CarTests.Raise(form.TabControl1, "SelectedIndexChanged", EventArgs.Empty)
            label = form.TabControl1.TabPages(page).Controls.Cast(Of Control).First(Function(c) c.Name.StartsWith("Data"))
            id = CInt(label.Name.Substring(4))
            ' Each page gets its own value (703, 704), so a label showing the other page's channel
            ' would fail the wait.
            Poke(&HC000 + 2 * id, 700 + page)
            Pump(Function() label.Text = FormatDecimal(700 + page))
        Next
        form.mnuShowRawData.PerformClick()
    End Sub

    <Fact>
    Sub ZeroChannelsSetsTheOffsetThatTakesTheLiveReadingToZero()
        ' The index of the first enabled channel; Select with an index is used only to count
        ' through Calibration.
        Dim ch = SetupData.Calibration.Select(Function(c, i) i).First(Function(i) tmpChannel(i).Enabled)
        Poke(&HC000 + 2 * ch, 1234)
        Poke(&HC000 + 2 * (64 + ch), 98) ' the channel in its place on the Digital tab
        form.TabControl1.SelectedIndex = 1
        ' On the Digital tab, DataBuffer(ch) reads slot 64 + ch, so the wait sees 98 rather than
        ' 1234.
        Pump(Function() DataBuffer(ch) = 98)
        ' A Scale/Offset calibration (type 8) reads scale * raw + offset.
        SetupData.Calibration(ch).CalType = 8
        SetupData.Calibration(ch).Slope = 0.1
        SetupData.Calibration(ch).Intercept = 5
        Dim offset = SetupData.Calibration(ch).Offset
        ' 0.1 * 1234 + 5 = 128.4, plus whatever offset the channel already had, compared to three
        ' decimals.
        Assert.Equal(128.4 + offset, CalibrateValue(ch, 1234), 3)
        ' Cancel changes nothing; the channel picked (the first listed) is zeroed and the car's setup saved.
        CarTests.Answer(Of frmChlAnalog)(Sub() form.mnuZeroChannels.PerformClick(), Sub(d) d.cmdCancel.PerformClick())
        Assert.Equal(offset, SetupData.Calibration(ch).Offset)
        ' From the Digital tab too, with OK pressed at once: the Analog tab's live reading is the one taken.
        form.TabControl1.SelectedIndex = 1
        Pump(Function() DataBuffer(ch) = 98)
        ' Zeroing runs while the Digital tab is shown; the assert below still needs the Analog
        ' reading of 1234 to calibrate to 0.
        CarTests.Answer(Of frmChlAnalog)(Sub() form.mnuZeroChannels.PerformClick(), Sub(d) d.cmdOK.PerformClick())
        ' The channel zeroed is the first one the dialog lists, which is ch.
        Assert.Equal(ch, CInt(SelectedChannel))
        Assert.Equal(0, CalibrateValue(ch, 1234), 3)
        ' The new offset must be in the saved car setup as well as in memory.
        Assert.Equal(SetupData.Calibration(ch).Offset, CarTests.Cal(CurrentCar).Calibration(ch).Offset)
    End Sub

    <Fact>
    Sub JobsRefuseWithoutLogger()
        File.Delete(Mem)
        ' After the memory file is deleted the poll reports the logger gone before the menu is
        ' tried.
        Pump(Function() form.stbMain.Items(6).Text = "Not Connected")
        ' InTurn returns the titles of the boxes shown in order; the only one is the refusal,
        ' answered with OK.
        Assert.Equal({"Download Logger"}, DialogTests.InTurn(Sub() form.mnuDownloadLogger.PerformClick(), Boot.Reply(DialogResult.OK)))
    End Sub

    <Fact>
    Sub DownloadWritesDatFileAndRearmsLogger()
        Poke(HDR, File.ReadAllBytes(Path.Combine(Boot.AppFolder, "Setup", "@LCU1.Cal"))) ' 6 channels
        ' Each 32-bit field is given as a low word then a high word.
        Poke(HDR + 64, 1000, 0, 500, 0) ' tim32b, distance
        Poke(HDR + 74, 3, 0, 0, 10)     ' lapcnt, sescnt, outcnt, totlap
        ' 4014H bytes run past the end of a 16 KB bank, which tests the bank arithmetic.
        Dim lengths = {&H4000 + 20, 64, 128, 192, 256, 320} ' the first runs into a second bank
        For i = 0 To 5
            ' Channels start 32 KB apart from RAM offset 4000H; for channel 0 the window is 4000H
            ' to 8014H, which ends in bank 2.
            Window(i, &H8000 * i + &H4000, &H8000 * i + &H4000 + lengths(i))
            Poke(HDR + &H8000 * i + &H4000, Data(i, lengths(i)))
        Next
        ' No box may appear at all during a successful download.
        Assert.Empty(DialogTests.InTurn(Sub() form.mnuDownloadLogger.PerformClick()))

        ' The file is the header (a SetupRecord, as calbeRa reads it) followed by each channel's data.
        Dim dat = GetSetting(AppPath & "\Setup", "Logger", "Download")
        ' The name is eight hex digits, and only the program's Data folder is accepted.
        Assert.Matches("^C:\\Power to Win 9\.0\\Data\\[0-9A-F]{8}\.DAT$", dat)
        Dim rec As New SetupRecord
        rec.Initialize()
        Dim n = FreeFile()
        FileOpen(n, dat, OpenMode.Binary)
        ' FileGet reads the structure in the fixed binary layout of VB's Get, starting at the
        ' first byte.
        FileGet(n, rec)
        FileClose(n)
        Assert.StartsWith("EFI LCU", rec.SetupID)
        Assert.Equal(1000, rec.Timer32Bit)
        Assert.Equal(6, CInt(rec.StandardChannels))
        Assert.NotEqual(0, rec.HighEndTime)
        ' The channel data starts after the 16 KB header.
        Dim bytes = File.ReadAllBytes(dat), offset = 16384
        For i = 0 To 5
            With rec.SampleRate(i)
                ' For channel 0: (2 - 1) * 16384 + 8014H - 8000H = 16384 + 20, its length.
                Assert.Equal(lengths(i), (CVInt(.CurrentExtAddress) - CVInt(.StartExtAddress)) * 16384 + CVInt(.CurrentAddress) - CVInt(.StartAddress))
            End With
            Assert.Equal(Data(i, lengths(i)), bytes.Skip(offset).Take(lengths(i)))
            offset += lengths(i)
        Next
        ' Nothing follows the last channel.
        Assert.Equal(offset, bytes.Length)

        ' The logger is then armed again with the car's setup: empty, and the session counted into the totals.
        Dim h = Header()
        Assert.Equal(0, h.tim32b)
        ' The session's 3 laps are added to the earlier total of 10.
        Assert.Equal(13, CInt(h.totlap))
        Assert.Equal(500, h.totaldistance)
        ' 8000H is offset 0 of a window, so channel 0 is empty again.
        Assert.Equal(&H8000, CInt(h.logChannel(0).currentAddress))
    End Sub

    <Fact>
    Sub DownloadOfWrappedMemoryPutsOldestDataFirst()
        Poke(HDR + 64, 1000)         ' tim32b
        Poke(HDR + 72, 1)            ' cyclic
        Poke(HDR + 2304, 2)          ' stdchl
        Window(0, &H4000, &H4300)    ' partitions 4000H-4FFFH and 5000H-57FFH, written up to the pointers
        Window(1, &H5000, &H5100)
        Window(2, &H5800, &H5800)    ' end marker
        ' One block of 1800H bytes fills both partitions, 4000H to 57FFH, so memory(k) is RAM
        ' 4000H + k.
        Poke(HDR + &H4000, Data(0, &H1800))
        Assert.Empty(DialogTests.InTurn(Sub() form.mnuDownloadLogger.PerformClick()))
        Dim bytes = File.ReadAllBytes(GetSetting(AppPath & "\Setup", "Logger", "Download"))
        Dim memory = Data(0, &H1800)
        ' Channel 0 wraps at its pointer 4300H: 4300H-4FFFH (D00H bytes) comes first, then
        ' 4000H-42FFH; channel 1 gives 5100H-57FFH, then 5000H-50FFH.
        Dim expected = memory.Skip(&H300).Take(&HD00).Concat(memory.Take(&H300)).
            Concat(memory.Skip(&H1100).Take(&H700)).Concat(memory.Skip(&H1000).Take(&H100))
        Assert.Equal(expected, bytes.Skip(16384))
    End Sub

    <Fact>
    Sub SendSetupPartitionsMemoryAndKeepsLogbook()
        Poke(HDR + 64, 5)     ' tim32b: the logger holds data
        Poke(HDR + 128, 777)  ' totaltime
        ' The logger holds data, so Send Setup asks first; after No the header is untouched and
        ' stdchl stays 0.
        Assert.Equal({"Send Setup"}, DialogTests.InTurn(Sub() form.mnuSendSetup.PerformClick(), Boot.Reply(DialogResult.No)))
        Assert.Equal(0, CInt(Header().stdchl))

        ' After Yes it writes the setup, then confirms in a second box answered with OK.
        Assert.Equal({"Send Setup", "Send Setup"}, DialogTests.InTurn(Sub() form.mnuSendSetup.PerformClick(), Boot.Reply(DialogResult.Yes), Boot.Reply(DialogResult.OK)))
        Dim h = Header()
        Assert.StartsWith("EFI LCU", Text.Encoding.ASCII.GetString(h.cfg_id))
        Assert.Equal(0, h.tim32b)
        ' totaltime is carried over from the old header.
        Assert.Equal(777, h.totaltime)
        Assert.Equal(6, CInt(h.stdchl))
        ' Memory above the first 16 KB is shared out in proportion to rate x length, up to the 1 MB installed.
        Dim starts = Enumerable.Range(0, 7).Select(Function(i) h.logChannel(i).startExtAddress * 16384 + h.logChannel(i).startAddress - &H8000).ToArray()
        Assert.Equal(&H4000, starts(0))
        Assert.InRange(starts(6), 1048576 - 64, 1048576)
        For i = 0 To 5
            ' Each channel starts empty, with its current pointer at its start.
            Assert.Equal(h.logChannel(i).startAddress, h.logChannel(i).currentAddress)
            Assert.True(starts(i + 1) > starts(i))
        Next
    End Sub

    <Fact>
    Sub ExtractSetupSavesLoggerHeader()
        Poke(HDR, File.ReadAllBytes(Path.Combine(Boot.AppFolder, "Setup", "@LCU1.Cal")))
        Poke(HDR + 4, 55)
        SecurityLevel = Security.efitechnician
        ' The technician level is needed for the menu to run; SetSecurityLevel applies it to the
        ' form.
        form.SetSecurityLevel()
        Assert.Equal({"Extract Setup"}, DialogTests.InTurn(Sub() form.mnuExtractSetup.PerformClick(), Boot.Reply(DialogResult.OK)))
        ' The extracted file must be byte for byte the 16 KB header bank.
        Assert.Equal(Peek(HDR, 16384), File.ReadAllBytes(Path.Combine(Boot.AppFolder, "Libs", "extract.stp")))
    End Sub

    <Fact>
    Sub StartLoggerTogglesLoggingAndDownloadWaits()
        form.mnuStartLogger.PerformClick()
        Assert.True(form.mnuStartLogger.Checked)
        ' The logging flag at F752H reads 80H while logging and 0 when stopped.
        Assert.Equal(&H80, CInt(Peek(&HF752, 1)(0)))
        Assert.True(UsbDevice.Instance.IsLogInProgress)
        ' A download is refused with one box while the logger is logging.
        Assert.Equal({"Download Logger"}, DialogTests.InTurn(Sub() form.mnuDownloadLogger.PerformClick(), Boot.Reply(DialogResult.OK)))
        form.mnuStartLogger.PerformClick()
        Assert.False(form.mnuStartLogger.Checked)
        Assert.Equal(0, CInt(Peek(&HF752, 1)(0)))
        Assert.False(UsbDevice.Instance.IsLogInProgress)

        ' A logger that stays attached but fails its transfers (its memory cannot be read) is not shown as logging.
        File.Delete(Mem)
        ' A directory under the memory file's name makes every transfer fail while the device
        ' still looks attached.
        Directory.CreateDirectory(Mem)
        Try
            form.mnuStartLogger.PerformClick()
        Finally
            ' Removed in Finally so that Dispose's File.Delete does not meet a directory.
            Directory.Delete(Mem)
        End Try
        Assert.False(form.mnuStartLogger.Checked)
    End Sub

    <Fact>
    Sub ResetLogbookClearsEngineTotalsOnly()
        Poke(HDR + 74, 7)              ' lapcnt
        Poke(HDR + 86, 5)              ' logbooktimers(0)
        ' 100 and 0 are totaltime's two words, and 40 is the low word of totaldistance.
        Poke(HDR + 128, 100, 0, 40)    ' totaltime, totaldistance
        Poke(HDR + 152, 9000)          ' maximumrpm
        Assert.Equal({"Reset Logbook"}, DialogTests.InTurn(Sub() form.mnuResetLogbook.PerformClick(), Boot.Reply(DialogResult.Yes)))
        Dim h = Header()
        Assert.Equal({0, 0, 0, 0}, {h.totaltime, h.totaldistance, h.logbooktimers(0), CInt(h.maximumrpm)})
        ' The lap count is not part of the engine totals and is kept.
        Assert.Equal(7, CInt(h.lapcnt))
        ' The reset stamps a start time in the header.
        Assert.NotEqual(0, h.highstarttime)
    End Sub

    <Fact>
    Sub LoadHexFileIntoLoggerAndReadItBack()
        ' Intel HEX records: two bytes at 2000H, two at 3000H, then the end-of-file record.
        File.WriteAllText(Path.Combine(Boot.AppFolder, "t.hex"), ":02200000AA55DF" & vbCrLf & ":0230000012349A" & vbCrLf & ":00000001FF" & vbCrLf)
        Dim titles = DialogTests.InTurn(Sub() form.mnuLoadHexFile.PerformClick(),
                                        Sub(f)
                                            ' The path goes into the open dialog's empty combo
                                            ' box: the same t.hex written to Boot.AppFolder above,
                                            ' reached from Boot.Root.
                                            f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = Boot.Root & "/C:\Power to Win 9.0\t.hex"
                                            f.Controls.OfType(Of Button).First(Function(c) c.Text = "Open").PerformClick()
                                        End Sub, Boot.Reply(DialogResult.OK))
        ' Two boxes, whose titles differ only in the case of "file".
        Assert.Equal({"Load Hex File", "Load Hex file"}, titles)
        Assert.Equal({&HAA, &H55}, Peek(&H2000, 2).Select(Function(b) CInt(b)))
        Assert.Equal({&H12, &H34}, Peek(&H3000, 2).Select(Function(b) CInt(b)))
        ' The words read as 55AAH and 3412H, and their sum must be stored at 7FFEH.
        Assert.Equal(&H55AA + &H3412, CInt(BitConverter.ToUInt16(Peek(&H7FFE, 2), 0))) ' checksum of the words

        Assert.Equal({"Read Hex file"}, DialogTests.InTurn(Sub() form.mnuReadHexFile.PerformClick(), Boot.Reply(DialogResult.OK)))
        Dim read = File.ReadAllBytes(Path.Combine(Boot.AppFolder, "read.hex"))
        ' One byte more than the 32 KB image; only the first 32 KB are compared.
        Assert.Equal(32769, read.Length)
        Assert.Equal(Peek(0, &H8000), read.Take(&H8000))
    End Sub

    <Fact>
    Sub InitializeLcuWritesSerialNumber()
        Poke(HDR + 4, 9)
        SecurityLevel = Security.efitechnician
        form.SetSecurityLevel()
        DialogTests.InTurn(Sub() form.mnuInitializeLCU.PerformClick(),
                           Sub(f)
                               ' The dialog's first text box takes the new serial.
                               f.Controls.OfType(Of TextBox).First().Text = "300"
                               f.AcceptButton.PerformClick()
                           End Sub)
        Assert.Equal(300, CInt(UsbDevice.Instance.LcuNumber))
        ' The status bar shows the new serial only after the next poll.
        Pump(Function() form.stbMain.Items(3).Text = "LCU: 300")
    End Sub

    <Fact>
    Sub ReadWriteDataShowsAndChangesLoggerMemory()
        Poke(&HC010, New Byte() {&H41, &H7})
        SecurityLevel = Security.efitechnician
        form.SetSecurityLevel()
        Dim rows As New List(Of String)
        DialogTests.InTurn(Sub() form.mnuReadWriteData.PerformClick(),
                           Sub(f)
                               Dim a = DirectCast(f, frmAddress)
                               a.txtAddress.Text = "C010"
                               a.txtBytes.Text = "2"
                               a.cmdRead.PerformClick()
                               ' Three rows are added here (the list's first row, then C010H and
                               ' C011H), and one more below, which makes the count of 4.
                               rows.AddRange(a.lstData.Items.Cast(Of String))
                               a.txtValue.Text = "5A"
                               a.cmdWrite.PerformClick()
                               rows.Add(CStr(a.lstData.Items(1)))
                               a.cmdClose.PerformClick()
                           End Sub)
        Assert.Equal(4, rows.Count)
        ' The row for 41H shows it in decimal, hex, binary and as a character: 065, 41H,
        ' 01000001B, A.
        Assert.Equal("C010H" & vbTab & "065" & vbTab & "41H" & vbTab & "01000001B" & vbTab & "A", rows(1))
        Assert.StartsWith("C011H" & vbTab & "007", rows(2))
        ' After 5AH is written, the list shows 090 for C010H.
        Assert.StartsWith("C010H" & vbTab & "090" & vbTab & "5AH", rows(3))
        Assert.Equal(&H5A, CInt(Peek(&HC010, 1)(0)))
        ' Closing the dialog clears the menu's check mark.
        Assert.False(form.mnuReadWriteData.Checked)
    End Sub

    <Fact>
    Sub SessionDataReadEditedAndWrittenBack()
        Poke(HDR + 68, 12345)         ' distance
        Poke(HDR + 74, 7, 4, 2, 30)   ' lapcnt, sescnt, outcnt, totlap
        Poke(HDR + 124, 1)            ' pacelaps
        Dim shown As String = Nothing
        DialogTests.InTurn(Sub() form.mnuSessionData.PerformClick(),
                           Sub(f)
                               Dim s = DirectCast(f, frmSession)
                               shown = String.Join(",", s.txtSession.Text, s.txtOuting.Text, s.txtPaceLaps.Text, s.txtLaps.Text, s.txtTotalLaps.Text, s.txtDistance.Text)
                               s.txtSession.Text = "5"
                               s.txtOuting.Text = "0"
                               s.cmdSave.PerformClick()
                           End Sub)
        ' The order is session, outing, pace laps, laps, total laps and distance, as read from the
        ' header.
        Assert.Equal("4,2,1,7,30,12345", shown)
        Dim h = Header()
        ' Only the session and outing were changed; the other counts are written back unchanged.
        Assert.Equal({5, 0, 1, 7, 30}, {CInt(h.sescnt), CInt(h.outcnt), CInt(h.pacelaps), CInt(h.lapcnt), CInt(h.totlap)})
    End Sub

    <Fact>
    Sub LcuConfigurationShowsLoggerProperties()
        Poke(HDR, File.ReadAllBytes(Path.Combine(Boot.AppFolder, "Setup", "@LCU1.Cal")))
        Poke(HDR + 4, 42)       ' serial
        Poke(HDR + 22, 263)     ' firmware
        Poke(HDR + 2, 2)        ' kbytes, 512 KB each
        Dim shown As String = Nothing
        DialogTests.InTurn(Sub() form.mnuLCUConfiguration.PerformClick(),
                           Sub(f)
                               shown = DirectCast(f, frmProperties).lblValues.Text
                               f.AcceptButton.PerformClick()
                           End Sub)
        Dim lines = shown.Split({vbCrLf}, StringSplitOptions.None)
        ' The serial is shown with three digits, 42 as "042".
        Assert.Equal({"042", "263"}, lines.Take(2))
        Assert.Equal("1024 KB", lines(4))
        Assert.StartsWith("EFI LCU", lines(7))
    End Sub
End Class
