' Lets the user pick a telemetry sample rate for each enabled channel, packs the chosen channels
' into 32 packets of 16 bytes each, and stores the result. On load, the form reads the current
' car's block of records from MTELEM.DSC and the multicast settings from the registry. It then
' rebuilds TelemRate, packs the channels with LoadPackets and fills the grid. Editing rates
' repacks the channels; any channel that no longer fits is turned off and the grid is reloaded.
' Save encodes the packed layout into SetupData with a length flag per slot, writes the channel
' list back to the file, and writes the network settings to the registry.
Option Strict Off
Option Explicit On
Friend Class frmMRTelem
	Inherits System.Windows.Forms.Form
	Private SortKey As String
	Private Server As String
	Private Address As String
	Private mPort As String
	Private Port As String
	Private Baud As String
	Private Parity As String
	Private DataBits As String
	Private StopBits As String
	Private Const MAXSAMPLERATES As Short = 7
	''' <summary>
	''' Holds 32 packets, each with 16 slot entries that hold a channel number, or -1 for an empty
	''' slot. The slot arrays are allocated in frmMRTelem_Load.
	''' </summary>
	Private MRTelemetry(31) As modLogger.telMRPacketRecord
	Public Sub Editsamplerates()
		Dim i, tmpindex As Short
		If frmTelemRates.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			' Every row with either cell selected gets the rate from ReturnIndex. The channel
			' number comes from the Tag that LoadChannelData stored in column 1.
			For i = 0 To CShort(DGMaps.RowCount - 1)
				If DGMaps(1,i).Selected Or DGMaps(0,i).Selected Then
					tmpindex = CShort(DGMaps(1,i).Tag)
					TelemRate(tmpindex).SampleRate = CByte(ReturnIndex)
					' Rates below 10 are active and are shown through ConvertRate in blue. A rate
					' of 10 or more, including 255, means off.
					If TelemRate(tmpindex).SampleRate < 10 Then
						DGMaps(1,i).Value = ConvertRate(TelemRate(tmpindex).SampleRate)
						DGMaps.Rows(i).Cells(1).Style.ForeColor = System.Drawing.Color.Blue
					Else
						DGMaps(1,i).Value = "Off"
						DGMaps.Rows(i).Cells(1).Style.ForeColor = System.Drawing.Color.Black
					End If
				End If
			Next i
			' LoadPackets turns off any channel it cannot place, so the grid is rebuilt to show
			' those channels as Off.
			If Not LoadPackets Then
				MsgBox("Maximum telemetry bandwidth exceeded", MsgBoxStyle.Exclamation, "Telemetry")
				LoadChannelData()
			End If
			ShowBandwidth()
		End If
	End Sub
	Public Function GetTelemCRC() As Integer
		On Error GoTo NeedExit
		Dim i As Integer
		Dim j As Short
		Dim tmpByte As Short
		' Sums HiByte of all 512 stored slot words (32 packets by 16 slots), which cmdSave_Click
		' filled with the channel number plus a length flag. On an error, the sum reached so far
		' is returned.
		For i = 0 To 31
			For j = 0 To 15
				tmpByte = HiByte(SetupData.MRTelemetry(i).ChannelID(j))
				GetTelemCRC = GetTelemCRC + tmpByte
			Next j
		Next i
		' Keeps the checksum below 65536.
		GetTelemCRC = GetTelemCRC Mod 65536
