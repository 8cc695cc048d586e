Option Strict Off
Option Explicit On
''' <summary>
''' Asks for a distance from the start of lap NumericValue2 and returns in NumericValue the time
''' in ms from the lap start at which the distance channel reaches it; ChannelChanged is True
''' after OK. NumericValue brings the track distance as a guide.
''' </summary>
Friend Class frmInsertDistance
	Inherits System.Windows.Forms.Form

	Private Sub frmInsertDistance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ChannelChanged = False
		lblTrack.Text = "Track Distance : " & NumericValue
		txtDistance.Text = ""
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim t As Single
		t = DistanceToTime(CShort(NumericValue2), Val(txtDistance.Text))
		If Val(txtDistance.Text) > 0 And t > 0 Then
			NumericValue = t
			ChannelChanged = True
			Me.Close()
		Else
			' OK carries DialogResult OK; None keeps the dialog open.
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			MsgBox("Distance is not within the lap", MsgBoxStyle.Exclamation, "Insert Beacon")
			txtDistance.Focus()
		End If
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
