' Shows a setup sheet as a two-column grid of labels and values, fills it from SetupData when the
' form loads, and copies the edited values back into SetupData when OK is pressed, then calls
' CloseSetupFile. Numbers are held as scaled Short values: the grid shows them divided by 1000,
' 100 or 10, and the OK handler multiplies them back. UpdateProperties and cmdOK_Click share a
' fixed row layout with no lookup by label, so a row added or moved in one must be mirrored in the
' other. Escape acts as Cancel, edited cells turn red, and Print draws every grid row on one page.
Partial Friend Class frmSetup
	
    ''' <summary>
    ''' Closes without copying anything from the grid, so SetupData keeps the values it had when the
    ''' form opened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' Rows are read by position in the order UpdateProperties wrote them, starting at 1
		' because row 0 is the "Outing" header.
		Dim RowNum As Integer
		RowNum = 1
		SetupData.TrackName = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		' Track length is shown in thousandths and stored as an integer, so 0.402 in the grid
		' becomes 402. The displayed value must stay between -32.768 and 32.767 to fit a Short.
		SetupData.TrackLength = CShort(DGView.Item(1, RowNum).Value * 1000)
		RowNum = RowNum + 1
		SetupData.Driver = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.CarName = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		' Val takes the leading numeric part of the text, so "12 x" gives 12 and non-numeric text
		' gives 0. Rows converted with CShort alone, such as this method's engine number, weight,
		' track and wheelbase, need numeric text.
		SetupData.SerialNumber = CShort(Val(DGView.Item(1, RowNum).Value))
		RowNum = RowNum + 1
		SetupData.EngineName = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.EngineNumber = CShort(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.Comment1 = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.Comment2 = CStr(DGView.Item(1, RowNum).Value)
		
		' The step of two skips the "Weather" header at row 10, which moves from Comment 2 at row
		' 9 to Conditions at row 11.
		RowNum = RowNum + 2
		SetupData.Weather.Conditions = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.Weather.Wind = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
        ' Weather values are stored in hundredths. For example, 72.5 becomes 7250, so a shown
        ' value must stay within about ±327.67.
        SetupData.Weather.Temperature = CShort(DGView.Item(1, RowNum).Value * 100)
        RowNum = RowNum + 1
        SetupData.Weather.Humidity = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.Barometer = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.VaporPressure = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.DryAir = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.DewPoint = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.WaterGrains = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        SetupData.Weather.Correction = CShort(Val(DGView.Item(1, RowNum).Value) * 100)
        RowNum = RowNum + 1
        ' Density altitude is the only weather value stored without scaling.
        SetupData.Weather.DensityAltitude = CShort(Val(DGView.Item(1, RowNum).Value))
		
		' Skips the "Vehicle" header at row 22 and lands on Type at row 23.
		RowNum = RowNum + 2
		SetupData.Vehicle.VType = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
		SetupData.Vehicle.Weight = CShort(DGView.Item(1, RowNum).Value)
        RowNum = RowNum + 1
        ' Vehicle dimensions are stored in tenths, so 60.5 becomes 605.
        SetupData.Vehicle.Track = CShort(DGView.Item(1, RowNum).Value * 10)
        RowNum = RowNum + 1
        SetupData.Vehicle.Wheelbase = CShort(DGView.Item(1, RowNum).Value * 10)
		RowNum = RowNum + 1
		SetupData.Vehicle.Tires = CStr(DGView.Item(1, RowNum).Value)
		RowNum = RowNum + 1
        SetupData.Vehicle.TireSet = CShort(Val(DGView.Item(1, RowNum).Value))
        RowNum = RowNum + 1
        SetupData.Vehicle.FrontDiameter = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
        RowNum = RowNum + 1
        SetupData.Vehicle.RearDiameter = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
		
		' Skips the "Setup" header at row 31 and lands on LF Ride Height at row 32.
		RowNum = RowNum + 2
        SetupData.Vehicle.LFRideHeight = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
        RowNum = RowNum + 1
        SetupData.Vehicle.RFRideHeight = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
        RowNum = RowNum + 1
        SetupData.Vehicle.LRRideHeight = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
        RowNum = RowNum + 1
        SetupData.Vehicle.RRRideHeight = CShort(Val(DGView.Item(1, RowNum).Value) * 10)
		
		' Leaves RowNum at 37, one past the last of the 36 rows. Nothing reads it after this.
		RowNum = RowNum + 2
		
		' Runs only after every field has been copied, so it sees the edited SetupData.
		CloseSetupFile()
        Close()
		
	End Sub
	
    Private Sub frmSetup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape has an action. Every other listed key falls into an empty case and does
        ' nothing here.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                ' Goes through the Cancel button so Escape follows the same close path.
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text = "Setup Sheet"

        Dim FName As String
        ' The info label joins the file name, the file's last write time and the version with
        ' trailing spaces removed.
        FName = ExtractName(SetupFileName)
        ' File.GetLastWriteTime, unlike FileDateTime, also reads the fixed C:\ paths under Mono.
        lblInfo.Text = FName & " - " & IO.File.GetLastWriteTime(SetupFileName) & " - " & RTrim(SetupData.SetupVersion)
        ' The grid is filled after the label, from whatever SetupData holds at load time.
        UpdateProperties()
    End Sub

    Private Sub UpdateProperties()
        ' If any step fails, filling stops quietly and the rows after that point stay blank.
        On Error GoTo ErrHandler

        Dim RowNum As Integer
        Dim BoldFont As New Font("Microsoft Sans Serif", 8.25, System.Drawing.FontStyle.Bold)

        DGView.ColumnHeadersVisible = False
        DGView.RowHeadersVisible = False
        DGView.Visible = True
        DGView.ColumnCount = 2
        ' The 36 rows are four header rows plus 32 value rows, numbered 0 to 35, and this count
        ' must match the rows written below.
        DGView.RowCount = 4 * 9
        RowNum = 0
        ' Header rows get only a label, a ButtonFace background and a bold font, and leave column
        ' 1 empty. cmdOK_Click skips them.
        DGView.Item(0, RowNum).Value = " +" & Space(3) & "Outing"
        DGView.Rows(RowNum).Cells(0).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(1).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(0).Style.Font = BoldFont
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Track"
        DGView.Item(1, RowNum).Value = SetupData.TrackName
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Track Length"
        ' Division by 1000 gives a Double, so a stored 402 shows as 0.402.
        DGView.Item(1, RowNum).Value = SetupData.TrackLength / 1000
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Driver"
        DGView.Item(1, RowNum).Value = SetupData.Driver
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Chassis"
        DGView.Item(1, RowNum).Value = SetupData.CarName
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "LCU #"
        DGView.Item(1, RowNum).Value = SetupData.SerialNumber
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Engine"
        DGView.Item(1, RowNum).Value = SetupData.EngineName
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Engine Number"
        DGView.Item(1, RowNum).Value = SetupData.EngineNumber
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Comment 1"
        DGView.Item(1, RowNum).Value = SetupData.Comment1
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Comment 2"
        DGView.Item(1, RowNum).Value = SetupData.Comment2

        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = " +" & Space(3) & "Weather"
        DGView.Rows(RowNum).Cells(0).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(1).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(0).Style.Font = BoldFont
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Conditions"
        DGView.Item(1, RowNum).Value = SetupData.Weather.Conditions
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Wind"
        DGView.Item(1, RowNum).Value = SetupData.Weather.Wind
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Temperature"
        ' A stored 7250 shows as 72.5. The other weather rows through Correction use the same
        ' hundredths scale.
        DGView.Item(1, RowNum).Value = SetupData.Weather.Temperature / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Rel. Humidity"
        DGView.Item(1, RowNum).Value = SetupData.Weather.Humidity / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Barometer"
        DGView.Item(1, RowNum).Value = SetupData.Weather.Barometer / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Vapor Pressure"
        DGView.Item(1, RowNum).Value = SetupData.Weather.VaporPressure / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Dry Air Pressure"
        DGView.Item(1, RowNum).Value = SetupData.Weather.DryAir / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Dew Point"
        DGView.Item(1, RowNum).Value = SetupData.Weather.DewPoint / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Water Grains"
        DGView.Item(1, RowNum).Value = SetupData.Weather.WaterGrains / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Correction"
        DGView.Item(1, RowNum).Value = SetupData.Weather.Correction / 100
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Density Altitude"
        ' Shown unscaled, matching the unscaled read in cmdOK_Click.
        DGView.Item(1, RowNum).Value = SetupData.Weather.DensityAltitude

        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = " +" & Space(3) & "Vehicle"
        DGView.Rows(RowNum).Cells(0).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(1).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(0).Style.Font = BoldFont
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Type"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.VType
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Weight"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.Weight
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Track"
        ' Tenths, so a stored 605 shows as 60.5.
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.Track / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Wheelbase"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.Wheelbase / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Tires"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.Tires
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Tire Set"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.TireSet
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Front Diameter"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.FrontDiameter / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "Rear Diameter"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.RearDiameter / 10

        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = " +" & Space(3) & "Setup"
        DGView.Rows(RowNum).Cells(0).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(1).Style.BackColor = SystemColors.ButtonFace
        DGView.Rows(RowNum).Cells(0).Style.Font = BoldFont
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "LF Ride Height"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.LFRideHeight / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "RF Ride Height"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.RFRideHeight / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "LR Ride Height"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.LRRideHeight / 10
        RowNum = RowNum + 1
        DGView.Item(0, RowNum).Value = "RR Ride Height"
        DGView.Item(1, RowNum).Value = SetupData.Vehicle.RRRideHeight / 10
        ' RowNum ends at 36, equal to RowCount.
        RowNum = RowNum + 1

Exit_Renamed:
        Exit Sub
ErrHandler:
        ' Resume clears the error and leaves through the normal exit, so no message is shown.
        Resume Exit_Renamed


    End Sub

    Private Sub DGView_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGView.CellEndEdit
        ' Only marks the edited cell red so changes can be seen. It does not validate the value or
        ' change SetupData.
        Dim RowIndex As Short = e.RowIndex
        Dim ColIndex As Short = e.ColumnIndex
        DGView.Rows(RowIndex).Cells(ColIndex).Style.ForeColor = Color.Red

    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        ' PrintPage never sets HasMorePages, so the output is always a single page.
        PrintDocument1.Print()
    End Sub

    Private Sub PrintDocument1_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error GoTo ErrHandler
        Dim sText As String
        Dim FName As String
        Dim rowNum As Short

        Dim Font As New Font("Microsoft Sans Serif", 8.25, System.Drawing.FontStyle.Regular)


        FName = ExtractName(SetupFileName)

        Dim lY As Integer

        ' The file name is drawn at y = 10. Rows start 30 points lower and step down 20 each, so
        ' the 36th row lands at 40 + 35 × 20 = 740.
        lY = 10

        e.Graphics.DrawString(FName, Font, Brushes.Black, 10, lY)
        lY = lY + 30

        For rowNum = 0 To Me.DGView.RowCount - 1
            ' A tab separates label and value. Header rows have no value, so only their label text
            ' prints.
            sText = Me.DGView.Item(0, rowNum).Value & Chr(9) & Me.DGView.Item(1, rowNum).Value
            e.Graphics.DrawString(sText, Font, Brushes.Black, 10, lY)
            lY = lY + 20
        Next rowNum
        Exit Sub
ErrHandler:
        ' Any drawing error stops the page and shows its description, and printing of that page
        ' ends there.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing")

    End Sub
End Class
