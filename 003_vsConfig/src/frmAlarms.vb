' Edits the alarm settings in SetupData: three global values (RPM, speed, delay) in text boxes and
' sixteen alarm entries in a list view. Load copies the globals into the boxes, resets
' AlarmChannel to 0 and fills the list. A click stores the clicked row's alarm index in
' AlarmChannel, and a double-click opens frmAlarmEdit and refreshes the list when it returns OK.
' Leaving a text box clamps its value, and Save writes the values back, zeroes the sixteen alarm
' counters and calls CloseSetupFile.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmAlarms
    Inherits System.Windows.Forms.Form

    Public Sub EditOneChannel()

        ' The list is rebuilt from SetupData only when the dialog returns OK.
        If frmAlarmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then

            LoadChannelData()
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim layoutNumber As Short

        ' Clears counters 0 through 15, one for each alarm entry.
        For layoutNumber = 0 To 15
            SetupData.AlarmCounters(layoutNumber) = 0
        Next layoutNumber

        SetupData.AlarmRPM = Val(txtRPM.Text)
        ' Speed is stored in tenths, so an entry of 29.5 is saved as 295.
        SetupData.AlarmSpeed = Val(txtSpeed.Text) * 10
        SetupData.AlarmDelay = Val(txtDelay.Text)

        CloseSetupFile()

    End Sub

    Private Sub frmAlarms_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits in KeyData sit above the low 16 bits, so integer division by &H10000 moves
        ' them down.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape does anything; the other listed keys match an empty case.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmAlarms_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtRPM.Text = FormatDecimal(SetupData.AlarmRPM)
        ' Selects the whole text, so typing replaces the value.
        txtRPM.SelectionLength = Len(txtRPM.Text)

        ' The stored tenths are divided back, so 295 shows as 29.5.
        txtSpeed.Text = FormatDecimal(SetupData.AlarmSpeed / 10)
        txtSpeed.SelectionLength = Len(txtSpeed.Text)

        txtDelay.Text = FormatDecimal(SetupData.AlarmDelay)
        txtDelay.SelectionLength = Len(txtDelay.Text)

        ' Resetting the index makes the first row the selected one when the form opens.
        AlarmChannel = 0

        LoadChannelData()

    End Sub

    Public Sub LoadChannelData()

        Dim channelNumber As Short
        Dim alarmNumber As Short
        Dim FirstItem As Short

        ' Any error ends the method without a message, which can leave the list partly filled.
        On Error GoTo ErrorHandler

        lvwAlarm.Items.Clear()

        For alarmNumber = 0 To 15

            ' The result is used as an index into tmpChannel for the label and icon.
            channelNumber = ValidateChannel(SetupData.Alarms(alarmNumber).Channel)

            With lvwAlarm.Items.Add("")
                .Text = RTrim(tmpChannel(channelNumber).Label)
                .Tag = alarmNumber
                .ImageIndex = GetIconIndex(channelNumber)
            End With

            ' After Clear, rows are added in alarm order, so each row's index equals alarmNumber.
            lvwAlarm.Items.Item(alarmNumber).SubItems.Add(SetupData.Alarms(alarmNumber).Label)

            lvwAlarm.Items.Item(alarmNumber).SubItems.Add(FormatDecimal(SetupData.Alarms(alarmNumber).Threshold))
            lvwAlarm.Items.Item(alarmNumber).SubItems.Add(FormatDecimal(SetupData.Alarms(alarmNumber).Adjustment))

            If SetupData.Alarms(alarmNumber).Config_Renamed And &H20 Then
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("On")
            Else
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add(" - ")
            End If

            ' MaskTime is shown divided by 1000, so 1500 displays as 1.5.
            lvwAlarm.Items.Item(alarmNumber).SubItems.Add(FormatDecimal(SetupData.Alarms(alarmNumber).MaskTime / 1000))

            ' Config bits are tested in priority order: &H1, then &H2, then &H4, else Over. For
            ' example, Config 3 shows Under.
            If SetupData.Alarms(alarmNumber).Config_Renamed And &H1 Then
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("Under")
            ElseIf SetupData.Alarms(alarmNumber).Config_Renamed And &H2 Then
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("Equal")
            ElseIf SetupData.Alarms(alarmNumber).Config_Renamed And &H4 Then
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("Not")
            Else
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("Over")
            End If

            If SetupData.Alarms(alarmNumber).Config_Renamed And &H80 Then
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("On")
            Else
                lvwAlarm.Items.Item(alarmNumber).SubItems.Add("Off")
            End If

            If alarmNumber = AlarmChannel Then
                FirstItem = lvwAlarm.Items.Item(alarmNumber).Index
            End If

        Next alarmNumber

        ' FirstItem starts at 0 as a Short, so if AlarmChannel is outside 0 to 15, row 0 is
        ' selected.
        If FirstItem >= 0 Then
            lvwAlarm.Items(FirstItem).Selected = True

        End If

        Exit Sub
ErrorHandler:


    End Sub

    Private Sub lvwAlarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAlarm.Click

        ' sender is late-bound under Option Strict Off, and the focused row's Tag holds its alarm
        ' index.
        AlarmChannel = sender.focuseditem.Tag

    End Sub

    Private Sub lvwAlarm_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles lvwAlarm.DoubleClick

        EditOneChannel()

    End Sub

    Private Sub txtDelay_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtDelay.Leave

        ' Clamps to the range 0 to 255 and reformats the text. For example, 300 becomes 255.
        If Val(txtDelay.Text) > 255 Then
            txtDelay.Text = FormatDecimal(255)
        ElseIf Val(txtDelay.Text) < 0 Then
            txtDelay.Text = FormatDecimal(0)
        Else
            txtDelay.Text = FormatDecimal(Val(txtDelay.Text))
        End If

    End Sub

    Private Sub txtRPM_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtRPM.Leave

        ' Clamps RPM to the range 0 to 15000.
        If Val(txtRPM.Text) > 15000 Then
            txtRPM.Text = FormatDecimal(15000)
        ElseIf Val(txtRPM.Text) < 0 Then
            txtRPM.Text = FormatDecimal(0)
        Else
            txtRPM.Text = FormatDecimal(Val(txtRPM.Text))
        End If

    End Sub

    Private Sub txtSpeed_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtSpeed.Leave

        ' Clamps to the range 0 to 295, which Save turns into at most 2950 tenths.
        If Val(txtSpeed.Text) > 295 Then
            txtSpeed.Text = FormatDecimal(295)
        ElseIf Val(txtSpeed.Text) < 0 Then
            txtSpeed.Text = FormatDecimal(0)

        Else
            txtSpeed.Text = FormatDecimal(Val(txtSpeed.Text))

        End If

    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing anything to SetupData.
        Me.Close()
    End Sub
End Class
