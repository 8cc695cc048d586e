''' <summary>
''' Edits the names of the default channel groups 0 to MAXDEFGROUPS. Picking a row loads its name
''' into txtName, and typing updates both the working copy and the row. OK copies the names to
''' GroupNames and saves them.
''' </summary>
Friend Class frmGroupNames
	Inherits System.Windows.Forms.Form

	' Working copy of GroupNames; OK stores it and writes it to CHANNEL.DSC.
	Private Names(MAXDEFGROUPS) As String

	Private Sub frmGroupNames_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		' ChannelChanged is cleared here, so closing without OK reports no change.
		ChannelChanged = False
		lstGroups.Items.Clear()
		For i = 0 To MAXDEFGROUPS
			Names(i) = RTrim(GroupNames(i))
			lstGroups.Items.Add(Names(i))
		Next i
		' Selecting row 0 fills txtName through SelectedIndexChanged.
		lstGroups.SelectedIndex = 0
	End Sub

	Private Sub lstGroups_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroups.SelectedIndexChanged
		If lstGroups.SelectedIndex >= 0 Then txtName.Text = Names(lstGroups.SelectedIndex)
	End Sub

	Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged
		Dim i As Short = lstGroups.SelectedIndex
		' The comparison skips the text set by a row change, so only real edits rewrite the row.
		If i >= 0 And Names(i) <> txtName.Text Then
			Names(i) = txtName.Text
			lstGroups.Items(i) = txtName.Text
		End If
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim i As Short
		For i = 0 To MAXDEFGROUPS
			GroupNames(i) = Names(i)
		Next i
		SaveGroupNames()
		ChannelChanged = True
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