NeedExit: 
	End Function
	Public Function LoadPackets() As Boolean
		On Error GoTo NeedExit
		Dim i, tmpByteArray() As Short
		Dim j As Short
		Dim tmpByte As Boolean
		Dim k, l As Short
		Dim tmpSampleRate As Short
		Dim HaveLoopedOnce As Boolean
		'Clear telemetry array record by setting its channels to -1
		For i = 0 To 31
			For j = 0 To 15
				MRTelemetry(i).ChannelID(j) = -1
			Next j
		Next i
		' Stays True unless some channel cannot be placed. An error jumps to NeedExit and returns
		' False.
		HaveLoopedOnce = True
		' Counts the bytes already used in each of the 32 packets. Each packet holds at most 16
		' bytes.
		ReDim tmpByteArray(31)
		' Rates are placed from 3 upward, so rate-3 channels, which repeat in the most packets,
		' get first pick of space.
		For tmpSampleRate = 3 To 9
			For j = 0 To 1023
				'Find all channels with given sample rate
				If TelemRate(j).SampleRate = tmpSampleRate Then
					tmpByte = False
					For i = 0 To 31
						For k = 0 To 15
							' The first free slot of packet i fixes the slot index k used for this
							' channel in every packet it repeats in.
							If MRTelemetry(i).ChannelID(k) = -1 Then
								'if sample rate is found put channel id in
								For l = i To 31
									' Placement stops if the channel's bytes would push packet l
									' past 16. When that happens at l = i, nothing is placed and
									' the search moves on to the next packet.
									If tmpByteArray(l) + tmpChannel(j).DataLength > 16 Then
										Exit For
									Else
										tmpByteArray(l) = tmpByteArray(l) + tmpChannel(j).DataLength
									End If
									MRTelemetry(l).ChannelID(k) = j
									tmpByte = True
									' The step added here combines with the For's own +1. So the
									' channel repeats every 2, 3, 5, 9 or 17 packets for rates 3
									' to 7. For example, rate 4 starting at packet 0 lands in
									' packets 0, 3, 6 and so on up to 30. Rates 8 and 9 push l
									' past 31, so those channels occupy one packet only.
									Select Case TelemRate(j).SampleRate 'Check if telem slot dataneeds to be filled
										Case 3
											l = l + 1
										Case 4
											l = l + 2
										Case 5
											l = l + 4
										Case 6
											l = l + 8
										Case 7
											l = l + 16
										Case 8, 9
											l = l + 32
									End Select
									If l > 31 Then
										Exit For
									End If
								Next l
								' Only the first free slot is tried in each packet i.
								Exit For
							End If
						Next k
						If tmpByte Then Exit For
					Next i
					' A channel that fits nowhere is switched off (255), and the whole call
					' reports failure.
					If Not tmpByte Then
						TelemRate(j).SampleRate = 255
						HaveLoopedOnce = False
					End If
				End If
			Next j
		Next tmpSampleRate
		LoadPackets = HaveLoopedOnce
