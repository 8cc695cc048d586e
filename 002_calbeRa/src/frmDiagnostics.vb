''' <summary>
''' Reads engine diagnostic counters from the current outing's binary data file and lists them in a
''' list view when the form loads. DisplayDiagnostics works on the file selected by the shared
''' indexes FID and CID, so these must be set before the form is shown. It first refuses converted
''' files and the case where no outing is loaded. It then fills the header labels and reads fixed
''' byte offsets into rows. Pressing Escape closes the form.
''' </summary>
Public Class frmDiagnostics
	Public Sub DisplayDiagnostics()

		' A failed step jumps to the error handler, so no row is added with a stale
		' value.
		On Error GoTo vbErrorHandler ' report missing or unreadable files

		Dim Record As SetupRecord
		Dim FileNumber As Short
		Dim FilePtr As Integer
		Dim count As Byte
		Dim rpm As Byte
		Dim value As Short
		Dim lvwItem As ListViewItem


		' A serial number of 9999 is rejected with the converted-file message, and nothing is
		' read.
		If Folder(FID).File(CID).SerialNumber = 9999 Then
			MsgBox("Cannot read diagnostics for a converted file", MsgBoxStyle.Exclamation, "Read Diagnostics")
		Else


			If OutingLoaded(FID) = True Then
				Me.Text = "Engine Diagnostics"
				Me.lblName.Text = "Name : " & RTrim(Folder(FID).File(CID).EngineName) & "  -  Serial : " & Format(Folder(FID).File(CID).EngineNumber, "0000")
				Me.lblStart.Text = "Start : " & ConvertSystemTime(Folder(FID).File(CID).HighStartTime, Folder(FID).File(CID).LowStartTime, True)
				Me.lblEnd.Text = "Stop : " & Folder(FID).File(CID).LongFileDate

				lvwDiagnostics.Items.Clear()

				' FileNumber stays 0 until this line runs, so the error handler closes the file
				' only if it was actually opened.
				FileNumber = FreeFile()
				FileOpen(FileNumber, Folder(FID).File(CID).DataFileName, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)

				' Binary positions are 1-based, so the block starts at 769. The next line skips
				' thirteen 32-byte records to reach 1185.
				FilePtr = (3 * 256) + 1
				FilePtr = FilePtr + (13 * 32)
				' Each trigger record gives two rows: the byte at +8 for the low range and the
				' byte at +10 for the high range. The three records are read at 1193/1195,
				' 1225/1227 and 1257/1259.
				FileGet(FileNumber, count, FilePtr + 8)
				FileGet(FileNumber, rpm, FilePtr + 10)
				FilePtr = FilePtr + 32
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "No Crank Trigger"
				lvwItem.SubItems.Add("< 1000 rpm")
				lvwItem.SubItems.Add(count)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "No Crank Trigger"
				lvwItem.SubItems.Add("> 1000 rpm")
				lvwItem.SubItems.Add(rpm)

				FileGet(FileNumber, count, FilePtr + 8)
				FileGet(FileNumber, rpm, FilePtr + 10)
				FilePtr = FilePtr + 32
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "No Sync Trigger"
				lvwItem.SubItems.Add("< 1000 rpm")
				lvwItem.SubItems.Add(count)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "No Sync Trigger"
				lvwItem.SubItems.Add("> 1000 rpm")
				lvwItem.SubItems.Add(rpm)

				FileGet(FileNumber, count, FilePtr + 8)
				FileGet(FileNumber, rpm, FilePtr + 10)
				FilePtr = FilePtr + 32
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "Wrong Sequence"
				lvwItem.SubItems.Add("< 5000 rpm")
				lvwItem.SubItems.Add(count)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "Wrong Sequence"
				lvwItem.SubItems.Add("> 5000 rpm")
				lvwItem.SubItems.Add(rpm)

				' Returns to the block start, 769, to read a Short at 775 and a byte at 777.
				FilePtr = (3 * 256) + 1
				FileGet(FileNumber, value, FilePtr + 6)
				FileGet(FileNumber, rpm, FilePtr + 8)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "Over-rev limit"
				lvwItem.SubItems.Add(CStr(value))
				lvwItem.SubItems.Add(rpm)

				FileGet(FileNumber, count, FilePtr + 12)
				FileGet(FileNumber, rpm, FilePtr + 14)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "Maximum Engine RPM"
				' The bytes at 781 and 783 are joined high-then-low, so 26 and 44 give 6700. A
				' result above 32767 does not fit in a Short and jumps to the error handler.
				value = (count * 256) + rpm
				lvwItem.SubItems.Add(CStr(value))

				FilePtr = 9
				FileGet(FileNumber, value, FilePtr)
				lvwItem = lvwDiagnostics.Items.Add("")
				lvwItem.Text = "Resets"
				' Only the low byte of the value read is kept, giving a range of 0 to 255.
				value = CVInt(value) Mod 256
				lvwItem.SubItems.Add(CStr(value))

				FileClose(FileNumber)
			Else
				MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Read Diagnostics")
			End If
		End If

		Exit Sub

vbErrorHandler:
		If FileNumber <> 0 Then FileClose(FileNumber)
		MsgBox("Error reading diagnostics", MsgBoxStyle.Exclamation, "Read Diagnostics")


	End Sub

	Private Sub frmDiagnostics_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		' Only Escape acts; arrows, Tab and Return match cases that do nothing.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case Keys.Escape
				Me.Close()
		End Select
	End Sub

	Private Sub frmDiagnostics_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		DisplayDiagnostics()
	End Sub
End Class
