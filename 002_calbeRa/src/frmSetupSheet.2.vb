Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSetupSheet
	Inherits System.Windows.Forms.Form

	Public WithEvents cmdFillTime As System.Windows.Forms.Button

	Public Sub LoadVehicle()

		txtChassis.Text = RTrim(LoggerHeader.Vehicle.VType)
		txtWeight.Text = LoggerHeader.Vehicle.Weight
		' Dimensions are stored in tenths, so a stored 1055 is shown as 105.5.
		txtTrack.Text = LoggerHeader.Vehicle.Track / 10
		txtWheelbase.Text = LoggerHeader.Vehicle.Wheelbase / 10
		txtTires.Text = RTrim(LoggerHeader.Vehicle.Tires)
		txtTireSet.Text = LoggerHeader.Vehicle.TireSet
		txtFront.Text = LoggerHeader.Vehicle.FrontDiameter / 10
		txtRear.Text = LoggerHeader.Vehicle.RearDiameter / 10
		txtLF.Text = LoggerHeader.Vehicle.LFRideHeight / 10
		txtRF.Text = LoggerHeader.Vehicle.RFRideHeight / 10
		txtLR.Text = LoggerHeader.Vehicle.LRRideHeight / 10
		txtRR.Text = LoggerHeader.Vehicle.RRRideHeight / 10
	End Sub
    Public Sub CalcDensity()

        ' Any error, such as a value that is not a number, leaves the remaining output boxes with
        ' their earlier text.
        On Error GoTo ErrHandler

        Dim H2OPsi As Single
        Dim dblCorrRunMPH As Single
        Dim Pd As Single
        Dim lngDryDens As Single
        Dim AirTemp As Single
        Dim AtmPa As Single
        Dim es As Single
        Dim avp As Single
        Dim VP As Single
        Dim Td As Single
        Dim PW As Single
        Dim rh As Single
        Dim TempC As Single

        AirTemp = Val(txtTemp.Text)
        TempC = (AirTemp - 32) / 1.8
        AtmPa = Val(txtBarometer.Text)
        ' Saturation vapour pressure in mb from the Celsius temperature. At 68 °F (20 °C), es =
        ' 0.583, so avp = 6.1078 * 10^0.583 = 23.4 mb, or 0.691 inHg after dividing by 33.864 mb
        ' per inHg.
        es = (7.5F * TempC) / (237.3F + TempC)
        avp = 6.1078000068664551 * (10 ^ es)
        avp = avp / 33.864
        'AirPressure (in Hg)
        rh = Val(txtHumidity.Text)
        'RelativeHumidity (%)
        VP = avp * Val(rh) / 100 'Water Vapor Pressure(in Hg)
        Pd = AtmPa - VP
        PW = rh * avp / 100 * 33.864 'Water Vapor Pressure in (mb)
        ' Dew point in Celsius from the vapour pressure in mb, using the natural log. At 20 °C and
        ' 50% RH, PW = 11.69 mb, which gives Td = 9.3 °C, shown as 48.7 °F.
        Td = (-430.22 + 237.7 * Math.Log(PW)) / (-Math.Log(PW) + 19.08)
        Td = Td * 1.8 + 32
        txtPv.Text = FormatDecimal(VP)
        txtPd.Text = FormatDecimal(Pd)
        txtDew.Text = FormatDecimal(Td)

        ' Pd here is the dry-air part of the barometer (barometer minus vapour pressure), so humid
        ' air raises the factor. At 68 °F, 50% RH and 29.92 inHg: sqrt(293/289) = 1.0069, times
        ' 29.92 / 29.575 gives about 1.019.
        dblCorrRunMPH = ((TempC + 273) / 289) ^ 0.5
        dblCorrRunMPH = dblCorrRunMPH * 29.92F / (Pd)
        txtCorr.Text = FormatDecimal(dblCorrRunMPH)

        ' This uses the whole barometer reading, not Pd, so humidity never changes this value. At
        ' 68 °F and 29.92 inHg the base is 0.9837, which gives about 560.
        lngDryDens = (17.326 * (AtmPa) / (AirTemp + 459)) ^ 0.235
        lngDryDens = (1 - lngDryDens) * 145442.16
        txtDensity.Text = FormatDecimal(lngDryDens)

        ' VP is reused from here on as the vapour pressure in Pa (mb * 100). txtPv has already
        ' been filled with the inHg value.
        VP = PW * 100
        ' This gives vapour mass per cubic metre in kg. It is then scaled to grams and then to
        ' grains. At 20 °C and 50% RH: 1169 / (461.5 * 293) = 0.00865 kg, which is 8.65 g, or
        ' about 133.
        H2OPsi = VP / (461.5F * (TempC + 273))
        H2OPsi = H2OPsi * 1000
        H2OPsi = H2OPsi * 15.43
        txtWater.Text = FormatDecimal(H2OPsi)

        Exit Sub