NeedExit: 
	End Function
	Public Sub ShowBandwidth()
		Dim TheData As Short
		Dim i, j As Short
		Dim TheChannels As Short
		Dim PercentUsed As Single
		' Counts active channels whether or not they were placed. LoadPackets has already switched
		' off any it could not place.
		For i = 0 To 1023
			If TelemRate(i).SampleRate < 10 Then
				TheChannels = TheChannels + 1
			End If
		Next i
		For j = 0 To 31
			For i = 0 To 15
				If Not MRTelemetry(j).ChannelID(i) = -1 Then
					TheData = TheData + tmpChannel(MRTelemetry(j).ChannelID(i)).DataLength
				End If
			Next i
		Next j
		' 512 is the total capacity, 32 packets of 16 bytes. For example, 128 bytes used shows
		' 25.0%.
		PercentUsed = CSng(TheData / 512)
		lblBand.Text = "Bandwidth :" & Format(PercentUsed, "00.0%")
		lblChannels.Text = "Channels On : " & Format(TheChannels, "00")
	End Sub
	Private Sub cmdDebug_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDebug.Click
		frmPackets.ShowDialog()
	End Sub
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Dim i As Short
		Dim TempByte As Short
		Dim k As Short
		Dim tmpByte As Short
		For i = 0 To 31
			For k = 0 To 15
				TempByte = MRTelemetry(i).ChannelID(k)
				' Empty slots stay -1. Filled slots get the channel number plus a flag for its
				' byte length: 1024 for 1 byte or any length other than 2 or 4, 2048 for 2 bytes,
				' 4096 for 4 bytes. Channel 5 with length 2 is stored as 2053.
				If Not TempByte = -1 Then
					Select Case tmpChannel(MRTelemetry(i).ChannelID(k)).DataLength
						Case 1
							TempByte = TempByte + 1024
						Case 2
							TempByte = TempByte + 2048
						Case 4
							TempByte = TempByte + 4096
						Case Else
							TempByte = TempByte + 1024
					End Select
				End If
				SetupData.MRTelemetry(i).ChannelID(k) = TempByte
			Next k
		Next i
		tmpByte = 0
		' Lists each active channel, in channel order, into mTelemConfig. The list holds at most
		' 256 entries, the number of records in one car's block of the file.
		For i = 0 To 1023
			If TelemRate(i).SampleRate < 10 Then
				mTelemConfig(tmpByte).ChannelID = i
                mTelemConfig(tmpByte).DataLength = CByte(tmpChannel(i).DataLength)
                mTelemConfig(tmpByte).SampleRate = TelemRate(i).SampleRate
                tmpByte = CShort(tmpByte + 1)
                If tmpByte > 255 Then Exit For
            End If
        Next i
        ' This count is read back in frmMRTelem_Load to decide how many mTelemConfig entries to
        ' apply.
        SetupData.TelemetryChannels = tmpByte
        ' The checksum must be computed after the SetupData slots have been rewritten above.
        SetupData.MRTelemetryCRC = CVLong(GetTelemCRC)
        SaveTelemSetup()
        SaveServer()
        CloseSetupFile()
    End Sub
    Private Sub LoadServer()
        ' A stored Server value of "Yes" selects Multicast, and any other value selects Broadcast.
        ' The defaults apply when nothing is stored.
        Server = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "Yes")
        Address = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Address", "235.0.0.1")
        mPort = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Port", "9090")
        cboDefault.Items.Clear()
        cboDefault.Items.Add("Multicast")
        cboDefault.Items.Add("Broadcast")
        If Server = "Yes" Then
            cboDefault.SelectedIndex = 0
        Else
            cboDefault.SelectedIndex = 1
        End If
        txtPort.Text = mPort
        txtPort.SelectionLength = Len(txtPort.Text)
        txtAddress.Text = Address
        txtAddress.SelectionLength = Len(txtAddress.Text)
    End Sub
    Private Sub SaveServer()
        If cboDefault.SelectedIndex = 0 Then
            SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "Yes")
        Else
            SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "No")
        End If
        SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Address", txtAddress.Text)
        SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Port", txtPort.Text)
    End Sub
    Public Sub ReadTelemSetup()
        On Error GoTo NeedExit
        Dim FileName As String
        Dim FileNum As Short
        Dim tmpRecord As modLogger.mTelemRecord
        FileName = RTrim(SetupDirectory) & "\MTELEM.DSC"
        FileNum = FreeFile
        ' Without the file, mTelemConfig keeps its current contents.
        If FileExists(FileName) Then
            FileOpen(FileNum, FileName, OpenMode.Binary)
            FileGet(FileNum, mHeader)
            Dim curVersion As String = mHeader.mHeader
            curVersion = mHeader.mVersion
            ' The file is a header followed by one block of 256 records per car. Positions are
            ' 1-based, so car 1 starts right after the header and car 2 starts one block (256
            ' record lengths) later.
            Dim tmpPos As Integer = CInt(Len(mHeader) + (CurrentCar - 1) * (Len(tmpRecord) * 256) + 1)
            Seek(FileNum, tmpPos)
            Dim i As Short = 0
            ' Reads exactly 256 records into mTelemConfig, regardless of
            ' SetupData.TelemetryChannels.
            Do
                FileGet(FileNum, mTelemConfig(i))
                i = CShort(i + 1)
            Loop Until CInt(i) > 255
            FileClose(FileNum)
        Else
            Exit Sub
        End If
        Exit Sub
