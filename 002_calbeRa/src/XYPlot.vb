' Renders an X-versus-Y chart into an off-screen bitmap and swaps it into the graph picture box.
' Each displayed channel of every loaded lap of every visible file is plotted against that file's
' X channel, and the routine then adds axes, optional least-squares line or quadratic fits, and a
' datum marker. DrawXYPlot drives the whole sequence: it builds the readout labels, calibrates
' data, calls DoXYPlot and the axis routines, then runs the two regression routines before
' replacing the image. Module fields carry state between calls: the fit coefficients written by
' the regression routines are read later by ShowXYData, and DatumX/DatumY come from
' DrawDatumPoint. Every routine maps data to pixels within the same frame, inset 50 pixels left
' and right and 35 pixels top and bottom.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Module XYPlot
    Dim sv As Single
    ''' <summary>
    ''' Sample stride set by DoXYPlot to thin long sweeps; DrawBottomAxis declares its own local
    ''' Inc, which hides this field.
    ''' </summary>
    Dim Inc As Integer
    ''' <summary>
    ''' Pixels per calibrated X unit, as used in the mapping 50 + (value - lower scale) * XInc;
    ''' PolynomialRegression uses local copies, so only DoXYPlot and LinearRegression change these
    ''' two fields.
    ''' </summary>
    Dim XInc As Single
    Dim YInc As Single
    ''' <summary>
    ''' Sample window of the last DoXYPlot call; the regression routines compute their own local
    ''' windows under the same names.
    ''' </summary>
    Dim StartSample As Integer
    Dim EndSample As Integer
    ''' <summary>
    ''' Least-squares line coefficients from LinearRegression; ShowXYData reads them to give the
    ''' fitted Y at the cursor.
    ''' </summary>
    Dim Slope As Single
    Dim Intercept As Single
    ''' <summary>
    ''' Written by whichever regression routine ran last, so the quadratic value replaces the linear
    ''' one when both fits are enabled.
    ''' </summary>
    Dim Correlation As Single
    ''' <summary>
    ''' Fit-line endpoints; they start in data units and are overwritten with pixel coordinates
    ''' before drawing.
    ''' </summary>
    Dim X1 As Single
    Dim X2 As Single
    Dim Y1 As Single
    Dim Y2 As Single
    ''' <summary>
    ''' Quadratic coefficients for Y = Xc3*X^2 + Xc2*X + Xc1, filled by PolynomialRegression and
    ''' read by ShowXYData.
    ''' </summary>
    Dim Xc1 As Single
    Dim Xc2 As Single
    Dim Xc3 As Single
    Dim SaveX1 As Long
    Dim SaveX2 As Long
    ''' <summary>
    ''' Pixel position of the datum cross, set by DrawDatumPoint and turned back into data values by
    ''' ShowXYData.
    ''' </summary>
    Dim DatumX As Short
    Dim DatumY As Short

    ''' <summary>
    ''' Any runtime error jumps to DrawXYErr and leaves without replacing the picture box image, so
    ''' the previous plot stays visible.
    ''' </summary>
    Sub DrawXYPlot()
        '-------------------------------------------------------------------------
        ' Subroutine  : DrawXYPlot
        '
        ' Description : Draws a plot of all data from the active channel and
        '               compares it to all data collected on the AxisXY channel
        '
        ' Parameters  : None
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo DrawXYErr

        Dim g As Graphics
        Dim l, ch As Short
        Dim ThisGraph As Bitmap

        ' Variable l holds the selected tab index first and is then reused as the file-slot
        ' counter in the loop below.
        l = frmMDIForm.tabGraphs.SelectedIndex
        ' AxisXYPlot is looked up for the current file here so the title names the selected X
        ' channel; it is set again for each file further down.
        AxisXYPlot = FindChannelIndex(FID, CID, AxisXYChannel)
        ' When the X channel is not found in the current file, channel 0 is used, so the tab title
        ' falls back to the first channel's label.
        If AxisXYPlot = -1 Then AxisXYPlot = 0
        frmMDIForm.tabGraphs.TabPages(l).Text = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & " vs " & RTrim(Folder(FID).File(CID).Channel(AxisXYPlot).Label)
        CurrentPlot = 2

        ' Drawing goes to a bitmap the size of the picture box, so the visible image changes in
        ' one step once everything is drawn.
        ThisGraph = New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
        g = Graphics.FromImage(ThisGraph)
        g.Clear(BackgroundColor)

        'set the channel name labels for the XY data panel
        LoadDataLabels()

        ' DoXYPlot draws the X vs Y plot on the picture box
        For l = 0 To 15

            ' The loop covers file slots 0 to 15; slots that are not loaded or are marked hidden
            ' are skipped entirely.
            If Folder(FID).File(l).FileLoaded And Not Folder(FID).File(l).OutingHidden Then

                ' Each file looks up its own X channel index and stores it on the file, because
                ' channel numbering can differ between files.
                AxisXYPlot = FindChannelIndex(FID, l, AxisXYChannel)
                If AxisXYPlot = -1 Then AxisXYPlot = 0
                Folder(FID).File(l).AxisXYPlot = AxisXYPlot

                For lap As Short = 0 To Folder(FID).File(l).LapCount - 1
                    If Folder(FID).File(l).LapData(lap).Loaded Then
                        For ch = 0 To Folder(FID).File(l).TotalChannels - 1
                            If Folder(FID).File(l).LapData(lap).Channel(ch).Displayed Then
                                'converts raw data to calibrated values
                                CalibrateChannel(l, lap, ch)   'convert the data 
                                ' The X channel is calibrated along with each displayed Y channel
                                ' because DoXYPlot reads the X channel's CalData as well.
                                CalibrateChannel(l, lap, AxisXYPlot)   'convert the data 
                                DoXYPlot(l, lap, ch, g)
                                DrawTileAxis(l, lap, ch, g)
                            End If
                        Next ch
                    End If
                Next lap

            End If

        Next l

        ' Restores the current file's X channel, since the loop left AxisXYPlot set for the last
        ' file drawn, and the axis and regression routines index with CID.
        AxisXYPlot = Folder(FID).File(CID).AxisXYPlot
        DrawBottomAxis(g)
        ' In tiled mode the left and right axes are skipped, because DrawTileAxis has already
        ' drawn per-tile axes inside the loop.
        If TileGraphs = False Then
            DrawLeftAxis(g)
            DrawRightAxis(g)
        End If

        ' The regression routines also check their own XYLineFit and XYCurveFit flags, so calling
        ' them here draws nothing unless a fit is switched on.
        If AxisXYPlot > -1 Then
            LinearRegression(g)
            PolynomialRegression(g)
        End If

        ' The datum is drawn last so that it sits on top of the traces and any fit lines.
        DrawDatumPoint(g)
        g.Dispose()

        ' The picture box gets a copy of the bitmap before the working bitmap is disposed, and the
        ' old image is disposed only after it has been replaced, so the box never shows a disposed
        ' image.
        Dim OldImage As Image = frmMDIForm.picGraph.Image
        frmMDIForm.picGraph.Image = New Bitmap(ThisGraph)
        ThisGraph.Dispose()
        If OldImage IsNot Nothing Then OldImage.Dispose()

        Exit Sub

DrawXYErr:

    End Sub

    ''' <summary>
    ''' Maps each sample pair (X channel value, Y channel value) to a pixel, clamps it into the plot
    ''' frame and draws the points in the lap/channel colour.
    ''' </summary>
    Sub DoXYPlot(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByRef g As Graphics)
        '-------------------------------------------------------------------------
        ' Subroutine  : DoXYPlot
        '
        ' Description : Plots the data for the AxisXY and active channels
        '
        ' Parameters  : ID  - The file index
        '               lap - The lap index
        '               ch  - The channel plotted on the Y axis
        '               g   - The graphics context
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo DoXYErr

        Dim PixelColor As Color
        Dim PixelPen As Pen
        Dim Samples As Integer
        Dim i, index, EndData As Integer
        Dim yOffset As Integer
        Dim ratio As Single
        Dim Xp, Yp As Single
        Dim plotbottom As Integer
        Dim PPoint() As Point

        'find the sample at the start of the sweep
        StartSample = Int(Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(AxisXYPlot).Frequency)

        'find the sample at the end of the sweep
        EndSample = CInt(Folder(FID).File(ID).EndTime * Folder(FID).File(ID).Channel(AxisXYPlot).Frequency - 1)
        ' StartSample truncates StartTime * frequency, while EndSample rounds EndTime * frequency
        ' - 1; for example 2.5 s to 12 s at 100 Hz gives samples 250 to 1199 and Samples = 949.
        ' Samples is taken before EndSample is clamped.
        Samples = EndSample - StartSample

        EndData = UBound(Folder(FID).File(ID).LapData(lap).Channel(AxisXYPlot).CalData, 1)
        ' Keeps the loop inside the X channel's calibrated data when the sweep extends past the
        ' end of the recording.
        If EndSample > EndData Then EndSample = EndData

        ' Converts an X-sample index into a Y-sample index when the two channels use different
        ' rates; for example Y at 50 Hz against X at 100 Hz gives 0.5, so X sample 400 pairs with
        ' Y sample 200.
        ratio = Folder(FID).File(ID).Channel(ch).Frequency / Folder(FID).File(ID).Channel(AxisXYPlot).Frequency

        ' Long sweeps are thinned to about 2000 points. Assigning to Integer rounds to even, so
        ' 9000 samples give 4.5, which becomes a stride of 4 and about 2250 points.
        If Samples < 2000 Then
            Inc = 1
        Else
            Inc = Samples / 2000
        End If

        ' The array has Samples + 1 slots, enough for a stride of 1 over the unclamped range;
        ' index counts how many slots are actually filled.
        ReDim PPoint(Samples)

        ' The plot area is the picture box size minus 100 pixels wide and 70 pixels high; the
        ' returned factors are used as pixels per calibrated unit.
        XInc = SetScaleValues(ID, AxisXYPlot, frmMDIForm.picGraph.Width - 50 - 50, False)
        YInc = SetScaleValues(ID, ch, frmMDIForm.picGraph.Height - 35 - 35, True)

        ' yOffset raises the trace; in tile mode the lower clip line moves up by the same amount
        ' so each trace stays within its own tile.
        yOffset = GetYOffset(ID, lap, ch, frmMDIForm.picGraph.Height - 35 - 35)

        If TileGraphs Then
            plotbottom = frmMDIForm.picGraph.Height - 35 - yOffset
        Else
            plotbottom = frmMDIForm.picGraph.Height - 35
        End If

        For i = StartSample To EndSample Step Inc

            ' Example: lower scale 0, X value 20 and XInc 5 give pixel 50 + 20 * 5 = 150. The Y
            ' pixel is measured upward from the bottom edge, and its index i * ratio is capped at
            ' the last Y sample.
            Xp = 50 + (Folder(FID).File(ID).LapData(lap).Channel(AxisXYPlot).CalData(i) - Folder(FID).File(ID).Channel(AxisXYPlot).TimeLowerScale) * XInc
            Yp = frmMDIForm.picGraph.Height - 35 - yOffset - ((Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(Math.Min(CInt(i * ratio), UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData, 1))) - Folder(FID).File(ID).Channel(ch).TimeLowerScale) * YInc)
            ' Values outside the scale are pinned to the frame edges, so out-of-range data shows
            ' as points lying along the border.
            If Yp > plotbottom Then Yp = plotbottom
            If Yp < 35 Then Yp = 35

            If Xp > (frmMDIForm.picGraph.Width - 50) Then Xp = frmMDIForm.picGraph.Width - 50
            If Xp < 50 Then Xp = 50
            PPoint(index).X = Xp
            PPoint(index).Y = Yp
            index = index + 1
        Next i

        PixelColor = Color.FromArgb(GetColorPalette(ID, lap, ch))
        PixelPen = New Pen(PixelColor)

        ' Connected mode joins consecutive points with lines; otherwise each point is drawn as a
        ' small three-pixel plus sign.
        If XYConnected Then
            ' The loop stops at index - 2 so that i + 1 is always a filled point; with zero or one
            ' point nothing is drawn.
            For i = 0 To index - 2
                g.DrawLine(PixelPen, PPoint(i).X, PPoint(i).Y, PPoint(i + 1).X, PPoint(i + 1).Y)
            Next
        Else
            For i = 0 To index - 1
                g.DrawLine(PixelPen, PPoint(i).X - 1, PPoint(i).Y, PPoint(i).X + 1, PPoint(i).Y)
                g.DrawLine(PixelPen, PPoint(i).X, PPoint(i).Y - 1, PPoint(i).X, PPoint(i).Y + 1)
            Next
        End If
        PixelPen.Dispose()

        Exit Sub

DoXYErr:

    End Sub

    ''' <summary>
    ''' Draws 50 tick marks along the bottom edge, labelling every fifth one with the X channel
    ''' value, and writes the units text to the right of the axis.
    ''' </summary>
    Sub DrawBottomAxis(ByRef g As Graphics)
        '-------------------------------------------------------------------------
        ' Subroutine  : DrawBottomAxis
        '
        ' Description : Draws the bottom axis for the AxisXY channel
        '
        ' Parameters  : g          - The graphics context 
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo xAxisErr

        Dim sPos, Ypos As Long
        Dim Xstr, sstr As String
        Dim i, Inc As Integer
        Dim lap As Short
        Dim XRange As Single
        Dim myColor As Color
        Dim AxisFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Dim myBrush As SolidBrush
        Dim gridPen, markPen As Pen

        lap = Folder(FID).File(CID).CurrentLap
        ' Tick and label colour comes from the current file's current lap and X channel, matching
        ' that channel's palette entry.
        myColor = Color.FromArgb(GetColorPalette(CID, lap, AxisXYPlot))
        myBrush = New SolidBrush(myColor)
        markPen = New Pen(myColor)
        gridPen = New Pen(Color.LightGray)
        gridPen.DashStyle = Drawing2D.DashStyle.Dash

        If AxisXYPlot > -1 Then
            ' XRange is the data span per tick, because the X scale is divided into 50 equal
            ' steps.
            XRange = (Folder(FID).File(CID).Channel(AxisXYPlot).TimeUpperScale - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) / 50

            ' Tick spacing is an integer number of pixels; for example a width of 600 gives 500 /
            ' 50 = 10, so the last tick (i = 49) lands at pixel 540 while the axis line runs to
            ' 550.
            Inc = (frmMDIForm.picGraph.Width - 50 - 50) / 50

            For i = 0 To 49

                sPos = 50 + (i * Inc)
                Ypos = frmMDIForm.picGraph.Height - 35 + 12

                ' Every fifth tick gets a 12-pixel mark with a value label; the others get a
                ' 5-pixel mark.
                If (i Mod 5 = 0) Then

                    Xstr = LTrim(FormatDecimal(Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale + i * XRange))
                    sstr = FormatDecimal(CSng(Xstr))
                    g.DrawString(sstr, AxisFont, myBrush, sPos, Ypos)
                    g.DrawLine(markPen, sPos, frmMDIForm.picGraph.Height - 35 + 12, sPos, frmMDIForm.picGraph.Height - 35)

                    ' The grid line at the left edge is skipped so it does not draw over the
                    ' frame.
                    If VerticalGrid And sPos > 50 Then g.DrawLine(gridPen, sPos, frmMDIForm.picGraph.Height - 35, sPos, 35)
                Else
                    g.DrawLine(markPen, sPos, frmMDIForm.picGraph.Height - 35 + 5, sPos, frmMDIForm.picGraph.Height - 35)
                End If

            Next i

            g.DrawLine(markPen, 50, frmMDIForm.picGraph.Height - 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)

            ' The units text uses the Ypos left from the last loop pass, so it lines up with the
            ' tick labels.
            sPos = frmMDIForm.picGraph.Width - 50 + 12
            sstr = Folder(FID).File(CID).Channel(AxisXYPlot).Units

            g.DrawString(sstr, AxisFont, myBrush, sPos, Ypos)

        End If

        AxisFont.Dispose()
        myBrush.Dispose()
        markPen.Dispose()
        gridPen.Dispose()

        Exit Sub

xAxisErr:

    End Sub

    ''' <summary>
    ''' Rebuilds the readout panel as six caption and value-box pairs, whose value boxes ShowXYData
    ''' later finds by name.
    ''' </summary>
    Sub LoadDataLabels()
        '-------------------------------------------------------------------------
        ' Subroutine  : LoadDataLabels
        '
        ' Description : Loads the channel names into text labels 
        '
        ' Parameters  : None
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo LoadDataErr

        Const COLUMNS As Short = 1
        Const ROWS As Short = 5
        Dim j As Short
        ' The upper bound ROWS * COLUMNS = 5 gives six entries, indexed 0 to 5.
        Dim PanelLabel(ROWS * COLUMNS) As String
        Dim cLabel As System.Windows.Forms.Label
        Dim cText As System.Windows.Forms.Label
        Dim LX, LY As Integer

        PanelLabel(0) = "X - Datum"
        PanelLabel(1) = "Y - Datum"
        PanelLabel(2) = "X - Cursor"
        PanelLabel(3) = "Y - Cursor"
        PanelLabel(4) = "X - Polynomial"
        PanelLabel(5) = "Y - Polynomial"

        ' Disposing a control removes it from its parent's collection, so the loop empties the
        ' panel and releases each old label.
        Do While frmMDIForm.SplitCursor.Panel2.Controls.Count > 0
            frmMDIForm.SplitCursor.Panel2.Controls(0).Dispose()
        Loop
        frmMDIForm.SplitCursor.Panel2.Controls.Clear()

        LX = 10
        LY = 15
        ' Each pair takes 36 pixels in height: the caption, then 18 pixels lower its bordered box;
        ' the sixth box (j = 5) sits at top 213.
        For j = 0 To (ROWS * COLUMNS)

            cLabel = New System.Windows.Forms.Label
            cLabel.Left = LX
            cLabel.Top = LY
            cLabel.AutoSize = True
            cLabel.Name = "Label" + Format(j, "00")
            cLabel.Text = PanelLabel(j)
            frmMDIForm.SplitCursor.Panel2.Controls.Add(cLabel)

            LY = LY + 18

            cText = New System.Windows.Forms.Label
            cText.Left = LX
            cText.Top = LY
            ' Value boxes are named Data00 to Data05; ShowXYData fills them by matching these
            ' names, so renaming either side breaks the readout.
            cText.Name = "Data" + Format(j, "00")
            cText.BorderStyle = BorderStyle.FixedSingle
            cText.AutoSize = False
            cText.Width = 90
            cText.Height = 16
            frmMDIForm.SplitCursor.Panel2.Controls.Add(cText)

            LY = LY + 18

        Next j

        Exit Sub

LoadDataErr:

    End Sub

    ''' <summary>
    ''' Converts the datum and cursor pixel positions back to data values using the inverse of the
    ''' DoXYPlot mapping, then fills the readout boxes.
    ''' </summary>
    Sub ShowXYData(ByVal X As Integer, ByVal Y As Integer)
        '-------------------------------------------------------------------------
        ' Subroutine  : ShowXYData
        '
        ' Description : This subroutine calculates the actual XY values based
        '               on screen co-ordinates.
        '
        ' Parameters  : X - X screen position of the cursor
        '               Y - Y screen position of the cursor
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        Dim cvtXposition As Single
        Dim cvtYposition As Single
        Dim curXposition As Single
        Dim curYposition As Single
        Dim ActiveCh As Integer
        Dim lap As Integer
        Dim c As Control
        Dim sc As Single

        ActiveCh = Folder(FID).CurrentChannel
        lap = Folder(FID).File(CID).CurrentLap

        ' Example: width 600, X scale 0 to 100, DatumX 300 gives (250 * 100) / 500 + 0 = 50. The Y
        ' conversion measures upward from the bottom edge (height - 35) in the same way.
        curXposition = (((CShort(DatumX - 50) * (Folder(FID).File(CID).Channel(AxisXYPlot).TimeUpperScale - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale)) / (frmMDIForm.picGraph.Width - 50 - 50)) + Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale)
        curYposition = (((frmMDIForm.picGraph.Height - 35 - DatumY) * (Folder(FID).File(CID).Channel(ActiveCh).TimeUpperScale - Folder(FID).File(CID).Channel(ActiveCh).TimeLowerScale)) / (frmMDIForm.picGraph.Height - 35 - 35)) + Folder(FID).File(CID).Channel(ActiveCh).TimeLowerScale

        cvtXposition = ((((X - 50) * (Folder(FID).File(CID).Channel(AxisXYPlot).TimeUpperScale - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale)) / (frmMDIForm.picGraph.Width - 50 - 50)) + Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale)
        cvtYposition = (((frmMDIForm.picGraph.Height - 35 - Y) * (Folder(FID).File(CID).Channel(ActiveCh).TimeUpperScale - Folder(FID).File(CID).Channel(ActiveCh).TimeLowerScale)) / (frmMDIForm.picGraph.Height - 35 - 35)) + Folder(FID).File(CID).Channel(ActiveCh).TimeLowerScale

        If XYCurveFit Then
            ' The quadratic fit takes priority when both fit flags are set; with neither set, the
            ' fitted-value box shows 0.
            sc = Xc3 * (cvtXposition ^ 2) + Xc2 * cvtXposition + Xc1
        ElseIf XYLineFit Then
            sc = Slope * cvtXposition + Intercept
        Else
            sc = 0
        End If


        ' Data04 repeats the cursor X value, so the polynomial row pairs it with the fitted Y in
        ' Data05; every box uses the active channel's colour.
        For Each c In frmMDIForm.SplitCursor.Panel2.Controls
            Select Case c.Name
                Case Is = "Data00"
                    c.Text = FormatDPS(CID, AxisXYPlot, curXposition)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
                Case Is = "Data01"
                    c.Text = FormatDPS(CID, CShort(ActiveCh), curYposition)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
                Case Is = "Data02"
                    c.Text = FormatDPS(CID, AxisXYPlot, cvtXposition)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
                Case Is = "Data03"
                    c.Text = FormatDPS(CID, CShort(ActiveCh), cvtYposition)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
                Case Is = "Data04"
                    c.Text = FormatDPS(CID, AxisXYPlot, cvtXposition)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
                Case Is = "Data05"
                    c.Text = FormatDPS(CID, CShort(ActiveCh), sc)
                    c.ForeColor = Color.FromArgb(GetColorPalette(CID, CShort(lap), CShort(ActiveCh)))
            End Select
        Next c

    End Sub

    ''' <summary>
    ''' Draws the datum marker and records the current file's time and value as the datum.
    ''' </summary>
    Sub DrawDatumPoint(ByVal g As Graphics)
        '-------------------------------------------------------------------------
        ' Subroutine : DrawDatumPoint
        '
        ' Description : This subroutine draws the datum marker in the graph and
        '               stores the datum time and value.
        '
        ' Parameters  : g          - The graphics context 
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo DatumErr

        Dim myBrush As SolidBrush
        Dim myPen As Pen
        Dim cRect As Rectangle

        myPen = New Pen(ForegroundColor)
        myBrush = New SolidBrush(ForegroundColor)

        ' When MxPos is zero the marker goes to pixel 250,250; otherwise it goes to the stored
        ' mouse position.
        If MxPos = 0 Then
            DatumX = 250
            DatumY = 250
        Else
            DatumX = CShort(MxPos)
            DatumY = CShort(MyPos)
        End If

        ' A 20-pixel cross with a 10-pixel circle whose quarters from 0 to 90 and from 180 to 270
        ' degrees are filled.
        g.DrawLine(myPen, DatumX - 10, DatumY, DatumX + 10, DatumY)
        g.DrawLine(myPen, DatumX, DatumY - 10, DatumX, DatumY + 10)

        cRect = New Rectangle(DatumX - 5, DatumY - 5, 10, 10)
        g.DrawEllipse(myPen, cRect)
        g.FillPie(myBrush, cRect, 0, 90)
        g.FillPie(myBrush, cRect, 180, 90)
        ' Datum time and value come from the current file's CurrentTime and CurrentValue, not from
        ' the marker's pixel position.
        DatumTime = Folder(FID).File(CID).CurrentTime
        DatumValue = Folder(FID).File(CID).CurrentValue

        Exit Sub

