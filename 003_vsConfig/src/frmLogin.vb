''' <summary>
''' Lets the user pick a login name and sets SecurityLevel only after a matching password.
''' </summary>
Friend Class frmLogin
	Inherits System.Windows.Forms.Form

	Private Sub frmLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		cboName.Items.Clear()
		For i = Security.anyone To Security.supervisor
			cboName.Items.Add(LoginName(i))
		Next i
		' The combo index is used as the security level, so items must stay in Security order.
		cboName.SelectedIndex = SecurityLevel
		txtPassword.Text = ""
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim Valid As Boolean
		' Anyone needs no password; the technician and the supervisors each have their own.
		Select Case cboName.SelectedIndex
			Case Security.anyone
				Valid = True
			Case Security.efitechnician
				Valid = (txtPassword.Text = EFIPASSWORD)
			Case Security.supervisor
				Valid = (txtPassword.Text = GRAHAMSPASSWORD Or txtPassword.Text = MARCSPASSWORD)
		End Select
		' Valid starts False, so an index outside the three cases, such as -1, is rejected.
		If Not Valid Then
			MsgBox("Invalid password", MsgBoxStyle.Exclamation, "Login")
			' DialogResult is left unset, so the dialog stays open for another try.
			txtPassword.Text = ""
			Exit Sub
		End If
		SecurityLevel = cboName.SelectedIndex
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
End Class
