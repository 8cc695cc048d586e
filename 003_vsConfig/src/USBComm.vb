' Drives a USB data logger from a Windows Forms monitor. It polls live channel readings into a
' shared buffer and shows them on the selected tab, downloads logged memory to a file, sends or
' resets the logger's header setup, and loads or reads a firmware image. All device traffic goes
' through the single UsbDevice object in dev, mostly as a CmdWrite or CmdRead command followed by
' a bulk Write or Read of the payload. InitializeUSB must run first so the attach and detach
' events keep USBConnected current, and TestUSBConnection polls only while that flag is set and no
' download is running. The label-building routines name each data control with a three-digit
' channel number, which DisplayData later parses to pick the DataBuffer slot it shows, and
' DownLoadLogger depends on the channel partitions that PartitionMemory writes into the header,
' including the extra end entry after the last standard channel.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports DataLogger

Module USBComm

    ''' <summary>
    ''' Holds one reading per channel of the polled 64-id block, slot = channel number Mod 64. Slots
    ''' 0–63 are filled by TestUSBConnection and read by DisplayData and GetChannelValue; the last
    ''' element is never written here.
    ''' </summary>
    Public DataBuffer(64) As Integer 'logger databuffer

    ''' <summary>
    ''' Set and cleared only by the attach and detach handlers; TestUSBConnection leaves the device
    ''' alone while it is False.
    ''' </summary>
    Public USBConnected As Boolean 'usb connection status
    ''' <summary>
    ''' Outgoing 64-byte payload shared by TestUSBConnection and InitializeSerial. TestUSBConnection
    ''' fills only bytes 0–15 and leaves the rest as they were.
    ''' </summary>
    Dim WriteBuffer(63) As Byte
    ''' <summary>
    ''' Replaced by each CmdRead result and Nothing when a read returns no data, which every caller
    ''' here checks before indexing it.
    ''' </summary>
    Dim ReadBuffer(64) As Byte
    ''' <summary>
    ''' Replaced by each dev.Read result during downloads and hex reads, so its declared size
    ''' matters only before the first read.
    ''' </summary>
    Dim BlockBuffer(16384) As Byte 'block read from device
    ''' <summary>
    ''' Resized for each channel in DownLoadLogger to that channel's padded length, then trimmed to
    ''' its exact byte count.
    ''' </summary>
    Dim LoggerBuffer() As Byte 'buffer used for downloading logger memory
    ''' <summary>
    ''' True while DownLoadLogger is transferring, which keeps TestUSBConnection from sending
    ''' channel-id reads in the middle of a bulk transfer.
    ''' </summary>
    Dim Downloading As Boolean ' download status
    ''' <summary>
    ''' Single device object used by every routine in the module; CloseUSBConnection disposes it.
    ''' </summary>
    Private dev As UsbDevice = UsbDevice.Instance

    ''' <summary>
    ''' Device address that receives the list of eight channel ids before each RdChan read.
    ''' </summary>
    Const CHANNELIDBLOCK = &HF710
    ''' <summary>
    ''' Device address whose first byte is tested and toggled by StartLogger to stop or start
    ''' logging.
    ''' </summary>
    Const USB_FLAGS_ADDR = &HF752
    ''' <summary>
    ''' Label layout in pixels: row step, column step when a column fills, and offset of the data
    ''' label from its name label.
    ''' </summary>
    Const LABELSPACING As Short = 18
    Const COLUMNSPACING As Short = 275
    Const DATASPACING As Short = 180

    ''' <summary>
    ''' Size of one extended-address memory page; downloads read in chunks of this size and channel
    ''' addresses are split into a page number and an offset.
    ''' </summary>
    Const BLOCKSIZE = 16384
    ''' <summary>
    ''' Base (8000H) of the window that channel start addresses are offsets into, and the upper
    ''' bound of the hex-file region.
    ''' </summary>
    Const HEXBLOCKSIZE = 32768
    ''' <summary>
    ''' Size of each bulk write when loading a hex file, and a factor in the memory size SendSetup
    ''' derives from the header's kbytes field.
    ''' </summary>
    Const HEXLOADBLOCK = 1024

    Public Function TestUSBConnection() As Boolean

        Dim i As Short, j As Short, k As Short
        Dim ReadTime As TimeSpan

        If USBConnected Then
            dev.Open()
            If dev.IsOpen = True And Downloading = False Then
                'read logger channel id's
                j = frmMDIForm.TabControl1.SelectedIndex * 64
                ' Eight passes of eight ids fill DataBuffer 0–63, from the 64-id block that holds the
                ' tab's labels: Analog, Digital and ECU from the tab index × 64 (tab 1 asks for
                ' channels 64–127), GPS (100H–13FH) and Life (160H–16FH) from 100H and 140H.
                If j > &H80 Then j = j + &H40
                For k = 0 To 7
                    ' Each pass first sends a BulkWrite command aimed at CHANNELIDBLOCK, then the
                    ' ids; if the command fails that pass is skipped and its eight slots keep
                    ' their old values.
                    If dev.CmdWrite(UsbDevice.Command.BulkWrite, CHANNELIDBLOCK, 0, Nothing) Then
                        For i = 0 To 15 Step 2
                            ' Each id goes in as two bytes, low byte first, so id 140H becomes 40H
                            ' then 01H. j keeps counting, so the next pass continues with the next
                            ' eight ids.
                            WriteBuffer(i) = j Mod &H100
                            WriteBuffer(i + 1) = Int(j / &H100)
                            j = j + 1
                        Next i
                        dev.Write(WriteBuffer)
                        ' The reply holds eight readings four bytes apart; the low 16 bits of each
                        ' are read little-endian at offsets 0, 4 … 28 and land in slots k × 8 to k
                        ' × 8 + 7.
                        ReadBuffer = dev.CmdRead(UsbDevice.Command.RdChan, 0, 0, 64)
                        If ReadBuffer Is Nothing Then Exit Function
                        For i = 0 To 7
                            DataBuffer(i + k * 8) = BitConverter.ToUInt16(ReadBuffer, i * 4)
                        Next i
                    End If
                Next k

                DisplayData()

                frmMDIForm.stbMain.Items(6).Text = "Connected"

                ' Logger number, memory use and clock come from dev properties, and ReadWrite then
                ' redraws the address dump on each complete poll.
                CurrentLCU = dev.LcuNumber
                frmMDIForm.stbMain.Items(3).Text = "LCU: " & Format(CurrentLCU, "000")
                frmMDIForm.stbMain.Items(4).Text = "Mem: " & Format(dev.MemoryUsed, "00.00") & " KB"
                frmMDIForm.stbMain.Items(5).Text = "Clk:" & dev.LcuClock.ToString()
                ReadWrite()
            End If
        Else
            frmMDIForm.stbMain.Items(6).Text = "Not Connected"
        End If


    End Function

    ''' <summary>
    ''' Fills the address list with one row per byte for BytesToRead bytes from ReadAddress, all
    ''' from a single 64-byte read. Byte 65 at 1000H gives the row 1000H, 065, 41H, 01000001B, A.
    ''' </summary>
    Sub ReadWrite()
        Dim i As Integer, j As Short, k As Short
        Dim bin As String, address As Integer
        Dim Ldata As Byte
        Dim txtLine As String

        ReadBuffer = dev.CmdRead(UsbDevice.Command.Read, ReadAddress, 0, 64)
        If ReadBuffer Is Nothing Then Exit Sub
        txtLine = "Address" & vbTab & "Dec" & vbTab & "Hex" & vbTab & "Binary" & vbTab & vbTab & "Ascii"
        frmAddress.lstData.Items.Clear()
        frmAddress.lstData.Items.Add(txtLine)
        For k = 0 To BytesToRead - 1
            Ldata = ReadBuffer(k)
            bin = ""
            ' Builds the binary text from bit 7 down to bit 0, so the most significant bit comes
            ' first.
            For j = 7 To 0 Step -1
                If Ldata And (2 ^ j) Then bin = bin & "1" Else bin = bin & "0"
            Next
            address = ReadAddress + k
            txtLine = Hex(address) & "H" & vbTab
            txtLine = txtLine & Format(Ldata, "000") & vbTab
            ' Pads single-digit hex to two digits, so 10 shows as 0AH.
            If Len(Hex(Ldata)) = 1 Then txtLine = txtLine & "0" & Hex(Ldata) & "H" & vbTab Else txtLine = txtLine & Hex(Ldata) & "H" & vbTab
            txtLine = txtLine & bin & "B" & vbTab
            Ldata = ReadBuffer(k)
            ' Only bytes above 32 print as characters; control codes and the space show as a dash.
            If Ldata > 32 Then txtLine = txtLine & Chr(ReadBuffer(k)) Else txtLine = txtLine & "-"
            frmAddress.lstData.Items.Add(txtLine)
        Next

    End Sub
    ''' <summary>
    ''' Writes a reading into each data control on the selected tab. The digits at the end of the
    ''' name are the decimal channel number given by the label builders, and Mod 64 turns that into
    ''' the slot of the polled block: Data352 (channel 160H) reads slot 32, matching the Life block
    ''' polled from 140H.
    ''' </summary>
    Public Sub DisplayData()

        Dim ctl As Control, i As Short, j As Short, k As Short
        Dim lblindex As Short

        i = frmMDIForm.TabControl1.SelectedIndex

        For Each ctl In frmMDIForm.TabControl1.TabPages(i).Controls
            ' InStr with a binary compare is case-sensitive, so the name labels beside each data
            ' control are passed over.
            If InStr(ctl.Name, "Data", CompareMethod.Binary) Then
                lblindex = Val(Right(ctl.Name, 3))
                j = lblindex Mod &H40

                ' The full channel number, not the slot, selects the calibration, unless
                ' ShowRawData asks for the unconverted reading.
                If Not ShowRawData Then
                    ctl.Text = FormatDecimal(CalibrateValue(lblindex, DataBuffer(j)))
                Else
                    ctl.Text = FormatDecimal(DataBuffer(j))
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Must run before polling, since the two handlers are the only places that set USBConnected.
    ''' </summary>
    Public Sub InitializeUSB()
        AddHandler dev.DeviceAttached, AddressOf OnAttached
        AddHandler dev.DeviceDetached, AddressOf OnDetached
    End Sub

    ' Close USB device. Should always be called before your application exits.
    Public Sub CloseUSBConnection()
        dev.Dispose()
    End Sub


    ''' <summary>
    ''' The dev parameter hides the module's device field inside these handlers; only the connection
    ''' flag changes.
    ''' </summary>
    Private Sub OnAttached(ByVal dev As Object, ByVal e As EventArgs)
        USBConnected = True
    End Sub

    Private Sub OnDetached(ByVal dev As Object, ByVal e As EventArgs)
        USBConnected = False
    End Sub

    ''' <summary>
    ''' Copies each standard channel's logged data into a new file in the LCU's download folder: the
    ''' header first, then one block per channel in header order. A linear log is saved up to its
    ''' write pointer; a cyclic log is saved whole, starting at its write pointer and wrapping
    ''' round.
    ''' </summary>
    Public Sub DownLoadLogger()
        Dim logIndex As Integer
        Dim lngFileName As String
        Dim AksName As String
        Dim intFileNum As Short
        Dim myEFIHDR As EFI_Header
        Dim numBlocks As Integer

        Dim i As Integer, j As Integer, k As Integer, l As Integer, kb As Integer
        Dim DHMS As Integer
        Dim AksDir As String
        Dim Msg As String, Resp As Boolean

        Dim LogStartAddr As Integer, LogEndAddr As Integer, bytesread As Integer

        Dim TempBuffer() As Byte, CalIndex As Integer
        Dim NumSamples As Integer, SampleRate As Integer

        Debug.Print("DownLoadLogger")
        ' Any runtime error below jumps to DownLoadError, which closes the progress form and
        ' clears Downloading.
        On Error GoTo DownLoadError

        Msg = ">Downloading Logger "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        StopDownload = False

        If dev.IsLogInProgress Then
            MsgBox("Cannot download while logging is in progress !", MsgBoxStyle.Exclamation, "Download Logger")
            Exit Sub
        End If

        myEFIHDR = dev.ReadHeader

        ' A zero tim32b in the header is taken as no logged data, and no file is created.
        If myEFIHDR.tim32b = 0 Then
            MsgBox("Logger data buffer is empty !", MsgBoxStyle.Exclamation, "Download Logger")
            Exit Sub
        End If

        frmDownload.Label1.Text = "Saving Header Data ..."
        frmDownload.Show()
        frmDownload.Refresh()

        'save time string
        DHMS = Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay)

        ' The name joins today's month, today's day and the seconds since midnight, each passed
        ' through HexFormat with widths 1, 2 and 5; at 13:00:00 DHMS is 46800.
        lngFileName = HexFormat(Month(Today), 1) & HexFormat(Day(Today), 2) & HexFormat(DHMS, 5) & ".DAT"

        GetLocalTime(lpSystemTime)

        ' The current local time, as a FILETIME split into two 32-bit halves, goes into the
        ' header's end-time fields before the header is saved, so the file records when the
        ' download ran.
        lngReturn = SystemTimeToFileTime(lpSystemTime, lpFileTime)
        myEFIHDR.lowendtime = lpFileTime.dwLowDateTime
        myEFIHDR.highendtime = lpFileTime.dwHighDateTime

        'save aks data to directory set by users DOWNLOAD DIRECTORY
        'each lcu has its own download directory

        AksDir = DataDirectory ' use default data directory
        ' Looks for the header's serial among ten stored LCU entries, Serial1 to Serial10; the
        ' first match's Download folder replaces the default, and an entry that is missing reads
        ' as 0.
        For i = 0 To 9
            If myEFIHDR.serial = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial" & (i + 1), "Serial", 0) Then
                AksDir = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial" & (i + 1), "Download", DataDirectory)
                Exit For
            End If
        Next i

        ' The download stops here if the chosen folder is missing, before any file is opened.
        If DirExists(AksDir) Then
            AksName = AksDir & "\" & lngFileName
            ' Update status panel
            Msg = ">Downloading " & AksName
            frmMDIForm.lstMessages.Items.Add(Msg)
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Else
            MsgBox("Download directory does not exist !", MsgBoxStyle.Exclamation, "Download Logger")
            Exit Sub
        End If

        'open this file for output
        intFileNum = FreeFile()

        'if file does not exist then create it
        FileOpen(intFileNum, AksName, OpenMode.Binary)
        'save header data
        FilePut(intFileNum, Import.ToByteArray(myEFIHDR))

        ' Set before the first bulk read and cleared on every exit below, so polling stays off the
        ' device for the whole transfer.
        Downloading = True
        For logIndex = 0 To myEFIHDR.stdchl - 1
            frmDownload.Label1.Text = "Downloading Channel : " & logIndex & " of " & myEFIHDR.stdchl
            frmDownload.Refresh()
            ' Non-cyclic: the length runs from the channel's start to its write pointer, pages ×
            ' 16384 plus the offset difference. Start 8000H on page 1 and current 9000H on page 2
            ' give 16384 + 4096 = 20480 bytes.
            If myEFIHDR.cyclic = 0 Then
                LogStartAddr = myEFIHDR.logChannel(logIndex).currentAddress
                LogStartAddr = LogStartAddr - myEFIHDR.logChannel(logIndex).startAddress
                LogEndAddr = CInt((myEFIHDR.logChannel(logIndex).currentExtAddress - myEFIHDR.logChannel(logIndex).startExtAddress)) * BLOCKSIZE + LogStartAddr

            Else
                ' Cyclic: the whole partition up to the next entry's start is read; for the last
                ' channel the next entry is the end marker PartitionMemory writes after the
                ' standard channels.
                LogStartAddr = myEFIHDR.logChannel(logIndex + 1).startAddress
                LogStartAddr = LogStartAddr - myEFIHDR.logChannel(logIndex).startAddress
                LogEndAddr = CInt((myEFIHDR.logChannel(logIndex + 1).startExtAddress - myEFIHDR.logChannel(logIndex).startExtAddress)) * BLOCKSIZE + LogStartAddr

            End If


            'use read version 2 instruction to download more than 32K
            dev.CmdWrite(UsbDevice.Command.BulkRead, myEFIHDR.logChannel(logIndex).startAddress, myEFIHDR.logChannel(logIndex).startExtAddress, Nothing)

            'read channel data
            'this loop is too fast for the USB controller resulting in data errors
            'need to delay before next download
            numBlocks = CInt(((LogEndAddr + 128 - 1) / 128))
            ' Pads the read length to a multiple of 128 bytes; 20500 bytes become 161 × 128 =
            ' 20608.
            numBlocks = numBlocks * 128
            ' ReDim gives numBlocks + 1 elements, enough for the padded read.
            ReDim LoggerBuffer(numBlocks)

            ' Whole 16384-byte chunks come first, each followed by a 50 ms pause, then the
            ' remainder; 20608 bytes give one chunk and 4224 more.
            numSamples = Int(numBlocks / BLOCKSIZE)
            If numSamples > 0 Then
                For i = 0 To numSamples - 1
                    BlockBuffer = dev.Read(BLOCKSIZE)
                    Array.Copy(BlockBuffer, 0, LoggerBuffer, i * BLOCKSIZE, BLOCKSIZE)
                    Threading.Thread.Sleep(50)
                Next i
            End If

            bytesread = numBlocks Mod BLOCKSIZE
            If bytesread > 0 Then
                BlockBuffer = dev.Read(bytesread)
                Array.Copy(BlockBuffer, 0, LoggerBuffer, numSamples * BLOCKSIZE, bytesread)
            End If

            ' Drops the padding so only the LogEndAddr bytes of real data reach the file.
            ReDim Preserve LoggerBuffer(LogEndAddr - 1)

            If myEFIHDR.cyclic = 0 Then
                'read logger and save the data through the end addess
                FilePut(intFileNum, LoggerBuffer)
            Else
                'read multiple channel data logger buffer backwards

                LogStartAddr = myEFIHDR.logChannel(logIndex).currentAddress
                ' j is the write pointer's offset from the partition start and k the number of
                ' bytes from the pointer to the partition end.
                LogStartAddr = LogStartAddr - myEFIHDR.logChannel(logIndex).startAddress
                j = CInt((myEFIHDR.logChannel(logIndex).currentExtAddress - myEFIHDR.logChannel(logIndex).startExtAddress)) * BLOCKSIZE + LogStartAddr

                LogStartAddr = myEFIHDR.logChannel(logIndex + 1).startAddress
                LogStartAddr = LogStartAddr - myEFIHDR.logChannel(logIndex).currentAddress
                k = CInt((myEFIHDR.logChannel(logIndex + 1).startExtAddress - myEFIHDR.logChannel(logIndex).currentExtAddress)) * BLOCKSIZE + LogStartAddr

                'copy data into buffer
                ReDim TempBuffer(k - 1)
                ' The part from the write pointer to the end is saved first, then the part before
                ' it. With a 20480-byte partition and the pointer at 5000, bytes 5000–20479 go out
                ' before bytes 0–4999.
                Array.Copy(LoggerBuffer, j, TempBuffer, 0, k)
                'save portion of buffer at the end of the logger memory
                FilePut(intFileNum, TempBuffer)

                TempBuffer = Nothing
                ReDim TempBuffer(j - 1)
                'save the start actual address in the logger buffer
                Array.Copy(LoggerBuffer, TempBuffer, j)
                FilePut(intFileNum, TempBuffer)
            End If
            Threading.Thread.Sleep(50)
            ' StopDownload is checked only between channels; when set, the partial file is closed
            ' and deleted.
            If StopDownload Then
                FileClose(intFileNum)
                Kill(AksName)
                frmDownload.Close()
                Downloading = False
                Exit Sub
            End If
        Next logIndex

        FileClose(intFileNum)

        frmDownload.Close()
        Downloading = False

        ' Records the finished file's path and flags it as new in the application's settings.
        SaveSetting("Power to Win 9.0\Setup", "Logger", "Download", AksName)
        SaveSetting("Power to Win 9.0\Setup", "Logger", "New", CStr(True))


        ' Unless ProtectData is set, the setup is sent again without a manual reset, which zeroes
        ' the logger's run counters and adds the session's laps and distance to the totals.
        If ProtectData = False Then
            SendSetup(False)
        End If

        Exit Sub