DatumErr:

    End Sub

    ''' <summary>
    ''' Fits Y = Slope*X + Intercept over the current file's current lap, plotting the active
    ''' channel against the X channel, then draws the line clipped to the plot frame and shows the
    ''' equation.
    ''' </summary>
    Sub LinearRegression(ByRef g As Graphics)
        '-------------------------------------------------------------------------
        ' Subroutine  : LinearRegression
        '
        ' Description : This subroutine performs a linear regression from the
        '               graph coordinates X1,Y1 to X2,Y2.
        '
        ' Parameters  : g          - The graphics context 
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        ' Slope = SUM((x[i] - Sum(x)/n)(yi - Sum(y)/n)) / Sum((x[i] - Sum(x)/n)^2)
        ' where i:=1 to n, n = number of data samples.
        '
        ' Intercept =	Sum(yi)/n - (slope) * Sum(xi)/n.

        On Error GoTo LinearRegErr

        Dim p As Double
        Dim XData, YData As Single
        Dim Counter As Integer
        Dim ratio As Single
        Dim lap As Short
        Dim SX, SY As Double
        Dim SumX, SumY, SumXX, SumXY, SumScore, N_Score As Double
        Dim Samples, StartSample, EndSample As Integer
        Dim EndData As Integer
        Dim Ypos As Integer

        If XYLineFit Then

            ' EndSample here has no -1, but the loop stops at EndSample - 1, so Samples equals the
            ' number of points summed; 0 s to 10 s at 100 Hz gives samples 0 to 999 and Samples =
            ' 1000.
            StartSample = CInt(Folder(FID).File(CID).StartTime * Folder(FID).File(CID).Channel(AxisXYPlot).Frequency)
            EndSample = CInt(Folder(FID).File(CID).EndTime * Folder(FID).File(CID).Channel(AxisXYPlot).Frequency)
            EndData = UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(AxisXYPlot).CalData, 1)
            If EndSample > EndData Then EndSample = EndData
            Samples = EndSample - StartSample

            ratio = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Frequency / Folder(FID).File(CID).Channel(AxisXYPlot).Frequency
            lap = Folder(FID).File(CID).CurrentLap

            ' Y samples are paired through ratio in the same way as in DoXYPlot.
            For Counter = StartSample To EndSample - 1
                XData = Folder(FID).File(CID).LapData(lap).Channel(AxisXYPlot).CalData(Counter)
                YData = Folder(FID).File(CID).LapData(lap).Channel(Folder(FID).CurrentChannel).CalData(CInt(Counter * ratio))

                SumX = SumX + XData
                SumY = SumY + YData

                SumXX = SumXX + (XData ^ 2)
                SumXY = SumXY + (XData * YData)
            Next

            ' Slope = (n*Sxy - Sx*Sy) / (n*Sxx - Sx^2). For points (1,2), (2,4), (3,6): p = 42 -
            ' 36 = 6, Slope = (84 - 72) / 6 = 2, Intercept = 4 - 2*2 = 0. If every X is equal, p
            ' is 0 and the Double division gives Infinity or NaN rather than an error.
            SX = SumX / Samples
            SY = SumY / Samples
            p = (SumXX * Samples) - SumX ^ 2

            Slope = (((SumXY * Samples) - (SumX * SumY)) / p)
            Intercept = SY - (Slope * SX)

            ' A second pass is needed because the residuals depend on the Slope and Intercept
            ' found above.
            For Counter = StartSample To EndSample - 1
                XData = Folder(FID).File(CID).LapData(lap).Channel(AxisXYPlot).CalData(Counter)
                YData = Folder(FID).File(CID).LapData(lap).Channel(Folder(FID).CurrentChannel).CalData(CInt(Counter * ratio))

                SumScore = SumScore + ((YData - SY) ^ 2)  'total sum of squares
                N_Score = N_Score + ((YData - XData * Slope - Intercept) ^ 2)
            Next

            ' Correlation is the square root of 1 - residual/total; for example total 100 and
            ' residual 19 give 0.81, so 0.9. It is negative only when the line fits worse than the
            ' mean, not when the slope is negative.
            If SumScore > 0 Then
                SumScore = (SumScore - N_Score) / SumScore
                If SumScore > 0 Then
                    Correlation = Math.Sqrt(SumScore)
                Else
                    Correlation = -Math.Sqrt(Math.Abs(SumScore))
                End If
            Else
                Correlation = 0
            End If

            ' Scales are recomputed for the current file and active channel, because DoXYPlot last
            ' set XInc and YInc for whichever channel it drew last.
            XInc = SetScaleValues(CID, AxisXYPlot, frmMDIForm.picGraph.Width - 50 - 50, False)
            YInc = SetScaleValues(CID, Folder(FID).CurrentChannel, frmMDIForm.picGraph.Height - 35 - 35, True)

            Ypos = GetYOffset(CID, lap, Folder(FID).CurrentChannel, frmMDIForm.picGraph.Height - 35 - 35)

            ' The left end is placed at the X lower scale; if it falls below the plot bottom, it
            ' moves to where the line crosses the Y lower scale. Example: slope 2, intercept -10,
            ' both lower scales 0 give data X = 5, so pixel 50 + 5 * XInc on the bottom edge.
            X1 = Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale
            Y1 = ((Slope * X1) + Intercept)
            Y1 = (frmMDIForm.picGraph.Height - 35) - (((Y1 - Folder(FID).File(CID).Channel(CShort(Folder(FID).CurrentChannel)).TimeLowerScale) * YInc))

            If Y1 > (frmMDIForm.picGraph.Height - 35) Then
                Y1 = Folder(FID).File(CID).Channel(CShort(Folder(FID).CurrentChannel)).TimeLowerScale
                X1 = (Y1 - Intercept) / Slope
                X1 = 50 + ((X1 - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) * XInc)
                Y1 = frmMDIForm.picGraph.Height - 35
            Else
                X1 = 50
            End If


            ' The right end is placed at the X upper scale and, if it rises above the top, moves
            ' to where the line meets the Y upper scale.
            X2 = Folder(FID).File(CID).Channel(AxisXYPlot).TimeUpperScale
            Y2 = ((Slope * X2) + Intercept)
            Y2 = (frmMDIForm.picGraph.Height - 35) - ((Y2 - Folder(FID).File(CID).Channel(CShort(Folder(FID).CurrentChannel)).TimeLowerScale) * YInc)
            X2 = frmMDIForm.picGraph.Width - 50

            If Y2 < 35 Then
                Y2 = Folder(FID).File(CID).Channel(CShort(Folder(FID).CurrentChannel)).TimeUpperScale
                X2 = (Y2 - Intercept) / Slope
                X2 = 50 + ((X2 - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) * XInc)
                Y2 = 35
            End If

            ' Both ends are shifted by the tile offset, so the line stays on the same tile as the
            ' trace.
            Y1 = Y1 - Ypos
            Y2 = Y2 - Ypos

            g.DrawLine(Pens.Black, X1, Y1, X2, Y2)

            With frmMDIForm.lblStatistics
                .ForeColor = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
                .BackColor = BackgroundColor
                .Text = "Y = (" & CStr(Slope) & ")X  + " & CStr(Intercept) & Space(5) & "Correlation Coeff = " & CStr(Correlation)
            End With

        End If

        Exit Sub

LinearRegErr:

    End Sub

    Sub PolynomialRegression(ByRef g As Graphics)
        '-------------------------------------------------------------------------
        ' Subroutine  : PolynomialRegression
        '
        ' Description : This subroutine performs a least square curve fit to the
        '               data in Y = aX^2 + bX + c
        '
        ' Parameters  : g          - The graphics context 
        '
        ' Returns     : N/A
        '-------------------------------------------------------------------------

        On Error GoTo CurveFitErr

        Dim XData As Object
        Dim YData As Single
        Dim Counter, Epsilon As Integer
        Dim ratio As Single
        Dim lap As Short
        Dim SX, SY As Double
        Dim SumX, SumY, SumXX, SumXY, SumXXX, SumXXXX, SumXXY As Double
        Dim SumScore As Double
        Dim Samples, StartSample, EndSample As Integer
        Dim EndData As Integer
        Dim XPos1, Ypos1, Ypos As Integer
        Dim XInc As Single
        Dim YInc As Single
        Dim SumResidual As Double
        ' Arrays are used from index 1 to 3; index 0 is left empty so the indices match the
        ' equation numbering.
        Dim a(3, 3) As Double
        Dim b2(3) As Double
        Dim Row As Short
        Dim i, j As Integer
        Dim m As Double
        Dim Xr As Short
        Dim sum As Double
        Dim DateTimeX As Single
        Dim b(3) As Single

        If XYCurveFit Then

            ' The sample window and ratio pairing are the same as in LinearRegression.
            StartSample = CInt(Folder(FID).File(CID).StartTime * Folder(FID).File(CID).Channel(AxisXYPlot).Frequency)
            EndSample = CInt(Folder(FID).File(CID).EndTime * Folder(FID).File(CID).Channel(AxisXYPlot).Frequency)
            lap = Folder(FID).File(CID).CurrentLap
            EndData = UBound(Folder(FID).File(CID).LapData(lap).Channel(AxisXYPlot).CalData, 1)
            If EndSample > EndData Then EndSample = EndData
            Samples = EndSample - StartSample
            ratio = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Frequency / Folder(FID).File(CID).Channel(AxisXYPlot).Frequency


            ' Setup 3 X 3 normal equation matrix
            ' |          N           Sum X1         Sum X1^2     |      | Sum Y    |
            ' |        Sum X1       Sum X1^2       Sum X1^3      |  x B |  Sum XY1 |
            ' |      Sum X1^2      Sum X1^3       Sum X1^4      |      | Sum XY1^2|

            For Counter = StartSample To EndSample - 1
                ' Accumulates the power sums needed for the 3 x 3 normal equations of Y = c + bX +
                ' aX^2.
                XData = Folder(FID).File(CID).LapData(lap).Channel(AxisXYPlot).CalData(Counter)
                YData = Folder(FID).File(CID).LapData(lap).Channel(Folder(FID).CurrentChannel).CalData(CInt(Counter * ratio))

                SumX = SumX + XData
                SumY = SumY + YData

                SumXX = SumXX + (XData ^ 2)
                SumXXX = SumXXX + (XData ^ 3)
                SumXXXX = SumXXXX + (XData ^ 4)

                SumXY = SumXY + (XData * YData)
                SumXXY = SumXXY + ((XData ^ 2) * YData)

            Next

            SX = SumX / Samples
            SY = SumY / Samples

            ' Setup the right-hand side for B1, B2, B3
            b2(1) = SumY
            ' The right-hand side holds Sum Y, Sum XY and Sum X^2*Y for the three equations.
            b2(2) = SumXY
            b2(3) = SumXXY

            ' Setup the coefficient matrix
            a(1, 1) = Samples
            ' The matrix is symmetric: entry (r, c) holds the sum of X^(r + c - 2), so a(1,1) is
            ' the sample count.
            a(2, 1) = SumX
            a(3, 1) = SumXX
            a(1, 2) = SumX
            a(2, 2) = SumXX
            a(3, 2) = SumXXX
            a(1, 3) = SumXX
            a(2, 3) = SumXXX
            a(3, 3) = SumXXXX

            ' Forward elimination without row swapping. Only the columns to the right of the pivot
            ' are updated, because the entries below it are not read again; a zero pivot, such as
            ' fewer than three distinct X values, produces Infinity or NaN.
            For Row = 1 To 2
                For i = Row + 1 To 3
                    m = a(i, Row) / a(Row, Row)
                    For j = Row + 1 To 3
                        a(i, j) = a(i, j) - (m * a(Row, j))
                    Next j
                    b2(i) = b2(i) - m * b2(Row)
                Next i
            Next Row

            ' Back substitution for the coefficients

            b(3) = b2(3) / a(3, 3)

            ' Back substitution runs from the quadratic term up. Example: points (0,1), (1,2),
            ' (2,5) give b(3) = 1, b(2) = 0, b(1) = 1, that is Y = X^2 + 1.
            For Row = 2 To 1 Step -1
                sum = 0
                For Xr = Row + 1 To 3
                    sum = sum + (a(Row, Xr) * b(Xr))
                Next

                b(Row) = (b2(Row) - sum) / a(Row, Row)
            Next

            ' b(1) is the constant, b(2) the linear term and b(3) the X^2 term; ShowXYData relies
            ' on this order.
            Xc1 = b(1)
            Xc2 = b(2)
            Xc3 = b(3)

            ' The goodness-of-fit pass matches the one in LinearRegression, but the residuals come
            ' from the quadratic.
            For Counter = StartSample To EndSample - 1

                XData = Folder(FID).File(CID).LapData(lap).Channel(AxisXYPlot).CalData(Counter)
                YData = Folder(FID).File(CID).LapData(lap).Channel(Folder(FID).CurrentChannel).CalData(CInt(Counter * ratio))

                SumScore = SumScore + ((YData - SY) ^ 2)  'total sum of squares
                SumResidual = SumResidual + ((YData - Xc3 * (XData ^ 2) - Xc2 * XData - Xc1) ^ 2)
            Next

            If SumScore > 0 Then
                SumScore = (SumScore - SumResidual) / SumScore
                If SumScore > 0 Then
                    Correlation = Math.Sqrt(SumScore)
                Else
                    Correlation = -Math.Sqrt(Math.Abs(SumScore))
                End If
            Else
                Correlation = 0
            End If

            XInc = SetScaleValues(CID, AxisXYPlot, frmMDIForm.picGraph.Width - 50 - 50, False)
            YInc = SetScaleValues(CID, Folder(FID).CurrentChannel, frmMDIForm.picGraph.Height - 35 - 35, True)

            Ypos = GetYOffset(CID, lap, Folder(FID).CurrentChannel, frmMDIForm.picGraph.Height - 35 - 35)

            ' The curve starts at the X lower scale, which maps to pixel 50; the tile offset is
            ' subtracted when each segment is drawn.
            X1 = Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale
            Y1 = (Xc3 * (X1 ^ 2)) + (Xc2 * X1) + Xc1
            XPos1 = 50 + ((X1 - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) * XInc)
            Ypos1 = (frmMDIForm.picGraph.Height - 35) - ((Y1 - Folder(FID).File(CID).Channel(CInt(Folder(FID).CurrentChannel)).TimeLowerScale) * YInc)

            ' The X range is cut into 100 steps; for example a scale of 0 to 200 gives steps of 2
            ' units.
            DateTimeX = (Folder(FID).File(CID).Channel(AxisXYPlot).TimeUpperScale - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) / 100


            ' Epsilon runs from 0 to 100, so the first segment has zero length (it starts and ends
            ' at the start point) and 100 real segments follow.
            For Epsilon = 0 To 100
                X1 = Epsilon * DateTimeX + Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale
                Y1 = (Xc3 * (X1 ^ 2)) + (Xc2 * X1) + Xc1
                X2 = 50 + ((X1 - Folder(FID).File(CID).Channel(AxisXYPlot).TimeLowerScale) * XInc)
                Y2 = (frmMDIForm.picGraph.Height - 35) - ((Y1 - Folder(FID).File(CID).Channel(CInt(Folder(FID).CurrentChannel)).TimeLowerScale) * YInc)
                g.DrawLine(Pens.Black, XPos1, Ypos1 - Ypos, X2, Y2 - Ypos)
                ' The previous point is kept as whole pixels, so each segment starts at the
                ' rounded end of the one before.
                XPos1 = CInt(X2)
                Ypos1 = CInt(Y2)
            Next

            ' The label shows the quadratic coefficients and Correlation, replacing any text
            ' LinearRegression wrote earlier in the same redraw.
            With frmMDIForm.lblStatistics
                .ForeColor = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
                .BackColor = BackgroundColor
                .Text = "Y = (" & CStr(Xc3) & ")X" & CStr(Chr(178)) & " + (" & CStr(Xc2) & ")X  + " & CStr(Xc1) & Space(5) & "Correlation Coeff = " & CStr(Correlation)
            End With
        End If

        Exit Sub

CurveFitErr:

    End Sub

End Module
