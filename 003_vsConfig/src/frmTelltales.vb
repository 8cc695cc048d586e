' Edits the telltale settings and shows the sixteen telltale slots in a list: an RPM threshold, a
' speed threshold stored in tenths, a delay value limited to 0 to 255, and a reset option. On
' load, SetupData fills the text boxes and LoadChannelData fills the list. Double-clicking a row
' opens frmChlTelltale and reloads the list only when it returns OK. Save writes the fields back,
' then UpdateTelltales derives channels 112 to 127 before the setup file is closed.
' SelectedChannel is shared state: a row click sets it and each reload reselects that row.
Option Strict Off
Option Explicit On
Friend Class frmTelltales
    Inherits System.Windows.Forms.Form

    Public Sub EditOneChannel()

        ' The list is reloaded only on OK, so a cancelled edit leaves the displayed rows
        ' unchanged.
        If frmChlTelltale.ShowDialog() = Windows.Forms.DialogResult.OK Then LoadChannelData()


    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SetupData.TellTaleRPM = CShort(Val(txtRPM.Text))
        ' Speed is kept as tenths in a Short, so 123.4 typed becomes 1234, and the 295 limit gives
        ' at most 2950. Val reads only the leading number, so non-numeric text saves as 0.
        SetupData.TellTaleSpeed = CShort(Val(txtSpeed.Text) * 10)
        SetupData.TellTaleDelay = CShort(Val(txtMask.Text))
        ' The three options map to flags 1, 2 and 3, and 0 is written only when none is checked.
        ' Load shows both 0 and 1 as optReset_0, so a stored 0 is saved back as 1.
        If optReset_0.Checked = True Then
            SetupData.TellTaleFlag = 1
        ElseIf optReset_1.Checked = True Then
            SetupData.TellTaleFlag = 2
        ElseIf optReset_2.Checked = True Then
            SetupData.TellTaleFlag = 3
        Else
            SetupData.TellTaleFlag = 0
        End If

        ' The derived channel labels and lengths are written before CloseSetupFile runs.
        UpdateTelltales()
        CloseSetupFile()


    End Sub
    Public Sub UpdateTelltales()
        Dim TTChan As Short

        Dim Index As Short

        Dim I As Short

        Dim Chan As Short

        'temp telltale configuration channel
        Chan = 112
        For I = 0 To 15
            TTChan = ValidateChannel(SetupData.Telltales(I).Channel)
            'temp Channel Label
            If (SetupData.Telltales(I).Config_Renamed And &H1S) > 0 Then
                tmpChannel(Chan).Label = RTrim(tmpChannel(TTChan).Label) & " - Max"
            Else
                tmpChannel(Chan).Label = RTrim(tmpChannel(TTChan).Label) & " - Min"
            End If
            tmpChannel(Chan).Units = tmpChannel(TTChan).Units
            tmpChannel(Chan).DataLength = tmpChannel(TTChan).DataLength
            SaveConfiguration(Chan)
            Chan = Chan + 1
        Next I

        ' Only enabled channels copy their data length into the sample rate table, and disabled
        ' ones keep their previous value.
        For I = 0 To SetupData.StandardChannels - 1
            Index = SetupData.SampleRate(I).ChannelID ' set the channel index
            If tmpChannel(Index).Enabled = True Then
                SetupData.SampleRate(I).DataLength = CByte(tmpChannel(Index).DataLength)
            End If
        Next I

    End Sub

    Private Sub frmTelltales_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape does anything, because the other listed keys have empty cases.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select

    End Sub


    Private Sub frmTelltales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtRPM.Text = FormatDecimal(SetupData.TellTaleRPM)
        txtRPM.SelectionLength = Len(txtRPM.Text)

        ' The stored tenths are divided by 10 for display, the reverse of the scaling in
        ' cmdSave_Click.
        txtSpeed.Text = FormatDecimal(CSng(SetupData.TellTaleSpeed / 10))
        txtSpeed.SelectionLength = Len(txtSpeed.Text)

        txtMask.Text = FormatDecimal(SetupData.TellTaleDelay)
        txtMask.SelectionLength = Len(txtMask.Text)

        ' A flag outside 0 to 3 leaves the options unchanged.
        Select Case SetupData.TellTaleFlag
            Case 0
                optReset_0.Checked = True 'set the option after outing
            Case 1
                optReset_0.Checked = True 'set the option after outing
            Case 2
                optReset_1.Checked = True 'set the option after lap
            Case 3
                optReset_2.Checked = True 'set the option after outing and lap
        End Select

        ' After this reset, the first slot is selected once the list loads.
        SelectedChannel = 0 ' reset the selected channel
        LoadChannelData()

    End Sub

    Public Sub LoadChannelData()

        Dim ListIndex As Short
        Dim CurrentSelection As Short = -1

        ' Any error while filling jumps to a handler that just exits, which can leave the list
        ' partly filled.
        On Error GoTo ErrorHandler

        lvwTell.Items.Clear()

        For ListIndex = 0 To 15
            Dim Chan As Short = ValidateChannel(SetupData.Telltales(ListIndex).Channel)
            ' Items are added in slot order, so ListIndex is also the item index that the SubItems
            ' lookups below use. The Tag keeps the slot number for the click handler.
            Dim itmX As ListViewItem = lvwTell.Items.Add("")
            itmX.Text = RTrim(tmpChannel(Chan).Label)
            itmX.Tag = ListIndex
            itmX.ImageIndex = GetIconIndex(Chan) 'Image showing metric type
            'load units and type (Max or Min depending on configuration)
            lvwTell.Items.Item(ListIndex).SubItems.Add(RTrim(tmpChannel(Chan).Units))
            If (SetupData.Telltales(ListIndex).Config_Renamed And &H1S) > 0 Then
                lvwTell.Items.Item(ListIndex).SubItems.Add("Max")
            Else
                lvwTell.Items.Item(ListIndex).SubItems.Add("Min")
            End If
            'load qualify flag
            If (SetupData.Telltales(ListIndex).Config_Renamed And &H40S) > 0 Then
                lvwTell.Items.Item(ListIndex).SubItems.Add("Yes")
            Else
                lvwTell.Items.Item(ListIndex).SubItems.Add(" - ")
            End If
            'RPM Flag
            lvwTell.Items.Item(ListIndex).SubItems.Add(FormatDecimal(SetupData.Telltales(ListIndex).EnableRPM))
            If (SetupData.Telltales(ListIndex).Config_Renamed And &H80S) > 0 Then 'Active/Inactive flag
                lvwTell.Items.Item(ListIndex).SubItems.Add("On")
            Else
                lvwTell.Items.Item(ListIndex).SubItems.Add("Off")
            End If
            ' If SelectedChannel is outside 0 to 15, CurrentSelection stays -1 and no row is
            ' selected.
            If ListIndex = SelectedChannel Then
                CurrentSelection = itmX.Index
            End If
        Next ListIndex

        If CurrentSelection >= 0 Then
            lvwTell.Items.Item(CurrentSelection).Selected = True
        End If
        Exit Sub


