' Lets the user choose a delay from a fixed list and stores the chosen value in
' SetupData.PowerControl. Load fills the combo box and the parallel ItemData array in matching
' order, then preselects the entry equal to the stored setting. Save maps the selected index back
' through ItemData before calling CloseSetupFile, while Cancel or Escape closes without saving.
Option Strict Off
Option Explicit On
Imports PLUSLayer
Friend Class frmPower
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the stored value for each combo entry at the same index, and only slots 0 to 6 are
	''' filled.
	''' </summary>
	Dim ItemData(255) As Short
	
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' With nothing selected there is nothing to save, and -1 would be an invalid ItemData
        ' index.
        If cboPower.SelectedIndex = -1 Then
            Exit Sub
        End If

        SetupData.PowerControl = ItemData(cboPower.SelectedIndex)

        CloseSetupFile()
    End Sub
	
	Private Sub frmPower_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only Escape acts, and the other listed keys match and do nothing.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				Close()
		End Select
	End Sub
	
    Private Sub frmPower_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Index As Short
		cboPower.Items.Clear()

		cboPower.Items.Add("Never")
		ItemData(0) = 0
		cboPower.Items.Add("After 5 Secs")
		ItemData(1) = 5
		cboPower.Items.Add("After 15 Secs")
        ItemData(2) = 15
		cboPower.Items.Add("After 30 Secs")
		ItemData(3) = 30
		cboPower.Items.Add("After 1 Minute")
		ItemData(4) = 60
		cboPower.Items.Add("After 2 Minutes")
		ItemData(5) = 120
		cboPower.Items.Add("After 5 Minutes")
		ItemData(6) = 250

		' Defaults to Never when the stored value matches no entry, so a stored 30 ends on index
		' 3.
		cboPower.SelectedIndex = 0
		For Index = 0 To cboPower.Items.Count - 1
			If ItemData(Index) = SetupData.PowerControl Then
				cboPower.SelectedIndex = Index
			End If
		Next Index
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Close()
	End Sub
End Class