' Any read error closes the file and leaves mTelemConfig partly filled.
NeedExit:
        FileClose(FileNum)
        Exit Sub
    End Sub
    Public Sub SaveTelemSetup()
        Dim FileName As String
        Dim FileNum As Short
        Dim i As Short
        FileName = RTrim(SetupDirectory) & "\MTELEM.DSC"
        FileNum = FreeFile
        ' Binary mode keeps the existing contents, so the header is rewritten and only the current
        ' car's block is overwritten. The other cars' blocks remain.
        FileOpen(FileNum, FileName, OpenMode.Binary)
        mHeader.mHeader = "EFI Telemetry"
        mHeader.mVersion = "V9.0"
        FilePut(FileNum, mHeader)
        Dim tmpRecord As modLogger.mTelemRecord
        Dim tmpPos As Integer = CInt(Len(mHeader) + (CurrentCar - 1) * (Len(tmpRecord) * 256) + 1)
        Seek(FileNum, tmpPos)
        For i = 0 To 255
            FilePut(FileNum, mTelemConfig(i))
        Next i
        FileClose(FileNum)
    End Sub
    Private Sub frmMRTelem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' Only Escape acts, closing the form. The other listed keys are accepted and ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub frmMRTelem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadServer()
        ReadTelemSetup()
        ' TelemRate is rebuilt with 1024 entries, one per channel number, after ReadTelemSetup.
        ReDim TelemRate(1023)
        Dim j As Short
        Dim i As Short
        ' Each packet's 16-slot array must exist before LoadPackets writes -1 into it.
        For i = 0 To 31
            ReDim MRTelemetry(i).ChannelID(15)
        Next i
        ' All channels start off (255). Only enabled channels listed in the saved config get their
        ' stored rate back.
        For j = 0 To 1023
            TelemRate(j).SampleRate = 255
        Next j
        For i = 0 To CShort(SetupData.TelemetryChannels - 1)
            j = mTelemConfig(i).ChannelID
            If tmpChannel(j).Enabled Then TelemRate(j).SampleRate = mTelemConfig(i).SampleRate
        Next i
        LoadPackets()
        LoadChannelData()
        SelectedChannel = 0
    End Sub
    Public Sub LoadChannelData()
        On Error GoTo NeedExit
        Dim i, j As Short
        DGMaps.RowCount = 0
        ' Sizes the grid to the enabled channels among 0 to 1022, then fills rows in the same
        ' order, so row j matches the j-th enabled channel.
        For i = 0 To 1022
            If tmpChannel(i).Enabled Then
                DGMaps.RowCount = DGMaps.RowCount + 1
            End If
        Next i
        j = 0
        For i = 0 To 1022
            If tmpChannel(i).Enabled Then
                DGMaps.Rows(j).HeaderCell.Value = Format(i, "000")
                DGMaps(0,j).Value = tmpChannel(i).Label
                If TelemRate(i).SampleRate < 10 Then
                    DGMaps(1,j).Value = ConvertRate(TelemRate(i).SampleRate)
                    DGMaps.Rows(j).Cells(1).Style.ForeColor = System.Drawing.Color.Blue
                Else
                    DGMaps(1,j).Value = "Off"
                    DGMaps.Rows(j).Cells(1).Style.ForeColor = System.Drawing.Color.Black
                End If
                ' The channel number kept in this Tag is how Editsamplerates and DGMaps_CellClick
                ' map a row back to TelemRate.
                DGMaps(1, j).Tag = i
                j = CShort(j + 1)
            End If
        Next i
        ShowBandwidth()
NeedExit:
    End Sub
    Private Sub DGMaps_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellClick
        ' Header clicks give a row index of -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        SelectedChannel = CShort(DGMaps(1, e.RowIndex).Tag)
    End Sub
    Private Sub DGMaps_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellDoubleClick
        Editsamplerates()
    End Sub
    Private Sub cboDefault_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefault.SelectedIndexChanged
        ' The address applies only to multicast, so it can be edited only when Multicast is
        ' chosen.
        If cboDefault.SelectedIndex = 0 Then
            txtAddress.Enabled = True
        Else
            txtAddress.Enabled = False
        End If
    End Sub
    Private Sub cmdPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPort.Click
        frmSerialPort.ShowDialog()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub mnuEditRates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRates.Click
        Editsamplerates()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        DGMaps.ClearSelection()
    End Sub
End Class
