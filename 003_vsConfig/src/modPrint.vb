' Renders a car setup as a four-page printout from a print-page event handler, together with
' routines that walk channel records and math-channel definitions. PrintSetup is called once per
' page and uses the module-level PageNumber to choose the page to draw. It advances PageNumber and
' sets HasMorePages so the printing framework calls it again. Each page draws left-aligned text
' lines at x = 10, moving a running vertical offset down the page, with values read from SetupData
' and channel labels looked up through tmpChannel. The listing routines turn filter-type codes and
' channel positions into short text labels.
Option Strict Off
Option Explicit On
Module modPrint

    Public Const PRINTLEFTLEGEND As Short = 1000
    Public Const PRINTRIGHTLEGEND As Short = 2400
    Public Const PRINTTOPLEGEND As Short = 1200
    Public Const PRINTBOTTOMLEGEND As Short = 3000
    Public Const MAXNUMBERPRINTCOLS As Short = 18

    ''' <summary>
    ''' Selects which page PrintSetup draws next: 0 is the general setup, 1 the dash, fuel, gear and
    ''' alarm data, 2 the logging table, and 3 the logbook and telltales. Nothing in this module
    ''' sets it back to 0. It has to be 0 when a print job starts, because a value above 3 matches
    ''' no case, so nothing is drawn and HasMorePages keeps its default of False.
    ''' </summary>
    Public PageNumber As Short
    ''' <summary>
    ''' Draws one page per call, chosen by PageNumber. Pages 0 to 2 end by incrementing PageNumber
    ''' and requesting another page. Page 3 ends the job without incrementing.
    ''' </summary>
    Public Sub PrintSetup(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        ' Any runtime error jumps straight to the font disposal at the end. HasMorePages keeps
        ' whatever value it had at that point, so an error before it is set to True ends the print
        ' job with a partly drawn page.
        On Error GoTo PrintError

        ' In VB.NET the As clause applies to every name in the list, so Loc is a Short as well.
        Dim Loc, Index As Short
        Dim Temp As String
        Dim fnt As System.Drawing.Font
        ' Offset is local, so each call starts it at 0. Page 0 sets it to 10 before its first
        ' line, while pages 1 to 3 draw their first line at y = 0. Lines step down by 20 and
        ' sections by 30.
        Dim Offset As Integer
        Dim tmpSample As Short

        ' A new font is created on each call and released at the PrintError label, which is
        ' reached on both normal completion and error.
        fnt = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)

        Select Case PageNumber

            Case 0
                'Print setup data
                Temp = SetupDirectory & "\@LCU" & CStr(CurrentCar) & ".Cal"
                ' The first line of page 0 is the calibration file path, built from SetupDirectory
                ' and CurrentCar.
                Offset = 10
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)

                Offset = Offset + 30

                Temp = "Setup"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)

                Offset = Offset + 20

                Temp = "Driver - " & RTrim(SetupData.Driver)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Car Name - " & RTrim(SetupData.CarName)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Comment1 - " & RTrim(SetupData.Comment1)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Comment2 - " & RTrim(SetupData.Comment2)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Track Name - " & RTrim(SetupData.TrackName)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' TrackLength is scaled down by 1000 and shown with two decimals, for example 2500
                ' prints as "2.50".
                Temp = "Track Length - " & Format(SetupData.TrackLength / 1000, "0.00")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' BeaconMask is printed unscaled with one decimal, so 3 prints as "3.0".
                Temp = "Beacon Mask - " & Format(SetupData.BeaconMask, "0.0")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Enable Values"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Start RPM - " & CStr(SetupData.EnableRPM)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Stop RPM - " & CStr(SetupData.DisableRPM)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' Speeds are kept in tenths and divided by 10 for display, for example 1234 prints
                ' as "123.4".
                Temp = "Start Speed - " & CStr(SetupData.EnableSpeed / 10)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Stop Speed - " & CStr(SetupData.DisableSpeed / 10)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Start Switch - " & CStr(SetupData.StartSwitch)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Digital Channels"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Type - No. Teeth - Tire Circ - "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                'print digital data
                For Index = 0 To 7
                    ' Converts each of the eight digital channel type codes to a name. A type
                    ' matching no case leaves Temp unchanged, so the previous text (the column
                    ' header on the first pass) becomes the start of that row.
                    Select Case SetupData.Digital(Index).Type
                        Case ChannelTypes.LCUNE_RPM_SYSTEM : Temp = "System RPM"
                        Case ChannelTypes.LCUNE_MH_SYSTEM : Temp = "System Speed"
                        Case ChannelTypes.LCUNE_RPM : Temp = "RPM"
                        Case ChannelTypes.LCUNE_MH : Temp = "Speed"
                        Case ChannelTypes.LCUNE_HZ : Temp = "Frequency"
                        Case ChannelTypes.LCUNE_PULSES : Temp = "Pulse Count"
                        Case ChannelTypes.LCUNE_FUEL_USED : Temp = "Fuel Used"
                    End Select
                    ' Each row joins type name, tooth count and circumference with " - "
                    ' separators, following the header above.
                    Temp = Temp & " - " & CStr(SetupData.Digital(Index).Teeth) & " - " & CStr(SetupData.Digital(Index).Circumference)
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next Index

                Offset = Offset + 10

                Temp = "Shift Lamps"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Gear - RPM 1 - RPM 2 - RPM 3 - RPM 4 - RPM 5 - "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                'print shift lamps
                For Index = 0 To 6
                    ' Each row is one gear (0 to 6) and holds the RPM for each of the five shift
                    ' lamps. ShiftLampRPM is indexed by lamp and Gear by gear, so a row reads
                    ' across all five lamps.
                    Temp = CStr(SetupData.ShiftLampRPM(0).Gear(Index)) & " - " & CStr(SetupData.ShiftLampRPM(1).Gear(Index)) & " - " & CStr(SetupData.ShiftLampRPM(2).Gear(Index)) & " - " & CStr(SetupData.ShiftLampRPM(3).Gear(Index)) & " - " & CStr(SetupData.ShiftLampRPM(4).Gear(Index))
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next Index

                Offset = Offset + 10

                Temp = "Dash Display"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' Four dash pages are printed, each as a heading plus two rows of three channel
                ' labels.
                For Index = 0 To 3
                    Select Case Index
                        Case 0
                        Case 1
                        Case 2
                    End Select
                    'print dash channels
                    Temp = "Page : " & CStr(Index + 1)
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20

                    ' The six channel slots of a dash page print in the order 2, 1, 3 on the first
                    ' row and 5, 0, 4 on the second, not in slot order. Each slot value is used
                    ' directly as an index into tmpChannel, so it must be a valid channel index.
                    Temp = RTrim(tmpChannel(SetupData.Page(Index).Channel(2)).Label) & " - " & RTrim(tmpChannel(SetupData.Page(Index).Channel(1)).Label) & " - " & RTrim(tmpChannel(SetupData.Page(Index).Channel(3)).Label)
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20

                    ' The second row uses the remaining slots 5, 0 and 4.
                    Temp = RTrim(tmpChannel(SetupData.Page(Index).Channel(5)).Label) & " - " & RTrim(tmpChannel(SetupData.Page(Index).Channel(0)).Label) & " - " & RTrim(tmpChannel(SetupData.Page(Index).Channel(4)).Label)
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20

                Next Index

                Offset = Offset + 10

                ' Advancing before returning makes the framework's next call draw page 1.
                PageNumber = PageNumber + 1
                e.HasMorePages = True

            Case 1

                Temp = "Dash Config"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' The stored value counts hundreds above a 6000 base, so StartRPM 40 prints as
                ' 10000.
                Temp = "Max RPM - " & CStr((SetupData.StartRPM * 100) + 6000)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' ShiftPoint is stored in hundreds of RPM, so 85 prints as 8500.
                Temp = "Shift Pointer - " & CStr(SetupData.ShiftPoint * 100)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Fuel Data"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' Fuel amounts are held in tenths and shown with two decimals, so 185 prints as
                ' "18.50".
                Temp = "Total Fuel - " & Format(SetupData.TotalFuel / 10, "0.00")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Tank Size - " & Format(SetupData.FuelTank / 10, "0.00")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' Uses one decimal after dividing by 10, so 5 prints as "0.5".
                Temp = "Gals/Seg - " & Format(SetupData.GalsSegment / 10, "0.0")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Correction - " & Format(SetupData.FuelCorrection, "0.00")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                ' FuelChannel, like GearChannel below, indexes tmpChannel directly, without the
                ' ValidateChannel step used on page 3.
                Temp = "Fuel Channel - " & RTrim(tmpChannel(SetupData.FuelChannel).Label)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Count Mode - " & CStr(SetupData.CountMode)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Gear Data"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Gear Channel - " & RTrim(tmpChannel(SetupData.GearChannel).Label)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Neutral Lamp - " & CStr(SetupData.NeutralLamp)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Alarms"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Alarm RPM - " & CStr(SetupData.AlarmRPM)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Alarm Speed - " & CStr(SetupData.AlarmSpeed / 10)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Alarm Delay - " & Format(SetupData.AlarmDelay, "0.0")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Channel - Limit - Adjust - Mode - Message - Active - RPM - Mask"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                'print alarms
                For Index = 0 To 15

                    ' Builds one line for each of the 16 alarms with fields separated by " - ".
                    ' MaskTime is divided by 1000 with two decimals, so 1500 prints as "1.50".
                    Temp = RTrim(tmpChannel(SetupData.Alarms(Index).Channel).Label) & " - " & CStr(SetupData.Alarms(Index).Threshold) & " - " & CStr(SetupData.Alarms(Index).Adjustment) & " - " & CStr(SetupData.Alarms(Index).Config_Renamed) & " - " & RTrim(SetupData.Alarms(Index).Label) & " - " & CStr(SetupData.Alarms(Index).Config_Renamed) & " - " & CStr(SetupData.Alarms(Index).EnableRPM) & " - " & Format(SetupData.Alarms(Index).MaskTime / 1000, "0.00")
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next Index

                ' Moves on to the logging table page.
                PageNumber = PageNumber + 1
                e.HasMorePages = True

            Case 2

                Temp = "Logging Table"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Channel - Rate - "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                'print logging table
                For tmpSample = 0 To SetupData.StandardChannels - 1I
                    ' The loop covers SampleRate entries 0 to StandardChannels - 1, so a count of
                    ' 0 prints only the heading. The ConvertRate text is kept in Temp and then
                    ' appended after the channel label.
                    Temp = ConvertRate(SetupData.SampleRate(tmpSample).SampleRate)

                    Temp = RTrim(tmpChannel(SetupData.SampleRate(tmpSample).ChannelID).Label) & " - " & Temp
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next tmpSample

                ' Moves on to the final logbook and telltale page.
                PageNumber = PageNumber + 1
                e.HasMorePages = True

            Case 3

                Temp = "Telemetry"

                For Index = 1 To 255
                Next Index

                Temp = "Logbook "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Channel - Limit - Mode - "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                For Index = 0 To 7
                    ' Each logbook channel number is passed through ValidateChannel, and the index
                    ' it returns is used for the label lookup, not the raw number.
                    Loc = ValidateChannel(SetupData.Logbook(Index).Channel)
                    Temp = RTrim(tmpChannel(Loc).Label) & " - " & CStr(SetupData.Logbook(Index).Limit) & " - " & CStr(SetupData.Logbook(Index).Config_Renamed)
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next Index

                Offset = Offset + 10

                Temp = "Telltales"
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Telltale RPM - " & CStr(SetupData.TellTaleRPM)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Telltale Speed - " & CStr(SetupData.TellTaleSpeed / 10)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Telltale Delay - " & Format(SetupData.TellTaleDelay, "0.0")
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                Temp = "Reset Mode - " & CStr(SetupData.TellTaleFlag)
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 30

                Temp = "Channel - Mode - RPM - Mask - "
                e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                Offset = Offset + 20

                For Index = 0 To 15
                    Loc = ValidateChannel(SetupData.Telltales(Index).Channel)
                    ' Telltale mask times use the same scaling as alarms: milliseconds divided by
                    ' 1000 and shown with two decimals.
                    Temp = RTrim(tmpChannel(Loc).Label) & " - " & CStr(SetupData.Telltales(Index).Config_Renamed) & " - " & CStr(SetupData.Telltales(Index).EnableRPM) & " - " & Format(SetupData.Telltales(Index).MaskTime / 1000, "0.00")
                    e.Graphics.DrawString(Temp, fnt, System.Drawing.Brushes.Black, 10, Offset)
                    Offset = Offset + 20
                Next Index
                ' Ends the job. PageNumber stays at 3 after this page.
                e.HasMorePages = False
        End Select

