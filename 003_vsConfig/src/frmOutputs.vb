' Shows the eight outputs from the shared SetupData in a list view, one row per output. Each row
' holds the channel label, units, aux flags, threshold, mask time, compare mode and an on/off
' flag. Clicking a row stores its output index in the shared OutputChannel. Double-clicking opens
' the edit dialog and rebuilds the list on OK. Loading resets OutputChannel to 0, so the first row
' starts selected.
Option Strict Off
Option Explicit On

Friend Class frmOutputs
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        CloseSetupFile()
	End Sub
	
	Private Sub frmOutputs_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case 37
				
				Case 39
				
				Case 38
				
				Case 40
				
				Case 9
				
				Case 13
				
			' Key 27 is Escape.
			Case 27
				Me.Close()
		End Select
	End Sub
	
	Private Sub frmOutputs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutputChannel = 0
		LoadChannelData()
	End Sub
	
	Public Sub LoadChannelData()
		Dim i As Short
		Dim n As Short
		Dim j As Short
		Dim k As Short
		Dim x As Short = -1
		Dim aux As String
		
		On Error GoTo ErrHandler
		lvwOutput.Items.Clear()
		For i = 0 To 7 Step 1
			' j picks the tmpChannel entry used for the label, units and icon.
			j = modGlobals.ValidateChannel(SetupData.Outputs(i).Channel)
			n = CShort(lvwOutput.Items.Add("").Index)
			
			lvwOutput.Items.Item(n).Text = Trim(tmpChannel(j).Label)
            lvwOutput.Items.Item(n).Tag = i
			lvwOutput.Items.Item(n).ImageIndex = GetIconIndex(j)
			' The list is cleared first, so the new row's index n equals i and i can address it.
			lvwOutput.Items.Item(i).SubItems.Add(Trim(tmpChannel(j).Units))
			aux = ""
			' Bits 8 to 15 map to Aux 1 to 8, e.g. bits 8 and 10 give "Aux 1, Aux 3".
			For k = 8 To 15 Step 1
				If SetupData.Outputs(i).Config_Renamed And System.Math.Pow(2, k) Then
					If aux <> "" Then aux = aux & ", "
					aux = aux & "Aux " & k - 7
				End If
			Next 
			lvwOutput.Items.Item(i).SubItems.Add(aux)
			lvwOutput.Items.Item(i).SubItems.Add(FormatDecimal(CSng(SetupData.Outputs(i).Threshold)))
			' MaskTime is divided by 1000 before formatting, so 2500 becomes 2.5.
			lvwOutput.Items.Item(i).SubItems.Add(FormatDecimal(CDbl(SetupData.Outputs(i).MaskTime / 1000)))
			' The lowest of bits 0 to 2 wins, so config 3 shows "Under"; none set means "Over".
			If SetupData.Outputs(i).Config_Renamed And &H1s Then
				lvwOutput.Items.Item(i).SubItems.Add("Under")
			ElseIf SetupData.Outputs(i).Config_Renamed And &H2s Then 
				lvwOutput.Items.Item(i).SubItems.Add("Equal")
			ElseIf SetupData.Outputs(i).Config_Renamed And &H4s Then 
				lvwOutput.Items.Item(i).SubItems.Add("Not")
			Else
				lvwOutput.Items.Item(i).SubItems.Add("Over")
			End If
			
			If SetupData.Outputs(i).Config_Renamed And &H80s Then
				lvwOutput.Items.Item(i).SubItems.Add("On")
			Else
				lvwOutput.Items.Item(i).SubItems.Add("Off")
			End If
            If i = OutputChannel Then
                x = n
            End If
		Next 
        ' x stays -1 when no row matches the current output, so nothing is selected then.
        If x >= 0 Then lvwOutput.Items.Item(x).Selected = True
		Exit Sub
		
' An error stops the fill, keeping rows already added.
ErrHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	Private Sub lvwOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwOutput.Click
        ' Tag holds the output index set when the list was filled.
        OutputChannel = sender.FocusedItem.tag
	End Sub
	
	Private Sub lvwOutput_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwOutput.DoubleClick
        If frmOutputEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LoadChannelData()
        End If
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
