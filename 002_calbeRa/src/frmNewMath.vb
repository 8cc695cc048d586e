' Asks for a new math channel name and passes it back through the shared ReturnString and
' ReturnValue, which callers read after the form closes. OK stores the name, after
' InsertUnderScore, only once it clears every check, while Cancel and Escape leave ReturnValue
' False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmNewMath
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ReturnValue = False
		Me.Close()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim a As Short
		Dim tempName As String
		Dim FirstLetter As String
		
		If IllegalCharacter(txtDataIn.Text) = True Then
			' Resetting DialogResult to None keeps a rejected entry from closing the dialog with a
			' result.
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			Exit Sub
		End If
		
		
		FirstLetter = VB.Left(txtDataIn.Text, 1)
		
		If FirstLetter >= "0" AndAlso FirstLetter <= "9" Then
			MsgBox("First character in channel name cannot be a number", MsgBoxStyle.Exclamation, "Check String")
			DialogResult = System.Windows.Forms.DialogResult.None
			Exit Sub
		End If
		
		' Trailing spaces are ignored, so "ab  " counts as 2 characters and is rejected, while
		' leading spaces still count.
		If Len(RTrim(txtDataIn.Text)) > 3 Then
			tempName = InsertUnderScore(txtDataIn.Text)
			For a = 0 To TempMathChannels - 1
				' Both sides are right-trimmed, so names that differ only in trailing spaces count
				' as a clash.
				If RTrim(tempName) = RTrim(TempMathData(a).Name) Then
					MsgBox("Math channel name already in use !", MsgBoxStyle.Exclamation, "Math Name")
					DialogResult = System.Windows.Forms.DialogResult.None
					Exit Sub
				End If
			Next a
			
			ReturnString = tempName
			ReturnValue = True
			Me.Close()
		Else
			MsgBox("Math channel names must be at least 4 characters", MsgBoxStyle.Exclamation, "New Math")
			DialogResult = System.Windows.Forms.DialogResult.None
		End If
		
	End Sub
	
	Private Sub frmNewMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				' Escape goes through the Cancel handler so ReturnValue is set False before
				' closing.
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmNewMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' With NumericValue 7 the label reads "ID : 000-007".
		lblID.Text = "ID : 000-" & Format(NumericValue, "000")
		txtDataIn.Text = "New Function"
		' Selecting the whole default text lets the first keystroke replace it.
		txtDataIn.SelectionLength = Len(txtDataIn.Text)
		
	End Sub
	
	Private Sub txtDataIn_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDataIn.TextChanged
		
		txtID.Text = VB.Left(txtDataIn.Text, 16)
		
	End Sub
End Class