' Reached after a normal finish and after an error alike, so the font is always released once it
' exists.
PrintError:
        If fnt IsNot Nothing Then fnt.Dispose()

    End Sub

    ''' <summary>
    ''' Walks all 1024 entries of tmpChannel and skips any that are not enabled.
    ''' </summary>
    Public Sub PrintChannelDefinitions()
        On Error GoTo DefinitionPrintErr

        Dim Temp, Temp1 As String
        Dim Index, FuncIndex As Short

        For Index = 0 To 1023

            If tmpChannel(Index).Enabled Then

                ' Maps filter type codes 0 to 5 to short labels. Any other code leaves Temp1 at
                ' its previous value.
                Select Case tmpChannel(Index).FilterType
                    Case 0 : Temp1 = " -- "
                    Case 1 : Temp1 = "Smooth"
                    Case 2 : Temp1 = "Low-pass"
                    Case 3 : Temp1 = "High-pass"
                    Case 4 : Temp1 = "Band-pass"
                    Case 5 : Temp1 = "Band-rej."
                End Select
                If tmpChannel(Index).AutoScale Then
                Else
                End If
                If Exposed(Index) Then
                Else
                End If
            End If
        Next Index

DefinitionPrintErr:

    End Sub

    Public Sub PrintECUDefinitions()
        On Error GoTo DefinitionPrintErr

        Dim Temp, Temp1 As String
        Dim Index, FuncIndex As Short

        ' Covers only tmpChannel indices 128 to 191 and applies the same enabled check and
        ' filter-label mapping as PrintChannelDefinitions.
        For Index = 128 To 191

            If tmpChannel(Index).Enabled Then

                Select Case tmpChannel(Index).FilterType
                    Case 0 : Temp1 = " -- "
                    Case 1 : Temp1 = "Smooth"
                    Case 2 : Temp1 = "Low-pass"
                    Case 3 : Temp1 = "High-pass"
                    Case 4 : Temp1 = "Band-pass"
                    Case 5 : Temp1 = "Band-rej."
                End Select
                If tmpChannel(Index).AutoScale Then
                Else
                End If
                If Exposed(Index) Then
                Else
                End If
            End If
        Next

DefinitionPrintErr:

    End Sub

    ''' <summary>
    ''' Iterates ChannelDef records 0 to DefRecordCount - 1 with no enabled check. Exposed is
    ''' indexed by the same position as ChannelDef.
    ''' </summary>
    Public Sub PrintAllDefinitions()
        On Error GoTo PrError

        Dim Temp, Temp1 As String
        Dim Index, tmpIndex, FuncIndex As Short

        ' When DefRecordCount is 0 the loop body never runs.
        For Index = 0 To DefRecordCount - 1I

            Select Case ChannelDef(Index).FilterType
                Case 0 : Temp1 = " -- "
                Case 1 : Temp1 = "Smooth"
                Case 2 : Temp1 = "Low-pass"
                Case 3 : Temp1 = "High-pass"
                Case 4 : Temp1 = "Band-pass"
                Case 5 : Temp1 = "Band-rej."
            End Select
            If ChannelDef(Index).AutoScale Then
            Else
            End If
            If Exposed(Index) Then
            Else
            End If
        Next

PrError:

    End Sub

    ''' <summary>
    ''' Gives each enabled channel among the first 64 a pin name in Temp and a source in Temp1,
    ''' derived from the channel's position in the range.
    ''' </summary>
    Public Sub PrintChannelIDs()
        On Error GoTo PrintError

        Dim Temp, Temp1 As String
        Dim Index As Short

        For Index = 0 To 63

            If tmpChannel(Index).Enabled Then

                Select Case Index

                    Case 0
                        Temp = "Battery"
                        Temp1 = "Internal"

                    Case 1
                        Temp = "Lateral G"
                        Temp1 = "Internal"

                    Case 2
                        Temp = "Box Temp"
                        Temp1 = "Internal"

                    ' Card 1 channels keep the same offset as the direct inputs, so index 10
                    ' becomes "LCU.8".
                    Case 3 To 6
                        Temp = "LCU." & CStr(Index - 2)
                        Temp1 = "Direct"

                    Case 7 To 14
                        Temp = "LCU." & CStr(Index - 2)
                        Temp1 = "Card 1"

                    Case 15 To 17
                        Temp = "LCU." & CStr(Index - 2)
                        Temp1 = "Card 2"

                    ' Each junction box covers eight indices and numbers its pins from 1, so index
                    ' 20 becomes "J1.3" and index 26 becomes "J2.1".
                    Case 18 To 25
                        Temp = "J1." & CStr(Index - 17)
                        Temp1 = "JBX #1"

                    Case 26 To 33
                        Temp = "J2." & CStr(Index - 25)
                        Temp1 = "JBX #2"

                    Case 34 To 41
                        Temp = "J3." & CStr(Index - 33)
                        Temp1 = "JBX #3"

                    Case 42 To 49
                        Temp = "J4." & CStr(Index - 41)
                        Temp1 = "JBX #4"

                    ' Here the offset changes to 34 so numbering resumes after the earlier LCU
                    ' pins. Index 50 becomes "LCU.16" and index 62 becomes "LCU.28".
                    Case 50 To 54
                        Temp = "LCU." & CStr(Index - 34)
                        Temp1 = "Card 2"
                    Case 55 To 62
                        Temp = "LCU." & CStr(Index - 34)
                        Temp1 = "Card 3"
                    Case 63
                        Temp = "Long G"
                        Temp1 = "Internal"

                    Case Else
                        Temp = ""
                        Temp1 = ""
                End Select

                Select Case Index - 6

                    Case 0
                    Case 8
                    Case 11
                    Case 19
                    Case 27
                    Case 35
                    Case 43
                    Case 48

                End Select
            End If
        Next
PrintError:

    End Sub

    ''' <summary>
    ''' Walks every math channel, and within each one its Dimensions entries, from 0 to the count
    ''' minus 1. A count of 0 skips that level.
    ''' </summary>
    Public Sub PrintPostfix()
        On Error GoTo PrintError

        Dim Index, tmpIndex As Short
        Dim FileName As String

        ' The definitions file path is built from SetupDirectory.
        FileName = SetupDirectory & "\OBMATH.DEF"

        For Index = 0 To OBMathChannels - 1I
            For tmpIndex = 0 To MathFn(Index).Dimensions - 1I
            Next
        Next Index

        ' Leaves before the error label so the message box appears only when an error occurs.
        Exit Sub

PrintError:

        ' The runtime error description is shown in a warning-style box titled "Printing".
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing")
    End Sub
End Module
