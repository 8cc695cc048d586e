Imports System.Text.RegularExpressions

''' <summary>
''' Collects registration details: it fills the text boxes from saved per-user settings when the
''' form loads and, when OK is pressed, checks the entries, copies them into the shared Installation
''' object, writes them back to settings and then calls Installation's save and send methods. The
''' password is stored only in the encoded form that EncryptPassword produces, and the load handler
''' runs DecryptPassword over the stored string to refill both password boxes. The KeyDown handler
''' sends Escape to the Cancel button.
''' </summary>
Friend Class frmRegister
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' The steps run in a fixed order, and any failed check exits before anything is written. The
	''' Register flag is written only after SaveRegisterData and SendRegistration return, so an
	''' exception from either one leaves the flag unwritten.
	''' </summary>
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		'required fields must be filled
		If txtUserName.Text = "" Or txtPassword1.Text = "" Or txtMail.Text = "" Then
			MsgBox("Registration information is incomplete", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Register")
			Exit Sub
		End If
		'passwords must match
		If txtPassword1.Text <> txtPassword2.Text Then
			MsgBox("Passwords do not match", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Register")
			Exit Sub
		End If
		'update registration info
		Installation.UserName = txtUserName.Text
		Installation.Company = txtCompany.Text
		Installation.Address1 = txtAddress1.Text
		Installation.Address2 = txtAddress2.Text
		Installation.City = txtCity.Text
		Installation.State = txtState.Text
		Installation.Zip = txtZip.Text
		Installation.Phone = txtPhone.Text
		Installation.eMail = txtMail.Text
		' Trailing spaces are dropped before encoding, while the match check above compared the
		' untrimmed texts.
		Installation.Password = EncryptPassword(RTrim(txtPassword1.Text))
		'make sure email is a correct format
		If Not ValidateEmail(Installation.eMail) Then
			MsgBox("Invalid email format, please try again", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Register")
			Exit Sub
		End If
		
		SaveSetting("Power to Win 9.0", "Install", "CompanyName", Installation.Company)
		SaveSetting("Power to Win 9.0", "Install", "UserName", Installation.UserName)
		SaveSetting("Power to Win 9.0", "Install", "Address1", Installation.Address1)
		SaveSetting("Power to Win 9.0", "Install", "Address2", Installation.Address2)
		SaveSetting("Power to Win 9.0", "Install", "City", Installation.City)
		SaveSetting("Power to Win 9.0", "Install", "State", Installation.State)
		SaveSetting("Power to Win 9.0", "Install", "Zip", Installation.Zip)
		SaveSetting("Power to Win 9.0", "Install", "Phone", Installation.Phone)
		SaveSetting("Power to Win 9.0", "Install", "eMail", Installation.eMail)
		SaveSetting("Power to Win 9.0", "Install", "Password", Installation.Password)
		
		Installation.HostName = System.Net.Dns.GetHostName
		' Uses the first address that the name lookup returns for this host.
		Installation.IPAddress = System.Net.Dns.GetHostEntry(Installation.HostName).AddressList(0).ToString
		Installation.OSPlatform = My.Computer.Info.OSPlatform
		Installation.OSFullName = My.Computer.Info.OSFullName
		Installation.OSVersion = My.Computer.Info.OSVersion
		
		Installation.SaveRegisterData()
		
		Installation.SendRegistration()
		'update the registry 'true' = app is registered
		SaveSetting("Power to Win 9.0", "Install", "Register", True)
		
		Close()
	End Sub
	
	Function ValidateEmail(ByVal email As String) As Boolean
		Dim emailCheck As Regex
		Dim emailMatch As Match
		
		' The pattern needs only one or more non-@ characters, then an @, then at least one more
		' character. For example, "a@b" and "a@b@c" pass, but "@b" and "a@" fail.
		emailCheck = New Regex("^(?<user>[^@]+)@(?<host>.+)$")
		emailMatch = emailCheck.Match(email)
		Return emailMatch.Success
		
	End Function
	
	Private Sub frmRegister_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only Escape triggers an action; the other listed keys do nothing.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Enter
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
			Case Else
		End Select
		
	End Sub
	
	Private Sub frmRegister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' GetSetting returns "" for a missing value, so on a first run every box is empty.
		Installation.UserName = GetSetting("Power to Win 9.0", "Install", "UserName", "")
		Installation.Company = GetSetting("Power to Win 9.0", "Install", "CompanyName", "")
		Installation.Address1 = GetSetting("Power to Win 9.0", "Install", "Address1", "")
		Installation.Address2 = GetSetting("Power to Win 9.0", "Install", "Address2", "")
		Installation.City = GetSetting("Power to Win 9.0", "Install", "City", "")
		Installation.State = GetSetting("Power to Win 9.0", "Install", "State", "")
		Installation.Zip = GetSetting("Power to Win 9.0", "Install", "Zip", "")
		Installation.Phone = GetSetting("Power to Win 9.0", "Install", "Phone", "")
		Installation.eMail = GetSetting("Power to Win 9.0", "Install", "eMail", "")
		Installation.Password = GetSetting("Power to Win 9.0", "Install", "Password", "")
		
		txtUserName.Text = Installation.UserName
		txtCompany.Text = Installation.Company
		txtAddress1.Text = Installation.Address1
		txtAddress2.Text = Installation.Address2
		txtCity.Text = Installation.City
		txtState.Text = Installation.State
		txtZip.Text = Installation.Zip
		txtPhone.Text = Installation.Phone
		txtMail.Text = Installation.eMail
		txtPassword1.Text = DecryptPassword(Installation.Password)
		' Copying into the confirm box lets an unchanged password pass the match check in
		' cmdOK_Click.
		txtPassword2.Text = txtPassword1.Text
		
	End Sub
	
	
	''' <summary>
	''' Pairs each password character with the key character at the same position and builds the
	''' result from the decimal text of their XOR values.
	''' </summary>
	Function EncryptPassword(ByVal pw As String) As String
		
		Dim EPW As String
		Dim Key As String
		Dim p1, p2 As Integer
		
		EPW = ""
		Key = "PLACEHOLDER_KEY_"
		For p1 = 0 To Len(pw) - 1
			' For example, a character with code 65 XORed with a key character of code 3 gives 66,
			' which is appended as the text "66".
			EPW = EPW & (Asc(Mid$(pw, p1 + 1, 1)) Xor Asc(Mid$(Key, p1 + 1, 1)))
		Next 
		EncryptPassword = EPW
		
	End Function
	
	Overloads Function DecryptPassword(ByVal pw As String) As String
		Dim DPW As String
		Dim Key As String
		Dim p1, p2 As Integer
		
		DPW = ""
		Key = "PLACEHOLDER_KEY_"
		p2 = 1
		' Reads the encoded string two characters at a time. "6667" yields 66 and then 67, and
		' each one is XORed with the key character at the same index and turned back into a
		' character with Chr.
		For p1 = 0 To Len(pw) / 2 - 1
			DPW = DPW & Chr(CLng(Mid$(pw, p2, 2)) Xor Asc(Mid$(Key, p1 + 1, 1)))
			p2 = p2 + 2
		Next 
		DecryptPassword = DPW
		
	End Function
End Class
