Friend Class frmAddress
	Inherits System.Windows.Forms.Form

	' Logger memory peek and poke. ReadWrite (USBComm) lists BytesToRead bytes from ReadAddress
	' into lstData, here and on every poll of the connection.
	Private Sub frmAddress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		txtAddress.Text = Hex(ReadAddress)
		txtBytes.Text = CStr(BytesToRead)
		txtValue.Text = Hex(WriteData)
	End Sub

	Private Sub cmdRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead.Click
		ReadAddress = Val("&H" & txtAddress.Text) And &HFFFF
		' ReadWrite reads one 64-byte block, so at most 64 rows.
		BytesToRead = Math.Max(0, Math.Min(64, Val(txtBytes.Text)))
		txtBytes.Text = CStr(BytesToRead)
		If DataLogger.UsbDevice.Instance.IsOpen Then ReadWrite()
	End Sub

	Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
		WriteAddress = Val("&H" & txtAddress.Text) And &HFFFF
		WriteData = Val("&H" & txtValue.Text) And &HFF
		If Not DataLogger.UsbDevice.Instance.IsOpen Then Exit Sub
		ByteWriteData(WriteAddress, WriteData)
		ReadWrite()
	End Sub

	Private Sub frmAddress_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		frmMDIForm.mnuReadWriteData.Checked = False
	End Sub
End Class
