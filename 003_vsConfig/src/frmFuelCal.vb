' Lets the user edit fuel settings held in SetupData, loading them into the form on Load and
' writing them back on Save before calling CloseSetupFile. Tank and fuel quantities are stored as
' hundredths and shown as decimals. The channel combo lists only enabled channels, and ItemData
' maps each list position back to its channel number. The calibration box is enabled only for
' channels 64 to 69, both at load and when the selection changes.
Option Strict Off
Option Explicit On
Friend Class frmFuelCal
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Filled in Load in the same order as combo items, so ItemData(n) is the channel number for
	''' combo entry n.
	''' </summary>
	Dim ItemData(1023) As Short
	Private Const FUELRESOLUTION As Short = 100
	
    Private Sub cboFuel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFuel.SelectedIndexChanged
        Dim CurrentIndex As Short

        CurrentIndex = ItemData(cboFuel.SelectedIndex)

        ' Channels 64 to 69 enable calibration; for example, 65 enables it and 70 disables it.
        If CurrentIndex > 63 And CurrentIndex < 70 Then
            txtCal.Enabled = True
        Else
            txtCal.Enabled = False
        End If
    End Sub
	
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Stored as hundredths: "12.5" becomes 1250. Val returns 0 for text that does not start
        ' with a number.
        SetupData.TotalFuel = CVLong(Val(txtTotalFuel.Text) * 100)
        SetupData.FuelTank = CVLong(Val(txtTank.Text) * 100)
        SetupData.GalsSegment = CVLong(Val(txtGals.Text) * 100)
        SetupData.FuelCorrection = Val(txtCorrection.Text)
        SetupData.FuelCalibration = Val(txtCal.Text)

        ' With no selection the previously saved channel is kept.
        If cboFuel.SelectedIndex <> -1 Then
            SetupData.FuelChannel = ItemData(cboFuel.SelectedIndex)
        End If

        ' Bit 0 of CountMode is set when optCount0 is checked; Load reads the same bit back.
        SetupData.CountMode = 0

        If optCount0.Checked Then
            SetupData.CountMode = SetupData.CountMode + 1
        End If

        Call CloseSetupFile()
    End Sub
	
    Private Sub frmFuelCal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' The modifier keys sit in KeyData's upper 16 bits.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        ' Only Escape does anything here, closing the form without saving.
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
	
    Private Sub frmFuelCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim loop1 As Short
        Dim loop2 As Short
        Dim i As Short
        i = 0

        ' Stored hundredths are divided back, so 1250 shows as 12.5. The whole text is then
        ' selected.
        Me.txtTotalFuel.Text = FormatDecimal(CVInt(SetupData.TotalFuel) / 100)
        Me.txtTotalFuel.SelectionLength = Len(Me.txtTotalFuel.Text)
        Me.txtTank.Text = FormatDecimal(CVInt(SetupData.FuelTank) / 100)
        Me.txtTank.SelectionLength = Len(Me.txtTank.Text)
        Me.txtGals.Text = FormatDecimal(CVInt(SetupData.GalsSegment) / 100)
        Me.txtGals.SelectionLength = Len(Me.txtGals.Text)
        Me.txtCorrection.Text = FormatDecimal(SetupData.FuelCorrection)
        Me.txtCorrection.SelectionLength = Len(Me.txtCorrection.Text)
        Me.txtCal.Text = CStr(SetupData.FuelCalibration)
        Me.txtCal.SelectionLength = Len(Me.txtCal.Text)

        For loop1 = 0 To 1023
            ' Channels 112 to 127 are never offered. i counts only added entries, so if channels 0
            ' and 2 are enabled, ItemData(0)=0 and ItemData(1)=2.
            If loop1 < 112 Or loop1 >= 128 Then
                If (tmpChannel(loop1).Enabled) Then
                    Me.cboFuel.Items.Add((tmpChannel(loop1).Label))
                    ItemData(i) = loop1
                    i = i + 1
                End If
            End If
        Next loop1

        ' If no listed channel matches the saved one, nothing is selected.
        For loop2 = 0 To Me.cboFuel.Items.Count - 1

            If ItemData(loop2) = SetupData.FuelChannel Then
                ' Set the correct form config port entry to be selected
                Me.cboFuel.SelectedIndex = loop2
                Exit For
            End If
        Next
        If SetupData.FuelChannel > 63 And SetupData.FuelChannel < 70 Then ' enable cal for smart tank
            Me.txtCal.Enabled = True
        Else
            Me.txtCal.Enabled = False
        End If
        If (SetupData.CountMode And 1) > 0 Then
            Me.optCount0.Checked = True
        Else
            Me.optCount1.Checked = True
        End If
    End Sub
	
    Private Sub txtCorrection_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCorrection.Leave
        With txtCorrection
            ' The Leave handlers reformat whatever was typed into a decimal; non-numeric text
            ' becomes 0.
            .Text = FormatDecimal(CSng(Val((.Text))))
        End With
    End Sub
	
    Private Sub txtGals_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGals.Leave
        With txtGals
            .Text = FormatDecimal(CSng(Val((.Text))))
        End With
    End Sub
	
    Private Sub txtTank_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTank.Leave
        With txtTank
            .Text = FormatDecimal(CSng(Val((.Text))))
        End With
    End Sub
	
    Private Sub txtTotalFuel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalFuel.Leave
        With txtTotalFuel
            .Text = FormatDecimal(CSng(Val((.Text))))
        End With
    End Sub

    ''' <summary>
    ''' Closes without writing anything to SetupData.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