DownLoadError:

        MsgBox("Error downloading logger memory !", MsgBoxStyle.Exclamation, "Download")
        frmDownload.Close()
        Downloading = False

    End Sub


    ''' <summary>
    ''' Rebuilds the logger header from the stored .Cal setup for this LCU, keeps the device's
    ''' counters and logbook, partitions memory again and writes the result back. ManualReset marks
    ''' a send the user asked for: it adds a prompt when data exists and changes how the totals
    ''' carry over.
    ''' </summary>
    Public Sub SendSetup(ManualReset As Boolean)
        Dim setupName As String, LCUnum As Short, i As Short
        Dim MyNewSetup As EFI_Header
        Dim tempbuffer() As Byte
        Dim MemoryUse As Integer
        Dim MyOldSetup As EFI_Header
        Dim Msg As String, Resp As Boolean

        Msg = ">Sending Setup "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        ' check if logger data should be reset before sending setup
        If dev.IsLogInProgress Then
            ' During logging the user may still choose to go on.
            If MsgBox("Logging in progress. Do you want to continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Send Setup") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        MyOldSetup = dev.ReadHeader()

        ' tim32b above zero means the logger holds data; only a manual send asks before it is
        ' cleared.
        If ManualReset And CLng(MyOldSetup.tim32b) > 0 Then
            If MsgBox("LCU contains data. Do you wanty to continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Send Setup") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The 1-based slot of the matching stored serial picks the setup file, so a serial stored
        ' as Serial3 loads @LCU3.Cal; with no match slot 1 is used.
        LCUnum = 1
        For i = 0 To 9
            If MyOldSetup.serial = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial" & (i + 1), "Serial", 0) Then
                LCUnum = i + 1
                Exit For
            End If
        Next i

        'set name of new setup to the car engine and serial we want to send it to.
        setupName = SetupDirectory & "\" & "@LCU" & LCUnum & ".Cal"

        If FileExists(setupName) Then

            tempbuffer = My.Computer.FileSystem.ReadAllBytes(setupName)
            MyNewSetup = Import.FromByteArray(tempbuffer, GetType(EFI_Header))
            ' Memory size comes from the device's header, not the file: kbytes × 512 × 1024, so
            ' kbytes 2 gives 1,048,576 bytes.
            MemoryUse = MyOldSetup.kbytes * 512 * HEXLOADBLOCK

            ' Runs before the header is written so the channel addresses fit this logger's memory.
            Call PartitionMemory(MemoryUse, MyNewSetup)

            ' Clearing tim32b, distance and cyclic marks the logger as empty and linear, the
            ' states DownLoadLogger tests for.
            MyNewSetup.tim32b = 0
            MyNewSetup.distance = 0
            MyNewSetup.cyclic = 0

            'reset counters 
            MyNewSetup.lapcnt = 0
            MyNewSetup.pacelaps = MyOldSetup.pacelaps
            MyNewSetup.sescnt = MyOldSetup.sescnt
            MyNewSetup.outcnt = MyOldSetup.outcnt
            MyNewSetup.rollover = 0

            'retain old logbook totals
            MyNewSetup.logbooktimers = MyOldSetup.logbooktimers
            MyNewSetup.logbookdata = MyOldSetup.logbookdata
            MyNewSetup.totaltime = MyOldSetup.totaltime
            MyNewSetup.lowstarttime = MyOldSetup.lowstarttime
            MyNewSetup.highstarttime = MyOldSetup.highstarttime
            MyNewSetup.fullloadtime = MyOldSetup.fullloadtime
            MyNewSetup.totalrevs = MyOldSetup.totalrevs
            MyNewSetup.maximumrpm = MyOldSetup.maximumrpm

            If ManualReset = False Then ' reset not clicked, preserve logbook values
                'add old logbook totals to setup
                MyNewSetup.totlap = MyOldSetup.totlap + MyOldSetup.lapcnt
                MyNewSetup.totaldistance = MyOldSetup.totaldistance + MyOldSetup.distance
                MyNewSetup.fastlaptime = MyOldSetup.fastlaptime
                MyNewSetup.splitdatums = MyOldSetup.splitdatums
            Else
                ' A manual reset carries the totals over without the current session, and keeps
                ' the fastest lap and splits only when PreserveQMT is set; otherwise the values
                ' from the .Cal file stay.
                MyNewSetup.totlap = MyOldSetup.totlap
                MyNewSetup.totaldistance = MyOldSetup.totaldistance
                If PreserveQMT Then
                    MyNewSetup.fastlaptime = MyOldSetup.fastlaptime
                    MyNewSetup.splitdatums = MyOldSetup.splitdatums
                End If

            End If

            'write modified header to logger buffer
            dev.WriteHeader(MyNewSetup)

            If ManualReset Then
                MsgBox("Logger setup successfully updated.", MsgBoxStyle.Exclamation, "Send Setup")
            End If
        Else
            MsgBox("No setup for this car found.", MsgBoxStyle.Exclamation, "Send Setup")
        End If
    End Sub
    ''' <summary>
    ''' Shares the memory above the first 16384 bytes among the standard channels in proportion to
    ''' rate × data length. Each channel's start is stored as an offset in the 8000H window plus a
    ''' page number, and its current pointer is set equal to its start.
    ''' </summary>
    Public Sub PartitionMemory(MemorySize As Integer, ByRef MySetup As EFI_Header)
        Dim i As Short, j As Integer, tmp As Single, test As Integer, totSampleRate As Integer
        Dim tmp1 As Long, TotBytes As Integer, SampleCount As Integer, RAMend As Integer
        Dim multiplier As Double
        Dim SampleRate As Integer
        Dim tempInt As Integer
        Dim tempUInt As UInt16
        Dim TempM As Integer
        RAMend = BLOCKSIZE
        totSampleRate = 0
        'calculate rate * bytes for all channels enabled (ignore cyclic)
        'for standard channels only
        For i = 0 To MySetup.stdchl - 1
            SampleRate = MySetup.logChannel(i).sampleRate
            ' ConvertRate turns each stored rate into the weight used here; the sum is the divisor
            ' for every share.
            totSampleRate = totSampleRate + ConvertRate(SampleRate) * MySetup.logChannel(i).dataLength
        Next i
        ' Bytes to share: with 524288 bytes of memory, 491520 remain after the first page.
        TempM = MemorySize - RAMend
        'allocate ram to each variable depending on length and sample rate  
        For i = 0 To MySetup.stdchl - 1
            SampleRate = MySetup.logChannel(i).sampleRate
            ' RAMend is split into a window address and a page. RAMend 20000 gives 32768 + 3616 =
            ' 36384 (8E20H) on page 1, and RAMend 16384 gives 8000H on page 1.
            tempUInt = (((RAMend Mod BLOCKSIZE) + HEXBLOCKSIZE)) '32768
            MySetup.logChannel(i).startAddress = tempUInt
            MySetup.logChannel(i).startExtAddress = CUShort((((HEXBLOCKSIZE + RAMend - tempUInt) / BLOCKSIZE)))
            MySetup.logChannel(i).currentAddress = MySetup.logChannel(i).startAddress
            MySetup.logChannel(i).currentExtAddress = MySetup.logChannel(i).startExtAddress
            multiplier = ConvertRate(SampleRate) * MySetup.logChannel(i).dataLength
            multiplier = multiplier * TempM
            multiplier = multiplier / totSampleRate
            ' Each share is floored to a multiple of 4 bytes; with weights 20 and 10 out of 30,
            ' 491520 bytes split into 327680 and 163840.
            tempInt = CInt(Int(multiplier / 4) * 4)
            RAMend = RAMend + tempInt
        Next i

        ' After the loop i equals stdchl, so this extra entry marks where the last channel ends;
        ' cyclic downloads read it as the next channel's start.
        tempUInt = CUShort(((RAMend Mod BLOCKSIZE) + HEXBLOCKSIZE)) '32768
        MySetup.logChannel(i).startAddress = tempUInt
        MySetup.logChannel(i).startExtAddress = CUShort(((HEXBLOCKSIZE + RAMend - tempUInt) / BLOCKSIZE))
        MySetup.logChannel(i).currentAddress = MySetup.logChannel(i).startAddress
        MySetup.logChannel(i).currentExtAddress = MySetup.logChannel(i).startExtAddress

        'get size of elapsed time ram partition
        test = CInt((MySetup.logChannel(1).startExtAddress - MySetup.logChannel(0).startExtAddress))
        test = test * BLOCKSIZE  'bytes
        test = test + (CVInt(MySetup.logChannel(1).startAddress) - CVInt(MySetup.logChannel(0).startAddress))

        ' ch1mem stores the partition size of channel 0 in 256-byte units; 8000 bytes give 8000 /
        ' 256 = 31.25, converted to 31.
        MySetup.ch1mem = CUShort(test / 256)

    End Sub
    ''' <summary>
    ''' Saves the device's current header bytes, serialised with Import.ToByteArray as in a download
    ''' file's header, to extract.stp in the libraries folder.
    ''' </summary>
    Public Sub ExtractSetup()
        Dim tempbuffer() As Byte
        Dim tmpName As String
        Dim CurrentSetup As EFI_Header
        Dim intFileNum As Short
        Dim Msg As String, Resp As Boolean

        Msg = ">Extracting Setup "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        CurrentSetup = dev.ReadHeader()

        'open this file for output
        'if file does not exists then create it
        tmpName = LibsDirectory & "\extract.stp"

        intFileNum = FreeFile()
        FileOpen(intFileNum, tmpName, OpenMode.Binary)
        'save header data
        FilePut(intFileNum, Import.ToByteArray(CurrentSetup))
        FileClose(intFileNum)
        MsgBox("Current logger setup has been saved to disk.", MsgBoxStyle.Exclamation, "Extract Setup")
    End Sub

    ''' <summary>
    ''' Toggles logging: reads the flag word at USB_FLAGS_ADDR and writes 0 when any bit of its
    ''' first byte is set, otherwise 80H. The menu check follows the new state.
    ''' </summary>
    Public Sub StartLogger()

        ReadBuffer = dev.CmdRead(UsbDevice.Command.Read, USB_FLAGS_ADDR, 0, 2)
        If ReadBuffer Is Nothing Then Exit Sub

        If ReadBuffer(0) And &HFF Then
            'Logging in progress
            dev.CmdWrite(UsbDevice.Command.Wr2Bytes, USB_FLAGS_ADDR, 0, Nothing)
            frmMDIForm.mnuStartLogger.Checked = False
        Else
            dev.CmdWrite(UsbDevice.Command.Wr2Bytes, USB_FLAGS_ADDR, &H80, Nothing)
            frmMDIForm.mnuStartLogger.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Sends Data as the value of a Wr2Bytes command at Address, the same command StartLogger uses
    ''' for the flags.
    ''' </summary>
    Public Sub ByteWriteData(Address As Integer, Data As Byte)
        dev.CmdWrite(UsbDevice.Command.Wr2Bytes, Address, Data, Nothing)
    End Sub


    ''' <summary>
    ''' Writes a 64-byte block at 8000H that is zero except bytes 4–5, which hold n low byte first.
    ''' </summary>
    Public Sub InitializeSerial(n As Short)
        'erases hex area
        Dim i As Integer
        Dim Msg As String, Resp As Boolean

        Msg = ">Initializing Logger "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        If dev.CmdWrite(UsbDevice.Command.BulkWrite, &H8000, 0, Nothing) Then

            ' Clears the whole shared buffer first, since TestUSBConnection leaves channel ids in
            ' bytes 0–15.
            For i = 0 To 63
                WriteBuffer(i) = 0
            Next i

            ' n = 300 gives byte 4 = 2CH and byte 5 = 01H.
            WriteBuffer(5) = Int(n / &H100)
            WriteBuffer(4) = n Mod &H100
            dev.Write(WriteBuffer)
        Else
            Debug.Print("Error test write buffer to 0x8000")
        End If

    End Sub

    ''' <summary>
    ''' Reads Intel HEX records for device addresses 2000H–7FEFH into a 24 KB image and stores a
    ''' 16-bit checksum in its last two bytes. It then sends the unlock write and writes the image
    ''' in 24 blocks of 1024 bytes.
    ''' </summary>
    Public Sub SendHexFile(FileName As String)
        Dim ctemp As String = ""
        Dim AddrHigh As Short, length As Short
        Dim AddrLow As Integer
        Dim checksum As Integer
        Dim start As Integer, finish As Integer, bufEnd As Integer
        Dim j As Short
        Dim intFileNum As Short
        Dim Msg As String
        Dim newaddress As Integer

        Msg = ">Loading Hex File "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        frmDownload.Label1.Text = "Loading hex file ..."
        frmDownload.Show()
        frmDownload.Refresh()

        ' The image covers device addresses 2000H–7FFFH: index = address − 2000H, so index 5FFFH
        ' is device address 7FFFH.
        bufEnd = &H5FFF
        Dim tempbuf(bufEnd) As Byte
        Dim newbuf(1023) As Byte

        start = &H2000
        finish = HEXBLOCKSIZE

        'read entire HEX file
        intFileNum = FreeFile()

        'open the current .HEX file (data begins at $8000)
        FileOpen(intFileNum, FileName, OpenMode.Input)

        While Not EOF(intFileNum)
            ' Input reads up to a comma or line end, so each call gets one record line. Characters
            ' 2–3 give the byte count, 4–7 the address, and data starts at character 10, after the
            ' record-type field.
            Input(intFileNum, ctemp)
            length = Val("&H" & Mid(ctemp, 2, 2))
            newaddress = Val("&H" & Mid(ctemp, 4, 4))
            ' Zero-length records, such as the end record, are skipped, and so are records whose
            ' start address falls outside 2000H–7FEFH.
            If length <> 0 Then
                If newaddress >= start And newaddress < (finish - 16) Then
                    For j = 0 To length - 1
                        AddrHigh = Val("&H" & Mid(ctemp, (10 + (j * 2)), 2) & "&")
                        tempbuf(newaddress + j - start) = AddrHigh
                    Next j
                End If
            End If
        End While

        FileClose(intFileNum)

        'verify checksum
        checksum = 0
        ' Adds the image as little-endian 16-bit words, bytes (0,1), (2,3) … (5FFEH, 5FFFH), and
        ' keeps the low 16 bits; the last two bytes are part of the sum, so they count with
        ' whatever they held before the checksum replaces them.
        For j = 0 To bufEnd - 1 Step 2
            AddrLow = tempbuf(j + 1)
            checksum = checksum + AddrLow * &H100 + tempbuf(j)
        Next j
        checksum = checksum Mod &H10000
        'save newly calculated checksum to

        tempbuf(bufEnd) = Int(checksum / &H100)
        ' The checksum goes in low byte at 5FFEH and high byte at 5FFFH, device addresses 7FFEH
        ' and 7FFFH.
        tempbuf(bufEnd - 1) = checksum Mod &H100

        'write address $2000 20_130 to enable loading
        'unlock command
        dev.CmdWrite(UsbDevice.Command.Wr2Bytes, &H2000, &H55AA, Nothing)

        'only write high and low values (no length)
        For j = 0 To 23

            ' Block j goes to 2000H + j × 1024; if the command fails a message is shown and the
            ' loop moves on to the next block.
            Array.Copy(tempbuf, j * HEXLOADBLOCK, newbuf, 0, HEXLOADBLOCK)

            If (dev.CmdWrite(UsbDevice.Command.BulkWrite, &H2000 + (j * HEXLOADBLOCK), 0, Nothing)) Then
                dev.Write(newbuf)
                Threading.Thread.Sleep(50)
            Else
                MsgBox("Error writing hex file to logger !", MsgBoxStyle.Information, "Load Hex file")
            End If
        Next j
        frmDownload.Close()

    End Sub
    ''' <summary>
    ''' Reads 32768 bytes from device address 0 and saves them as raw bytes in read.hex. tempBuff
    ''' has 32769 elements, so the file is 32769 bytes long, and any part the read did not fill
    ''' stays zero.
    ''' </summary>
    Public Sub ReadHexFile()
        Dim filename As String
        Dim tempBuff(BLOCKSIZE * 2) As Byte
        Dim i As Short
        Dim Msg As String, Resp As Boolean
        Dim intFileNum As Short

        Msg = ">Reading Hex File "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        If dev.IsLogInProgress Then
            MsgBox("Cannot read hex file while logging is in progress !", MsgBoxStyle.Exclamation, "Read Hex File")
            Exit Sub
        End If

        ' BulkRead sets the start address and page, then dev.Read fetches the data.
        dev.CmdWrite(UsbDevice.Command.BulkRead, 0, 0, Nothing)
        BlockBuffer = dev.Read(BLOCKSIZE * 2)
        If BlockBuffer IsNot Nothing Then
            ' Copies no more than both arrays hold, so a short or long reply cannot overrun
            ' tempBuff.
            Array.Copy(BlockBuffer, tempBuff, Math.Min(BlockBuffer.Length, tempBuff.Length))
        End If

        filename = HexDirectory & "\read.hex"

        intFileNum = FreeFile()
        'open the current .HEX file (data begins at $8000)
        FileOpen(intFileNum, filename, OpenMode.Binary)
        FilePut(intFileNum, tempBuff)
        FileClose(intFileNum)
        MsgBox("Hex file successfully downloaded", MsgBoxStyle.Information, "Read Hex file")
    End Sub


    ''' <summary>
    ''' After confirmation, zeroes the lifetime totals and the eight logbook timer and data entries
    ''' in the device header and stamps the start time with the current local time. Lap, distance
    ''' and session counters are left as they are.
    ''' </summary>
    Public Sub ResetLogBook()
        Dim i As Integer
        Dim Msg As String, Resp As Boolean
        Dim MyEFIHDR As EFI_Header

        Msg = ">Resetting Logbook "
        frmMDIForm.lstMessages.Items.Add(Msg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        If dev.IsLogInProgress Then
            MsgBox("Cannot reset logbook while logging is in progress !", MsgBoxStyle.Exclamation, "Reset Logbook")
            Exit Sub
        End If

        If MsgBox("OK to reset the engine Logbook ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset Logbook") = vbYes Then

            MyEFIHDR = dev.ReadHeader()

            GetLocalTime(lpSystemTime)

            lngReturn = SystemTimeToFileTime(lpSystemTime, lpFileTime)
            'clear sescnt, outcnt , rollover, tim32b, and distance values. Reset appropriate ram locations

            MyEFIHDR.totaltime = 0
            MyEFIHDR.totaldistance = 0
            ' The start time is stored as the FILETIME's low and high halves, the way
            ' DownLoadLogger stores the end time.
            MyEFIHDR.lowstarttime = lpFileTime.dwLowDateTime
            MyEFIHDR.highstarttime = lpFileTime.dwHighDateTime
            MyEFIHDR.fullloadtime = 0
            MyEFIHDR.totalrevs = 0
            MyEFIHDR.maximumrpm = 0

            For i = 0 To 7
                MyEFIHDR.logbooktimers(i) = 0
                MyEFIHDR.logbookdata(i).totaltime = 0
                MyEFIHDR.logbookdata(i).abovelimit = 0
                MyEFIHDR.logbookdata(i).maximums = 0
            Next i


            'send modified header to logger
            dev.WriteHeader(MyEFIHDR)

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds tab 0 with a name label and an empty data label for each enabled channel 0–3FH. The
    ''' data label is named Data plus the three-digit decimal channel number, which DisplayData
    ''' parses; Tag holds the row's position among the enabled channels.
    ''' </summary>
    Public Sub LoadAnalogLabels()
        Dim leftpos As Integer, top As Integer
        Dim TotalChl As Integer
        Dim AnalogLbl As Label
        Dim AnalogText As Label

        'erase previous labels and data

        frmMDIForm.TabControl1.TabPages(0).Controls.Clear()
        leftpos = 10
        top = 10

        TotalChl = 0
        'create labels, then create textboxes (data) next to label

        For i = 0 To &H3F
            If tmpChannel(i).Enabled Then
                'create new label in form GraphForm
                AnalogLbl = New Label()
                AnalogLbl.Left = leftpos
                AnalogLbl.Top = top
                AnalogLbl.AutoSize = True
                AnalogLbl.Name = "Label" & Format(i, "000")
                AnalogLbl.Tag = TotalChl
                AnalogLbl.Text = Format(i, "000") & " .... " & RTrim(tmpChannel(i).Label)
                AnalogLbl.Font = New Font(AnalogLbl.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(0).Controls.Add(AnalogLbl)

                'create new data in form GraphForm
                AnalogText = New Label()
                AnalogText.Left = leftpos + DATASPACING
                AnalogText.Top = top
                AnalogText.Name = "Data" & Format(i, "000")
                AnalogText.Tag = TotalChl
                AnalogText.AutoSize = True
                AnalogText.Font = New Font(AnalogText.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(0).Controls.Add(AnalogText)

                top = top + LABELSPACING
                TotalChl = TotalChl + 1
                'move column right
                If top > (frmMDIForm.TabControl1.TabPages(0).Height - 16) Then
                    leftpos = leftpos + COLUMNSPACING
                    top = 10
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Same layout as the analog tab, for channels 40H–7FH on tab 1; channel 40H becomes Data064.
    ''' </summary>
    Public Sub LoadDigitalLabels()
        Dim leftpos As Integer, top As Integer
        Dim label As Label
        Dim Text As Label
        Dim TotalChl As Integer

        frmMDIForm.TabControl1.TabPages(1).Controls.Clear()
        leftpos = 10
        top = 10


        TotalChl = 0
        For i = &H40 To &H7F
            If tmpChannel(i).Enabled Then
                'create new label in form GraphForm
                label = New Label()
                label.Left = leftpos
                label.Top = top
                label.AutoSize = True
                label.Name = "Label" & Format(i, "000")
                label.Tag = TotalChl
                label.Text = Format(i, "000") & " .... " & RTrim(tmpChannel(i).Label)
                label.Font = New Font(label.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(1).Controls.Add(label)

                'create new data in form GraphForm
                Text = New Label()
                Text.Left = leftpos + DATASPACING
                Text.Top = top
                Text.Name = "Data" & Format(i, "000")
                Text.Tag = TotalChl
                Text.AutoSize = True
                Text.Font = New Font(Text.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(1).Controls.Add(Text)

                top = top + LABELSPACING
                TotalChl = TotalChl + 1
                'move column right
                If top > (frmMDIForm.TabControl1.TabPages(1).Height - 16) Then
                    leftpos = leftpos + COLUMNSPACING
                    top = 10
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Tab 2 for channels 80H–BFH, named Data128 to Data191.
    ''' </summary>
    Public Sub LoadECULabels()
        Dim leftpos As Integer, top As Integer
        Dim label As Label
        Dim Text As Label
        Dim TotalChl As Integer

        frmMDIForm.TabControl1.TabPages(2).Controls.Clear()
        leftpos = 10
        top = 10

        TotalChl = 0

        For i = &H80 To &HBF
            If tmpChannel(i).Enabled Then
                'create new label in form GraphForm
                label = New Label()
                label.Left = leftpos
                label.Top = top
                label.AutoSize = True
                label.Name = "Label" & Format(i, "000")
                label.Tag = TotalChl
                label.Text = Format(i, "000") & " .... " & RTrim(tmpChannel(i).Label)
                label.Font = New Font(label.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(2).Controls.Add(label)

                'create new data in form GraphForm
                Text = New Label()
                Text.Left = leftpos + DATASPACING
                Text.Top = top
                Text.Name = "Data" & Format(i, "000")
                Text.Tag = TotalChl
                Text.AutoSize = True
                Text.Font = New Font(Text.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(2).Controls.Add(Text)

                top = top + LABELSPACING
                TotalChl = TotalChl + 1
                'move column right
                If top > (frmMDIForm.TabControl1.TabPages(2).Height - 16) Then
                    leftpos = leftpos + COLUMNSPACING
                    top = 10
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Tab 3 for channels 100H–13FH, Data256 to Data319; Mod 64 maps them to slots 0–63 of the
    ''' block polled from 100H.
    ''' </summary>
    Public Sub LoadGPSLabels()
        Dim leftpos As Integer, top As Integer
        Dim label As Label
        Dim Text As Label
        Dim TotalChl As Integer

        frmMDIForm.TabControl1.TabPages(3).Controls.Clear()
        leftpos = 10
        top = 10

        TotalChl = 0

        For i = &H100 To &H13F
            If tmpChannel(i).Enabled Then
                'create new label in form GraphForm
                label = New Label()
                label.Left = leftpos
                label.Top = top
                label.AutoSize = True
                label.Name = "Label" & Format(i, "000")
                label.Tag = TotalChl
                label.Text = Format(i, "000") & " .... " & RTrim(tmpChannel(i).Label)
                label.Font = New Font(label.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(3).Controls.Add(label)

                'create new data in form GraphForm
                Text = New Label()
                Text.Left = leftpos + DATASPACING
                Text.Top = top
                Text.Name = "Data" & Format(i, "000")
                Text.Tag = TotalChl
                Text.AutoSize = True
                Text.Font = New Font(Text.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(3).Controls.Add(Text)

                top = top + LABELSPACING
                TotalChl = TotalChl + 1
                'move column right
                If top > (frmMDIForm.TabControl1.TabPages(3).Height - 16) Then
                    leftpos = leftpos + COLUMNSPACING
                    top = 10
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Tab 4 for channels 160H–16FH, Data352 to Data367, which DisplayData reads from slots 32–47.
    ''' </summary>
    Public Sub LoadLifeLabels()
        Dim leftpos As Integer, top As Integer
        Dim label As Label
        Dim Text As Label
        Dim TotalChl As Integer

        frmMDIForm.TabControl1.TabPages(4).Controls.Clear()
        leftpos = 10
        top = 10

        TotalChl = 0

        For i = &H160 To &H16F
            If tmpChannel(i).Enabled Then
                'create new label in form GraphForm
                label = New Label()
                label.Left = leftpos
                label.Top = top
                label.AutoSize = True
                label.Name = "Label" & Format(i, "000")
                label.Tag = TotalChl
                label.Text = Format(i, "000") & " .... " & RTrim(tmpChannel(i).Label)
                label.Font = New Font(label.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(4).Controls.Add(label)

                'create new data in form GraphForm
                Text = New Label()
                Text.Left = leftpos + DATASPACING
                Text.Top = top
                Text.Name = "Data" & Format(i, "000")
                Text.Tag = TotalChl
                Text.AutoSize = True
                Text.Font = New Font(Text.Name, MonitorFontSize)

                frmMDIForm.TabControl1.TabPages(4).Controls.Add(Text)

                top = top + LABELSPACING
                TotalChl = TotalChl + 1
                'move column right
                If top > (frmMDIForm.TabControl1.TabPages(4).Height - 16) Then
                    leftpos = leftpos + COLUMNSPACING
                    top = 10
                End If

            End If
        Next i
    End Sub

    ''' <summary>
    ''' Zeroes the offset of one analog channel picked in frmChlAnalog, then calls CloseSetupFile.
    ''' </summary>
    Public Sub ZeroAllChannels()
        Dim Result As DialogResult
        Dim i As Short

        ' Poll the Analog tab's block now, so DataBuffer holds the analog channels before the dialog opens.
        frmMDIForm.TabControl1.SelectedIndex = 0
        TestUSBConnection()
        Result = frmChlAnalog.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then
            ' A SelectedChannel of -1 leaves the calibration unchanged.
            If SelectedChannel <> -1 Then
                ' The offset takes the picked channel's live reading, as the monitor shows it, to 0.
                SetupData.Calibration(SelectedChannel).Offset -= CalibrateValue(SelectedChannel, GetChannelValue(SelectedChannel))
                CloseSetupFile()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns DataBuffer slot i masked to 16 bits. The slot index equals the channel number only
    ''' for the analog channels 0–3FH, which is why ZeroAllChannels polls tab 0 first.
    ''' </summary>
    Public Function GetChannelValue(i As Short) As Integer
        Dim dat As Integer

        dat = DataBuffer(i)
        dat = dat And &HFFFF
        GetChannelValue = dat

    End Function

End Module
