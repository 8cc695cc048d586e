''' <summary>
''' Reads the header of a Racepak .ddf outing file into Folder(FID).File(CID), for LoadDataFile.
''' The file is binary, little-endian, with 1-based byte positions:
'''   1   Short    channel count N (1 to 512)
'''   3   Single   packet rate, packets per second
'''   7   Integer  number of packets
'''   11  N channel records (RPChannelRecord, 36 bytes): name (32 characters, space-padded),
'''       samples per packet (Short), data type (Short; 1 = Single)
'''   then the packets, one after the other. Each holds, channel after channel in header order,
'''   that channel's samples per packet as 4-byte values. Outing constants may follow the last
'''   packet, as in a .DAT file.
''' The channels are the outing's recorded channels 0 to N-1 with ChannelIDs 512 and up; the
''' whole file is one lap.
''' </summary>
Module Racepak

	Public Structure RPChannelRecord
		<VBFixedString(32)> Public ChannelName As String
		Public SamplesPerPacket As Short
		Public DataType As Short
	End Structure

	''' <summary>
	''' Channels of the last .ddf header read, by channel index; ProcessChannels takes their names.
	''' </summary>
	Public RPChannels() As RPChannelRecord

	Public Function ProcessRPHeader(ByVal FileNumber As Short, ByVal FileName As String) As Boolean
		Dim n, i As Short
		Dim Rate As Single
		Dim Packets, Offset As Integer

		On Error GoTo err_rpheader
		ReadConfiguration()
		Seek(FileNumber, 1)
		FileGet(FileNumber, n)
		FileGet(FileNumber, Rate)
		FileGet(FileNumber, Packets)
		If n < 1 Or n > 512 Or Rate <= 0 Or Packets < 1 Then Exit Function
		ReDim RPChannels(n - 1)
		For i = 0 To n - 1
			FileGet(FileNumber, RPChannels(i))
		Next i

		With Folder(FID).File(CID)
			.FileDate = FormatDateTime(FileDateTime(FileName), DateFormat.ShortDate)
			.LongFileDate = CStr(FileDateTime(FileName))
			.FileSize = Format(LOF(FileNumber) / 1024, "0") & "KB"
			.Session = 1 : .Outing = 1 : .StartLap = 1 : .RaceLap = 1 : .PaceLaps = 0
			.SessionInfo = "[001.001.001]"
			.SerialNumber = 0 : .CyclicCounter = 0 : .RunStartTime = 0 : .SplitCount = 0
			' A .ddf holds no driver, track, car or comments: those of an earlier outing in this slot are cleared.
			.Driver = "" : .Track = "" : .CarName = "" : .Comment1 = "" : .Comment2 = ""

			' Recorded channels first, then the two internal channels, then the math channels.
			ReDim .MathFn(MathChannels)
			.StandardChannels = n
			.RacepakChannels = 0
			.TotalChannels = n + 2 + MathChannels
			ReDim .Channel(.TotalChannels)
			.LapCount = 1
			ReDim .LapData(2)
			For i = 0 To 1
				ReDim .LapData(i).Channel(.TotalChannels)
			Next i

			' Seek now stands on the first packet.
			Offset = Seek(FileNumber)
			For i = 0 To n - 1
				.Channel(i).ChannelID = STARTRACEPAKCHANNELS + i
				.Channel(i).FileOffset = Offset
				.Channel(i).SamplesPerPacket = RPChannels(i).SamplesPerPacket
				.Channel(i).DataType = RPChannels(i).DataType
				' Samples per millisecond.
				.Channel(i).Frequency = RPChannels(i).SamplesPerPacket * Rate / 1000
				Offset = Offset + 4 * RPChannels(i).SamplesPerPacket
			Next i
			.BytesPerPacket = Offset - .Channel(0).FileOffset
			.TotalPackets = Packets
			.StartOfConstants = .Channel(0).FileOffset + Packets * .BytesPerPacket
			.LapData(0).LapTimes = 0
			.LapData(1).LapTimes = CInt(Packets * 1000 / Rate)
		End With

		ProcessChannels(CID, 0, n)
		IdentifyChannels(CID)
		CreateInternalChannels(CID)
		ProcessChannels(CID, n, n + 2)
		LoadOutingConstants(CID, FileNumber)
		CreateMathChannels(CID)
		ProcessChannels(CID, n + 2, Folder(FID).File(CID).TotalChannels)
		ConvertMathStrings(CID)
		EnableMathChannels(CID)
		FindFastestLap(CID)
		LoadChannelColors()
		ProcessRPHeader = True
		Exit Function

err_rpheader:
	End Function

End Module
