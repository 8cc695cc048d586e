' Edits the calibration table of one analog channel at a time. The table holds up to 13 slots (0
' to 12), each pairing a raw reading X in bits with an engineering value Y, stored in the shared
' ChannelCal array, plus a mode code that says how the points become a curve. Every edit path
' (prompts, paste, import, delete, mode menus) writes ChannelCal, sets BoolDirty and then calls
' LoadChannelData, which recounts the used slots, refills the list and redraws the graph by
' running DrawCalGrid before DrawCalGraph. Linear and quadratic coefficients are fitted by least
' squares each time the graph is drawn. Two timers poll the live reading and check the connected
' unit, and on close ChannelChanged tells the caller whether to keep the edits.
Option Strict Off
Option Explicit On
Friend Class frmCalibration
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Pixel margins around the plot area; the literal 50 used as the left plot edge throughout
	''' matches LEFTLEGEND.
	''' </summary>
	Const LEFTLEGEND As Short = 50
	Const RIGHTLEGEND As Short = 40
	Const TOPLEGEND As Short = 35
	Const BOTTOMLEGEND As Short = 35
	
	''' <summary>
	''' Index of the last used slot, so the table has MaxBitPosition + 1 points; recomputed by
	''' GetMaxBitPosition on every LoadChannelData.
	''' </summary>
	Dim MaxBitPosition As Short ' Contains the highest occupied bit position
	Dim HighestBitValue As Integer
	Dim CurrentChannel As Short ' Contains the Channel info
	''' <summary>
	''' Latest raw reading for the current channel, refreshed by Timer1; -1 while no unit is
	''' connected, which makes the edit and insert prompts ask for X by hand.
	''' </summary>
	Dim ChannelValue As Integer ' Contains the actual ADC value
	Dim SelectedValue As Short ' Contains index of selected ListView cal item
	Dim BoolDirty As Boolean ' Form has been modified
	''' <summary>
	''' Pixels per bit on X and pixels per Y unit; both are set at the end of DrawCalGrid and then
	''' used by DrawCalGraph, so the grid must be drawn first.
	''' </summary>
	Dim XAxisScale As Single
	Dim YAxisScale As Single
	Dim Correlation As Single
	Dim ManualADC As Boolean
	Dim mVoltsDisplay As Boolean
	Dim CalDoNotWarn As Boolean ' USB Warning prompt flag
	''' <summary>
	''' Pending X (bits) and Y (units) pair gathered by the prompt routines before AddValues or
	''' InsertValues writes it into the table.
	''' </summary>
	Dim bv As Integer
	Dim cv As Single
	
    Sub ClearAllOffsets()
        Dim ctr As Short

        ' Only enabled channels among the 64 have their offset zeroed; the status bar shows the
        ' current channel's offset afterwards.
        If MsgBox("Clear all channel offsets ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Clear Offsets") = MsgBoxResult.Yes Then
            For ctr = 0 To 63
                If tmpChannel(ctr).Enabled Then
                    ChannelCal(ctr).Offset = 0
                End If
            Next ctr
            stbCal.Items(3).Text = "Offset : " & FormatDecimal(ChannelCal(CurrentChannel).Offset)
            ' Set bDirty
            BoolDirty = True
        End If
    End Sub
	
	
	''' <summary>
	''' Bubble sort of slots 0 to MaxBitPosition into ascending X, moving each Y with its X so pairs
	''' stay matched.
	''' </summary>
	Sub ShuffleCalValues()
		' Function to shuffle values to maintain chd calibration list order
		
		Dim place As Short
		Dim bsave As Integer
		Dim csave As Single
		Dim ctr As Short
		
		' Passes repeat while place, the index of the last swap in a pass, is nonzero. Example: X
		' = 100, 300, 200 swaps at index 1, giving 100, 200, 300; the next pass swaps nothing, so
		' place stays 0 and the loop ends.
		Do 
			place = 0
			For ctr = 0 To MaxBitPosition - 1
				If ChannelCal(CurrentChannel).bv(ctr) > ChannelCal(CurrentChannel).bv(ctr + 1) Then
					bsave = ChannelCal(CurrentChannel).bv(ctr)
					csave = ChannelCal(CurrentChannel).cv(ctr)
					ChannelCal(CurrentChannel).bv(ctr) = ChannelCal(CurrentChannel).bv(ctr + 1)
					ChannelCal(CurrentChannel).cv(ctr) = ChannelCal(CurrentChannel).cv(ctr + 1)
					ChannelCal(CurrentChannel).bv(ctr + 1) = bsave
					ChannelCal(CurrentChannel).cv(ctr + 1) = csave
					place = ctr
				End If ' bv
			Next ctr
		Loop While place <> 0
	End Sub
	Sub DeleteCalValue()
		
		Dim ctr As Short
		
		' With only slot 0 in use nothing is removed, so the table never drops below one point.
		If MaxBitPosition > 0 Then
			' Shifts every pair above the selected slot down by one, then zeroes the old last
			' slot; LoadChannelData then recounts, and the zeroed slot falls below the highest X
			' and drops out of the count.
			For ctr = SelectedValue To MaxBitPosition - 1
				ChannelCal(CurrentChannel).bv(ctr) = ChannelCal(CurrentChannel).bv(ctr + 1)
				ChannelCal(CurrentChannel).cv(ctr) = ChannelCal(CurrentChannel).cv(ctr + 1)
			Next ctr
			ChannelCal(CurrentChannel).bv(MaxBitPosition) = 0
			ChannelCal(CurrentChannel).cv(MaxBitPosition) = 0
			LoadChannelData()
			BoolDirty = True
		End If
	End Sub
	''' <summary>
	''' Renders into an off-screen bitmap, then hands a copy to the picture box and disposes the
	''' image it replaces, so repeated redraws do not pile up bitmaps. Any drawing error jumps to
	''' L6, which only releases the graphics objects and leaves the old image in place.
	''' </summary>
	Private Sub DrawCalGraph()
		
		On Error GoTo L6
		
		Dim ctr As Short
		Dim XNew As Integer
		Dim YNew As Integer
		Dim ZBit As Single
		Dim ZValue As Single
		Dim scX As Integer
		Dim scY As Integer
		Dim caltype As Short
		
		Dim bmp As New Bitmap(picCalGraph.Width, picCalGraph.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)

        g.Clear(Color.White)

        ' Draw background grid
        DrawCalGrid(g)

        ' Mode codes are 0 interpolation, 1 linear fit, 2 quadratic fit, 4 table with hold and 8
        ' scale/offset; the same codes drive the menu checks in LoadChannelData.
        caltype = ChannelCal(CurrentChannel).CalType
        Select Case caltype
            Case 0

                ' **********************************************************
                ' Interpolation Calibration Data
                ' **********************************************************

                lblCalType.Text = "Linear Interpolation"

                ' Screen Y is the plot bottom minus YAxisScale times the distance above the
                ' baseline, where the baseline is the channel's LowerLimit or, with AutoScale, the
                ' first point's Y. SelectedChannel equals CurrentChannel here because
                ' LoadChannelData sets it before drawing.
                scX = 50 + XAxisScale * ChannelCal(CurrentChannel).bv(0)
                If Not tmpChannel(SelectedChannel).AutoScale Then scY = picCalGraph.Height - TOPLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(0) - tmpChannel(CurrentChannel).LowerLimit)) Else scY = picCalGraph.Height - TOPLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(0) - ChannelCal(CurrentChannel).cv(0)))

                ' Joins the points in slot order; the first segment starts and ends on slot 0, so
                ' it has zero length. Because the slots are sorted by X, the polyline runs left to
                ' right.
                For ctr = 0 To MaxBitPosition
                    XNew = 50 + XAxisScale * ChannelCal(CurrentChannel).bv(ctr)
                    If Not tmpChannel(SelectedChannel).AutoScale Then YNew = picCalGraph.Height - TOPLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - tmpChannel(CurrentChannel).LowerLimit)) Else YNew = picCalGraph.Height - TOPLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - ChannelCal(CurrentChannel).cv(0)))
                    g.DrawLine(Pens.Blue, scX, scY, XNew, YNew)
                    scX = XNew
                    scY = YNew
                Next ctr
            Case 1, 8
                ' Linear or ScaleOffset Calibration ( y = ax + b )

                If ChannelCal(CurrentChannel).CalType = 1 Then
                    ' The fit is rerun on every draw, so Slope and Intercept always reflect the
                    ' current points; in mode 8 they are instead the values typed into the scale
                    ' and offset boxes.
                    LinearRegression()
                    lblCalType.Text = "Y = (" & CStr(ChannelCal(CurrentChannel).Slope) & ")X + " & CStr(ChannelCal(CurrentChannel).Intercept) & Space(5) & "Coeff = " & CStr(Correlation)
                Else
                    lblCalType.Text = "Scale = " & CStr(ChannelCal(CurrentChannel).Slope) & "   Offset = " & CStr(ChannelCal(CurrentChannel).Intercept)
                End If

                ' first calculate coordinates for y at x = 0
                ZBit = 0 ' Move to origin of graph
                ZValue = ChannelCal(CurrentChannel).Slope * ZBit + ChannelCal(CurrentChannel).Intercept
                scX = 50 + ZBit * XAxisScale
                If Not tmpChannel(SelectedChannel).AutoScale Then scY = picCalGraph.Height - BOTTOMLEGEND - (ZValue - tmpChannel(CurrentChannel).LowerLimit) * YAxisScale Else scY = picCalGraph.Height - BOTTOMLEGEND - (ZValue - ChannelCal(CurrentChannel).cv(0)) * YAxisScale

                ' now calculate coordinates for y at x = 4096 (4095)
                ZBit = 4096
                ' Evaluating the line at both ends of the 0 to 4096 bit range draws it across the
                ' full plot width. Example: slope 0.02442 and intercept 0 give about 100 units at
                ' bit 4096.
                ZValue = ChannelCal(CurrentChannel).Slope * ZBit + ChannelCal(CurrentChannel).Intercept
                XNew = 50 + ZBit * XAxisScale
                If Not tmpChannel(SelectedChannel).AutoScale Then YNew = picCalGraph.Height - BOTTOMLEGEND - (ZValue - tmpChannel(CurrentChannel).LowerLimit) * YAxisScale Else YNew = picCalGraph.Height - BOTTOMLEGEND - (ZValue - ChannelCal(CurrentChannel).cv(0)) * YAxisScale
                g.DrawLine(Pens.Blue, scX, scY, XNew, YNew)
            Case 2

                ' **********************************************************
                ' Polynomial ( y = ax2 + bx + c ) Calibration Data
                ' **********************************************************

                PolynomialRegression()

                lblCalType.Text = "Y = (" & CStr(ChannelCal(CurrentChannel).Quadratic) & ")X" & Chr(178) & " + (" & CStr(ChannelCal(CurrentChannel).Slope) & ")X + " & CStr(ChannelCal(CurrentChannel).Intercept)

                ' first calculate coordinates for y at x = 0
                ZBit = 0 ' Move to origin of graph
                ZValue = ChannelCal(CurrentChannel).Quadratic * (ZBit ^ 2) + ChannelCal(CurrentChannel).Slope * ZBit + ChannelCal(CurrentChannel).Intercept
                scX = 50 + ZBit * XAxisScale
                If Not tmpChannel(SelectedChannel).AutoScale Then scY = picCalGraph.Height - BOTTOMLEGEND - (ZValue - tmpChannel(CurrentChannel).LowerLimit) * YAxisScale Else scY = picCalGraph.Height - BOTTOMLEGEND - (ZValue - ChannelCal(CurrentChannel).cv(0)) * YAxisScale

                ' now draw 128 line segments joining points evenly spaced across the screen to form the graph
                For ctr = 0 To 4095 Step 32
                    ZBit = ctr ' increment the bit value across the screen
                    ZValue = ChannelCal(CurrentChannel).Quadratic * (ZBit ^ 2) + ChannelCal(CurrentChannel).Slope * ZBit + ChannelCal(CurrentChannel).Intercept
                    XNew = 50 + ZBit * XAxisScale
                    If Not tmpChannel(SelectedChannel).AutoScale Then YNew = picCalGraph.Height - BOTTOMLEGEND - (ZValue - tmpChannel(CurrentChannel).LowerLimit) * YAxisScale Else YNew = picCalGraph.Height - BOTTOMLEGEND - (ZValue - ChannelCal(CurrentChannel).cv(0)) * YAxisScale
                    g.DrawLine(Pens.Blue, scX, scY, XNew, YNew)
                    scX = XNew
                    scY = YNew
                Next 

            Case 4

                ' **********************************************************
                ' Table with Hold Calibration Data
                ' **********************************************************

                lblCalType.Text = "Table with hold"

                ' Each step draws a flat line at the current point's Y out to the next point's X,
                ' then a vertical jump to the next Y, so each value is held until the next
                ' calibration X is reached.
                For ctr = 0 To MaxBitPosition - 1

                    scX = 50 + XAxisScale * ChannelCal(CurrentChannel).bv(ctr)
                    ' find upper bound for next data range
                    XNew = 50 + (XAxisScale * ChannelCal(CurrentChannel).bv(ctr + 1))
                    If Not tmpChannel(SelectedChannel).AutoScale Then scY = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - tmpChannel(CurrentChannel).LowerLimit)) Else scY = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - ChannelCal(CurrentChannel).cv(0)))
                    If Not tmpChannel(SelectedChannel).AutoScale Then YNew = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr + 1) - tmpChannel(CurrentChannel).LowerLimit)) Else YNew = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr + 1) - ChannelCal(CurrentChannel).cv(0)))
                    g.DrawLine(Pens.Blue, scX, scY, XNew, scY) ' Horizontal Plateau
                    g.DrawLine(Pens.Blue, XNew, scY, XNew, YNew) ' Vertical Ordinate
                Next ctr

        End Select

        ' Draws a 20-pixel cross centred on each table point; in scale/offset mode the table is
        ' not used, so no crosses are drawn.
        If ChannelCal(CurrentChannel).CalType <> 8 Then
            ' Now draw marker points on graph
            For ctr = 0 To MaxBitPosition
                scX = 50 + XAxisScale * ChannelCal(CurrentChannel).bv(ctr)
                If Not tmpChannel(SelectedChannel).AutoScale Then scY = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - tmpChannel(CurrentChannel).LowerLimit)) Else scY = picCalGraph.Height - BOTTOMLEGEND - (YAxisScale * (ChannelCal(CurrentChannel).cv(ctr) - ChannelCal(CurrentChannel).cv(0)))
                g.DrawLine(Pens.Blue, scX - 10, scY, scX + 10, scY)
                g.DrawLine(Pens.Blue, scX, scY - 10, scX, scY + 10)
            Next ctr
        End If '  skip calibration legend markers for Scale/Offset calibration type

        g.Dispose()

        Dim oldImage As Image = picCalGraph.Image
        picCalGraph.Image = New Bitmap(bmp)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        bmp.Dispose()

        Exit Sub
L6:
        If g IsNot Nothing Then g.Dispose()
        If bmp IsNot Nothing Then bmp.Dispose()
	End Sub
	''' <summary>
	''' Draws the axis grid and labels and, as its last act, sets XAxisScale and YAxisScale for
	''' DrawCalGraph. On error, L0 only disposes the font, which leaves the scales at their previous
	''' values.
	''' </summary>
	Private Sub DrawCalGrid(ByRef g As Graphics)
		
		On Error GoTo L0
		
		Dim fnt As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
		Dim mystr As String
		Dim ctr1 As Short
		Dim mstep As Single
		Dim XRange As Integer
		Dim YRange As Integer
        Dim yStep As Single
        Dim YSpan As Single
		
		' Ensure that the entire range of data acquisition values (0 - 4096) is covered
		
		' Horizontal axis
		mstep = (picCalGraph.Width - RIGHTLEGEND - LEFTLEGEND) / 4096
		' 32 ticks, each 128 bits apart (4096 / 32), with a label and a full-height grid line on
		' every fourth tick. Example: tick 8 sits at 1024 bits and is labelled 1024, or 1250 in
		' millivolt mode because 156.25 = 128 × 5000 / 4096.
		For ctr1 = 0 To 31
			XRange = 50 + ctr1 * mstep * 4096 / 32
			' Resolves to 26 pixels above the bottom edge, where the X labels are drawn.
			YRange = picCalGraph.Height - BOTTOMLEGEND + (BOTTOMLEGEND - 26)
			If (ctr1 Mod 4) = 0 Then
				If mVoltsDisplay Then 
					mystr = Format$(156.25 * ctr1, "0")
				Else
					mystr = Format$(128 * ctr1, "0")
				End If
				g.DrawString(mystr, fnt, System.Drawing.Brushes.Black, XRange, YRange)
				g.DrawLine(Pens.LightGray, XRange, 35, XRange, picCalGraph.Height - BOTTOMLEGEND + 8)
			Else
				g.DrawLine(Pens.LightGray, XRange, picCalGraph.Height - BOTTOMLEGEND, XRange, picCalGraph.Height - BOTTOMLEGEND + 5)
			End If
		Next ctr1
		' The unit caption sits at the right end of the X axis and follows the same millivolt
		' switch as the tick labels.
		XRange = picCalGraph.Width - RIGHTLEGEND
		YRange = picCalGraph.Height - BOTTOMLEGEND + (BOTTOMLEGEND - 26)
		If mVoltsDisplay Then 
			g.DrawString("(mV)", fnt, System.Drawing.Brushes.Black, XRange, YRange)
		Else
			g.DrawString("(bits)", fnt, System.Drawing.Brushes.Black, XRange, YRange)
		End If
		
		' Vertical Axis
		
		Dim RangeMargin As Single

		' Ensure that the entire range of Cal values is covered
        yStep = (picCalGraph.Height - BOTTOMLEGEND - TOPLEGEND) / 50
		' Y labels span LowerLimit to UpperLimit, or the first to last point's Y under AutoScale,
		' split into 50 steps. Example: limits 0 and 100 give 2 units per step, so the labels read
		' 0, 10, 20 up to 90.
		If Not tmpChannel(SelectedChannel).AutoScale Then
			RangeMargin = (tmpChannel(CurrentChannel).UpperLimit - tmpChannel(CurrentChannel).LowerLimit) / 50
		Else
			RangeMargin = (ChannelCal(CurrentChannel).cv(MaxBitPosition) - ChannelCal(CurrentChannel).cv(0)) / 50
		End If
		
		' 50 horizontal ticks
		For ctr1 = 0 To 49
			YRange = picCalGraph.Height - BOTTOMLEGEND - ctr1 * yStep
			XRange = 4
			If (ctr1 Mod 5) = 0 Then
				If Not tmpChannel(SelectedChannel).AutoScale Then
					mystr = FormatDecimal(tmpChannel(CurrentChannel).LowerLimit + ctr1 * RangeMargin)
				Else
					mystr = FormatDecimal(ChannelCal(CurrentChannel).cv(0) + ctr1 * RangeMargin)
				End If
                g.DrawString(mystr, fnt, System.Drawing.Brushes.Black, XRange, YRange - 12)
				g.DrawLine(Pens.LightGray, 42, YRange, picCalGraph.Width - RIGHTLEGEND, YRange)
			Else
				g.DrawLine(Pens.LightGray, 47, YRange, 50, YRange)
			End If
		Next ctr1
		' draw units
		mystr = RTrim(tmpChannel(CurrentChannel).Units)
		' YRange still holds the row of the last tick (49), so the units text lands near the top
		' of the Y axis.
		g.DrawString(mystr, fnt, System.Drawing.Brushes.Black, 8, YRange - 12)
		
		'Bounding Box

		g.DrawLine(Pens.Black, 50, 35, 50, picCalGraph.Height - BOTTOMLEGEND + 8)
		g.DrawLine(Pens.Black, 42, picCalGraph.Height - BOTTOMLEGEND, picCalGraph.Width - RIGHTLEGEND, picCalGraph.Height - BOTTOMLEGEND)
		
		' Example: a 600-pixel-wide picture leaves 510 plot pixels, so XAxisScale ≈ 0.1245 and bit
		' 2048 lands at 50 + 255 = 305.
		XAxisScale = (picCalGraph.Width - LEFTLEGEND - RIGHTLEGEND) / 4096
		If Not tmpChannel(SelectedChannel).AutoScale Then
			YSpan = tmpChannel(CurrentChannel).UpperLimit - tmpChannel(CurrentChannel).LowerLimit
		Else
			YSpan = ChannelCal(CurrentChannel).cv(MaxBitPosition) - ChannelCal(CurrentChannel).cv(0)
		End If
		' A zero span would divide by zero, so YAxisScale becomes 0 and every point is drawn on
		' the baseline.
		If YSpan <> 0 Then
			YAxisScale = (picCalGraph.Height - TOPLEGEND - BOTTOMLEGEND) / YSpan
		Else
			YAxisScale = 0
		End If
		fnt.Dispose()
		Exit Sub
