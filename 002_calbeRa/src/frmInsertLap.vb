Friend Class frmInsertLap
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' The entry is in seconds from the lap start; the caller reads milliseconds back, and
		' ChannelChanged tells it to insert the beacon.
		NumericValue = CSng(Val(txtTime.Text) * 1000)
		ChannelChanged = True
	End Sub

	Private Sub frmInsertLap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' NumericValue comes in as the lap length in milliseconds; the entry starts at half of it.
		lblLap.Text = "Lap time : " & LTrim(FormatTime(CInt(NumericValue)))
		txtTime.Text = LTrim(Str(CInt(NumericValue / 2) / 1000))
		txtTime.SelectAll()
	End Sub
End Class
