' Edits one entry, SetupData.Outputs(OutputChannel), for the car named in the title. Load unpacks
' the entry's Config_Renamed bit field and other values into the controls. The channel is held in
' PendingChannel until OK. OK packs the controls back into the same fields and closes the form.
' Cancel or Escape closes the form without writing anything.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmOutputEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of the source channel chosen for this output. Load seeds it, Browse changes it, and
    ''' only OK writes it.
    ''' </summary>
    Private PendingChannel As Short

    Private Sub chkRPM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRPM.CheckStateChanged
        ' The RPM text box is editable only while the RPM option is ticked.
        If (chkRPM.CheckState = CheckState.Checked) Then
            txtRPM.Enabled = True
        Else
            txtRPM.Enabled = False
        End If
    End Sub
    Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
        Dim i As Short

        ' The channel picker is seeded with the current channel and read back through
        ' SelectedChannel only on OK, and is copied into the output only on this form's OK. Cancel
        ' leaves the channel unchanged.
        SelectedChannel = PendingChannel


        If (frmChannels.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            PendingChannel = SelectedChannel
            i = PendingChannel

            ' The label comes from tmpChannel at the chosen index, with trailing spaces trimmed
            ' off.
            Me.txtChannel.Text = RTrim(tmpChannel(i).Label)

        End If


    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        Dim retVal As Short

        ' Every field is overwritten from the controls. EnableRPM is saved from txtRPM even when
        ' the RPM box is unticked.
        SetupData.Outputs(OutputChannel).Channel = PendingChannel
        SetupData.Outputs(OutputChannel).Threshold = VB.Val(txtThreshold.Text)
        SetupData.Outputs(OutputChannel).EnableRPM = VB.Val(txtRPM.Text)

        i = System.Math.Abs(VB.Val(Me.txtMask.Text))

        If (i < 0) Then i = 0
        If (i > 30) Then i = 30

        ' The text is in seconds and is stored in milliseconds. The absolute value is capped at
        ' 30, so "-45" becomes 45, is capped to 30, and is stored as 30000.
        SetupData.Outputs(OutputChannel).MaskTime = System.Math.Min(System.Math.Abs(VB.Val(txtMask.Text)), 30) * 1000
        ' Saving always resets Timer_Renamed to 0.
        SetupData.Outputs(OutputChannel).Timer_Renamed = 0
        SetupData.Outputs(OutputChannel).Config_Renamed = 0

        ' The radio buttons map to mode bits: btn1 sets none, btn2 sets 1, btn3 sets 2 and btn4
        ' sets 4.
        If (btn1.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = 0
        ElseIf (btn2.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = 1
        ElseIf (btn3.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = 2
        ElseIf (btn4.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = 4
        End If

        ' Bit 128 is the enable flag and bit 64 is the RPM flag. Both are simply added, which is
        ' safe because Config_Renamed was zeroed above.
        If (chkEnable.CheckState = CheckState.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = SetupData.Outputs(OutputChannel).Config_Renamed + 128
        End If

        If (chkRPM.CheckState = CheckState.Checked) Then
            SetupData.Outputs(OutputChannel).Config_Renamed = SetupData.Outputs(OutputChannel).Config_Renamed + 64
        End If

        ' Aux output index 0..7 is stored as a single bit from 8 to 15. For example, Aux 3 is
        ' index 2, which gives 2^10 = 1024. Together with btn3 (2) and enable (128), that makes
        ' 1154.
        retVal = Me.cboOut.SelectedIndex + 8
        i = 2 ^ retVal

        i = SetupData.Outputs(OutputChannel).Config_Renamed + i

        SetupData.Outputs(OutputChannel).Config_Renamed = CVLong(i)

        Me.Close()

    End Sub
    Private Sub frmOutputEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            ' Escape behaves like Cancel. The other keys listed do nothing.
            Case System.Windows.Forms.Keys.Escape
                Me.cmdCancel.PerformClick()

        End Select
    End Sub
    Private Sub frmOutputEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim k As Short
        Dim ret As Short
        Dim i As Short

        Me.Text = "Edit Outputs (" & CurrentCar & ")"

        Me.cboOut.Items.Add("Aux 1")
        Me.cboOut.Items.Add("Aux 2")
        Me.cboOut.Items.Add("Aux 3")
        Me.cboOut.Items.Add("Aux 4")
        Me.cboOut.Items.Add("Aux 5")
        Me.cboOut.Items.Add("Aux 6")
        Me.cboOut.Items.Add("Aux 7")
        Me.cboOut.Items.Add("Aux 8")

        Me.cboOut.SelectedIndex = 0

        ' The saved channel index is used both as the starting value of PendingChannel and as the
        ' index into tmpChannel for the label.
        i = SetupData.Outputs(OutputChannel).Channel
        PendingChannel = i

        Me.txtChannel.Text = RTrim(tmpChannel(i).Label)

        Me.txtThreshold.Text = FormatDecimal(SetupData.Outputs(OutputChannel).Threshold)
        ' The whole text is selected, so typing replaces the value.
        Me.txtThreshold.SelectionLength = Len(txtThreshold.Text)

        Me.txtRPM.Text = SetupData.Outputs(OutputChannel).EnableRPM
        Me.txtRPM.SelectionLength = Len(txtRPM.Text)

        Me.txtMask.Text = FormatDecimal(SetupData.Outputs(OutputChannel).MaskTime / 1000)
        Me.txtMask.SelectionLength = Len(txtMask.Text)

        ' Only one mode button is checked. Bit 1 wins over bit 2, bit 2 wins over bit 4, and btn1
        ' is the fallback when none is set.
        If (SetupData.Outputs(OutputChannel).Config_Renamed And 1) > 0 Then
            btn2.Checked = True
        ElseIf (SetupData.Outputs(OutputChannel).Config_Renamed And 2) > 0 Then
            btn3.Checked = True
        ElseIf (SetupData.Outputs(OutputChannel).Config_Renamed And 4) > 0 Then
            btn4.Checked = True
        Else
            btn1.Checked = True
        End If

        If (SetupData.Outputs(OutputChannel).Config_Renamed And 128) > 0 Then
            chkEnable.CheckState = CheckState.Checked
        Else
            chkEnable.CheckState = CheckState.Unchecked
        End If

        If (SetupData.Outputs(OutputChannel).Config_Renamed And 64) > 0 Then
            chkRPM.CheckState = CheckState.Checked
            txtRPM.Enabled = True
        Else
            chkRPM.CheckState = CheckState.Unchecked
            txtRPM.Enabled = False
        End If

        k = 0
        ' Scans bits 8..15 in order, so the highest set bit decides the aux output. If no bit is
        ' set, the combo stays at Aux 1.
        For ret = 8 To 15
            If (SetupData.Outputs(OutputChannel).Config_Renamed And (2 ^ ret)) > 0 Then
                Me.cboOut.SelectedIndex = k
            End If
            k = k + 1
        Next ret


    End Sub

    Private Sub txtThreshold_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtThreshold.Leave
        ' The threshold is normalised when focus leaves the box. Val reads only the leading
        ' number, so text like "abc" becomes 0.
        txtThreshold.Text = FormatDecimal(VB.Val(txtThreshold.Text))
    End Sub
End Class
