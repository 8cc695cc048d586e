' Edits the setup sheet of the current outing, which is the header record at the start of that
' outing's data file. Load reads the header with FileGet, turns its scaled integers into text, and
' lets the weather boxes trigger CalcDensity to fill the derived air figures. OK reads the header
' again, converts every box back to its scaled Short, writes it in place, then copies the name
' fields into the outing's record and rebuilds the tree. Import and Fill Time, each shown on one
' tab, fill boxes from a weather file or from the logged distance and speed channels through
' GetSpeedData. Every method works on the shared LoggerHeader and on Folder(FID).File(CID), which
' must point at the open outing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSetupSheet
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shown only while the fourth tab (index 3) is selected; its click fills the time-slip boxes
	''' from logged data.
	''' </summary>
	Public WithEvents cmdFillTime As System.Windows.Forms.Button

	''' <summary>
	''' Fills the sheet from the current outing's header. Scales as stored: track length in hundredths,
	''' vehicle sizes in tenths, weather in hundredths (density altitude whole), time-slip times in
	''' milliseconds and speeds in tenths.
	''' </summary>
	Private Sub frmSetupSheet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim FNum, i As Short
		On Error GoTo ErrHandler
		FNum = FreeFile()
		' Read-only access is enough here, because saving reopens the file in cmdOK_Click.
		FileOpen(FNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary, OpenAccess.Read)
		' Initialize runs before FileGet, so the structure's members are ready before the header
		' is read over them.
		LoggerHeader.Initialize()
		' In Binary mode, position 1 is the first byte, so the header is read from the start of
		' the file.
		FileGet(FNum, LoggerHeader, 1)
		FileClose(FNum)
		stbSetup.Text = Folder(FID).File(CID).DataFileName
		SavedTrack = RTrim(LoggerHeader.TrackName)
		txtName.Text = SavedTrack
		txtDriver.Text = RTrim(LoggerHeader.Driver)
		txtCar.Text = RTrim(LoggerHeader.CarName)
		txtComment0.Text = RTrim(LoggerHeader.Comment1)
		txtComment1.Text = RTrim(LoggerHeader.Comment2)
		txtLength.Text = FormatDecimal(LoggerHeader.TrackLength / 100)
		txtMask.Text = FormatDecimal(LoggerHeader.BeaconMask)
		' The session letters of GetSession, and its numbers 1 to 10.
		cboSession.Items.Clear()
		cboSession.Items.AddRange(New Object() {"Test", "Warm Up", "Qualify", "Eliminations"})
		' Out-of-range stored values are clamped rather than raising an error, so 7 selects index
		' 3 and -1 selects index 0.
		cboSession.SelectedIndex = Math.Min(Math.Max(LoggerHeader.nSession, 0), 3)
		cboNumber.Items.Clear()
		For i = 1 To 10
			cboNumber.Items.Add(i)
		Next
		' nOuting holds the list index, not the number shown. A stored 0 shows "1", and cmdOK
		' writes SelectedIndex back, so the stored range is 0 to 9.
		cboNumber.SelectedIndex = Math.Min(Math.Max(LoggerHeader.nOuting, 0), 9)
		LoadVehicle()
		With LoggerHeader.Weather
			txtConditions.Text = RTrim(.Conditions)
			txtWind.Text = RTrim(.Wind)
			' Each of these three runs CalcDensity, which fills the output boxes.
			txtTemp.Text = .Temperature / 100
			txtHumidity.Text = .Humidity / 100
			txtBarometer.Text = .Barometer / 100
		End With
		With LoggerHeader.TimeSlip
			cboLane.Items.Clear()
			cboLane.Items.AddRange(New Object() {"Left", "Right"})
			cboLane.SelectedIndex = Math.Min(Math.Max(.Lane, 0), 1)
			' Times are stored as whole milliseconds, so a stored 512 shows "0.512".
			txtReaction.Text = Format(.Reaction / 1000, "0.000")
			txtT60.Text = Format(.Time60 / 1000, "0.000")
			txtT330.Text = Format(.Time330 / 1000, "0.000")
			txtT660.Text = Format(.Time660 / 1000, "0.000")
			txtT1000.Text = Format(.Time1000 / 1000, "0.000")
			txtElapsed.Text = Format(.Elapsed / 1000, "0.000")
			txtM60.Text = FormatDecimal(.MPH60 / 10)
			txtM330.Text = FormatDecimal(.MPH330 / 10)
			txtM660.Text = FormatDecimal(.MPH660 / 10)
			txtM1000.Text = FormatDecimal(.MPH1000 / 10)
			txtM1320.Text = FormatDecimal(.MPH1320 / 10)
			txtComments.Text = RTrim(.Comments)
		End With
		Exit Sub
' Any failure above lands here. The boxes keep whatever had been filled before the failing step.
ErrHandler:
		FileClose(FNum)
		MsgBox("Error reading setup sheet", MsgBoxStyle.Exclamation, "Setup Sheet")
	End Sub

	Private Sub frmSetupSheet_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		' KeyPreview lets Escape reach the form whichever box has focus.
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then cmdCancel.PerformClick()
	End Sub

	''' <summary>
	''' Writes the sheet back into the outing's header (the inverse of Load) and into the outing's
	''' record, then rebuilds the tree.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim FNum As Short
		On Error GoTo ErrHandler
		FNum = FreeFile()
		' Opened read-write without a truncating mode, so FilePut can overwrite the header while
		' the logged data after it stays in place.
		FileOpen(FNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
		' Read again, so the fields the sheet does not show keep the file's values.
		LoggerHeader.Initialize()
		FileGet(FNum, LoggerHeader, 1)
		LoggerHeader.TrackName = txtName.Text
		LoggerHeader.Driver = txtDriver.Text
		LoggerHeader.CarName = txtCar.Text
		LoggerHeader.Comment1 = txtComment0.Text
		LoggerHeader.Comment2 = txtComment1.Text
		' The scaled value must fit a Short. A length of 400 gives 40000, and CShort then raises
		' an error, which jumps to ErrHandler before FilePut, so nothing is written. An empty or
		' non-numeric box gives Val = 0.
		LoggerHeader.TrackLength = CShort(Val(txtLength.Text) * 100)
		LoggerHeader.BeaconMask = CShort(Val(txtMask.Text))
		LoggerHeader.nSession = cboSession.SelectedIndex
		LoggerHeader.nOuting = cboNumber.SelectedIndex
		With LoggerHeader.Vehicle
			.VType = txtChassis.Text
			.Weight = CShort(Val(txtWeight.Text))
			.Track = CShort(Val(txtTrack.Text) * 10)
			.Wheelbase = CShort(Val(txtWheelbase.Text) * 10)
			.Tires = txtTires.Text
			.TireSet = CShort(Val(txtTireSet.Text))
			.FrontDiameter = CShort(Val(txtFront.Text) * 10)
			.RearDiameter = CShort(Val(txtRear.Text) * 10)
			.LFRideHeight = CShort(Val(txtLF.Text) * 10)
			.RFRideHeight = CShort(Val(txtRF.Text) * 10)
			.LRRideHeight = CShort(Val(txtLR.Text) * 10)
			.RRRideHeight = CShort(Val(txtRR.Text) * 10)
		End With
		With LoggerHeader.Weather
			.Conditions = txtConditions.Text
			.Wind = txtWind.Text
			' Weather inputs are stored in hundredths, so 77.25 becomes 7725.
			.Temperature = CShort(Val(txtTemp.Text) * 100)
			.Humidity = CShort(Val(txtHumidity.Text) * 100)
			.Barometer = CShort(Val(txtBarometer.Text) * 100)
			' The derived boxes hold whatever CalcDensity last wrote, so the file keeps those
			' computed figures.
			.VaporPressure = CShort(Val(txtPv.Text) * 100)
			.DryAir = CShort(Val(txtPd.Text) * 100)
			.DewPoint = CShort(Val(txtDew.Text) * 100)
			.WaterGrains = CShort(Val(txtWater.Text) * 100)
			.Correction = CShort(Val(txtCorr.Text) * 100)
			' Density altitude is kept whole, so 1500.4 is stored as 1500.
			.DensityAltitude = CShort(Val(txtDensity.Text))
		End With
		With LoggerHeader.TimeSlip
			.Lane = cboLane.SelectedIndex
			' Times must stay under 32.767 s, or the conversion to Short fails and the save is
			' abandoned.
			.Reaction = CShort(Val(txtReaction.Text) * 1000)
			.Time60 = CShort(Val(txtT60.Text) * 1000)
			.Time330 = CShort(Val(txtT330.Text) * 1000)
			.Time660 = CShort(Val(txtT660.Text) * 1000)
			.Time1000 = CShort(Val(txtT1000.Text) * 1000)
			.Elapsed = CShort(Val(txtElapsed.Text) * 1000)
			.MPH60 = CShort(Val(txtM60.Text) * 10)
			.MPH330 = CShort(Val(txtM330.Text) * 10)
			.MPH660 = CShort(Val(txtM660.Text) * 10)
			.MPH1000 = CShort(Val(txtM1000.Text) * 10)
			.MPH1320 = CShort(Val(txtM1320.Text) * 10)
			.Comments = txtComments.Text
		End With
		' Only the header is overwritten, at byte 1.
		FilePut(FNum, LoggerHeader, 1)
		FileClose(FNum)
		' The outing's record changes only after the header has been written, so the tree built
		' next matches what is on disk.
		With Folder(FID).File(CID)
			.Track = LoggerHeader.TrackName
			.Driver = LoggerHeader.Driver
			.CarName = LoggerHeader.CarName
			.Comment1 = LoggerHeader.Comment1
			.Comment2 = LoggerHeader.Comment2
			.nSession = LoggerHeader.nSession
			.nOuting = LoggerHeader.nOuting
		End With
		' Rebuilds the tree so the new track, driver and session appear.
		DataFolder.LoadTreeData()
		Exit Sub
ErrHandler:
		FileClose(FNum)
		MsgBox("Error saving setup sheet", MsgBoxStyle.Exclamation, "Setup Sheet")
		' The sheet stays open to correct the entry.
		Me.DialogResult = System.Windows.Forms.DialogResult.None
	End Sub

	''' <summary>
	''' Fills the vehicle boxes from LoggerHeader. Weight and tire set are shown whole and sizes in
	''' tenths, so a stored wheelbase of 1025 shows "102.5". cmdOK_Click multiplies by 10 again on
	''' save.
	''' </summary>
	Public Sub LoadVehicle()

		txtChassis.Text = RTrim(LoggerHeader.Vehicle.VType)
		txtWeight.Text = LoggerHeader.Vehicle.Weight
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
    ''' <summary>
    ''' Computes the derived air figures from the temperature (°F), humidity (%) and barometer (in
    ''' Hg) boxes. It runs on every change to those boxes, including each keystroke. On any error it
    ''' stops silently: boxes already written keep their new values and the rest keep their old
    ''' ones. Example: 77 °F gives TempC 25, es ≈ 0.7148 and avp ≈ 31.67 mb ≈ 0.935 in Hg. At 50%
    ''' humidity, VP ≈ 0.468 in Hg; with a barometer of 29.92, Pd ≈ 29.45.
    ''' </summary>
    Public Sub CalcDensity()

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
        ' Fahrenheit to Celsius, so 77 becomes 25.
        TempC = (AirTemp - 32) / 1.8
        AtmPa = Val(txtBarometer.Text)
        es = (7.5F * TempC) / (237.3F + TempC)
        avp = 6.1078000068664551 * (10 ^ es)
        ' Saturation vapor pressure is computed in millibars, then converted to inches of mercury.
        avp = avp / 33.864
        'AirPressure (in Hg)
        rh = Val(txtHumidity.Text)
        'RelativeHumidity (%)
        VP = avp * Val(rh) / 100 'Water Vapor Pressure(in Hg)
        ' Dry-air pressure is the barometer minus the water vapor part.
        Pd = AtmPa - VP
        PW = rh * avp / 100 * 33.864 'Water Vapor Pressure in (mb)
        Td = (-430.22 + 237.7 * Math.Log(PW)) / (-Math.Log(PW) + 19.08)
        Td = Td * 1.8 + 32
        txtPv.Text = FormatDecimal(VP)
        txtPd.Text = FormatDecimal(Pd)
        txtDew.Text = FormatDecimal(Td)

        ' Square root of the temperature ratio, then scaled by 29.92 over the dry-air pressure. At
        ' 25 °C and Pd 29.45 this gives about 1.0154 × 1.016 ≈ 1.032.
        dblCorrRunMPH = ((TempC + 273) / 289) ^ 0.5
        dblCorrRunMPH = dblCorrRunMPH * 29.92F / (Pd)
        txtCorr.Text = FormatDecimal(dblCorrRunMPH)

        ' Uses the full barometer reading and the Fahrenheit temperature (+459), not Pd.
        lngDryDens = (17.326 * (AtmPa) / (AirTemp + 459)) ^ 0.235
        lngDryDens = (1 - lngDryDens) * 145442.16
        txtDensity.Text = FormatDecimal(lngDryDens)

        ' Millibars times 100 gives pascals. Dividing by 461.5 × kelvin, then multiplying by 1000
        ' and by 15.43, produces the water figure shown.
        VP = PW * 100
        H2OPsi = VP / (461.5F * (TempC + 273))
        H2OPsi = H2OPsi * 1000
        H2OPsi = H2OPsi * 15.43
        txtWater.Text = FormatDecimal(H2OPsi)

        Exit Sub
