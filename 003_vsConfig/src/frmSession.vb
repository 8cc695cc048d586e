Friend Class frmSession
	Inherits System.Windows.Forms.Form

	' Session data of the connected logger's header. Session, outing and pace laps are written
	' back; laps, total laps and distance are shown as read.
	Private Sub frmSession_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim hdr As DataLogger.EFI_Header = DataLogger.UsbDevice.Instance.ReadHeader()
		cmdSave.Enabled = Not hdr Is Nothing
		If hdr Is Nothing Then Exit Sub
		txtSession.Text = CStr(hdr.sescnt)
		txtOuting.Text = CStr(hdr.outcnt)
		txtPaceLaps.Text = CStr(hdr.pacelaps)
		txtLaps.Text = CStr(hdr.lapcnt)
		txtTotalLaps.Text = CStr(hdr.totlap)
		txtDistance.Text = CStr(hdr.distance)
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Dim dev As DataLogger.UsbDevice = DataLogger.UsbDevice.Instance
		Dim hdr As DataLogger.EFI_Header
		If dev.IsLogInProgress Then
			MsgBox("Cannot change session data while logging is in progress !", MsgBoxStyle.Exclamation, "Session Data")
			Exit Sub
		End If
		' Read again just before writing, so only the edited fields change.
		hdr = dev.ReadHeader()
		If hdr Is Nothing Then Exit Sub
		hdr.sescnt = Counter(txtSession.Text)
		hdr.outcnt = Counter(txtOuting.Text)
		hdr.pacelaps = Counter(txtPaceLaps.Text)
		dev.WriteHeader(hdr)
	End Sub

	Private Function Counter(ByVal s As String) As UShort
		Counter = Math.Max(0, Math.Min(65535, Val(s)))
	End Function
End Class
