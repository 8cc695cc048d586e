' Edits one alarm entry, SetupData.Alarms(AlarmChannel), in a dialog. The Load handler copies the
' entry's fields into the controls and decodes its Config_Renamed bit field into option buttons
' and check boxes. OK encodes the controls back into the same entry, and Cancel or Escape closes
' without writing. The channel choice is held in PendingChannel and only reaches the entry on OK.
' Browse passes that choice to frmChannels through the shared SelectedChannel and reads it back
' after the dialog.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmAlarmEdit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Channel index chosen for this alarm but not yet saved. The Load handler seeds it from the
	''' entry, Browse replaces it, and OK writes it to the entry.
	''' </summary>
	Private PendingChannel As Integer
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Overwrites every field of the entry from the controls. Val turns unparsable text into 0, so
	''' a blank box stores 0 rather than failing. The threshold box feeds both Threshold and Limit.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim TC As Integer
        SetupData.Alarms(AlarmChannel).Channel = PendingChannel
        SetupData.Alarms(AlarmChannel).Threshold = Val(txtThreshold.Text)
        SetupData.Alarms(AlarmChannel).Adjustment = Val(txtAdjust.Text)
        SetupData.Alarms(AlarmChannel).Label = UCase(txtMessage.Text)
        SetupData.Alarms(AlarmChannel).Limit = Val(txtThreshold.Text)
        SetupData.Alarms(AlarmChannel).EnableRPM = Val(txtRPM.Text)
		' The mask time is entered in seconds and stored multiplied by 1000. The absolute value is
		' clamped to 0..30 and rounded to a whole number when assigned to the Integer. For
		' example, "-45" becomes 45, is clamped to 30 and is stored as 30000, while "12.7" is
		' stored as 13000.
		TC = Math.Abs(Val(txtMask.Text))
		If TC < 0 Then TC = 0
		If TC > 30 Then TC = 30
        SetupData.Alarms(AlarmChannel).MaskTime = TC * 1000
        SetupData.Alarms(AlarmChannel).Timer_Renamed = 0
        ' Config_Renamed is rebuilt from zero so no stale bits survive. The condition takes the
        ' value 0, 1, 2 or 4, and each check box adds its own bit. For example, condition 2 with
        ' Enable and lamp 1 gives 2+128+512 = 642.
        SetupData.Alarms(AlarmChannel).Config_Renamed = 0
		If optCondition_0.Checked Then
            SetupData.Alarms(AlarmChannel).Config_Renamed = 0
		Else
			If optCondition_1.Checked Then
                SetupData.Alarms(AlarmChannel).Config_Renamed = 1
			Else
				If optCondition_2.Checked Then
                    SetupData.Alarms(AlarmChannel).Config_Renamed = 2
				Else
					If optCondition_3.Checked Then
                        SetupData.Alarms(AlarmChannel).Config_Renamed = 4
					End If
				End If
			End If
		End If
        ' The flag bits (128, 64, 32, 16, 256, 512, 1024, 2048) are distinct from one another and
        ' from the condition values, so adding them is the same as OR-ing them.
        If chkEnable.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 128
        If chkRPM.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 64
        If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 32
        If chkOnly.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 16
        If chkLamp_0.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 256
        If chkLamp_1.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 512
        If chkLamp_2.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 1024
        If chkLamp_3.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.Alarms(AlarmChannel).Config_Renamed = SetupData.Alarms(AlarmChannel).Config_Renamed + 2048
		Me.Close()
	End Sub
	
	''' <summary>
	''' Only Escape has an effect: it routes through the Cancel button, so it closes the form
	''' without saving. The other listed keys fall through and do nothing.
	''' </summary>
	Private Sub frmAlarmEdit_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
			Case System.Windows.Forms.Keys.Enter
			Case System.Windows.Forms.Keys.Tab
		End Select
	End Sub
	
	''' <summary>
	''' This is the reverse of the encoding in the OK handler. Each field's text is also fully
	''' selected, so typing replaces it. The local SelectedChannel here is separate from the shared
	''' one used by Browse.
	''' </summary>
	Private Sub frmAlarmEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SelectedChannel As Integer
        SelectedChannel = SetupData.Alarms(AlarmChannel).Channel
        PendingChannel = SelectedChannel
        txtChannel.Text = RTrim(tmpChannel(SelectedChannel).Label)
        txtThreshold.Text = FormatDecimal(SetupData.Alarms(AlarmChannel).Threshold)
        txtThreshold.SelectionLength = Len(txtThreshold.Text)
        txtAdjust.Text = FormatDecimal(SetupData.Alarms(AlarmChannel).Adjustment)
        txtAdjust.SelectionLength = Len(txtAdjust.Text)
        txtMessage.Text = SetupData.Alarms(AlarmChannel).Label
        txtMessage.SelectionLength = Len(txtMessage.Text)
        txtRPM.Text = CStr(SetupData.Alarms(AlarmChannel).EnableRPM)
        txtRPM.SelectionLength = Len(txtRPM.Text)
        txtMask.Text = FormatDecimal(SetupData.Alarms(AlarmChannel).MaskTime / 1000)
        txtMask.SelectionLength = Len(txtMask.Text)
        ' The condition bits are tested in the order 1, then 2, then 4, so if more than one is
        ' set, the lowest one wins. A value with none of them set maps to condition 0.
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 1) > 0 Then
            optCondition_1.Checked = True
        Else
            If (SetupData.Alarms(AlarmChannel).Config_Renamed And 2) > 0 Then
                optCondition_2.Checked = True
            Else
                If (SetupData.Alarms(AlarmChannel).Config_Renamed And 4) > 0 Then
                    optCondition_3.Checked = True
                Else
                    optCondition_0.Checked = True
                End If
            End If
        End If
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 128) > 0 Then
            chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkEnable.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' The RPM box is editable only while the RPM flag is on, the same as in the chkRPM_Click
        ' handler.
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 64) > 0 Then
            chkRPM.CheckState = System.Windows.Forms.CheckState.Checked
            txtRPM.Enabled = True
        Else
            chkRPM.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtRPM.Enabled = False
        End If
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 32) > 0 Then
            chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 16) > 0 Then
            chkOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkOnly.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' The lamp boxes are only ever set to checked here. When a bit is clear, the box keeps the
        ' state it has when the form loads.
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 256) > 0 Then chkLamp_0.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 512) > 0 Then chkLamp_1.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 1024) > 0 Then chkLamp_2.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.Alarms(AlarmChannel).Config_Renamed And 2048) > 0 Then chkLamp_3.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub
	
	''' <summary>
	''' The adjustment and threshold text is normalised through Val and FormatDecimal when focus
	''' leaves the box. Non-numeric input therefore shows as the formatted value of 0.
	''' </summary>
	Private Sub txtAdjust_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtAdjust.Leave
		txtAdjust.Text = FormatDecimal(Val(txtAdjust.Text))
	End Sub

	Private Sub txtThreshold_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtThreshold.Leave
		txtThreshold.Text = FormatDecimal(Val(txtThreshold.Text))
	End Sub
    ''' <summary>
    ''' Keeps txtRPM's Enabled state in step with the check box after each click.
    ''' </summary>
    Private Sub chkRPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRPM.Click
        If chkRPM.CheckState = CheckState.Checked Then
            txtRPM.Enabled = True
        Else
            txtRPM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Seeds the shared SelectedChannel with the pending choice before showing frmChannels, and
    ''' reads it back only when the dialog returns OK. Any other result leaves PendingChannel and
    ''' the channel label unchanged.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        SelectedChannel = PendingChannel
        If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PendingChannel = SelectedChannel
            Dim ChannelIndex As Short = PendingChannel
            txtChannel.Text = VB.RTrim(tmpChannel(ChannelIndex).Label)
        End If
    End Sub
End Class
