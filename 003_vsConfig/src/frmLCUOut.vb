Friend Class frmLCUOut
	Inherits System.Windows.Forms.Form
	Private CurrentChannel As Short
	
	Public Sub EditOneChannel()

        modGlobals.SelectedChannel = modLogger.SetupData.LCUOut(CurrentChannel)
        If frmChannels.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The slot is written back only on OK, so cancelling the picker leaves it unchanged;
            ' the reload then shows the new label and units.
            modLogger.SetupData.LCUOut(CurrentChannel) = modGlobals.SelectedChannel
            LoadChannelData()
        End If

    End Sub
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        modConfig.CloseSetupFile()
	End Sub
	
	Private Sub frmLCUOut_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so keys reach this handler first; KeyCode drops modifiers, so
        ' Shift+Escape also closes.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits come out as Shift 1, Ctrl 2, Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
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
	
	Private Sub frmLCUOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadChannelData()
        CurrentChannel = 0 'Start with the first channel
    End Sub
	
	Public Sub LoadChannelData()

        Dim Index As Short
        Dim tmpChan As Short
        Dim SelectedIndex As Short
        Dim x As System.Windows.Forms.ListViewItem
        ' Any error ends the fill silently, keeping the rows added so far.
        On Error GoTo ErrorHandler
        lvwADR2.Items.Clear() 'Clear all items
        For Index = 0 To 15
            'Get the channel number to load from this list
            tmpChan = ValidateChannel(SetupData.LCUOut(Index))
            'Add the item to the list use the label as the caption
            x = lvwADR2.Items.Add("")
            x.Text = RTrim(tmpChannel(tmpChan).Label)
            x.Tag = Index
            'Set the icon to be displayed (Use ADR type here)
            x.ImageIndex = GetIconIndex(tmpChan)
            'Add the units to the next column
            lvwADR2.Items.Item(Index).SubItems.Add(RTrim(tmpChannel(tmpChan).Units))
            ' The ID column is zero-padded to three digits, so channel 7 shows as "007".
            lvwADR2.Items.Item(Index).SubItems.Add(Format(tmpChan, "000"))
            'Check if the item is selected
            If Index = CurrentChannel Then SelectedIndex = x.Index
            'Set the selected item on the list for highlighting
            If Index = CurrentChannel Then lvwADR2.Items.Item(SelectedIndex).Selected = True
        Next
        Exit Sub
ErrorHandler:
    End Sub
	
	Private Sub lvwADR2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwADR2.Click
        ' The Tag holds the slot index (0 to 15), so a click picks the slot that a following
        ' double-click edits.
        CurrentChannel = sender.focuseditem.Tag
    End Sub

    Private Sub lvwADR2_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles lvwADR2.DoubleClick
        EditOneChannel()
    End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
	End Sub
End Class