L0: 
		If fnt IsNot Nothing Then fnt.Dispose()
	End Sub
	''' <summary>
	''' NumericValue and NumericText are the shared input and output of the frmDataIn prompt; the
	''' selected slot's Y is offered for editing first.
	''' </summary>
	Sub EditCalValue()
		
		NumericValue = ChannelCal(CurrentChannel).cv(SelectedValue)
		NumericText = "Enter Y Value (Units)"
		
		If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			cv = NumericValue
			' With a live reading and Manual ADC off, X is taken from the current buffered
			' reading; otherwise a second prompt asks for X, and cancelling it discards the Y
			' already entered.
			If ChannelValue <> -1 And Not ManualADC Then
                bv = DataBuffer(CurrentChannel)
				AddValues()
			Else
				NumericValue = ChannelCal(CurrentChannel).bv(SelectedValue)
				NumericText = "Enter X Value (Bits)"
				If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
					bv = NumericValue
					AddValues()
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Clamps X to 0 to 4095, overwrites the selected slot and re-sorts, so an edited X can move
	''' the pair to another position in the list.
	''' </summary>
	Sub AddValues()
		
		If bv < 0 Then bv = 0
		If bv > 4095 Then bv = 4095
		ChannelCal(CurrentChannel).bv(SelectedValue) = bv
		ChannelCal(CurrentChannel).cv(SelectedValue) = cv
		
		ShuffleCalValues()
		BoolDirty = True
		LoadChannelData()
		
	End Sub
	''' <summary>
	''' Finds the last slot among 0 to 12 whose X is at least as large as every X before it.
	''' Trailing zero slots left by a delete fall below that and are skipped, and ties go to the
	''' later slot unless it is empty (X and Y both 0). The result is stored both here and in
	''' ChannelCal, where the regressions read it.
	''' </summary>
	Sub GetMaxBitPosition()
		
		Dim ctr As Short
		
		HighestBitValue = ChannelCal(CurrentChannel).bv(0)
		MaxBitPosition = 0
		For ctr = 0 To 12
			' Example: X = 0, 100, 200, 0 with Y = 0, 1, 2, 0 gives 2, because slot 3's X is below
			' 200. Slot 1 with X = 0 and Y = 5 would still count, because its Y is nonzero.
			If ctr = 0 OrElse ChannelCal(CurrentChannel).bv(ctr) > HighestBitValue OrElse (ChannelCal(CurrentChannel).bv(ctr) = HighestBitValue AndAlso (HighestBitValue <> 0 OrElse ChannelCal(CurrentChannel).cv(ctr) <> 0)) Then
				HighestBitValue = ChannelCal(CurrentChannel).bv(ctr)
				MaxBitPosition = ctr
				ChannelCal(CurrentChannel).MaxBitPosition = ctr
			End If
		Next ctr
		
	End Sub
	
    ''' <summary>
    ''' frmChlAnalog reports its choice through the shared SelectedChannel; -1 means no channel was
    ''' picked, and the form keeps the current one.
    ''' </summary>
    Private Sub cmdChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChannel.Click, mnuSelectChannel.Click
        If frmChlAnalog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If SelectedChannel <> -1 Then
                CurrentChannel = SelectedChannel
                LoadChannelData()
            End If
        End If
    End Sub
	
    Private Sub frmCalibration_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' Closing goes through FormClosing, so unsaved edits still trigger the save prompt.
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Least-squares line through slots 0 to MaxBitPosition, using slope = (nΣxy − ΣxΣy) / (nΣx² −
    ''' (Σx)²) and intercept = mean Y − slope × mean X. Example: points (0, 0) and (4095, 100) give
    ''' slope 100/4095 ≈ 0.02442 and intercept 0.
    ''' </summary>
    Public Sub LinearRegression()
        Dim xvalue, yvalue As Single
        Dim dxsum, dxysum, dysum, dx2sum As Double
        Dim count, limit As Integer
        Dim xAvg, yAvg, deno As Double

        On Error GoTo L0
        ' get number of points to be calibrated as MaxBitPosition contains the offset for the next position
        limit = ChannelCal(CurrentChannel).MaxBitPosition + 1
        ' get the sums for the X & Y points
        For count = 0 To limit - 1
            xvalue = ChannelCal(CurrentChannel).bv(count)
            yvalue = ChannelCal(CurrentChannel).cv(count)
            dxsum = dxsum + xvalue
            dysum = dysum + yvalue
            dx2sum = dx2sum + xvalue ^ 2
            dxysum = dxysum + (xvalue * yvalue)
        Next count
        xAvg = dxsum / limit
        yAvg = dysum / limit
        deno = (dx2sum * limit) - dxsum ^ 2
        ' The denominator is zero when all X are equal, or when there is only one point; slope is
        ' then 0 and the line is flat at the mean Y.
        If deno > 0 Then
            ChannelCal(CurrentChannel).Slope = ((dxysum * limit) - (dxsum * dysum)) / deno
        Else
            ChannelCal(CurrentChannel).Slope = 0
        End If
        ChannelCal(CurrentChannel).Intercept = yAvg - (ChannelCal(CurrentChannel).Slope * xAvg)
        ' Correlation is shown only in the graph label; with a Y sum of zero or below it is set to
        ' 0 instead of being divided.
        If dysum > 0 Then
            Correlation = (dxsum / dysum) * ChannelCal(CurrentChannel).Slope
        Else
            Correlation = 0
        End If
        Exit Sub
L0:
    End Sub
    ''' <summary>
    ''' Arrays are used from index 1 to 3 only; after back substitution ZArray(1) is c, ZArray(2) is
    ''' b and ZArray(3) is a. The elimination divides by the diagonal without swapping rows, so any
    ''' arithmetic error jumps to L0 and leaves the stored coefficients as they were.
    ''' </summary>
    Public Sub PolynomialRegression()
        Dim sumX, sumX2Y, sumX3, sumX4, sumX2, sumXY, sumY As Double
        Dim xValue, yValue As Single
        Dim xArray(3, 3) As Double
        Dim yArray(3) As Double
        Dim factor As Double
        Dim xi, yi, zi As Integer
        Dim limit As Integer
        Dim total As Double
        Dim ZArray(3) As Single

        On Error GoTo L0

        ' This routine will perform a polynomial regression analysis to return constants a, b and c used
        ' to fit a parabola to the set of points (XValue, YValue):
        '
        ' Y = ax^2 + bx + c
        '
        ' The algorithm works by setting up matrix equations with the following structure:
        '
        '        | c |   | R |
        ' [X] * | b | = | S |
        '        | a |   | T |
        '
        ' The known set of points is first used to complete the [X] and (R, S, T) matrices.
        ' Then, a transformation (Gauss algorithm) is performed on [X] that makes it uppper-triangular.
        '
        ' The results in matrix [X]
        '        x11 x12 x13 | R1
        '        0   x22 x23 | R2
        '        0   0   x33 | R3
        '
        ' The matrix equation is back substituted to evaluate constants a, b & c

        ' get number of points to be calibrated as MaxBitPosition contains the offset for the next position
        limit = ChannelCal(CurrentChannel).MaxBitPosition + 1

        ' Compute the data for matrices [X] and (R, S, T)
        If limit > 2 Then
            ' Builds the sums for the normal equations of y = a·x² + b·x + c over every used slot;
            ' at least three points are needed, otherwise all three coefficients are set to 0 and
            ' the graph is flat at 0.
            For xi = 0 To limit - 1
                xValue = ChannelCal(CurrentChannel).bv(xi)
                yValue = ChannelCal(CurrentChannel).cv(xi)
                sumX = sumX + xValue
                sumY = sumY + yValue
                sumX2 = sumX2 + (xValue ^ 2)
                sumX3 = sumX3 + (xValue ^ 3)
                sumX4 = sumX4 + (xValue ^ 4)
                sumXY = sumXY + (xValue * yValue)
                sumX2Y = sumX2Y + ((xValue ^ 2) * yValue)
            Next xi

            yArray(1) = sumY
            yArray(2) = sumXY
            yArray(3) = sumX2Y
            ' The matrix is symmetric, so its row and column order does not change the result.
            xArray(1, 1) = limit
            xArray(2, 1) = sumX
            xArray(3, 1) = sumX2
            xArray(1, 2) = sumX
            xArray(2, 2) = sumX2
            xArray(3, 2) = sumX3
            xArray(1, 3) = sumX2
            xArray(2, 3) = sumX3
            xArray(3, 3) = sumX4

            ' Perform the Gauss elimination algorithm
            For zi = 1 To 2
                For xi = zi + 1 To 3
                    ' Each pass subtracts a multiple of pivot row zi from the rows below it,
                    ' zeroing column zi under the diagonal, and applies the same step to the
                    ' right-hand side.
                    factor = xArray(xi, zi) / xArray(zi, zi)
                    For yi = zi + 1 To 3
                        xArray(xi, yi) = xArray(xi, yi) - (factor * xArray(zi, yi))
                    Next yi
                    yArray(xi) = yArray(xi) - (factor * yArray(zi))
                Next xi
            Next zi

            ' Now, back substitute to get coefficients a, b & c
            ZArray(3) = yArray(3) / xArray(3, 3)
            ' Solves from the bottom row up: a comes first, then b uses a, then c uses both.
            For xi = 2 To 1 Step -1
                total = 0
                For yi = xi + 1 To 3
                    total = total + (xArray(xi, yi) * ZArray(yi))
                Next yi
                ZArray(xi) = (yArray(xi) - total) / xArray(xi, xi)
            Next xi
        Else
            ZArray(1) = 0
            ZArray(2) = 0
            ZArray(3) = 0
        End If

        ' Transfer the values to the Calibration array
        ChannelCal(CurrentChannel).Intercept = ZArray(1)
        ChannelCal(CurrentChannel).Slope = ZArray(2)
        ChannelCal(CurrentChannel).Quadratic = ZArray(3)

        Exit Sub
L0:
    End Sub
	
    ''' <summary>
    ''' The caller passes the channel to open in the shared NumericValue before showing the form.
    ''' The Manual ADC and millivolt choices are restored from the user's saved settings.
    ''' </summary>
    Private Sub frmCalibration_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Timer2.Enabled = True

        CurrentChannel = NumericValue

        SelectedChannel = CurrentChannel
        ManualADC = CBool(GetSetting("Power to Win 9.0\Setup", "UserOptions", "ManualADC", CStr(False)))
        If ManualADC Then mnuManualADC.Checked = True
        mVoltsDisplay = CBool(GetSetting("Power to Win 9.0\Setup", "UserOptions", "mVoltsDisplay", CStr(False)))
        If mVoltsDisplay Then mnumVolts.Checked = True

        mnuQuadratic.Text = "y = ax" & Chr(178) & " + bx + c"

        LoadChannelData()
        ' Loading the table does not count as an edit, so the form starts clean and ChannelChanged
        ' starts false until the user saves.
        BoolDirty = False
        ChannelChanged = False
        CalDoNotWarn = False

    End Sub
    ''' <summary>
    ''' Central refresh called after every change. It keeps SelectedChannel equal to CurrentChannel,
    ''' recounts the used slots, rebuilds the list or the scale/offset boxes, redraws the graph and
    ''' syncs the mode menus. Any error jumps to L2 and skips the remaining steps silently.
    ''' </summary>
    Sub LoadChannelData()
        On Error GoTo L2

        SelectedChannel = CurrentChannel

        Dim ctr As Short
        Dim itmX As System.Windows.Forms.ListViewItem

        Me.Text = "Calibration : " & RTrim(tmpChannel(CurrentChannel).Label) & " - ID(" & Format$(CurrentChannel, "000") & ")"

        txtChannel.Text = RTrim(tmpChannel(CurrentChannel).Label)

        ' Scale/offset mode moves the point list off-screen to x = -200 and brings the
        ' scale/offset frame into view; the other modes do the reverse.
        If ChannelCal(CurrentChannel).CalType = 8 Then
            lvwCalibration.Left = -200
            fraScale.Left = 8
            txtScale.Text = CStr(ChannelCal(CurrentChannel).Slope)
            txtOffset.Text = CStr(ChannelCal(CurrentChannel).Intercept)
        Else
            lvwCalibration.Left = 8
            fraScale.Left = -200
            lvwCalibration.Items.Clear()

            ' Configure default selected item pointer
            SelectedValue = 0

            GetMaxBitPosition()
            For ctr = 0 To MaxBitPosition
                itmX = lvwCalibration.Items.Add("")
                itmX.Text = Format$(ChannelCal(CurrentChannel).bv(ctr), "0")
                ' The Tag holds the slot index, so a selected row maps back to its ChannelCal slot
                ' even after the rows are re-sorted.
                itmX.Tag = ctr 'Add Index instead of key because of sort
                itmX.SubItems.Add(FormatDecimal(ChannelCal(CurrentChannel).cv(ctr)))
            Next ctr
        End If

        stbCal.Items(0).Text = "ID : " & Format$(CurrentChannel, "000")
        stbCal.Items(3).Text = "Offset : " & FormatDecimal(ChannelCal(CurrentChannel).Offset)

        ' Draw calibration graph
        DrawCalGraph()

        mnuInterpolation.Checked = False
        mnuLinear.Checked = False
        mnuQuadratic.Checked = False
        mnuTableHold.Checked = False
        mnuScaleOffset.Checked = False
        Select Case ChannelCal(CurrentChannel).CalType
            Case 0
                mnuInterpolation.Checked = True
                stbCal.Items(4).Text = mnuInterpolation.Text
            Case 1
                mnuLinear.Checked = True
                stbCal.Items(4).Text = mnuLinear.Text
            Case 2
                mnuQuadratic.Checked = True
                stbCal.Items(4).Text = mnuQuadratic.Text
            Case 4
                mnuTableHold.Checked = True
                stbCal.Items(4).Text = mnuTableHold.Text
            Case 8
                'Scale/Offset
                mnuScaleOffset.Checked = True
                stbCal.Items(4).Text = mnuScaleOffset.Text
        End Select

        If SecurityLevel < 1 And CurrentChannel = 2 Then
            Exit Sub
        End If

        Exit Sub
L2:
    End Sub
    Private Sub frmCalibration_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason


        ' The answer is passed back through the shared ChannelChanged flag; when nothing is dirty,
        ' the flag keeps whatever value the save or exit menus set.
        If BoolDirty = True Then
            If MsgBox("Save Calibration Changes ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Save Calibration") = MsgBoxResult.Yes Then ChannelChanged = True Else ChannelChanged = False
        End If

        ' The Manual ADC and millivolt choices are saved on every close, whether or not
        ' calibration changes are kept.
        SaveSetting("Power to Win 9.0\Setup", "UserOptions", "ManualADC", CStr(ManualADC))
        SaveSetting("Power to Win 9.0\Setup", "UserOptions", "mVoltsDisplay", CStr(mVoltsDisplay))

        Timer1.Enabled = False
        Timer2.Enabled = False

        eventArgs.Cancel = Cancel
    End Sub
    Private Sub lvwCalibration_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwCalibration.DoubleClick
        EditCalValue()
    End Sub
    Private Sub lvwCalibration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwCalibration.SelectedIndexChanged
        Dim X As Short

        ' Keep track of currently selected ListView cal entry
        For X = 0 To lvwCalibration.Items.Count - 1
            If lvwCalibration.Items(X).Selected Then
                SelectedValue = lvwCalibration.Items(X).Tag
                Exit For
            End If
        Next
    End Sub

    Private Sub lvwCalibration_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwCalibration.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' Insert or Space adds a point, Enter edits the selected one and Delete removes it,
            ' the same actions as the Edit menu.
            Case System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Space
                InsertCalValue()
            Case System.Windows.Forms.Keys.Enter
                EditCalValue()
            Case System.Windows.Forms.Keys.Delete
                DeleteCalValue()
            Case Else
                'Do Nothing
        End Select
    End Sub
    Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub
    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Opens the help file through the HTML Help interface using the form's window handle.
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)
    End Sub
    Sub mnuClearOffsets_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClearOffsets.Click
        ClearAllOffsets()
    End Sub
    Sub mnuCopyCalibration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyCalibration.Click
        Dim Maxctr As Short
        Dim CopyString As String

        My.Computer.Clipboard.Clear()

        CopyString = ""
        ' Writes one line per used slot in the form X, tab, Y, CR LF; Str adds a leading space to
        ' non-negative numbers, and the paste parser's Val ignores it.
        For Maxctr = 0 To MaxBitPosition
            CopyString = CopyString & Str(ChannelCal(CurrentChannel).bv(Maxctr)) & vbTab & Str(ChannelCal(CurrentChannel).cv(Maxctr)) & vbCrLf
        Next
        My.Computer.Clipboard.SetText(CopyString)

        mnuPasteCalibration.Enabled = True

    End Sub
    Sub mnuDeleteCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteCal.Click
        DeleteCalValue()
    End Sub
    Sub mnuEditValue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditValue.Click
        EditCalValue()
    End Sub
    Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ChannelChanged = False
        Me.Close()
    End Sub
    Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click
        Dim Maxctr As Short


        ' frmImportCals reports the chosen library entry through the shared LibraryChannel, with
        ' -1 meaning none was chosen.
        If frmImportCals.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If LibraryChannel <> -1 Then
                For Maxctr = 0 To ImportData(LibraryChannel).Count - 1
                    ChannelCal(CurrentChannel).bv(Maxctr) = ImportData(LibraryChannel).bv(Maxctr)
                    ChannelCal(CurrentChannel).cv(Maxctr) = ImportData(LibraryChannel).cv(Maxctr)
                Next
                ' Zeroes the slots after the imported rows up to 12 so no old points survive, then
                ' adopts the library entry's mode.
                For Maxctr = ImportData(LibraryChannel).Count To 12
                    ChannelCal(CurrentChannel).bv(Maxctr) = 0
                    ChannelCal(CurrentChannel).cv(Maxctr) = 0
                Next
                ChannelCal(CurrentChannel).CalType = ImportData(LibraryChannel).Type

                LoadChannelData()
                BoolDirty = True
            End If
        End If

    End Sub
    Sub mnuInsertValue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertValue.Click
        InsertCalValue()
    End Sub
    ''' <summary>
    ''' Works like EditCalValue, but both prompts start at 0, and the new pair is appended rather
    ''' than overwriting the selected slot.
    ''' </summary>
    Sub InsertCalValue()

        NumericValue = 0
        NumericText = "Enter Y Value (Units)"
        If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            cv = NumericValue
            If ChannelValue <> -1 And Not ManualADC Then
                bv = DataBuffer(CurrentChannel)
                InsertValues()
            Else
                NumericValue = 0
                NumericText = "Enter X Value (Bits)"
                If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    bv = NumericValue
                    InsertValues()
                End If
            End If
        End If
    End Sub
    Sub InsertValues()
        If bv < 0 Then bv = 0
        If bv > 4095 Then bv = 4095
        ' A full table (last slot 12) ignores the new pair, although the form is still marked
        ' dirty and reloaded. Otherwise the pair goes into the next free slot and the sort moves
        ' it into X order.
        If MaxBitPosition < 12 Then
            ChannelCal(CurrentChannel).bv(MaxBitPosition + 1) = bv
            ChannelCal(CurrentChannel).cv(MaxBitPosition + 1) = cv
            MaxBitPosition = MaxBitPosition + 1
            ShuffleCalValues()
        End If

        BoolDirty = True
        LoadChannelData()
    End Sub
    ''' <summary>
    ''' Manual ADC makes the X prompts always appear, shows "Manual ADC" in the status bar, and
    ''' skips the connected-unit check in Timer2.
    ''' </summary>
    Sub mnuManualADC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManualADC.Click
        If ManualADC Then
            ManualADC = False
            mnuManualADC.Checked = False
        Else
            ManualADC = True
            mnuManualADC.Checked = True
        End If
    End Sub
    Sub mnumVolts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumVolts.Click
        If mVoltsDisplay Then
            mVoltsDisplay = False
            mnumVolts.Checked = False
        Else
            mVoltsDisplay = True
            mnumVolts.Checked = True
        End If

        ' Only the X axis labels change; points are still placed by their bit values.
        DrawCalGraph()


    End Sub
    Sub mnuNextChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNextChannel.Click
        Dim ctr As Short

        ' Moves to the next enabled channel above the current one; at the last enabled channel
        ' nothing changes.
        For ctr = CurrentChannel + 1 To 63
            If tmpChannel(ctr).Enabled Then
                CurrentChannel = ctr
                LoadChannelData()
                Exit Sub
            End If
        Next ctr
    End Sub
    Sub mnuOffset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOffset.Click
        NumericValue = ChannelCal(CurrentChannel).Offset
        NumericText = "Enter Offset (Units)"
        If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ChannelCal(CurrentChannel).Offset = NumericValue
            stbCal.Items(3).Text = "Offset : " & FormatDecimal(ChannelCal(CurrentChannel).Offset)
            ' Set bDirty
            BoolDirty = True
        End If
    End Sub
    Sub mnuParameters_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuParameters.Click
        ' frmCalEdit reads the channel from SelectedChannel and reports through the shared
        ' ReturnValue whether the parameters changed.
        SelectedChannel = CurrentChannel
        frmCalEdit.ShowDialog()
        If ReturnValue Then
            ' Refresh channel parameters
            BoolDirty = True
            LoadChannelData()
        End If
    End Sub
    Sub mnuPasteCalibration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPasteCalibration.Click
        On Error GoTo L0

        Dim sTmp As String
        Dim p As Short
        Dim pEnd As Short
        Dim pData As Short

        ' Expects the Copy Calibration layout: one X, tab, Y row per line, ending in CR. Trimming
        ' removes only spaces, so a trailing CR LF survives.
        sTmp = My.Computer.Clipboard.GetText()
        sTmp = RTrim(LTrim(sTmp))

        ' Add terminating carriage return if missing
        p = Len(sTmp) - 1
        ' Checks for a CR in the second-to-last position, which is where it sits when the text
        ' ends in CR LF; otherwise a CR is appended so the last row is terminated. Text shorter
        ' than two characters makes p less than 1, InStr raises an error, and L0 exits without
        ' changing the table.
        If InStr(p, sTmp, vbCr) <> p Then sTmp = sTmp & vbCr

        ' Parse string until CR is detected or MaxBitPosition = 12
        p = 1
        pData = 0
        If InStr(1, sTmp, vbCr) > 0 Then
            ' For each row, X runs up to the first tab or CR and Y runs from there to the next CR.
            ' The LF that starts the following row is skipped by Val. Example:
            ' "100<tab>2.5<CR><LF>" gives X = 100 and Y = 2.5.
            Do
                ' Find end of bv
                pEnd = GetDelimiterPosition(p, sTmp)
                ' Parse out bv
                If pEnd > 0 Then
                    ChannelCal(CurrentChannel).bv(pData) = Val(Mid(sTmp, p, pEnd - p))
                    p = pEnd + 1
                    ' Check for next cr
                    pEnd = InStr(p, sTmp, vbCr)
                    ' Parse out cv
                    ChannelCal(CurrentChannel).cv(pData) = Val(Mid(sTmp, p, pEnd - p))
                    p = pEnd + 1

                    ' Keep track of Cal value index
                    pData = pData + 1

                    ' Check for exit
                    If pData > 12 Then Exit Do
                Else
                    Exit Do
                End If
            Loop
        End If

        ' Clear the slots after the last pasted row
        Do While pData <= 12
            ChannelCal(CurrentChannel).bv(pData) = 0
            ChannelCal(CurrentChannel).cv(pData) = 0
            pData = pData + 1
        Loop

        ' Reload data
        LoadChannelData()

        ' Indicate data modification
        BoolDirty = True
        Exit Sub
L0:
    End Sub
    Sub mnuPreviousChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreviousChannel.Click
        Dim ctr As Short

        ' Moves to the nearest enabled channel below the current one; at the first enabled channel
        ' nothing changes.
        For ctr = CurrentChannel - 1 To 0 Step -1
            If tmpChannel(ctr).Enabled Then
                CurrentChannel = ctr
                LoadChannelData()
                Exit Sub
            End If
        Next ctr
    End Sub
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Take screenshot of the calibration graph and send output to printer

        Dim sz As Size = picCalGraph.Size
        ' Copies the graph's on-screen pixels into memoryImage, which PrintPage then draws at the
        ' page origin; the previous capture is disposed first.
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(sz.Width, sz.Height)
        Dim g As Graphics = Graphics.FromImage(memoryImage)
        g.CopyFromScreen(picCalGraph.PointToScreen(Point.Empty), Point.Empty, sz)
        PrintDocument1.Print()

        g.Dispose()
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    Sub mnuPrintSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintSetup.Click
        ' Gives the main form's page setup dialog fresh default page and printer settings each
        ' time it opens.
        frmMDIForm.PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        frmMDIForm.PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        If frmMDIForm.PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        End If
    End Sub
    Sub mnuSaveChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveChanges.Click
        ' Clearing the dirty flag stops FormClosing from asking again, and ChannelChanged = True
        ' tells the caller to keep the edits.
        BoolDirty = False
        ChannelChanged = True
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If USBConnected Then
            stbCal.Items(5).Text = "Connected"
            ChannelValue = DataBuffer(CurrentChannel)
        Else
            stbCal.Items(5).Text = "Not Connected"
            ChannelValue = -1
        End If
        stbCal.Items(1).Text = "Bits : " & CStr(ChannelValue)
        ' Converts bits to millivolts on a 5000 mV, 4096-step scale. Example: 2048 bits shows 2500
        ' mV; while disconnected, -1 shows as "-1".
        stbCal.Items(2).Text = "mV : " & Format$((ChannelValue / 4096) * 5000, "0")

        If ManualADC Then
            stbCal.Items(5).Text = "Manual ADC"
        End If

    End Sub
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Dim i As Short


        If USBConnected Then

            ' Setup Alert Message Box
            Alert.Caption = "Calibration"
            Alert.Label = "WARNING : The active USB connection and Current Car do not match !"

            ' Disable Timer2
            Timer2.Enabled = False

            ChannelValue = DataBuffer(CurrentChannel)

            ' Carry out current/active car lcu/usb connection check
            If ManualADC = False Then ' Manual ADC allows calibration of disconnected car
                If CalDoNotWarn = False Then ' Check permanent inhibit

                    ' Only valid LCUs 1 - n
                    For i = 0 To 9
                        ' Compares the connected unit's serial with the ones saved for cars 1 to
                        ' 10; a match at index i means car i + 1, and the warning appears only if
                        ' that is not the current car. A missing setting reads as "0".
                        If CDbl(GetSetting("Power to Win 9.0\Setup\LCUs", "Serial" & CStr(i + 1), "Serial", "0")) = CurrentLCU Then
                            ' we have a match
                            If (i + 1) <> CurrentCar Then
                                frmAlert.ShowDialog()
                                If Alert.DontAsk Then
                                    ' Permanent Disable
                                    CalDoNotWarn = True
                                End If
                            End If
                            GoTo EnableTimer
                        End If
                    Next i

                    ' No matching LCU found
                    frmAlert.ShowDialog()
                    ' Reached when no saved serial matches; ticking "don't ask" sets CalDoNotWarn,
                    ' which silences both warnings until the form is closed.
                    If Alert.DontAsk Then
                        ' Permanent Disable
                        CalDoNotWarn = True
                    End If

                End If
            End If

        End If

EnableTimer:
        ' Enable Timer2
        Timer2.Enabled = True
    End Sub
    Private Sub txtOffset_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOffset.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' Val reads the leading number and gives 0 for non-numeric text; every commit
                ' marks the form dirty and redraws, even when the value is unchanged.
                ChannelCal(CurrentChannel).Intercept = Val(txtOffset.Text)
                BoolDirty = True
                LoadChannelData()
            Case Else

        End Select
    End Sub
    Private Sub txtOffset_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOffset.Leave
        ' Validate edit text boxs

        ChannelCal(CurrentChannel).Intercept = Val(txtOffset.Text)
        BoolDirty = True
        LoadChannelData()
    End Sub
    Private Sub txtScale_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtScale.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' The scale box writes Slope, the coefficient that the scale/offset mode draws
                ' with.
                ChannelCal(CurrentChannel).Slope = Val(txtScale.Text)
                BoolDirty = True
                LoadChannelData()
            Case Else

        End Select


    End Sub
    Private Sub txtscale_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScale.Leave
        ChannelCal(CurrentChannel).Slope = Val(txtScale.Text)
        BoolDirty = True
        LoadChannelData()
    End Sub

    Private Sub mnuInterpolation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInterpolation.Click
        ' Each mode menu stores its code (0, 1, 2, 4 or 8) and reloads, which redraws the graph
        ' and moves the menu check mark.
        ChannelCal(CurrentChannel).CalType = 0
        LoadChannelData()
        BoolDirty = True
    End Sub

    Private Sub mnuLinear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLinear.Click
        ChannelCal(CurrentChannel).CalType = 1
        LoadChannelData()
        BoolDirty = True
    End Sub

    Private Sub mnuQuadratic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuadratic.Click
        ChannelCal(CurrentChannel).CalType = 2
        LoadChannelData()
        BoolDirty = True
    End Sub

    Private Sub mnuTableHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTableHold.Click
        ChannelCal(CurrentChannel).CalType = 4
        LoadChannelData()
        BoolDirty = True
    End Sub

    Private Sub mnuScaleOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScaleOffset.Click
        ChannelCal(CurrentChannel).CalType = 8
        LoadChannelData()
        BoolDirty = True
    End Sub

    Private Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening
        ' Check for text on clipboard
        If My.Computer.Clipboard.ContainsText Then
            mnuPasteCalibration.Enabled = True
        Else
            mnuPasteCalibration.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the position of whichever comes first from p, CR or tab. Example:
    ''' "100&lt;tab&gt;2&lt;CR&gt;" from 1 gives 4. With no tab left it returns the CR position, or
    ''' 0 if there is none; with a tab but no CR left it also returns 0, which ends the paste loop.
    ''' </summary>
    Function GetDelimiterPosition(ByVal p As Integer, ByVal txt As String) As Integer

        Dim crPos As Integer
        Dim tabPos As Integer


        crPos = InStr(p, txt, vbCr)
        tabPos = InStr(p, txt, vbTab)
        If tabPos = 0 Then Return crPos

        If crPos < tabPos Then
            Return crPos
        Else
            Return tabPos
        End If

    End Function

End Class