ErrHandler:
End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        ' Opens the help file named by HelpFileName, using this form's window handle.
        HtmlHelp(Me.Handle.ToInt32(), HelpFileName, 1, 0)

    End Sub

    Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.Leave

        ' Only a positive entry is kept and reformatted. Zero, a negative or a non-numeric entry
        ' brings back the length in LoggerHeader, which is the value Load read unless a later save
        ' has changed it.
        If Val(txtLength.Text) > 0 Then
            txtLength.Text = FormatDecimal(Val(txtLength.Text))
        Else
            txtLength.Text = FormatDecimal(LoggerHeader.TrackLength / 100)
        End If
    End Sub

    Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMask.Leave


        ' Same rule as for the track length, but the mask is stored whole, so no scaling applies.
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
            ' Scans the name one character at a time. Any character outside A to Z after
            ' upper-casing, including digits and spaces, restores SavedTrack and stops the scan.
            For I = 0 To Len(txtName.Text) - 1 Step 1
                strBuffer = UCase(Mid(txtName.Text, I + 1, 1))
                If Not (strBuffer >= "A" And strBuffer <= "Z") Then
                    MsgBox("Illegal character in filename", MsgBoxStyle.Exclamation, "Name")
                    txtName.Focus()
                    txtName.Text = SavedTrack
                    Exit For
                End If
            Next I
            ' Checked after the character scan, so an empty name, or one cut back to a short
            ' SavedTrack, also triggers this message.
            If Len(RTrim(txtName.Text)) < 4 Then
                MsgBox("Name must be at least 4 characters in length", MsgBoxStyle.Exclamation, "Name")
                txtName.Focus()
                txtName.Text = SavedTrack
            End If
        End With
    End Sub

    ''' <summary>
    ''' One handler for all three weather inputs keeps the derived boxes in step with whichever of
    ''' them changes.
    ''' </summary>
    Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTemp.TextChanged, txtHumidity.TextChanged, txtBarometer.TextChanged
        CalcDensity()
    End Sub

    Private Sub tabLogger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabLogger.SelectedIndexChanged
        With Me
            ' The Import button is shown only on tab index 1 and Fill Time only on tab index 3.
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
                ' Remembers the folder, so the next import opens there.
                WeatherDirectory = ExtractDirectory(strName)
                FNum = CShort(FreeFile())
                If FileExists(strName) Then
                    FileOpen(FNum, strName, OpenMode.Input)
                    status = LineInput(FNum) 'Unwanted note line
                    ' Fields are read in file order, and all must be read to stay in step. Only
                    ' Temp, RH and Abs_B are used below, and each assignment runs CalcDensity.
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
                    txtTemp.Text = Rec.Temp
                    txtHumidity.Text = Rec.RH
                    txtBarometer.Text = Rec.Abs_B
                End If
            End If
            ' Runs whether or not a file was chosen or found, and then scrolls the message list to
            ' its last line.
            Callbacks.txt = ">Importing Weather Data"
            .lstMessages.Items.Add((Callbacks.txt))
            .lstMessages.TopIndex = .lstMessages.Items.Count - 1
        End With
        Exit Sub
