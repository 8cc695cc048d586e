Friend Class frmChlGroups
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I As Short

		If Trim(cboGroups.Text) = "" Then
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			Exit Sub
		End If

		' An existing name (matched without case, like its registry value) gives that group's
		' index, a new name -1.
		ReturnString = Trim(cboGroups.Text)
		ReturnIndex = -1
		For I = 0 To NumberGroups - 1
			If UCase(RTrim(Groups(I).Label)) = UCase(ReturnString) Then ReturnIndex = I
		Next I
	End Sub

	Private Sub frmChlGroups_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short

		' Only OK sets a name, so closing any other way leaves ReturnString empty.
		ReturnString = ""
		cboGroups.Items.Clear()
		For I = 0 To NumberGroups - 1
			cboGroups.Items.Add(Groups(I).Label)
		Next I
		cboGroups.Text = ""
	End Sub
End Class
