' Collects a new math channel name and returns it through the shared ReturnValue and ReturnString.
' OK validates and converts the name and rejects duplicates in TempMathData before closing; Cancel
' or Escape closes with ReturnValue False.
Option Strict Off
Option Explicit On
Friend Class frmNewOBMath
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' ReturnString is left unchanged on cancel.
		ReturnValue = False
		Me.Close()
	End Sub
	
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim DataTemp As String
		Dim J As Short
		If IllegalCharacter(txtDataIn.Text) = True Then
			Exit Sub
		End If
		' Trailing spaces are ignored, so "A  " trims to one character and is rejected.
		If Len(RTrim(txtDataIn.Text)) > 1 Then
			DataTemp = InsertUnderScore(txtDataIn.Text)
			' Only the first TempMathChannels entries are checked, using the converted name with
			' trailing spaces trimmed on both sides.
			For J = 0 To TempMathChannels - 1
				If RTrim(DataTemp) = RTrim(TempMathData(J).Name) Then
					MsgBox("Math channel name already in use !", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Math Name")
					Exit Sub
				End If
			Next J
			ReturnString = DataTemp
			ReturnValue = True
			Me.Close()
		Else
			MsgBox("Math channel names must be at least 2 characters", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "New math")
		End If
	End Sub
	
	
	Private Sub frmNewOBMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				' Escape acts like clicking Cancel; the other listed keys do nothing here.
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	
	Private Sub frmNewOBMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		lblID.Text = "ID : 000-" & Format(NumericValue, "000")
		txtDataIn.Text = "New Function"
		' Selecting the whole default text lets the first keystroke replace it.
		txtDataIn.SelectionLength = Len(txtDataIn.Text)
	End Sub
	
	
	Private Sub txtDataIn_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDataIn.TextChanged
		' Left returns at most 16 characters, so the ID box shows a shortened copy of longer
		' names.
		txtID.Text = Microsoft.VisualBasic.Left(txtDataIn.Text, 16)
	End Sub
End Class