ErrHandler:
        ' FNum is still 0 if the failure came before FreeFile, so nothing is closed then.
        If FNum > 0 Then FileClose(CInt(FNum))
        MsgBox("Error reading weather data file", MsgBoxStyle.Exclamation, "Weather")

    End Sub

    ''' <summary>
    ''' Returns the calibrated value of channel s in lap j at time t, interpolated linearly between
    ''' the two samples around it. With frequency 100 and t = 1.234, Index is 123 and the fraction
    ''' is 0.4, giving CalData(123) + 0.4 × (CalData(124) − CalData(123)). It returns 0 when s ≤ 0,
    ''' when Index is outside the range where Index + 1 exists, or on any error.
    ''' </summary>
    Public Function GetSpeedData(ByVal t As Single, ByVal j As Integer, ByVal s As Integer) As Single

        On Error GoTo ErrHandler

        Dim Index As Single
        Dim IntervalT As Single


        If s > 0 Then
            Index = Int(t * Folder(FID).File(CID).Channel(s).Frequency)
            ' The upper bound is strict, so CalData(Index + 1) is always available.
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
        ' Answering No leaves every box unchanged.
        If MsgBox("Import will overwrite all existing data. OK to proceed ? ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Import Time Slip") = MsgBoxResult.No Then Exit Sub

        On Error GoTo ErrHandler

        DistCh = Folder(FID).File(CID).DistanceChannel
        SpeedCh = Folder(FID).File(CID).SpeedChannel
        lap = Folder(FID).File(CID).CurrentLap
        ' Calibrates the speed channel for this lap before GetSpeedData reads its CalData.
        CalibrateChannel(CID, lap, SpeedCh)
        ' A distance channel of -1 means there is none.
        If Not DistCh = -1 Then
            txtReaction.Text = 0
            ' Steps t by 1 from the run start and stops at the first sample whose calibrated
            ' distance reaches 60. The speed there goes to the matching box, and (t −
            ' RunStartTime) / 1000 goes to the time box. If the distance is never reached, the
            ' boxes keep their previous text.
            For t = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
                idx = Int(t * Folder(FID).File(CID).Channel(DistCh).Frequency)
                ' CalData is converted to Integer, so the comparison uses the rounded distance:
                ' 59.6 counts as 60.
                DataIndex = Folder(FID).File(CID).LapData(lap).Channel(DistCh).CalData(idx)
                If DataIndex >= 60 Then
                    idx = Int(t * Folder(FID).File(CID).Channel(SpeedCh).Frequency)
                    dblData = GetSpeedData(t, lap, SpeedCh)
                    txtM60.Text = FormatDecimal(dblData)
                    t = t - Folder(FID).File(CID).RunStartTime
                    txtT60.Text = Format(t / 1000, "0.000")
                    Exit For
                End If
            Next t
            ' The same scan for 330, 660 and 1000 follows. Each one starts again from
            ' RunStartTime.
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
                ' The last threshold, 1320, writes the elapsed time and the final speed.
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
' Errors end the fill silently, keeping whatever boxes were set before the failure.
ErrHandler:
    End Sub
End Class
