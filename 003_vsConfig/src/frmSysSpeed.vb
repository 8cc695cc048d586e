''' <summary>
''' Dialog that edits SetupData.SystemSpeed as a bit field and picks the channel stored in
''' SetupData.ECUSpeedChannel. Load reads the saved bits into four check boxes and four option
''' buttons, and fills the combo with the enabled channels 128 to 191. ItemData links each combo
''' position to its channel number between Load and OK. The combo is enabled only while optSpeed3 is
''' checked. OK rebuilds the value from the controls and closes, and Cancel or Escape closes without
''' writing anything.
''' </summary>
Friend Class frmSysSpeed
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Maps combo index to channel number; only entries 0 to the combo's item count minus one are
	''' filled by Load.
	''' </summary>
	Private ItemData(1023) As Short

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Starting from zero clears any bits outside the eight set below. Example: chkSpeed1 and
		' chkSpeed3 checked with optSpeed2 gives 512 + 2048 + 4 = 2564.
		SetupData.SystemSpeed = 0
		If chkSpeed0.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 256
		If chkSpeed1.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 512
		If chkSpeed2.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 1024
		If chkSpeed3.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 2048
        If optSpeed0.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 1
        If optSpeed1.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 2
        If optSpeed2.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 4
        If optSpeed3.Checked Then SetupData.SystemSpeed = SetupData.SystemSpeed + 8

        ' The channel is saved even when the combo is disabled, as long as it has a selection.
        If cboECU.SelectedIndex >= 0 Then SetupData.ECUSpeedChannel = ItemData(cboECU.SelectedIndex)

        Me.Close()

	End Sub

    Private Sub frmSysSpeed_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape does anything; the other listed keys fall through with no action.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmSysSpeed_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Dim tmpCnt As Short

        ' The four check boxes take their captions from channels 64 to 67, cut to 14 characters.
        chkSpeed0.Text = TruncateName(tmpChannel(64).Label, 14)
        chkSpeed1.Text = TruncateName(tmpChannel(65).Label, 14)
        chkSpeed2.Text = TruncateName(tmpChannel(66).Label, 14)
        chkSpeed3.Text = TruncateName(tmpChannel(67).Label, 14)

        If (SetupData.SystemSpeed And 256&) > 0 Then chkSpeed0.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.SystemSpeed And 512&) > 0 Then chkSpeed1.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.SystemSpeed And 1024&) > 0 Then chkSpeed2.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.SystemSpeed And 2048&) > 0 Then chkSpeed3.CheckState = System.Windows.Forms.CheckState.Checked

        ' The ElseIf chain picks the lowest set bit, so a value with both 2 and 8 shows optSpeed1;
        ' with none set, no option is checked.
        If (SetupData.SystemSpeed And 1&) > 0 Then
            optSpeed0.Checked = True
        ElseIf (SetupData.SystemSpeed And 2&) > 0 Then
            optSpeed1.Checked = True
        ElseIf (SetupData.SystemSpeed And 4&) > 0 Then
            optSpeed2.Checked = True
        ElseIf (SetupData.SystemSpeed And 8&) > 0 Then
            optSpeed3.Checked = True
        End If

        If optSpeed3.Checked = False Then
            cboECU.Enabled = False
        End If

        tmpCnt = 0
        For I = 128 To 191
            If tmpChannel(I).Enabled = True Then
                cboECU.Items.Add((tmpChannel(I).Label))
                ItemData(tmpCnt) = I
                tmpCnt = tmpCnt + 1
            End If
        Next I

        ' Defaults to the first channel, then moves to the saved one if it is in the list.
        If cboECU.Items.Count > 0 Then cboECU.SelectedIndex = 0
        For I = 0 To cboECU.Items.Count - 1
            If ItemData(I) = SetupData.ECUSpeedChannel Then
                cboECU.SelectedIndex = I
                Exit For
            End If
        Next I

    End Sub

    ''' <summary>
    ''' Handles only optSpeed3, matching the enable rule applied in Load.
    ''' </summary>
    Private Sub optSpeed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpeed3.CheckedChanged

        If optSpeed3.Checked Then
            cboECU.Enabled = True
        Else
            cboECU.Enabled = False
        End If

    End Sub
End Class