ErrHandler:
End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        HtmlHelp(Me.Handle.ToInt32(), HelpFileName, 1, 0)

    End Sub

    Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.Leave

        ' A zero, negative or non-numeric entry falls back to the header track length, which is
        ' stored in hundredths.
        If Val(txtLength.Text) > 0 Then
            txtLength.Text = FormatDecimal(Val(txtLength.Text))
        Else
            txtLength.Text = FormatDecimal(LoggerHeader.TrackLength / 100)
        End If
    End Sub

    Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMask.Leave


        ' A zero, negative or non-numeric entry falls back to the header beacon mask.
        If Val(txtMask.Text) > 0 Then
            txtMask.Text = FormatDecimal(Val(txtMask.Text))
        Else
            txtMask.Text = FormatDecimal(LoggerHeader.BeaconMask)
        End If

    End Sub
    Private Sub txtName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.Leave
        Dim I As Integer
        Dim strBuffer As String
        With Me
            ' Only the letters A to Z are allowed. The first bad character restores SavedTrack and
            ' stops the scan.
            For I = 0 To Len(txtName.Text) - 1 Step 1
                strBuffer = UCase(Mid(txtName.Text, I + 1, 1))
                If Not (strBuffer >= "A" And strBuffer <= "Z") Then
                    MsgBox("Illegal character in filename", MsgBoxStyle.Exclamation, "Name")
                    txtName.Focus()
                    txtName.Text = SavedTrack
                    Exit For
                End If
            Next I
            ' This check runs on whatever text is left, including a restored SavedTrack. An empty
            ' name fails here.
            If Len(RTrim(txtName.Text)) < 4 Then
                MsgBox("Name must be at least 4 characters in length", MsgBoxStyle.Exclamation, "Name")
                txtName.Focus()
                txtName.Text = SavedTrack
            End If
        End With
    End Sub

    Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTemp.TextChanged, txtHumidity.TextChanged, txtBarometer.TextChanged
        CalcDensity()
    End Sub

    Private Sub tabLogger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabLogger.SelectedIndexChanged
        With Me
            ' The import button shows only on tab 1, and the fill-time button only on tab 3.
            If .tabLogger.SelectedIndex = 1 Then
                cmdImport.Visible = True
            Else
                cmdImport.Visible = False
            End If
            If .tabLogger.SelectedIndex = 3 Then
                cmdFillTime.Visible = True
            Else
                cmdFillTime.Visible = False
            End If
        End With
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click


        Dim status As String = ""
        Dim Rec As CWPweatherRecord
        Dim FNum As Short
        Dim strName As String

        On Error GoTo ErrHandler
        With frmMDIForm
            .CMDialog1Open.ShowReadOnly = False
            .CMDialog1Open.InitialDirectory = WeatherDirectory
            .CMDialog1Open.FileName = ""
            .CMDialog1Open.Title = "Import Weather"
            .CMDialog1Open.Filter = "Weather Data (*.CWP)|*.CWP"

            If .CMDialog1Open.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                strName = .CMDialog1Open.FileName
                ' The directory is remembered before the file is read, so the next import opens
                ' there even if this read fails.
                WeatherDirectory = ExtractDirectory(strName)
                FNum = CShort(FreeFile())
                If FileExists(strName) Then
                    FileOpen(FNum, strName, OpenMode.Input)
                    ' The file layout is one note line, then fourteen fields in exactly this
                    ' order. Only Temp, RH and Abs_B are used.
                    status = LineInput(FNum) 'Unwanted note line
                    Input(FNum, Rec.wDate)
                    Input(FNum, Rec.wTime)
                    Input(FNum, Rec.Temp)
                    Input(FNum, Rec.RH)
                    Input(FNum, Rec.Abs_B)
                    Input(FNum, Rec.P_Alt)
                    Input(FNum, Rec.Corr)
                    Input(FNum, Rec.D_Alt)
                    Input(FNum, Rec.ADR)
                    Input(FNum, Rec.W_Vapor)
                    Input(FNum, Rec.Vapor_P)
                    Input(FNum, Rec.Dry_B)
                    Input(FNum, Rec.Dew_T)
                    Input(FNum, Rec.Wet_T)
                    FileClose(CInt(FNum))
                    ' Each assignment raises TextChanged, so CalcDensity runs after each of the
                    ' three boxes is set.
                    txtTemp.Text = Rec.Temp
                    txtHumidity.Text = Rec.RH
                    txtBarometer.Text = Rec.Abs_B
                End If
            End If
            Callbacks.txt = ">Importing Weather Data"
            .lstMessages.Items.Add((Callbacks.txt))
            .lstMessages.TopIndex = .lstMessages.Items.Count - 1
        End With
        Exit Sub
