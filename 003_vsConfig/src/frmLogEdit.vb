' Dialog for editing one logbook entry, SetupData.Logbook(SelectedChannel). Load lists enabled
' channels, selects the stored channel, and shows the stored limit and the over/under setting. OK
' writes the choices back to that entry and closes; Cancel or Escape closes without saving.
Option Strict Off
Option Explicit On

Friend Class frmLogEdit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Maps each combo position to its channel number. Load fills it and OK reads it.
	''' </summary>
	Private ItemData(1023) As Short
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		SetupData.Logbook(SelectedChannel).Channel = ItemData(cboChannel.SelectedIndex)
		SetupData.Logbook(SelectedChannel).Limit = Val(txtLimit.Text)
		' Config is rebuilt from zero, so only bit 0 survives: 1 when Under is checked, 0 when
		' Over is.
		SetupData.Logbook(SelectedChannel).Config_Renamed = 0
		If optUnder.Checked Then SetupData.Logbook(SelectedChannel).Config_Renamed = SetupData.Logbook(SelectedChannel).Config_Renamed + 1
		Me.Close()
	End Sub
	
	Private Sub frmLogEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier flags sit above bit 16 of KeyData, so dividing by &H10000 moves them down.
		Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Escape
                ' Only Escape has an action. It goes through the Cancel button, so nothing is
                ' saved.
                cmdCancel.PerformClick()
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Enter
        End Select
		
	End Sub
	
	Private Sub frmLogEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		
		Dim ChanIndex As Short
		Dim i As Short
		Dim ItemIndex As Short
		
		ItemIndex = 0
		
		For i = 0 To 1023
			' Channels 112 to 127 are never offered, even when enabled.
			If (i < 112 Or i >= 128) Then
				If tmpChannel(i).Enabled Then
					cboChannel.Items.Insert(ItemIndex, tmpChannel(i).Label)
					ItemData(ItemIndex) = i
					ItemIndex = ItemIndex + 1
				End If
			End If
		Next i
		
		ChanIndex = SetupData.Logbook(SelectedChannel).Channel
		' Falls back to the first entry when the stored channel isn't in the list.
		cboChannel.SelectedIndex = 0
		For ItemIndex = 0 To cboChannel.Items.Count - 1
			If ItemData(ItemIndex) = ChanIndex Then cboChannel.SelectedIndex = ItemIndex
		Next ItemIndex
		
		txtLimit.Text = FormatDecimal(SetupData.Logbook(SelectedChannel).Limit)
		txtLimit.SelectionLength = Len(txtLimit.Text)
		
		' Bit 0 of Config chooses Under. For example, 3 gives Under and 2 gives Over.
		If (SetupData.Logbook(SelectedChannel).Config_Renamed And 1) > 0 Then
			optUnder.Checked = True
		Else
            optOver.Checked = True
		End If
	End Sub

	Private Sub txtLimit_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLimit.Leave
		
		' Val reads only the leading number, so text like "abc" becomes 0 before it is
		' reformatted.
		txtLimit.Text = FormatDecimal(Val(txtLimit.Text))
		
	End Sub
End Class
