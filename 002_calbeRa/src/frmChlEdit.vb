Option Strict Off
Option Explicit On
''' <summary>
''' Edits one channel of the current outing, Folder(FID).File(CID).Channel(SelectedChannel), and
''' saves it to its CHANNEL.DSC record. The layout is the setup program's frmChlEdit designer.
''' </summary>
Friend Class frmChlEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the selected channel into the controls. Load calls it only after the combos are
    ''' filled, because the SelectedIndex checks below compare against item counts, and an empty
    ''' combo would skip every value.
    ''' </summary>
    Public Sub EditChannel()
        With Folder(FID).File(CID).Channel(SelectedChannel)
            Me.Text = "Edit Channel - ID" & Format(.ChannelID, "000")
            txtChannel.Text = RTrim(.Label)
            ' Selecting from position 0 to the text's length selects all of it, so typing replaces
            ' the old value.
            txtChannel.SelectionLength = Len(txtChannel.Text)
            txtChlUnits.Text = RTrim(.Units)
            txtChlUnits.SelectionLength = Len(txtChlUnits.Text)
            txtType.Text = DisplayChannelType(.Type)
            txtscale0.Text = FormatDecimal(.LowerLimit)
            txtscale0.SelectionLength = Len(txtscale0.Text)
            txtscale1.Text = FormatDecimal(.UpperLimit)
            txtscale1.SelectionLength = Len(txtscale1.Text)
            txtscreen0.Text = FormatDecimal(.ScreenMin)
            txtscreen0.SelectionLength = Len(txtscreen0.Text)
            txtscreen1.Text = FormatDecimal(.ScreenMax)
            txtscreen1.SelectionLength = Len(txtscreen1.Text)
            If .AutoScale Then
                chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
                txtscale0.Enabled = False
                txtscale1.Enabled = False
            Else
                chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            ' A stored value at or above the item count leaves that combo as it was.
            If .Group < cboGroup.Items.Count Then cboGroup.SelectedIndex = .Group
            If .Decimals < cboDec.Items.Count Then cboDec.SelectedIndex = .Decimals
            If .Precision < cboPrecision.Items.Count Then cboPrecision.SelectedIndex = .Precision
            lblFilter.Text = DisplayFilter(.FilterType)
            ' Tag keeps the palette index, and the colour shown is looked up from it in
            ' ColorPalette.
            lblColor.Tag = .ChlColor
            lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
            ' DataLength is a byte count matched to the list 1, 2, 4, 8. For example, 8 selects
            ' index 3, and 2 or any unlisted value selects index 1.
            Select Case .DataLength
                Case 1 : cboDataLen.SelectedIndex = 0
                Case 4 : cboDataLen.SelectedIndex = 2
                Case 8 : cboDataLen.SelectedIndex = 3
                Case Else : cboDataLen.SelectedIndex = 1
            End Select
        End With
    End Sub

    Private Sub chkAuto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAuto.CheckStateChanged
        ' The limit boxes are disabled only while auto scaling is ticked. OK still saves their
        ' text.
        txtscale0.Enabled = chkAuto.CheckState <> System.Windows.Forms.CheckState.Checked
        txtscale1.Enabled = txtscale0.Enabled
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click
        ' GetNewColor turns the current palette index into the chosen one, and Tag carries it to
        ' OK.
        lblColor.Tag = GetNewColor(lblColor.Tag, False)
        lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
    End Sub

    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFilter.Click
        frmFilters.ShowDialog()
        ' While the calibration window is closed, frmFilters writes the filter straight into this
        ' channel. Reading FilterType back afterwards therefore shows the new filter, or the old
        ' one after Cancel.
        lblFilter.Text = DisplayFilter(Folder(FID).File(CID).Channel(SelectedChannel).FilterType)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' An illegal name keeps the dialog open with nothing saved, because DialogResult is set to
        ' None.
        If IllegalCharacter(txtChannel.Text) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If
        With Folder(FID).File(CID).Channel(SelectedChannel)
            .Label = txtChannel.Text
            .Units = txtChlUnits.Text
            .Group = cboGroup.SelectedIndex
            ' Val reads only the leading number, so text such as "abc" saves as 0.
            .LowerLimit = Val(txtscale0.Text)
            .UpperLimit = Val(txtscale1.Text)
            ' The screen values are Shorts, and txtscreen_Leave has already held them to 0 to 100.
            .ScreenMin = CShort(Val(txtscreen0.Text))
            .ScreenMax = CShort(Val(txtscreen1.Text))
            ' AutoScale is stored as -1 for ticked and 0 for not.
            .AutoScale = IIf(chkAuto.CheckState = System.Windows.Forms.CheckState.Checked, -1, 0)
            .Decimals = cboDec.SelectedIndex
            .Precision = cboPrecision.SelectedIndex
            .ChlColor = lblColor.Tag
            ' The item itself (1, 2, 4 or 8) is stored, not its index, and EditChannel maps it
            ' back through its Select Case.
            .DataLength = cboDataLen.Items(cboDataLen.SelectedIndex)
        End With
        ' Only after the record is written does ChannelChanged tell the caller that the channel
        ' changed.
        SaveConfiguration(SelectedChannel)
        ChannelChanged = True
        Me.Close()
    End Sub

    Private Sub frmChlEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmChlEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        cboDec.Items.Clear()
        ' Each item equals its index, so Decimals and Precision map straight to SelectedIndex.
        ' Decimals run 0 to 4 and Precision 0 to 2.
        For i = 0 To 4 : cboDec.Items.Add(i) : Next
        cboPrecision.Items.Clear()
        For i = 0 To 2 : cboPrecision.Items.Add(i) : Next
        cboGroup.Items.Clear()
        ' Group names run from 0 to MAXDEFGROUPS inclusive, so a channel's Group is its index in
        ' this list.
        For i = 0 To MAXDEFGROUPS : cboGroup.Items.Add(GroupNames(i)) : Next
        cboDataLen.Items.Clear()
        cboDataLen.Items.Add(1)
        cboDataLen.Items.Add(2)
        cboDataLen.Items.Add(4)
        cboDataLen.Items.Add(8)

        ' The access level decides whether the name and data length can be edited.
        Select Case SecurityLevel
            ' At level 0 only the listed channel IDs can be renamed. Levels 1 and 2 can rename any
            ' channel and change its data length, and other levels can do neither.
            Case 0
                Select Case Folder(FID).File(CID).Channel(SelectedChannel).ChannelID
                    Case 64, 65, 66, 67, 68, 69, 83, 84
                        txtChannel.Enabled = True
                End Select
            Case 1, 2
                txtChannel.Enabled = True
                cboDataLen.Enabled = True
        End Select
        ' Whatever the level, a channel with an ID above 288 can always be renamed.
        If Folder(FID).File(CID).Channel(SelectedChannel).ChannelID > 288 Then txtChannel.Enabled = True

        EditChannel()
    End Sub

    Private Sub txtChannel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtChannel.TextChanged
        ' txtID mirrors the first 16 characters of the name as it is typed.
        txtID.Text = Microsoft.VisualBasic.Left(txtChannel.Text, 16)
    End Sub

    Private Sub txtscreen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtscreen0.Leave, txtscreen1.Leave
        Dim box As System.Windows.Forms.TextBox = sender
        ' Values are clamped when focus leaves, so "150" becomes 100 and "-5" becomes 0.
        If Val(box.Text) < 0 Then box.Text = FormatDecimal(0)
        If Val(box.Text) > 100 Then box.Text = FormatDecimal(100)
    End Sub

End Class
