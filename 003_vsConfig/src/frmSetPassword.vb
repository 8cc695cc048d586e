''' <summary>
''' Changes the setup password once the old entry matches the stored password and the new one
''' matches its confirmation; either mismatch shows a message and leaves DialogResult unset.
''' </summary>
Friend Class frmSetPassword
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' The setup file keeps 8 characters, so shorter passwords are padded with spaces.
		If RTrim(ExtractPassword()) <> RTrim(txtOld.Text) Then
			MsgBox("Invalid password", MsgBoxStyle.Exclamation, "Change Password")
			Exit Sub
		End If
		If txtNew.Text <> txtConfirm.Text Then
			MsgBox("The new passwords do not match", MsgBoxStyle.Exclamation, "Change Password")
			Exit Sub
		End If
		' LSet also cuts a longer entry to its first 8 characters.
		EncryptPassword(LSet(txtNew.Text, 8))
		CloseSetupFile()
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
End Class
