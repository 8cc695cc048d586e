Friend Class frmPower4
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Delay in seconds stored for each combo entry, at the entry's index; the same list as frmPower.
	''' </summary>
	Private ItemData() As Short = {0, 5, 15, 30, 60, 120, 250}
	Private ItemText() As String = {"Never", "After 5 Secs", "After 15 Secs", "After 30 Secs", "After 1 Minute", "After 2 Minutes", "After 5 Minutes"}

	' Fills one combo with the delays and selects the stored value (Never when none matches).
	Private Sub ShowDelay(ByVal cbo As System.Windows.Forms.ComboBox, ByVal Value As Short)
		Dim Index As Short
		cbo.Items.Clear()
		cbo.Items.AddRange(ItemText)
		cbo.SelectedIndex = 0
		For Index = 0 To UBound(ItemData)
			If ItemData(Index) = Value Then cbo.SelectedIndex = Index
		Next Index
	End Sub

	Private Sub frmPower4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		ShowDelay(cboPower, SetupData.PowerControl)
		For i = 0 To 5
			ShowDelay(gbxSave.Controls("cboSave" & i), SetupData.PowerSave(i))
		Next i
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim i As Short
		Dim cbo As System.Windows.Forms.ComboBox
		SetupData.PowerControl = ItemData(cboPower.SelectedIndex)
		For i = 0 To 5
			cbo = gbxSave.Controls("cboSave" & i)
			SetupData.PowerSave(i) = ItemData(cbo.SelectedIndex)
		Next i
		CloseSetupFile()
	End Sub
End Class
