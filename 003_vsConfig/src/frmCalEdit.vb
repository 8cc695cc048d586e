' Lets the user edit one channel's settings, held in the shared tmpChannel array at index
' SelectedChannel. On Load the decimal, precision and group lists are filled first, and then
' EditChannel copies the record into the controls, because combo selections need their items in
' place. OK validates the label, writes every control back into the same record, sets ReturnValue
' to True and closes through Cancel's handler. Cancel or Escape closes with ReturnValue still
' False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmCalEdit
    Inherits System.Windows.Forms.Form
	
	
    '--- INSTRUMENT SETUP FUNCTIONS ---
    Public Sub EditChannel()
        ' The index is padded to three digits, so channel 7 gives "Channel Parameters - ID(007)".
        Me.Text = "Channel Parameters - ID(" & Format(SelectedChannel, "000") & ")"

        txtInput.Text = GetInputName(SelectedChannel)

        ' Trailing spaces are trimmed from stored text, and SelectionLength is set to the full
        ' length so that typing replaces the whole value.
        txtChannel.Text = RTrim(tmpChannel(SelectedChannel).Label)
        txtChannel.SelectionLength = Len(txtChannel.Text)
        txtChlUnits.Text = RTrim(tmpChannel(SelectedChannel).Units)
        txtChlUnits.SelectionLength = Len(txtChlUnits.Text)
        txtscale0.Text = FormatDecimal(tmpChannel(SelectedChannel).LowerLimit)
        txtscale0.SelectionLength = Len(txtscale0.Text)
        txtscale1.Text = FormatDecimal(tmpChannel(SelectedChannel).UpperLimit)
        txtscale1.SelectionLength = Len(txtscale1.Text)
        txtscreen0.Text = FormatDecimal(tmpChannel(SelectedChannel).ScreenMin)
        txtscreen0.SelectionLength = Len(txtscreen0.Text)
        txtscreen1.Text = FormatDecimal(tmpChannel(SelectedChannel).ScreenMax)
        txtscreen1.SelectionLength = Len(txtscreen1.Text)

        ' The limit boxes are disabled here only when AutoScale is set; after that,
        ' chkAuto_CheckStateChanged enables or disables them each time the box changes.
        If tmpChannel(SelectedChannel).AutoScale Then
            chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
            txtscale0.Enabled = False
            txtscale1.Enabled = False
        Else
            chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        txtType.Text = DisplayChannelType(tmpChannel(SelectedChannel).Type)

        ' A stored index is applied only when it is below the item count; otherwise the combo
        ' keeps its current selection.
        If tmpChannel(SelectedChannel).Group < cboGroup.Items.Count Then
            cboGroup.SelectedIndex = tmpChannel(SelectedChannel).Group
        End If
        If tmpChannel(SelectedChannel).Decimals < cboDec.Items.Count Then
            cboDec.SelectedIndex = tmpChannel(SelectedChannel).Decimals
        End If
        If tmpChannel(SelectedChannel).Precision < cboPrecision.Items.Count Then
            cboPrecision.SelectedIndex = tmpChannel(SelectedChannel).Precision
        End If
        lblFilter.Text = DisplayFilter(tmpChannel(SelectedChannel).FilterType)

        ' Tag carries the palette index, and the preview colour is looked up from ColorPalette;
        ' the record gets the index only when OK is pressed.
        lblColor.Tag = tmpChannel(SelectedChannel).ChlColor : lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
        ' Starts False so that closing without OK reports no change.
        ReturnValue = False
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
        ' GetNewColor receives the current palette index, and its result replaces Tag and the
        ' preview.
        lblColor.Tag = GetNewColor(lblColor.Tag, False) : lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
    End Sub


    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFilter.Click
        ' The label is read back from the record after the dialog closes, so the filter type comes
        ' from tmpChannel and not from this form; Cancel here does not reset it.
        frmFilters.ShowDialog : lblFilter.Text = DisplayFilter(tmpChannel(SelectedChannel).FilterType)
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' When the label fails the character check, the form stays open and nothing is saved.
        If IllegalCharacter(txtChannel.Text) = True Then Exit Sub

        tmpChannel(SelectedChannel).Label = txtChannel.Text
        tmpChannel(SelectedChannel).Units = txtChlUnits.Text
        tmpChannel(SelectedChannel).Group = cboGroup.SelectedIndex
        ' Val reads only the leading number, so "12abc" gives 12 and text with no number gives 0.
        tmpChannel(SelectedChannel).LowerLimit = Val(txtscale0.Text)
        tmpChannel(SelectedChannel).UpperLimit = Val(txtscale1.Text)
        tmpChannel(SelectedChannel).ScreenMin = Val(txtscreen0.Text)
        tmpChannel(SelectedChannel).ScreenMax = Val(txtscreen1.Text)
        If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
            tmpChannel(SelectedChannel).AutoScale = True
        Else
            tmpChannel(SelectedChannel).AutoScale = False
        End If
        ' If nothing is selected, SelectedIndex is -1 and is stored as is.
        tmpChannel(SelectedChannel).Decimals = cboDec.SelectedIndex
        tmpChannel(SelectedChannel).Precision = cboPrecision.SelectedIndex
        tmpChannel(SelectedChannel).ChlColor = lblColor.Tag

        ' Every save sets the data length to 2, whatever the other settings are.
        tmpChannel(SelectedChannel).DataLength = 2 ' Set length of data

        ReturnValue = True
        ' Closes through the Cancel handler so both paths share Me.Close, while ReturnValue stays
        ' True.
        cmdCancel.PerformClick()
    End Sub


    Private Sub frmCalEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits start at &H10000, so dividing gives Shift=1, Control=2 and Alt=4,
        ' combined by addition.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
        Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right

        Case System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return

        Case System.Windows.Forms.Keys.Escape : cmdCancel.PerformClick()
        End Select
    End Sub
    Private Sub frmCalEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' Item positions equal their values, so a stored Decimals or Precision value works
        ' directly as the selected index.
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
        ' Ten group names are loaded, so indexes 0 to 9 can be selected.
        For i = 0 To 9
            cboGroup.Items.Add(GroupNames(i))
        Next i

        ' Runs only after every list is filled, so the range checks in EditChannel see the full
        ' item counts.
        Call EditChannel()


    End Sub

    Private Sub txtscreen_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtscreen0.Leave, txtscreen1.Leave
        Dim ScreenValue As Single

        If ScreenValue < 0 Then


        End If

        If ScreenValue > 100 Then


        End If

    End Sub

    Private Sub txtChannel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtChannel.TextChanged
        ' Mirrors the first 16 characters of the label as it is typed; a 20-character label shows
        ' only its first 16.
        txtID.Text = Microsoft.VisualBasic.Left(txtChannel.Text, 16)
    End Sub
End Class