ErrorHandler:

    End Sub

    Private Sub lvwTell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTell.Click

        ' This call is late-bound, which Option Strict Off permits. The focused item's Tag holds
        ' the slot number set in LoadChannelData.
        SelectedChannel = CShort(sender.focuseditem.Tag)

    End Sub
    Private Sub lvwTell_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwTell.DoubleClick

        EditOneChannel()

    End Sub
    Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMask.Leave

        ' The value is clamped to 0 to 255 when the box loses focus and is reformatted, so "300"
        ' becomes 255.
        If Val(txtMask.Text) > 255 Then
            txtMask.Text = FormatDecimal(255)
        ElseIf Val(txtMask.Text) < 0 Then
            txtMask.Text = FormatDecimal(0)
        Else
            txtMask.Text = FormatDecimal(Val(txtMask.Text))
        End If

    End Sub

    Private Sub txtRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRPM.Leave

        ' RPM is clamped to 0 to 15000.
        If Val(txtRPM.Text) > 15000 Then
            txtRPM.Text = FormatDecimal(15000)
        ElseIf Val(txtRPM.Text) < 0 Then
            txtRPM.Text = FormatDecimal(0)
        Else
            txtRPM.Text = FormatDecimal(Val(txtRPM.Text))
        End If

    End Sub


    Private Sub txtSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpeed.Leave

        ' The 295 limit keeps the stored tenths (2950) well inside a Short.
        If Val(txtSpeed.Text) > 295 Then
            txtSpeed.Text = FormatDecimal(295)
        ElseIf Val(txtSpeed.Text) < 0 Then
            txtSpeed.Text = FormatDecimal(0)
        Else
            txtSpeed.Text = FormatDecimal(Val(txtSpeed.Text))
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closing here writes none of the text box values to SetupData.
        Me.Close()
    End Sub
End Class
