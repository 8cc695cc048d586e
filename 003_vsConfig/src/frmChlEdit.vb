' Shows one channel's settings in a dialog and lets the user change them. Load fills the combo
' boxes and decides which fields can be edited from SecurityLevel and SelectedChannel, then calls
' EditChannel to copy the entry tmpChannel(SelectedChannel) into the controls. Edits stay in the
' controls until OK writes them back to that same entry, saves, and sets ChannelChanged and
' BoolDirty. Cancel and Escape close without writing anything. The chosen colour is held in
' lblColor.Tag until OK, while the filter label is read back from tmpChannel once the filter
' dialog closes.
Option Strict Off
Option Explicit On
Friend Class frmChlEdit
	Inherits System.Windows.Forms.Form
	Private ItemData(1023) As Short

    ''' <summary>
    ''' Fills every control from tmpChannel(SelectedChannel). Setting SelectionLength to the full
    ''' text length selects each box's text, so typing replaces the old value. This must run after
    ''' the combo boxes are filled, because the index checks below compare against Items.Count.
    ''' </summary>
    Public Sub EditChannel()
        Me.Text = "Edit Channel - ID" & Format(SelectedChannel, "000")
        txtChannel.Text = RTrim(tmpChannel(SelectedChannel).Label)
        txtChannel.SelectionLength = Len(txtChannel.Text)
        txtChlUnits.Text = RTrim(tmpChannel(SelectedChannel).Units)
        txtChlUnits.SelectionLength = Len(txtChlUnits.Text)
        txtType.Text = DisplayChannelType(tmpChannel(SelectedChannel).Type)
        txtscale0.Text = FormatDecimal(tmpChannel(SelectedChannel).LowerLimit)
        txtscale0.SelectionLength = Len(txtscale0.Text)
        txtscale1.Text = FormatDecimal(tmpChannel(SelectedChannel).UpperLimit)
        txtscale1.SelectionLength = Len(txtscale1.Text)
        txtscreen0.Text = FormatDecimal(tmpChannel(SelectedChannel).ScreenMin)
        txtscreen0.SelectionLength = Len(txtscreen0.Text)
        txtscreen1.Text = FormatDecimal(tmpChannel(SelectedChannel).ScreenMax)
        txtscreen1.SelectionLength = Len(txtscreen1.Text)
        ' AutoScale and Security_Renamed are tested as truth values. OK stores them as -1 (True)
        ' or 0 (False).
        If tmpChannel(SelectedChannel).AutoScale Then
            chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
            txtscale0.Enabled = False
            txtscale1.Enabled = False
        Else
            chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If tmpChannel(SelectedChannel).Security_Renamed Then
            chkSecurity.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkSecurity.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' An index is set only when it is below the item count. An out-of-range Group, Decimals or
        ' Precision leaves that combo's selection unchanged.
        If tmpChannel(SelectedChannel).Group < cboGroup.Items.Count Then cboGroup.SelectedIndex = tmpChannel(SelectedChannel).Group
        If tmpChannel(SelectedChannel).Decimals < cboDec.Items.Count Then cboDec.SelectedIndex = tmpChannel(SelectedChannel).Decimals
        If tmpChannel(SelectedChannel).Precision < cboPrecision.Items.Count Then cboPrecision.SelectedIndex = tmpChannel(SelectedChannel).Precision

        lblFilter.Text = DisplayFilter(tmpChannel(SelectedChannel).FilterType)
        lblColor.Tag = tmpChannel(SelectedChannel).ChlColor
        ' lblColor.Tag holds a palette index, not a colour, and ColorPalette turns it into the
        ' ARGB value shown.
        lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))

        ' Maps a byte count to a cboDataLen index. The items are 1, 2, 4 and 8 in that order, so 4
        ' bytes selects index 2. Any other length shows as 2 bytes.
        Select Case tmpChannel(SelectedChannel).DataLength
            Case 1 'VL_SIGNED_8,
                cboDataLen.SelectedIndex = 0
            Case 2 'VL_SIGNED_16, VL_UNSIGNED_16,
                cboDataLen.SelectedIndex = 1
            Case 4 'VL_SIGNED_32, VL_UNSIGNED_32, VL_FLOAT_32,
                cboDataLen.SelectedIndex = 2
            Case 8 'VL_SIGNED_64
                cboDataLen.SelectedIndex = 3
            Case Else 'VL_SIGNED_16, VL_UNSIGNED_16,
                cboDataLen.SelectedIndex = 1
        End Select

    End Sub

    Private Sub chkAuto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAuto.CheckStateChanged
        If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtscale0.Enabled = False
            txtscale1.Enabled = False
        Else
            txtscale0.Enabled = True
            txtscale1.Enabled = True
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click
        ' The palette index from GetNewColor is kept only in the Tag. It reaches tmpChannel only
        ' if OK is pressed.
        lblColor.Tag = GetNewColor(lblColor.Tag, False)
        lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
    End Sub

    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFilter.Click
        frmFilters.ShowDialog()
        ' Re-reads FilterType after the dialog closes, so a filter change made there is shown
        ' here.
        lblFilter.Text = DisplayFilter(tmpChannel(SelectedChannel).FilterType)
    End Sub

    ''' <summary>
    ''' If IllegalCharacter rejects the label, nothing is stored and the form stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If IllegalCharacter(txtChannel.Text) Then
            Exit Sub
        End If
        tmpChannel(SelectedChannel).Label = txtChannel.Text
        tmpChannel(SelectedChannel).Units = txtChlUnits.Text
        ' Group, Decimals and Precision store the combo's SelectedIndex. This works because Load
        ' adds the Decimals and Precision items as 0, 1, 2 and so on, and the groups in array
        ' order, so each index equals the value.
        tmpChannel(SelectedChannel).Group = cboGroup.SelectedIndex
        tmpChannel(SelectedChannel).LowerLimit = Val(txtscale0.Text)
        tmpChannel(SelectedChannel).UpperLimit = Val(txtscale1.Text)
        ' Val returns a Double, and CShort rounds it to a whole number. For example, "42.7" is
        ' stored as 43.
        tmpChannel(SelectedChannel).ScreenMin = CShort(Val(txtscreen0.Text))
        tmpChannel(SelectedChannel).ScreenMax = CShort(Val(txtscreen1.Text))
        If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
            tmpChannel(SelectedChannel).AutoScale = -1
        Else
            tmpChannel(SelectedChannel).AutoScale = 0
        End If
        tmpChannel(SelectedChannel).Decimals = cboDec.SelectedIndex
        tmpChannel(SelectedChannel).Precision = cboPrecision.SelectedIndex
        If chkSecurity.CheckState = System.Windows.Forms.CheckState.Checked Then
            tmpChannel(SelectedChannel).Security_Renamed = -1
        Else
            tmpChannel(SelectedChannel).Security_Renamed = 0
        End If
        tmpChannel(SelectedChannel).ChlColor = lblColor.Tag
        ' Stores the item's value (1, 2, 4 or 8 bytes), not its index.
        tmpChannel(SelectedChannel).DataLength = cboDataLen.Items(cboDataLen.SelectedIndex)

        'To Record changed Settings ...
        SaveDashPrecision()
        ' Both saves run before the flags are set and the form closes.
        SaveConfiguration(SelectedChannel)
        ChannelChanged = True

        BoolDirty = True
        Me.Close()
    End Sub

    Private Sub frmChlEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Derives the modifier-key bits by dividing KeyData by &H10000.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Arrow keys, Return and Tab do nothing here. Escape closes the form without saving, just
        ' as Cancel does.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left

                Exit Sub

            Case System.Windows.Forms.Keys.Right

                Exit Sub

            Case System.Windows.Forms.Keys.Up

                Exit Sub

            Case System.Windows.Forms.Keys.Down

                Exit Sub

            Case System.Windows.Forms.Keys.Return

                Exit Sub

            Case System.Windows.Forms.Keys.Tab

                Exit Sub

            Case System.Windows.Forms.Keys.Escape
                Me.Close()

        End Select
    End Sub

    Private Sub frmChlEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Items are added in ascending order, so each item's index matches its value. EditChannel
        ' and cmdOK both rely on this.
        cboDec.Items.Clear()
        cboDec.Items.Add(0)
        cboDec.Items.Add(1)
        cboDec.Items.Add(2)
        cboDec.Items.Add(3)
        cboDec.Items.Add(4)

        cboPrecision.Items.Clear()
        cboPrecision.Items.Add(0)
        cboPrecision.Items.Add(1)
        cboPrecision.Items.Add(2)

        cboGroup.Items.Clear()
        Dim groupIndex As Short

        ' Adds exactly ten groups, GroupNames(0) to GroupNames(9). A stored Group of 10 or more
        ' therefore selects nothing in EditChannel.
        For groupIndex = 0 To 9
            cboGroup.Items.Add(GroupNames(groupIndex))
        Next groupIndex

        'Length: 8,16,32 or 64
        cboDataLen.Items.Clear()
        cboDataLen.Items.Add(1)
        cboDataLen.Items.Add(2)
        cboDataLen.Items.Add(4)
        cboDataLen.Items.Add(8)

        ' At level 0, the label can be edited only for the listed channels, and the data length
        ' never. Levels 1 and 2 also allow the data length to be changed. Any other level leaves
        ' both controls in their designed state.
        Select Case SecurityLevel
            Case 0
                Select Case SelectedChannel
                    Case 64, 65, 66, 67, 68, 69, 83, 84
                        txtChannel.Enabled = True
                End Select
            Case 1
                txtChannel.Enabled = True
                cboDataLen.Enabled = True
            Case 2
                txtChannel.Enabled = True
                cboDataLen.Enabled = True
        End Select

        ' Channels numbered above 288 always have an editable label, whatever the security level.
        If SelectedChannel > 288 Then txtChannel.Enabled = True

        ' Called last, so that the combo boxes already hold their items when EditChannel selects
        ' from them.
        EditChannel()

    End Sub

    Private Sub txtChannel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtChannel.TextChanged
        ' txtID mirrors the label, cut to its first 16 characters.
        txtID.Text = Microsoft.VisualBasic.Left(txtChannel.Text, 16)
    End Sub

    Private Sub txtscreen0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtscreen0.Leave
        Dim tmpText As Double
        ' The value is rounded first, so 100.4 becomes 100 and is kept, while 100.6 becomes
        ' 101 and is clamped. The box is held to 0 to 100 percent.
        tmpText = System.Math.Round(Val(txtscreen0.Text))
        If tmpText < 0 Then
            txtscreen0.Text = FormatDecimal(0)
        End If
        If tmpText > 100 Then
            txtscreen0.Text = FormatDecimal(100)
        End If
    End Sub

    Private Sub txtscreen1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtscreen1.Leave
        Dim tmpText As Double
        ' Only values that round outside 0 to 100 are replaced. In-range text is left as typed, so
        ' "-0.4" rounds to 0 and stays "-0.4".
        tmpText = System.Math.Round(Val(txtscreen1.Text))
        If tmpText < 0 Then
            txtscreen1.Text = FormatDecimal(0)
        End If
        If tmpText > 100 Then
            txtscreen1.Text = FormatDecimal(100)
        End If
    End Sub

End Class
