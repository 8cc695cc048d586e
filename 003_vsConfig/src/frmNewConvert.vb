''' <summary>
''' Edits the shared StringArray entries in place: Load fills the boxes and clears ChannelChanged,
''' and OK writes the edits back and closes with OK.
''' </summary>
Friend Class frmNewConvert
	Inherits System.Windows.Forms.Form

	Private Sub frmNewConvert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' StringArray holds the source column name, the target channel and the period.
		ChannelChanged = False
		txtSource.Text = StringArray(0)
		txtChannel.Text = StringArray(1)
		txtRate.Text = StringArray(2)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		StringArray(0) = txtSource.Text
		StringArray(1) = txtChannel.Text
		StringArray(2) = txtRate.Text
		' Closing any other way leaves this False, as Load set it.
		ChannelChanged = True
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
End Class
