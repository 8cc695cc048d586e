''' <summary>
''' Lets the user view and edit engine setup data: the engine name and number in text boxes, plus
''' eight log book channel rows in a list view. Load copies SetupData into the controls and builds
''' the list. Clicking a row records its log book slot in SelectedChannel, and double-clicking opens
''' frmLogEdit modally and rebuilds the list when it returns OK. Save copies the text boxes back
''' into SetupData before CloseSetupFile, while Escape or Cancel closes without copying.
''' </summary>
Friend Class frmLogBook
    Inherits System.Windows.Forms.Form

    Public Sub EditOneChannel()
        If frmLogEdit.ShowDialog() = DialogResult.OK Then
            LoadChannelData()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click


        SetupData.EngineName = txtName.Text
        ' Val reads leading digits and ignores the rest, so "12abc" stores 12 and non-numeric text
        ' stores 0.
        SetupData.EngineNumber = Val(txtNumber.Text)

        CloseSetupFile()
    End Sub

    Private Sub frmLogBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Escape

                Me.Close()

        End Select
    End Sub

    Private Sub frmLogBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtName.Text = LTrim$(SetupData.EngineName)
        txtName.SelectionLength = Len(txtName.Text)

        txtNumber.Text = LTrim$(CStr(SetupData.EngineNumber))
        txtNumber.SelectionLength = Len(txtNumber.Text)

        LoadChannelData()

        ' This reset runs after LoadChannelData, so the row highlighted during this load comes
        ' from the earlier SelectedChannel value.
        SelectedChannel = 0
    End Sub

    Public Sub LoadChannelData()

        Dim NewItem As System.Windows.Forms.ListViewItem
        Dim Index As Short
        Dim SelIndex As Short = -1
        Dim i As Short

        ' Any error jumps to the empty handler and leaves the list with only the rows added so
        ' far.
        On Error GoTo Exception

        lvwLogBook.Items.Clear()

        For i = 0 To 7
            ' ValidateChannel turns the stored channel into the tmpChannel index used for the
            ' label, units and icon.
            Index = ValidateChannel(SetupData.LogBook(i).Channel)


            '-- add new item
            NewItem = lvwLogBook.Items.Add("")

            '-- fill each column with appropriate values
            NewItem.Text = RTrim$(tmpChannel(Index).Label)
            ' The tag keeps the log book slot 0 to 7, which the click handler copies into
            ' SelectedChannel.
            NewItem.Tag = i
            NewItem.ImageIndex = GetIconIndex(Index)

            lvwLogBook.Items.Item(i).SubItems.Add(RTrim$(tmpChannel(Index).Units))
            lvwLogBook.Items.Item(i).SubItems.Add(FormatDecimal(SetupData.LogBook(i).Limit))
            ' Bit 0 of the config picks the direction: config 3 shows "Under", config 2 shows
            ' "Over".
            If SetupData.LogBook(i).Config_Renamed And &H1 Then
                lvwLogBook.Items.Item(i).SubItems.Add("Under")
            Else
                lvwLogBook.Items.Item(i).SubItems.Add("Over")
            End If

            ' as you find the channel you currently have selected allow
            ' the focus to change
            If i = SelectedChannel Then
                SelIndex = NewItem.Index
            End If

            ' SelIndex stays -1 until the selected channel's row has been added.
            If SelIndex >= 0 Then
                lvwLogBook.Items.Item(SelIndex).Selected = True
            End If

        Next i

        Exit Sub

Exception:

    End Sub

    Private Sub lvwLogBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLogBook.Click
        SelectedChannel = sender.focuseditem.Tag
    End Sub

    Private Sub lvwLogBook_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLogBook.DoubleClick
        Call EditOneChannel()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
