' Edits which channels a logger records, the sample rate of each, and the RPM, speed and switch
' conditions that start and stop logging. On load, a working SampleRate table is built from the
' shared SetupData and tmpChannel arrays, the DGMaps grid is filled from it, and the start and
' stop fields are set. Grid edits change only the working table, and each edit is followed by
' DoChannelsEnabled to refresh the totals. Save packs the enabled channels back into SetupData and
' calls CloseSetupFile. Throughout, a rate index below 10 means the channel is on; anything else
' shows as "Off".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmLogTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CalcBandwidth checks this cap against the count of channels whose rate index is 0.
    ''' </summary>
    Private Const MAX1KCHANNELS As Short = 8
    ''' <summary>
    ''' CalcBandwidth checks this cap against the sum of ConvertRate over all enabled channels.
    ''' </summary>
    Private Const MAXSAMPLESPERSEC As Short = 12000

    ''' <summary>
    ''' Load reads a stored value into this field, but DoChannelsEnabled sets it to 1MB before every
    ''' use.
    ''' </summary>
    Dim MemorySize As Integer

    ''' <summary>
    ''' Totals the enabled channels over all 1024 working entries and writes the count, samples per
    ''' second and logging time into the three labels.
    ''' </summary>
    Public Sub DoChannelsEnabled()

        Dim LoggingTime As Integer
        Dim SamplesPerSec As Integer
        Dim DataPerSec As Integer
        Dim ChannelsEnabled As Short
        Dim Rate As Short
        Dim i As Short

        ChannelsEnabled = 0

        For i = 0 To 1023
            Rate = SampleRate(i).SampleRate
            If Rate < 10 Then
                ChannelsEnabled = ChannelsEnabled + 1
                ' Bytes per second add up as the converted rate times the channel's DataLength.
                ' For example, two channels each converting to 100 with DataLength 2 give 400.
                DataPerSec = DataPerSec + (ConvertRate(Rate) * tmpChannel(i).DataLength)
                SamplesPerSec = SamplesPerSec + ConvertRate(Rate)
            End If
        Next i
        ' Fixed at 1024 * 1024 = 1048576, so the time shown is always per 1MB.
        MemorySize = 1024
        MemorySize = MemorySize * 1024
        ' NOTE: to calculate the logging time for 1MB of memory
        ' use this formula (LoggerMemory/Data Per Sec Of Logger)*1000
        ' This will give you the Time in Minutes for 1MB of space

        If DataPerSec <> 0 Then LoggingTime = (MemorySize / DataPerSec) * 1000 Else LoggingTime = 0

        ' With DataPerSec = 400, LoggingTime is 1048576 / 400 * 1000 = 2621440. The division
        ' yields a Double, which is rounded on assignment to the Integer. A zero total shows 0 and
        ' avoids dividing by zero.
        lblLogTime.Text = "Logging Time : " & LTrim(FormatTime(LoggingTime)) & " (mins per 1MB)"
        lblBand.Text = "Samples/Sec : " & SamplesPerSec
        lblEnabled.Text = "Channels On : " & VB.Format(ChannelsEnabled, "000")
    End Sub

    ''' <summary>
    ''' After the rate dialog returns OK, applies ReturnIndex to every row where either cell is
    ''' selected. The selection is cleared whether or not the dialog was confirmed.
    ''' </summary>
    Public Sub EditSampleRates()

        Dim ChannelID As Short
        Dim ChlCount As Short

        If frmChlRates.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            With DGMaps
                For ChlCount = 0 To .RowCount - 1
                    If .Item(1, ChlCount).Selected Or .Item(0, ChlCount).Selected Then
                        ' The channel index comes from the Tag that LoadChannelData stored, not
                        ' from the row number, because the grid lists only enabled channels.
                        ChannelID = .Item(1, ChlCount).Tag
                        SampleRate(ChannelID).SampleRate = ReturnIndex
                        ' Channel 70 always gets index 6, whatever was chosen in the dialog.
                        If ChannelID = 70 Then SampleRate(ChannelID).SampleRate = 6

                        If SampleRate(ChannelID).SampleRate < 10 Then
                            .Item(1, ChlCount).Value = ConvertRate(SampleRate(ChannelID).SampleRate)
                            .Rows(ChlCount).Cells(1).Style.ForeColor = Color.Blue
                        Else
                            .Item(1, ChlCount).Value = "Off"
                            .Rows(ChlCount).Cells(1).Style.ForeColor = Color.Black
                        End If
                    End If

                Next ChlCount
            End With
            ' The labels are recounted once, after all selected rows are updated.
            DoChannelsEnabled()
        End If
        DGMaps.ClearSelection()
    End Sub
    ''' <summary>
    ''' Returns False and warns if the total samples per second or the count of index-0 channels
    ''' exceeds its cap. The samples check runs first, so only one message appears.
    ''' </summary>
    Function CalcBandwidth() As Boolean

        Dim ChannelsEnabled As Short
        Dim NumChannels As Short
        Dim i As Short
        Dim Rate As Short
        Dim SampleSecond As Integer

        NumChannels = 0
        ChannelsEnabled = 0

        For i = 0 To 1023
            Rate = SampleRate(i).SampleRate
            If Rate = 0 Then NumChannels = NumChannels + 1
            If Rate < 10 Then
                ChannelsEnabled = ChannelsEnabled + 1
                SampleSecond = SampleSecond + ConvertRate(Rate)
            End If
        Next i

        If SampleSecond > MAXSAMPLESPERSEC Then
            MsgBox("Maximum samples/sec exceeded", MsgBoxStyle.Exclamation, "Sample Rate")
            CalcBandwidth = False
        ElseIf NumChannels > MAX1KCHANNELS Then
            MsgBox("Maximum number 1KHz channels exceeded", MsgBoxStyle.Exclamation, "Sample Rate")
            CalcBandwidth = False
        Else
            CalcBandwidth = True
        End If
    End Function
    ''' <summary>
    ''' Copies the stored start and stop settings into the text boxes and selects each text. Speeds
    ''' are stored times ten, so they are divided by ten for display.
    ''' </summary>
    Public Sub InitialiseEnable()

        txtEnableRPM.Text = FormatDecimal(CVInt(SetupData.EnableRPM))
        txtEnableRPM.SelectionLength = Len(txtEnableRPM.Text)

        txtEnableSpeed.Text = FormatDecimal(CVInt(SetupData.EnableSpeed / 10))
        txtEnableSpeed.SelectionLength = Len(txtEnableSpeed.Text)

        txtStopRPM.Text = FormatDecimal(CVInt(SetupData.DisableRPM))
        txtStopRPM.SelectionLength = Len(txtStopRPM.Text)

        txtStopSpeed.Text = FormatDecimal(CVInt(SetupData.DisableSpeed / 10))
        txtStopSpeed.SelectionLength = Len(txtStopSpeed.Text)

        ' Stored switch values 0, 1, 2, 4 and 8 map to option buttons 0 to 4. Any other value
        ' selects button 0.
        If SetupData.StartSwitch = 0 Then
            _optSwitch_0.Checked = True
        ElseIf SetupData.StartSwitch = 1 Then
            _optSwitch_1.Checked = True
        ElseIf SetupData.StartSwitch = 2 Then
            _optSwitch_2.Checked = True
        ElseIf SetupData.StartSwitch = 4 Then
            _optSwitch_3.Checked = True
        ElseIf SetupData.StartSwitch = 8 Then
            _optSwitch_4.Checked = True
        Else
            _optSwitch_0.Checked = True
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim tmpChl As Short
        Dim i As Short

        ' Packs the enabled entries in channel order into consecutive SetupData slots. The loop
        ' stops after 128 entries, so later enabled channels are dropped.
        For i = 0 To 1023
            If SampleRate(i).SampleRate < 10 Then
                SetupData.SampleRate(tmpChl).ChannelID = i
                SetupData.SampleRate(tmpChl).DataLength = tmpChannel(i).DataLength
                SetupData.SampleRate(tmpChl).SampleRate = SampleRate(i).SampleRate
                tmpChl = tmpChl + 1
                If tmpChl > 127 Then Exit For
            End If
        Next i

        ' The packed count becomes StandardChannels, which Load uses to read the slots back.
        SetupData.StandardChannels = tmpChl
        SetupData.LoggerFlag = 0
        ' Bit 1 holds the cyclic option and bit 128 the auto option. Load tests the same bits.
        If chkCyclic.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.LoggerFlag = SetupData.LoggerFlag + 1
        If chkAuto.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.LoggerFlag = SetupData.LoggerFlag + 128

        SetupData.EnableRPM = CVLong(Val(txtEnableRPM.Text))
        ' Speeds are saved times ten, matching the division in InitialiseEnable.
        SetupData.EnableSpeed = CVLong(Val(txtEnableSpeed.Text) * 10)
        SetupData.DisableRPM = CVLong(Val(txtStopRPM.Text))
        SetupData.DisableSpeed = CVLong(Val(txtStopSpeed.Text) * 10)

        ' If no switch button is checked, StartSwitch keeps its previous value.
        If _optSwitch_0.Checked Then
            SetupData.StartSwitch = 0
        ElseIf _optSwitch_1.Checked Then
            SetupData.StartSwitch = 1
        ElseIf _optSwitch_2.Checked Then
            SetupData.StartSwitch = 2
        ElseIf _optSwitch_3.Checked Then
            SetupData.StartSwitch = 4
        ElseIf _optSwitch_4.Checked Then
            SetupData.StartSwitch = 8
        End If

        CloseSetupFile()
    End Sub

    Private Sub frmLogTable_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape acts; it closes the form. The other listed keys match empty cases and do
        ' nothing.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub frmLogTable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' ReDim gives a fresh 1024-entry table. Each entry is set to 255, which is off, before
        ' saved rates are restored.
        ReDim SampleRate(1023)
        Dim ChannelData As Short

        Dim ChlCount As Short
        For ChannelData = 0 To 1023
            SampleRate(ChannelData).SampleRate = 255
        Next ChannelData

        For ChlCount = 0 To SetupData.StandardChannels - 1
            ChannelData = SetupData.SampleRate(ChlCount).ChannelID
            ' A saved rate is restored only if its channel is still enabled in tmpChannel.
            ' Otherwise that channel stays off.
            If tmpChannel(ChannelData).Enabled Then
                SampleRate(ChannelData).SampleRate = SetupData.SampleRate(ChlCount).SampleRate
            End If
        Next ChlCount

        If (SetupData.LoggerFlag And 1) > 0 Then
            chkCyclic.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCyclic.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (SetupData.LoggerFlag And 128) > 0 Then
            chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Reads the memory size for the current car from the VB application settings, defaulting
        ' to 0.
        MemorySize = GetSetting("Power to Win 9.0\Setup\LCUs", "Serial" & CurrentCar, "Memory", 0)

        SelectedChannel = 0
        ' The grid is filled before the enable fields. LoadChannelData also runs the first
        ' DoChannelsEnabled.
        LoadChannelData()
        InitialiseEnable()
    End Sub

    Sub LoadChannelData()

        Dim tmpData As Short
        Dim i As Short

        ' Create a table of all current calculated channels
        On Error GoTo LogData_Error

        ' The first pass counts enabled channels to size the grid, so the second pass can address
        ' rows by index.
        DGMaps.RowCount = 0
        For i = 0 To 1022
            If tmpChannel(i).Enabled Then
                DGMaps.RowCount = DGMaps.RowCount + 1
            End If
        Next i

        tmpData = 0
        For i = 0 To 1022
            If tmpChannel(i).Enabled Then
                ' Set all current data for the enabled calculated channels.
                DGMaps.Rows(tmpData).HeaderCell.Value = VB.Format(i, "000")
                DGMaps.Item(0, tmpData).Value = tmpChannel(i).Label
                If SampleRate(i).SampleRate < 10 Then
                    DGMaps.Item(1, tmpData).Value = ConvertRate(SampleRate(i).SampleRate)
                    DGMaps.Rows(tmpData).Cells(1).Style.ForeColor = Color.Blue
                Else
                    DGMaps.Item(1, tmpData).Value = "Off"
                    DGMaps.Rows(tmpData).Cells(1).Style.ForeColor = Color.Black
                End If
                ' The channel index is kept in column 1's Tag. EditSampleRates and CellClick read
                ' it to map a row back to its SampleRate entry.
                DGMaps.Item(1, tmpData).Tag = i
                tmpData = tmpData + 1
            End If
        Next i
        DoChannelsEnabled()
        Exit Sub