ErrHandler:
        MsgBox("Error reading weather data file", MsgBoxStyle.Exclamation, "Weather")

    End Sub

    ''' <summary>
    ''' Speed at time t by straight-line interpolation between the two samples either side. If t *
    ''' Frequency = 12.4, the result is CalData(12) + 0.4 * (CalData(13) - CalData(12)).
    ''' </summary>
    Public Function GetSpeedData(ByVal t As Single, ByVal j As Integer, ByVal s As Integer) As Single

        On Error GoTo ErrHandler

        Dim Index As Single
        Dim IntervalT As Single


        If s > 0 Then
            Index = Int(t * Folder(FID).File(CID).Channel(s).Frequency)
            ' Index must be below the upper bound so that Index + 1 is still a valid sample. When
            ' it is out of range, or s <= 0, or an error occurs, the result is 0.
            If (Index >= 0 And Index < UBound(Folder(FID).File(CID).LapData(j).Channel(s).CalData)) Then
                IntervalT = t * Folder(FID).File(CID).Channel(s).Frequency - Index
                IntervalT = IntervalT * (Folder(FID).File(CID).LapData(j).Channel(s).CalData(Index + 1) - Folder(FID).File(CID).LapData(j).Channel(s).CalData(Index))
                GetSpeedData = Folder(FID).File(CID).LapData(j).Channel(s).CalData(Index) + IntervalT
            Else
                GetSpeedData = 0
            End If
        Else
            GetSpeedData = 0
        End If
        Exit Function
ErrHandler:

    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdFillTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFillTime.Click
        Dim DistCh As Integer
        Dim SpeedCh As Integer
        Dim DataIndex As Integer
        Dim dblData As Single
        Dim lap As Integer
        Dim t As Single
        Dim idx As Single
        If MsgBox("Import will overwrite all existing data. OK to proceed ? ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Import Time Slip") = MsgBoxResult.No Then Exit Sub

        ' An error part way through ends the import silently. Splits already filled stay on
        ' screen.
        On Error GoTo ErrHandler

        DistCh = Folder(FID).File(CID).DistanceChannel
        SpeedCh = Folder(FID).File(CID).SpeedChannel
        lap = Folder(FID).File(CID).CurrentLap
        CalibrateChannel(CID, lap, SpeedCh)
        ' A DistanceChannel of -1 means the file has no distance channel.
        If Not DistCh = -1 Then
            ' The reaction time is always reset to 0, because the scans only measure from
            ' RunStartTime.
            txtReaction.Text = 0
            ' Each scan starts again at RunStartTime and steps t by 1. The first sample whose
            ' distance reaches the mark gives the split. If the mark is never reached, the boxes
            ' for that mark keep their old text.
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                ' DataIndex is an Integer, so the calibrated distance is rounded before it is
                ' compared with the mark.
                DataIndex = Folder(FID).File(CID).LapData(lap).Channel(DistCh).CalData(idx)
                If DataIndex >= 60 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM60.Text = FormatDecimal(dblData)
                    ' t is changed only just before Exit For, so the loop counter is never
                    ' advanced after this change. A difference of 1234 is shown as "1.234".
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtT60.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                DataIndex = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(DistCh).CalData(idx)
                If DataIndex >= 330 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM330.Text = FormatDecimal(dblData)
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtT330.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                DataIndex = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(DistCh).CalData(idx)
                If DataIndex >= 660 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM660.Text = FormatDecimal(dblData)
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtT660.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                DataIndex = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(DistCh).CalData(idx)
                If DataIndex >= 1000 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM1000.Text = FormatDecimal(dblData)
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtT1000.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                DataIndex = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(DistCh).CalData(idx)
                If DataIndex >= 1320 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM1320.Text = FormatDecimal(dblData)
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtElapsed.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
        Else
            MsgBox("Unable to import, no distance channel found", MsgBoxStyle.Exclamation, "Distance Channel")
        End If

        Exit Sub
ErrHandler:
    End Sub
End Class
