' Shows one channel's label, units, group, scale limits, screen range, autoscale flag, decimal
' places and filter in a dialog, then writes the edited settings back to the matching channel in
' every loaded file of the current folder. The channel is chosen by the shared Folder, FID, CID
' and SelectedChannel values set outside the form. Load fills the decimals list before calling
' EditChannel, because EditChannel selects an entry in that list.
Option Strict Off
Option Explicit On
Friend Class frmScaleEdit
	 Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Copies the selected channel's stored values into the controls; any runtime error jumps to
    ''' myerror, which shows the message and disables OK so the dialog cannot write values back.
    ''' </summary>
    Public Sub EditChannel()


        On Error GoTo myerror


        txtChannel.Text = RTrim(Folder(FID).File(CID).Channel(SelectedChannel).Label)
        txtUnits.Text = RTrim(Folder(FID).File(CID).Channel(SelectedChannel).Units)
        txtGroup.Text = GroupNames(Folder(FID).File(CID).Channel(SelectedChannel).Group)

        txtscale0.Text = FormatDPS(CID, SelectedChannel, Folder(FID).File(CID).Channel(SelectedChannel).LowerLimit)
        ' Selects the whole value so typing replaces it instead of adding to it; the same is done
        ' for each limit box.
        txtscale0.SelectionLength = Len(txtscale0.Text)
        txtscale1.Text = FormatDPS(CID, SelectedChannel, Folder(FID).File(CID).Channel(SelectedChannel).UpperLimit)
        txtscale1.SelectionLength = Len(txtscale1.Text)
        txtscreen0.Text = FormatDecimal(Folder(FID).File(CID).Channel(SelectedChannel).ScreenMin)
        txtscreen0.SelectionLength = Len(txtscreen0.Text)
        txtscreen1.Text = FormatDecimal(Folder(FID).File(CID).Channel(SelectedChannel).ScreenMax)
        txtscreen1.SelectionLength = Len(txtscreen1.Text)
        ' With autoscale on, the manual scale limit boxes are locked, matching
        ' chkAuto_CheckStateChanged.
        If Folder(FID).File(CID).Channel(SelectedChannel).AutoScale Then
            chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
            txtscale0.Enabled = False
            txtscale1.Enabled = False
        Else
            chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' Decimals doubles as the list index because Load adds items 0 to 4 in order, so 3
        ' decimals selects item 3; a count of 5 or more leaves the selection unchanged.
        If Folder(FID).File(CID).Channel(SelectedChannel).Decimals < (cboDec.Items.Count) Then
            cboDec.SelectedIndex = Folder(FID).File(CID).Channel(SelectedChannel).Decimals
        End If
        lblFilter.Text = DisplayFilter(Folder(FID).File(CID).Channel(SelectedChannel).FilterType)
        FilterChanged = False
        cmdOK.Enabled = True
        Exit Sub
myerror:
        MsgBox(Err.Description)
        cmdOK.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the scale limit boxes editable only while autoscale is off.
    ''' </summary>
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
        Close()
    End Sub

    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFilter.Click
        ' The filter dialog is modal, so the label is refreshed only after it closes, from
        ' whatever FilterType the channel then holds.
        frmFilters.ShowDialog()
        lblFilter.Text = DisplayFilter(Folder(FID).File(CID).Channel(SelectedChannel).FilterType)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim chn As Int16
        Dim i As Int16
        Dim tid As String
        ' The tag ID identifies the same channel in other files, whose channel index may differ.
        tid = Folder(FID).File(CID).Channel(SelectedChannel).TagID
        ' Checks file slots 0 to 15, skipping unloaded files and files where FindChannelIndex
        ' returns -1.
        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded Then
                chn = FindChannelIndex(FID, i, tid)
                If chn <> -1 Then
                    ' Val reads only the leading number, so "12.5abc" gives 12.5 and text with no
                    ' leading number gives 0.
                    Folder(FID).File(i).Channel(chn).LowerLimit = Val(txtscale0.Text)
                    Folder(FID).File(i).Channel(chn).UpperLimit = Val(txtscale1.Text)
                    Folder(FID).File(i).Channel(chn).ScreenMin = Val(txtscreen0.Text)
                    Folder(FID).File(i).Channel(chn).ScreenMax = Val(txtscreen1.Text)
                    If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
                        Folder(FID).File(i).Channel(chn).AutoScale = True
                    Else
                        Folder(FID).File(i).Channel(chn).AutoScale = False
                    End If
                    ' The selected index equals the number of decimals because the items are 0 to
                    ' 4 in order.
                    Folder(FID).File(i).Channel(chn).Decimals = cboDec.SelectedIndex
                    Folder(FID).File(i).Channel(chn).Units = txtUnits.Text
                End If
            End If
        Next i
        ' The configuration is saved only when the global box is checked, and only after every
        ' matching channel has been updated in memory.
        If chkGlobal.CheckState = System.Windows.Forms.CheckState.Checked Then
            SaveConfiguration(SelectedChannel)
        End If
        Close()
    End Sub

    Private Sub frmScaleEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Arrow, Tab and Return keys are caught here but do nothing; Escape acts like Cancel.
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

    Private Sub frmScaleEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Clearing first stops the list from gaining duplicate entries if the form loads again.
        cboDec.Items.Clear()
        cboDec.Items.Add(0)
        cboDec.Items.Add(1)
        cboDec.Items.Add(2)
        cboDec.Items.Add(3)
        cboDec.Items.Add(4)

        EditChannel()


    End Sub
End Class
