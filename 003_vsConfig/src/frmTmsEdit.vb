''' <summary>
''' Edits one channel of the shared tmsData table, the entry picked by CurrentCar (a 1-based index)
''' and SelectedChannel. Load copies that channel's four ID bytes, its offset and its type into the
''' controls and clears ChannelChanged. OK clamps the edited values to bytes, writes them back and
''' sets ChannelChanged. Cancel, or Escape, closes without writing.
''' </summary>
Friend Class frmTMSEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clamps to 0..255 before the byte conversion. The argument is ByRef, so a variable passed in
    ''' is clamped as well. For example, -5 becomes 0 and 300 becomes 255.
    ''' </summary>
    Function CVByte(ByRef v As Short) As Byte
        If v < 0 Then v = 0
        If v > 255 Then v = 255
        Return CByte(v)
    End Function


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        With tmsData(CurrentCar - 1).Data(SelectedChannel)
            .ID0 = CVByte(Val(txtID0.Text))
            .ID1 = CVByte(Val(txtID1.Text))
            .ID2 = CVByte(Val(txtID2.Text))
            .ID3 = CVByte(Val(txtID3.Text))
            ' Offset is stored with a bias of 128, so the displayed -4..4 becomes 124..132. For
            ' example, "-2" is saved as 126.
            .Offset = CVByte(Val(cboOffset.Text) + 128)
        End With
        tmsData(CurrentCar - 1).Data(SelectedChannel).Type = cboType.SelectedIndex
        ChannelChanged = True
        Me.Close()
    End Sub


    Private Sub frmTMSEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape does anything; the other listed keys have no effect.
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


    Private Sub frmTMSEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtSensor.Text = Format(SelectedChannel, "000")
        txtID0.Text = Format(tmsData(CurrentCar - 1).Data(SelectedChannel).ID0, "000")

        ' Selects the whole value so typing replaces it.
        txtID0.SelectionLength = Len(txtID0.Text)
        txtID1.Text = Format(tmsData(CurrentCar - 1).Data(SelectedChannel).ID1, "000")

        txtID1.SelectionLength = Len(txtID1.Text)
        txtID2.Text = Format(tmsData(CurrentCar - 1).Data(SelectedChannel).ID2, "000")

        txtID2.SelectionLength = Len(txtID2.Text)
        txtID3.Text = Format(tmsData(CurrentCar - 1).Data(SelectedChannel).ID3, "000")

        txtID3.SelectionLength = Len(txtID3.Text)

        Dim h As Short = tmsData(CurrentCar - 1).Data(SelectedChannel).Type

        ' Fills the list with nine entries, -4 to 4. Index 4 is "0", which is the default when no
        ' entry matches.
        Dim k As Short = -4
        Dim V As Short

        Do
            cboOffset.Items.Add(Format(k, ""))
            k = k + 1
        Loop While k <= 4

        cboOffset.SelectedIndex = 4

        For V = 0 To cboOffset.Items.Count - 1
            ' Undoes the 128 bias to find the matching entry. For example, a stored 130 selects
            ' "2".
            If cboOffset.Items.Item(V) = tmsData(CurrentCar - 1).Data(SelectedChannel).Offset - 128 Then
                cboOffset.SelectedIndex = V
                Exit For
            End If
        Next V

        cboType.Items.Add("Left Front")
        cboType.Items.Add("Right Front")
        cboType.Items.Add("Left Rear")
        cboType.Items.Add("Right Rear")

        ' An out-of-range stored type shows as index 0, and OK then saves it as 0.
        If h >= 0 And h < 4 Then
            cboType.SelectedIndex = h
        Else
            cboType.SelectedIndex = 0
        End If

        ChannelChanged = False
    End Sub
End Class
