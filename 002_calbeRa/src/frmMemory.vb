Option Strict Off
Option Explicit On
Friend Class frmMemory
	Inherits System.Windows.Forms.Form
	'THIS FORM IS USED ONLY BY THE AT3000 SN 0267
	
	Public Sub PartitionMemory()
		On Error GoTo EH
		
		Dim Item As System.Windows.Forms.ListViewItem
		
		Const Band As Integer = 16384
		Dim nObjs As Integer
		
		Dim ChanID As Short
		Dim Rate As Integer
		Dim dNoObjs As Double
		Dim nStart As Integer
		Dim nEnd As Integer
		Dim iItem As Integer
		Dim iChanID As Short
		Dim iMissed As Integer
		Dim Col As Single
		
		Dim MaxBytes As Integer
		Dim TotalBytes As Integer
		Dim Total As Integer
		
		'********************************************************
		' Size of EPROM = 512k x 8 bits (up to 1M)
		' Memory Start Address
		' Standard Channels = 1 x 512k
		' Slow Channels = 1 x 512k
		' Calculate the memory allocation
		'********************************************************
		
		'Get the max number of bytes
		MaxBytes = LoggerHeader.MemInstalled
		'*** 512K x 8 bits
		MaxBytes = MaxBytes * 512 * 1024
		
		TotalBytes = 0
		'Add the total bytes
		For ChanID = 0 To LoggerHeader.StandardChannels - 1
			'Get the rate
			Rate = LoggerHeader.SampleRate(ChanID).SampleRate
			'Add to b/d1 + b/d2 + b/d3 + ...
			TotalBytes = TotalBytes + ConvertRate(CShort(Rate)) * LoggerHeader.SampleRate(ChanID).DataLength
		Next ChanID
		
		'Leave the assignments to the standard channels alone
		'Take the rest as a percentage amoung the slow channels
		'--------------------------
		'Bytes Available for Slow Channels
		'--------------------------
		'[Total - Standard]
		Total = MaxBytes - Band
		
		'Get a listview item for each channel
		lvwMemory.Items.Clear()
		
		' Channels sit back to back after the first Band bytes, which Total leaves out.
		nStart = Band
		'Fill in the items
		For iChanID = 0 To LoggerHeader.StandardChannels - 1
			'Get the rate
			Rate = LoggerHeader.SampleRate(iChanID).SampleRate
			'Set the starting address
			nEnd = nStart Mod 16384 + &H8000
			' The address shown is the offset within that bank plus &H8000; nStart 20000 gives
			' 3616 + 32768 = 36384.
			iMissed = nEnd
			' Bank number of nStart in 16K steps, since nStart - nEnd + 32768 is nStart less its
			' offset in the bank; nStart 20000 gives 1.
			iItem = (nStart - nEnd + 32768) / 16384
			
			'Calculate the number of bytes
			'Get the standard want percentage
			dNoObjs = (ConvertRate(CShort(Rate)) * LoggerHeader.SampleRate(iChanID).DataLength)
			'Apply to actual size
			dNoObjs = dNoObjs * Total
			' If every channel's rate times length is 0, this gives infinity or NaN, and the
			' Integer conversion below raises an error that ends the sub at EH.
			dNoObjs = dNoObjs / TotalBytes
			' Rounded down to a multiple of 4, so up to 3 bytes per channel stay unassigned.
			nObjs = Int(dNoObjs / 4) * 4
			Col = nStart
			' nStart in megabytes; 16384 shows as 1.02 after adding 1.
			Col = Col / (1024 * 1024)
			nStart = nStart + nObjs
			
			Item = lvwMemory.Items.Add("")
			Item.Tag = iChanID
			Item.Text = CStr(LoggerHeader.SampleRate(iChanID).ChannelID)
			Item.ImageIndex = 0
			Item.SubItems.Add(Folder(FID).File(CID).Channel(iChanID).Label)
			Item.SubItems.Add(CStr(ConvertRate(CShort(Rate)))) 'Rate
			Item.SubItems.Add(CStr(iMissed)) 'Address
			Item.SubItems.Add(CStr(iItem)) 'Eprom
			Item.SubItems.Add(CStr(nStart - nObjs)) 'Start
			Item.SubItems.Add(CStr(nObjs)) 'Size
			Item.SubItems.Add(Format(Col + 1, "0.00")) 'Cols
		Next iChanID
		Exit Sub
EH: 
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	''' <summary>
	''' The list is rebuilt on every resize.
	''' </summary>
	Private Sub frmMemory_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
		'Put the memory information into the listview
		Call PartitionMemory()
		
	End Sub
End Class