LogData_Error:

    End Sub

    Private Sub txtEnableRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnableRPM.Leave
        ' The enable RPM is first raised to at least the stop RPM, then clamped to 500–19000. For
        ' example, 1000 with a stop of 3000 becomes 3000.
        If Val(txtEnableRPM.Text) < Val(txtStopRPM.Text) Then txtEnableRPM.Text = Val(txtStopRPM.Text)
        If Val(txtEnableRPM.Text) < 500 Then txtEnableRPM.Text = 500
        If Val(txtEnableRPM.Text) > 19000 Then txtEnableRPM.Text = 19000
        txtEnableRPM.Text = FormatDecimal(Val(txtEnableRPM.Text))
    End Sub

    Private Sub txtEnableSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnableSpeed.Leave
        ' Same order as the RPM field, with a speed range of 10–300.
        If Val(txtEnableSpeed.Text) < Val(txtStopSpeed.Text) Then txtEnableSpeed.Text = Val(txtStopSpeed.Text)
        If Val(txtEnableSpeed.Text) < 10 Then txtEnableSpeed.Text = 10
        If Val(txtEnableSpeed.Text) > 300 Then txtEnableSpeed.Text = 300
        txtEnableSpeed.Text = FormatDecimal(Val(txtEnableSpeed.Text))
    End Sub

    Private Sub txtStopRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStopRPM.Leave
        ' The stop RPM is lowered to at most the enable RPM before the 500–19000 clamp, keeping
        ' stop no higher than enable when both lie in range.
        If Val(txtStopRPM.Text) > Val(txtEnableRPM.Text) Then txtStopRPM.Text = Val(txtEnableRPM.Text)
        If Val(txtStopRPM.Text) < 500 Then txtStopRPM.Text = 500
        If Val(txtStopRPM.Text) > 19000 Then txtStopRPM.Text = 19000
        txtStopRPM.Text = FormatDecimal(Val(txtStopRPM.Text))
    End Sub

    Private Sub txtStopSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStopSpeed.Leave
        ' Stop speed is capped at the enable speed, then clamped to 10–300.
        If Val(txtStopSpeed.Text) > Val(txtEnableSpeed.Text) Then txtStopSpeed.Text = Val(txtEnableSpeed.Text)
        If Val(txtStopSpeed.Text) < 10 Then txtStopSpeed.Text = 10
        If Val(txtStopSpeed.Text) > 300 Then txtStopSpeed.Text = 300
        txtStopSpeed.Text = FormatDecimal(Val(txtStopSpeed.Text))
    End Sub

    Private Sub DGMaps_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellClick
        ' A negative row index means a header click, which has no channel Tag to read.
        If e.RowIndex < 0 Then Exit Sub
        SelectedChannel = DGMaps.Item(1, e.RowIndex).Tag
    End Sub

    Private Sub DGMaps_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellDoubleClick
        EditSampleRates()
    End Sub

    Private Sub mnuEditRates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRates.Click
        EditSampleRates()
    End Sub

    ''' <summary>
    ''' This menu item only clears the grid selection; it does not close the form.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        DGMaps.ClearSelection()
    End Sub

    ''' <summary>
    ''' Closes without saving, so grid and field edits are not written to SetupData.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
