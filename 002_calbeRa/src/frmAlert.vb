''' <summary>
''' Shows a one-off message with a don't-ask-again box, taking its title and text from the shared
''' Alert record and handing the tick back through Alert.DontAsk when the form closes.
''' </summary>
Friend Class frmAlert
	Inherits System.Windows.Forms.Form

	' Shows Alert.Caption and Alert.Label. Alert.DontAsk tells the caller whether the box was ticked.
	Private Sub frmAlert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = Alert.Caption
		lblMessage.Text = Alert.Label
		' The box starts unticked each time, whatever Alert.DontAsk held before.
		chkDontAsk.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub

	Private Sub frmAlert_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' This is set on FormClosed rather than in cmdOK, so the tick is passed back however the
		' form closes, the close box included.
		Alert.DontAsk = (chkDontAsk.CheckState = System.Windows.Forms.CheckState.Checked)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
End Class
