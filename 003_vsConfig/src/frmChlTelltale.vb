' Edits one telltale entry, SetupData.Telltales(SelectedChannel), in a small dialog. On load,
' LoadChannels fills cboChannel with the labels of enabled tmpChannel entries and records each
' item's channel number in ItemData. It then sets the option buttons and check boxes from bits of
' Config_Renamed. OK maps the selected item back to its channel number through ItemData, rebuilds
' the Config bits and stores EnableRPM. Cancel and Escape close the dialog without saving.
Option Strict Off
Option Explicit On
Friend Class frmChlTelltale
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Maps a combo position to a channel number, so it must stay in step with cboChannel's item
	''' order.
	''' </summary>
	Private ItemData(1023) As Short
	
	Public Sub LoadChannels()
		
		' Any error leaves the routine silently, with the controls only partly filled.
		On Error GoTo LoadChannels_Error
		txtRPM.Text = FormatDecimal(SetupData.Telltales(SelectedChannel).EnableRPM)
		txtRPM.SelectionLength = Len(txtRPM.Text)
		
		Dim tmpItem As Short
		Dim i As Short
		Dim tmpChn As Short
		tmpItem = 0
		
		For i = 0 To 1023
			' Channels 112 to 127 are never offered.
			If (i < 112) Or (i >= 128) Then
				If tmpChannel(i).Enabled Then
					cboChannel.Items.Insert((tmpItem), tmpChannel(i).Label)
					ItemData(tmpItem) = i
					tmpItem = tmpItem + 1
				End If
			End If
		Next i 
		tmpChn = SetupData.Telltales(SelectedChannel).Channel
		' Falls back to the first item when the stored channel is not among the listed ones.
		cboChannel.SelectedIndex = 0
		For i = 0 To cboChannel.Items.Count - 1
			If ItemData(i) = tmpChn Then
				cboChannel.SelectedIndex = i
				Exit For
			End If
		Next i
		' Config bits read here: 1 selects Max, 64 ties the telltale to RPM, and 128 enables it.
		If SetupData.Telltales(SelectedChannel).Config_Renamed And 1 Then
			optMax.Checked = True
		Else
			optMin.Checked = True
		End If
		If SetupData.Telltales(SelectedChannel).Config_Renamed And 64 Then
			chkRPM.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkRPM.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If SetupData.Telltales(SelectedChannel).Config_Renamed And 128 Then
			chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkEnable.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		Exit Sub
LoadChannels_Error: 
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim SelectedChn As Short
		If cboChannel.SelectedIndex < 0 Then Exit Sub
		SelectedChn = ItemData(cboChannel.SelectedIndex)
		SetupData.Telltales(SelectedChannel).Channel = SelectedChn
		' The flags are rebuilt from zero, so any bit not set below is cleared. For example, Max
		' plus Enable gives 1 + 128 = 129.
		SetupData.Telltales(SelectedChannel).Config_Renamed = 0
		If optMax.Checked Then SetupData.Telltales(SelectedChannel).Config_Renamed = SetupData.Telltales(SelectedChannel).Config_Renamed + 1
		' Adds bit 2 when the calibrated value at raw 512 is greater than at 1024, meaning the
		' calibration falls as the raw value rises.
		If CalibrateValue((SelectedChn), 512) > CalibrateValue((SelectedChn), 1024) Then SetupData.Telltales(SelectedChannel).Config_Renamed = SetupData.Telltales(SelectedChannel).Config_Renamed + 2
		If chkRPM.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Telltales(SelectedChannel).Config_Renamed = SetupData.Telltales(SelectedChannel).Config_Renamed + 64
		If chkEnable.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Telltales(SelectedChannel).Config_Renamed = SetupData.Telltales(SelectedChannel).Config_Renamed + 128
		' Val reads the leading number, so text that is not numeric stores 0.
		SetupData.Telltales(SelectedChannel).EnableRPM = Val(txtRPM.Text)
		Me.Close()
	End Sub
	
	Private Sub frmChlTelltale_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Tab
			' Only Escape has an action; the other listed keys do nothing.
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmChlTelltale_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LoadChannels()
	End Sub
End Class
