Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports calbeRa.modGlobals
Imports calbeRa.modGraphics
Imports System.Math

Module FrequencyPlot

    Private SavedStart As Long
    Private SavedEnd As Long
    Private Const MAXPOWER As Short = 14
    Private Const MaxFFTSamples As Integer = 16384

    Public Sub DrawFrequencyPlot()
        On Error GoTo OnErrorHandler
        Dim i, j, ch As Short
        Dim bm As Bitmap
        Dim g As Graphics

        ' get the current channel and outing index
        i = frmMDIForm.tabGraphs.SelectedIndex

        frmMDIForm.tabGraphs.TabPages.Item(i).Text = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & " vs Frequency"

        CurrentPlot = 4

        ' create the bitmap and graphics object
        bm = New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
        g = g.FromImage(bm)
        ' clear the picture box
        g.Clear(BackgroundColor)

        ' Must run before the loop, which writes channel names into the LabelNN controls created
        ' here.
        LoadDataLabels()

        ' reset the frequency scale
        If Folder(FID).FreqScaleChanged = False Then
            Folder(FID).StartFrequency = 0.0     ' in kHz
            Folder(FID).EndFrequency = FindMaxFrequency()
        End If

        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded = True And Folder(FID).File(i).OutingHidden = False Then
                For j = 0 To Folder(FID).File(i).LapCount - 1
                    ' draw the lap if it is displayed
                    If Folder(FID).File(i).LapData(j).Loaded = True Then
                        For ch = 0 To Folder(FID).File(i).TotalChannels - 1
                            ' check to see if we should display this channel
                            If Folder(FID).File(i).LapData(j).Channel(ch).Displayed = True Then
                                CalibrateChannel(i, j, ch)
                                CalcFreqData(i, j, ch)
                                If Folder(FID).File(i).LapData(j).Channel(ch).FFTloaded = True Then
                                    DoFrequencyPlot(i, j, ch, g)
                                End If
                                DrawTileAxis(i, j, ch, g)

                                ' set the data labels for the tiled plots
                                Dim Control As System.Windows.Forms.Control
                                Dim intIndex As Short = Folder(FID).File(i).LapData(j).Channel(ch).TileIndex
                                For Each Control In frmMDIForm.SplitCursor.Panel2.Controls
                                    If Control.Name = "Label" & Format(intIndex, "00") Then
                                        Control.Text = RTrim(Folder(FID).File(i).Channel(ch).Label) & " (" & RTrim(Folder(FID).File(i).Channel(ch).Units) & ")"
                                        Exit For
                                    End If
                                Next Control
                            End If
                        Next ch
                    End If
                Next j
            End If
        Next i

        ' These are saved only after every channel has been processed. Each CalcFreqData call in
        ' this pass therefore compares against the previous pass's range.
        SavedStart = Folder(FID).File(CID).StartTime
        SavedEnd = Folder(FID).File(CID).EndTime

        DrawFreqAxis(g)
        ' In tiled mode DrawTileAxis has already drawn one scale per tile, so the shared left and
        ' right axes are skipped.
        If TileGraphs = False Then
            DrawLeftAxis(g)
            DrawRightAxis(g)
        End If


        frmMDIForm.lblStatistics.ForeColor = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
        frmMDIForm.lblStatistics.BackColor = BackgroundColor
        frmMDIForm.lblStatistics.Text = GetStatistics()

        g.Dispose()
        Dim oldImage As Image = frmMDIForm.picGraph.Image
        frmMDIForm.picGraph.Image = New Bitmap(bm)
        bm.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Exit Sub

' Any error ends the draw silently, and picGraph keeps its previous image because the image is
' assigned only at the end.
OnErrorHandler:
    End Sub

    Public Sub DoFrequencyPlot(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByRef g As Graphics)
        On Error GoTo OnErrorHandler
        'PURPOSE: draw a frequency plot of the FFT data
        Dim i, j, index As Short
        Dim x1, x2, Y As Single
        Dim freq, XOffset As Single
        Dim XScale As Single
        Dim ychOffset As Integer
        Dim bCol As Single
        Dim midPt As Integer
        Dim YMax, ch1, TotalPoints As Integer
        Dim BColor As Color
        Dim bPen As Pen

        ' Count the total number of points on the frequency plot
        ch1 = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).FFTData) - 1

        ' PlotData gets 2*ch1 + 1 slots so that both mirrored halves fit around the centre index
        ' ch1.
        ReDim PlotData(ch1 * 2)

        XScale = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).EndFrequency - Folder(FID).StartFrequency)

        bCol = FFTScaleValues(ID, lap, ch1, ch, frmMDIForm.picGraph.Height - 35 - 35)
        midPt = (frmMDIForm.picGraph.Width - 50 - 50) / 2
        ychOffset = GetYOffset(ID, lap, ch, frmMDIForm.picGraph.Height - 35 - 35)
        If TileGraphs = True Then
            ' specify the end of this channel
            YMax = frmMDIForm.picGraph.Height - 35 - ychOffset
        Else
            YMax = frmMDIForm.picGraph.Height - 35
        End If

        ' adjust the pixel count
        XScale = XScale / 2     ' half for the left cursor and half for the right cursor

        For i = 0 To ch1 - 1
            ' scale the data properly
            freq = 1000 * Folder(FID).File(ID).Channel(ch).Frequency / ch1 * i     ' in Hz
            freq = freq - Folder(FID).StartFrequency
            x1 = 50 + midPt + XScale * freq
            x2 = 50 + midPt - XScale * freq
            Y = frmMDIForm.picGraph.Height - 35 - ychOffset - (Folder(FID).File(ID).LapData(lap).Channel(ch).FFTData(i) - Folder(FID).File(ID).Channel(ch).FFTLowerScale) * bCol
            ' and make sure we don't exceed the available space
            If Y > YMax Then Y = YMax
            If Y < 35 Then Y = 35

            ' and load the data

            PlotData(ch1 + i).X = CInt(x1)
            PlotData(ch1 + i).Y = CInt(Y)
            PlotData(ch1 - i).X = CInt(x2)
            PlotData(ch1 - i).Y = CInt(Y)
            TotalPoints = TotalPoints + 1
        Next i

        TotalPoints = 2 * TotalPoints

        ' create the pen for plotting
        BColor = Color.FromArgb(GetColorPalette(ID, lap, ch))
        bPen = New Pen(BColor)
        ' The loop stops at TotalPoints - 2 because each line joins j to j + 1. This keeps it
        ' within the written indices 1 to 2*ch1 - 1.
        For j = 1 To TotalPoints - 2
            g.DrawLine(bPen, PlotData(j).X, PlotData(j).Y, PlotData(j + 1).X, PlotData(j + 1).Y)
        Next j
        Exit Sub

OnErrorHandler:
    End Sub

    Public Function FindMaxFrequency() As Single
        Dim i, j, ch As Integer
        Dim intEndLap As Integer
        Dim intTotalChannels As Integer
        Dim MaxFrequency As Single

        ' Starting at 0.001 makes the result at least 1. The default range is then never zero for
        ' the divisions in DoFrequencyPlot and ShowFrequencyData.
        MaxFrequency = 0.001

        For i = 0 To 15
            ' Hidden outings are included here, unlike in the drawing loop.
            If Folder(FID).File(i).FileLoaded = True Then
                For j = 0 To Folder(FID).File(i).LapCount - 1
                    ' check the lap if it is displayed
                    If Folder(FID).File(i).LapData(j).Loaded = True Then
                        For ch = 0 To Folder(FID).File(i).TotalChannels - 1
                            ' check to see if we should display this channel
                            If Folder(FID).File(i).LapData(j).Channel(ch).Displayed = True Then
                                If Folder(FID).File(i).Channel(ch).Frequency > MaxFrequency Then
                                    MaxFrequency = Folder(FID).File(i).Channel(ch).Frequency
                                End If
                            End If
                        Next ch
                    End If
                Next j
            End If
        Next i

        ' The result is 1000 times the largest channel Frequency, the same scale as freq in
        ' DoFrequencyPlot.
        FindMaxFrequency = 1000 * MaxFrequency

    End Function

    Private Sub DrawLeftAxis(ByRef g As Graphics)
        On Error GoTo OnErrorHandler
        Dim aFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim i As Short
        Dim m_PenText As New Pen(Color.LightGray)
        Dim YInt, YMajorInt, yValue, YScale As Single
        Dim iOffset, x1, y1 As Short
        Dim TextBrush As SolidBrush
        Dim LineColor As Color
        Dim LinePen As Pen
        Dim LapID As Short
        Dim Offset As Integer


        m_PenText.DashStyle = Drawing2D.DashStyle.Dash
        LapID = Folder(FID).File(CID).CurrentLap

        LineColor = Color.FromArgb(GetColorPalette(CID, LapID, Folder(FID).CurrentChannel))
        TextBrush = New SolidBrush(LineColor)
        LinePen = New Pen(LineColor)

        YInt = (Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).FFTUpperScale - Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).FFTLowerScale) / 50.0  ' in 0.50 steps
        YMajorInt = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).FFTLowerScale

        YScale = (frmMDIForm.picGraph.Height - 35 - 35) / 50
        Offset = GetYOffset(CID, LapID, Folder(FID).CurrentChannel, frmMDIForm.picGraph.Height - 35 - 35)

        ' 50 ticks, with a label on every fifth. For a 0 to 10 scale the labels read 0, 1 and so
        ' on up to 9, because the top tick is 49.
        For i = 0 To 49
            y1 = frmMDIForm.picGraph.Height - 35 - Offset - (i * YScale)
            x1 = 0
            If i Mod 5 = 0 Then
                ' Draw the larger Left Axis ticks and display the values
                ' in the centre of the tick. (Up to 5 Major ticks each having
                ' 5 Minor ticks
                ' CHANGE 2009-03-09
                yValue = YMajorInt + (i * YInt)
                g.DrawString(FormatDecimal(yValue), aFont, TextBrush, x1, y1 - 10)
                ' draw the ticks
                g.DrawLine(LinePen, 38, y1, 50, y1)

                If HorizontalGrid = True Then
                    ' now draw the horizontal gridlines
                    If i <> 0 Then
                        g.DrawLine(m_PenText, 50, y1, frmMDIForm.picGraph.Width - 50, y1)
                    End If
                End If
            Else
                g.DrawLine(LinePen, 45, y1, 50, y1)
            End If
        Next i
        ' y1 still holds the top tick position from the loop, so the caption sits just above the
        ' scale.
        g.DrawString("PSD", aFont, TextBrush, x1, y1 - 15)
        g.DrawLine(LinePen, 50, 35, 50, frmMDIForm.picGraph.Height - 35)
        Exit Sub

OnErrorHandler:
    End Sub

    Private Sub DrawRightAxis(ByRef g As Graphics)
        On Error GoTo OnErrorHandler
        Dim aFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim i As Short
        Dim yPos, YInt, yValue, YMajorInt, YScale As Single
        Dim iOffset, x1, y1 As Short
        Dim Brushcolor, LineColor As Color
        Dim LinePen As Pen
        Dim TextBrush As SolidBrush
        Dim Value As String
        Dim CurrentLap As Short
        Dim intIndex As Integer
        Dim Offset As Integer
        Dim freq As Single
        Dim FFTSampleIndex, FFTSizeOfArray As Integer


        intIndex = FindNextAxis()
        ' FindNextAxis returns -1 when no channel qualifies for the right axis.
        If intIndex = -1 Then
            ' no valid channel to draw on the right axis, return
            Exit Sub
        End If

        Brushcolor = System.Drawing.Color.FromArgb(GetColorPalette(OutingID, LapID, intIndex))

        TextBrush = New SolidBrush(Brushcolor)
        LinePen = New Pen(Brushcolor)

        YInt = (Folder(FID).File(CID).Channel(intIndex).FFTUpperScale - Folder(FID).File(CID).Channel(intIndex).FFTLowerScale) / 50.0  ' in 0.50 steps
        YMajorInt = Folder(FID).File(CID).Channel(intIndex).FFTLowerScale

        YScale = (frmMDIForm.picGraph.Height - 35 - 35) / 50.0  ' 5 major ticks and 45 minor ticks
        Offset = GetYOffset(OutingID, LapID, intIndex, frmMDIForm.picGraph.Height - 35 - 35)

        For i = 0 To 49
            y1 = frmMDIForm.picGraph.Height - 35 - Offset - (i * YScale)
            x1 = frmMDIForm.picGraph.Width - 50 + 10
            If i Mod 5 = 0 Then
                ' Draw the larger Right Axis ticks and display the values
                ' in the centre of the tick. (Up to 5 Major ticks each having
                ' 5 Minor ticks
                ' CHANGE 2009-03-09
                yValue = YMajorInt + (i * YInt)
                g.DrawString(FormatDecimal(yValue), aFont, TextBrush, x1, y1 - 10)
                ' draw the ticks
                g.DrawLine(LinePen, frmMDIForm.picGraph.Width - 50, y1, frmMDIForm.picGraph.Width - 50 + 12, y1)

            Else
                g.DrawLine(LinePen, frmMDIForm.picGraph.Width - 50, y1, frmMDIForm.picGraph.Width - 50 + 5, y1)
            End If
        Next i
        ' x1 and y1 still hold the last tick position, so the units appear above the top of the
        ' right scale.
        g.DrawString(Folder(FID).File(OutingID).Channel(intIndex).Units, aFont, TextBrush, x1, y1 - 15)

        g.DrawLine(LinePen, frmMDIForm.picGraph.Width - 50, 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)
        Exit Sub

OnErrorHandler:
    End Sub

    Public Sub ShowFrequencyData(ByVal X As Integer, ByVal Y As Integer)
        On Error GoTo OnErrorHandler
        Dim i As Short
        Dim yValue As Single
        Dim ctlControl As System.Windows.Forms.Control
        Dim intIndex, SearchIndex As Integer
        Dim lap, outing, ch As Short
        Dim FFTSizeOfArray, FFTSampleIndex As Integer

        For Each ctlControl In frmMDIForm.SplitCursor.Panel2.Controls
            If ctlControl.Name = "TData" Then
                ctlControl.Text = LTrim(Folder(FID).CurrentFrequency)
                Exit For
            End If
        Next ctlControl

        intIndex = 0
        For outing = 0 To 15
            If Folder(FID).File(outing).FileLoaded = True And Folder(FID).File(outing).OutingHidden = False Then
                For lap = 0 To Folder(FID).File(outing).LapCount - 1
                    ' show the lap if it is displayed
                    If Folder(FID).File(outing).LapData(lap).Loaded = True Then
                        ' Sets the value of the FFT array of channel's outing frequency
                        For ch = 0 To Folder(FID).File(outing).TotalChannels - 1
                            If Folder(FID).File(outing).LapData(lap).Channel(ch).Displayed = True Then
                                ' load the value of the cursor in engineering units
                                FFTSizeOfArray = UBound(Folder(FID).File(outing).LapData(lap).Channel(ch).FFTData) - 1

                                ' Maps the cursor frequency to a bin using this channel's own bin
                                ' spacing, as DoFrequencyPlot places it on the half-scale axis.
                                ' Indices outside the array show 0.
                                FFTSampleIndex = Folder(FID).CurrentFrequency * FFTSizeOfArray / _
                                (500 * Folder(FID).File(outing).Channel(ch).Frequency)

                                If (FFTSampleIndex >= 0) And (FFTSampleIndex < FFTSizeOfArray) Then
                                    yValue = Folder(FID).File(outing).LapData(lap).Channel(ch).FFTData(FFTSampleIndex)
                                Else
                                    yValue = 0.0
                                End If

                                intIndex = Folder(FID).File(outing).LapData(lap).Channel(ch).TileIndex

                                ' set the appropriate label
                                Dim intCount As Integer
                                Dim Control As System.Windows.Forms.Control
                                For Each Control In frmMDIForm.SplitCursor.Panel2.Controls
                                    If Control.Name = "Label" & Format(intIndex, "00") Then
                                        ' A LabelNN Tag holds the index of the first DataNN label
                                        ' of that tile, as set in LoadDataLabels. Adding
                                        ' TilePosition then selects this channel's data label.
                                        SearchIndex = Control.Tag
                                    End If
                                Next Control
                                intIndex = SearchIndex + Folder(FID).File(outing).LapData(lap).Channel(ch).TilePosition
                                ' load the data on the left axis
                                For Each Control In frmMDIForm.SplitCursor.Panel2.Controls
                                    If Control.Name = "Data" & Format(intIndex, "00") Then
                                        Control.ForeColor = Color.FromArgb(GetColorPalette(outing, lap, ch))
                                        Control.Text = FormatDPS(outing, ch, yValue)
                                        ' Only the current outing, lap and channel is highlighted,
                                        ' and its value is stored in CurrentValue.
                                        If outing = CID And lap = Folder(FID).File(CID).CurrentLap And ch = Folder(FID).CurrentChannel Then
                                            Folder(FID).File(CID).CurrentValue = yValue
                                            Control.BackColor = Color.LightGray
                                        Else
                                            Control.BackColor = Color.Transparent
                                        End If
                                        Exit For
                                    End If
                                Next Control
                            End If
                        Next ch
                    End If
                Next lap
            End If
        Next outing
        Exit Sub

OnErrorHandler:
    End Sub

    Private Sub DrawTileAxis(ByVal i As Short, ByVal j As Short, ByVal ch As Short, ByRef g As Graphics)
        On Error GoTo OnErrorHandler
        Dim c, x1, y1 As Short
        Dim Y, yValue, YInt, YMajorInt As Single
        Dim YScale As Short
        Dim ychScale As Single
        Dim aFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim lineColor As Color
        Dim textBrush As SolidBrush
        Dim linePen As Pen
        Dim offset As Integer

        YScale = 25
        If TileGraphs = True Then
            ' draw the axis

            lineColor = Color.FromArgb(ColorPalette(Folder(FID).File(i).LapData(j).Channel(ch).Color))
            textBrush = New SolidBrush(lineColor)
            linePen = New Pen(lineColor)

            YInt = (Folder(FID).File(i).Channel(ch).FFTUpperScale - Folder(FID).File(i).Channel(ch).FFTLowerScale) / YScale  ' in 1/YScale
            YMajorInt = Folder(FID).File(i).Channel(ch).FFTLowerScale


            ' Each tile gets 25 ticks of the plot height. For example, 500 px with 4 tiles gives 5
            ' px per tick and 125 px per tile.
            ychScale = (frmMDIForm.picGraph.Height - 35 - 35) / (YScale * NumberOfTiles)
            offset = GetYOffset(i, j, ch, frmMDIForm.picGraph.Height - 35 - 35)

            For c = 0 To YScale - 1
                y1 = frmMDIForm.picGraph.Height - 35 - offset - (c * ychScale)
                x1 = 0
                If c Mod 5 = 0 Then
                    ' Draw the Left Axis and display the values
                    ' in the centre. (Up to 5 Major ticks each having 5 Minor ticks
                    ' CHANGE 2009-03-09
                    yValue = YMajorInt + (c * YInt)
                    g.DrawString(FormatDecimal(yValue), aFont, textBrush, x1, y1 - 10)
                    ' draw the ticks
                    g.DrawLine(linePen, 38, y1, 50, y1)

                    If HorizontalGrid = True Then
                        ' now draw the horizontal gridlines
                        If c <> 0 Then
                            g.DrawLine(Pens.LightGray, 50, y1, frmMDIForm.picGraph.Width - 50, y1)
                        End If
                    End If
                Else
                    g.DrawLine(linePen, 45, y1, 50, y1)
                End If

            Next c
            ' Starting one tick above the last drawn tick (c = 24) makes the tile's vertical axis
            ' cover all 25 ticks.
            g.DrawLine(Pens.Black, 50.0F, y1 - ychScale, 50.0F, frmMDIForm.picGraph.Height - 35 - offset)
            g.DrawLine(Pens.Black, 50, frmMDIForm.picGraph.Height - 35 - offset, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35 - offset)
            ' draw the channel label at the top of the tile
            g.DrawString(Folder(FID).File(i).Channel(ch).Label, aFont, textBrush, x1 + 55, y1)
        End If
        Exit Sub

OnErrorHandler:
    End Sub

    Public Sub CalcFreqData(ByVal ID As Integer, ByVal lap As Integer, ByVal ch As Integer)
        On Error GoTo OnErrorHandler
        'PURPOSE: calculates the frequency Data from an FFT
        Dim i, j As Integer
        Dim a, b As Single
        Dim c, d As Integer
        Dim yAdd, yMul, yEnd As Integer
        Dim nu, Butterfly As Integer
        Dim Sign As Short
        Dim SavedSampleFreq, PreviousDataSize As Integer
        Dim x1, x2 As Integer
        Dim DataSize, DesiredSize As Integer
        Dim SavedData(), MirrorData(), MirrorFFT(), RealFFT(), ExpCos(), ExpSin() As Single

        ' The FFT is rebuilt only when this file's time range differs from the one saved at the
        ' end of the previous DrawFrequencyPlot pass, or when FFTloaded is already False.
        If Folder(FID).File(ID).StartTime <> SavedStart Or Folder(FID).File(ID).EndTime <> SavedEnd Then
            ' clear the FFT loaded value
            Folder(FID).File(ID).LapData(lap).Channel(ch).FFTloaded = False
        End If

        If Folder(FID).File(ID).LapData(lap).Channel(ch).FFTloaded = False Then

            ' Sample indices come from time multiplied by the channel's Frequency. Assigning to an
            ' Integer rounds to the nearest whole sample.
            x1 = Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency
            x2 = Folder(FID).File(ID).EndTime * Folder(FID).File(ID).Channel(ch).Frequency

            ' The last index of the data available
            DataSize = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
            If x2 > DataSize Then x2 = DataSize

            ' These are the total number of points that we want calculate
            ' the frequency from
            DesiredSize = x2 - x1

            If DesiredSize > MaxFFTSamples Then
                ' Cap the number of the desired size to 2^14
                DesiredSize = MaxFFTSamples
            Else
                ' Rounds down to a power of two, never below 2. For example, 1000 becomes 512
                ' (2^10 = 1024 > 1000), 1024 stays 1024, and 0 to 3 become 2. Sizes above 16384
                ' are capped instead.
                For i = 1 To MAXPOWER
                    If (2 ^ (i + 1)) > DesiredSize Then
                        ' use the largest power of 2 that is not above the desired size
                        DesiredSize = 2 ^ i
                        Exit For
                    End If
                Next i
            End If

            ReDim SavedData(DesiredSize)            ' Contains the real values
            ReDim MirrorData(DesiredSize)           ' Contains the imaginary values
            ReDim MirrorFFT(DesiredSize)            ' Contains the real values of the FFT after calculations
            ReDim RealFFT(DesiredSize)              ' Contains the imaginary values of the FFT after calculations
            ReDim ExpCos(DesiredSize)               ' Contains the values of all the
            ReDim ExpSin(DesiredSize)               ' Real and Imaginary exponential values

            ' dimension the array for the Power Spectral Density
            ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).FFTData(DesiredSize / 2)        ' A one-sided spectrum is only half of the size of the original sampling data

            For i = 0 To DesiredSize - 1
                SavedData(i) = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(i + x1)        ' The data to be transformed
                MirrorData(i) = 0.0                                                                 ' The Imaginary data, set to be 0 for all cases
            Next i

            ' Calculate the exponential values
            For i = 0 To DesiredSize / 2 - 1
                ' The Real values are cos(2 * PI * -K / N) where:
                '
                ' PI = 3.1415927
                ' K = The current sample, in this case, the variable i
                ' N = The quantity of data being sampled
                ExpCos(i) = Cos(2 * 3.1415927 * (0 - i) / DesiredSize)
                ' The Imaginary values are the negative Sine of the same angle
                ExpSin(i) = -Sin(2 * 3.1415927 * (0 - i) / DesiredSize)
            Next i

            ' nu = log2(np), the number of passes of the FFT where:
            ' np = The number of points to be evaluated
            nu = Log(DesiredSize) / Log(2)

            For i = 1 To nu
                Butterfly = 0
                ' yAdd is the starting point of the current butterfly group
                yAdd = 0
                ' yMul = np/(2^i), the size of each half of a butterfly group in this pass
                yMul = DesiredSize / (2 ^ i)

                ' Step through the output array, yMul values at a time
                For j = 0 To DesiredSize - 1 Step yMul
                    yEnd = 0
                    ' alternate steps either add the pairs or take the difference
                    ' and apply the exponential values
                    Sign = (-1) ^ Butterfly

                    For d = 0 To yMul - 1
                        ' the index of the exponential value for this point
                        yEnd = d * 2 ^ (i - 1)

                        c = j + d
                        x1 = d + yAdd
                        x2 = d + yMul + yAdd

                        If Sign > 0 Then
                            ' add the values of the pair
                            MirrorFFT(c) = SavedData(x1) + SavedData(x2)
                            RealFFT(c) = MirrorData(x1) + MirrorData(x2)
                        Else
                            ' take the difference of the pair and multiply by the exponentials:
                            ' Real = RData*ExpCos(yEnd)-IData*ExpSin(yEnd)
                            ' Imaginary = RData*ExpSin(yEnd)+IData*ExpCos(yEnd)
                            b = SavedData(x1) - SavedData(x2)
                            a = MirrorData(x1) - MirrorData(x2)
                            MirrorFFT(c) = b * ExpCos(yEnd) - a * ExpSin(yEnd)
                            RealFFT(c) = b * ExpSin(yEnd) + a * ExpCos(yEnd)
                        End If
                    Next d
                    ' Move to the next butterfly group after every second step
                    Butterfly = Butterfly + 1
                    ' yAdd changes only every second step, so both steps of a pair read the same
                    ' 2*yMul source block. For N = 8 in pass 1, j = 0 and j = 4 both pair 0..3
                    ' with 4..7.
                    yAdd = Int(Butterfly / 2) * yMul * 2
                Next j
                ' Fill the original array with the values of the new array for the next pass
                Array.Copy(MirrorFFT, SavedData, DesiredSize)
                Array.Copy(RealFFT, MirrorData, DesiredSize)
            Next i

            ' Only the first half of the outputs is reordered, since FFTData keeps a one-sided
            ' spectrum. For example, with nu = 3, index 3 (011) reads from 6 (110).
            For i = 0 To DesiredSize / 2 - 1

                ' Reverse the bits of the index to put the values back in order
                x1 = i
                yAdd = 0
                For j = 1 To nu
                    ' take the least significant bit of x1
                    c = 1 And x1
                    ' shift the reversed index left by one bit
                    yAdd = yAdd * 2
                    ' and add the bit taken from x1
                    yAdd = yAdd + c
                    ' shift x1 right by one bit
                    x1 = x1 \ 2
                Next j

                MirrorFFT(i) = SavedData(yAdd)
                RealFFT(i) = MirrorData(yAdd)
            Next i

            For i = 0 To DesiredSize / 2 - 1
                ' Divide by N to normalize
                SavedData(i) = MirrorFFT(i) / DesiredSize
                MirrorData(i) = RealFFT(i) / DesiredSize
                ' Calculate the Magnitude of the Power Spectral Density using the Real and Imaginary Values
                Folder(FID).File(ID).LapData(lap).Channel(ch).FFTData(i) = Sqrt(SavedData(i) ^ 2 + MirrorData(i) ^ 2)
            Next i

            ' we have successfully calculated the PSD of the data
            Folder(FID).File(ID).LapData(lap).Channel(ch).FFTloaded = True
        End If
        Exit Sub


OnErrorHandler:
    End Sub

    Public Sub DrawFreqAxis(ByRef g As Graphics)
        On Error GoTo OnErrorHandler
        Dim i As Single
        Dim curMinor As Single
        Dim LabelBrush As SolidBrush
        Dim aFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim x, y_pt As Long
        Dim strData As String
        Dim tmp, mystr As Single
        Dim mm, y As Double
        Dim curVal As Integer
        Dim curLong As Long
        Dim m_PenText As New Pen(Color.LightGray)
        Dim LinePen As Pen
        Dim majMinor As Single

        LinePen = New Pen(ForegroundColor)
        LabelBrush = New SolidBrush(ForegroundColor)

        m_PenText.DashStyle = Drawing2D.DashStyle.Dash

        i = Folder(FID).EndFrequency - Folder(FID).StartFrequency
        ' A zero or negative range would divide by zero in tmp, so only the baseline and a note
        ' are drawn.
        If i <= 0.0 Then
            ' no frequency range to show
            g.DrawLine(LinePen, 50, frmMDIForm.picGraph.Height - 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)
            x = frmMDIForm.picGraph.Width - 50 - 25
            y_pt = frmMDIForm.picGraph.Height - 35 + 15
            g.DrawString("no frequency", aFont, LabelBrush, x, y_pt)
            Exit Sub
        End If
        curVal = 0

        ' The range is divided down to a value below 10, and curVal counts the decades removed.
        ' For example, 500 gives i = 5 and curVal = 2.
        Do While i >= 10
            i = i / 10
            curVal = curVal + 1
        Loop

        ' need to find the smallest minor increment based on the current scale
        mystr = i
        ' Picks a minor step of 1, 2, 5 or 10 times 10^(curVal-1), divided by 5. For a range of
        ' 500 that is 5 * 10 / 5 = 10.
        If mystr >= 0.0 And mystr <= 1.5 Then
            curMinor = (1 * 10 ^ (curVal - 1)) / 5
        ElseIf mystr >= 1.5 And mystr <= 3.5 Then
            curMinor = (2 * 10 ^ (curVal - 1)) / 5
        ElseIf mystr >= 3.5 And mystr <= 7.5 Then
            curMinor = (5 * 10 ^ (curVal - 1)) / 5
        ElseIf mystr >= 7.5 And mystr <= 10 Then
            curMinor = (10 * 10 ^ (curVal - 1)) / 5
        End If


        tmp = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).EndFrequency - Folder(FID).StartFrequency)

        ' Ticks start at 0 and skip values below StartFrequency, so they stay on multiples of
        ' curMinor. They stop 0.5 below EndFrequency.
        For y = 0 To (Folder(FID).EndFrequency - 0.5) Step curMinor
            If y >= Folder(FID).StartFrequency Then
                y_pt = frmMDIForm.picGraph.Height - 35 + 12
                x = 50 + (tmp * (y - Folder(FID).StartFrequency))

                ' Every fifth minor tick is a labelled major tick. With curMinor = 10, y*100 must
                ' be a multiple of 5000, so labels fall at every 50.
                If ((y * 100) Mod (curMinor * 500)) = 0 Then
                    ' Labels show the offset from half of EndFrequency. With EndFrequency = 500,
                    ' the tick at 0 reads -250.
                    mm = y - (Folder(FID).EndFrequency / 2)
                    ' Wider ranges get fewer decimals: above 100 one, 10 to 100 two, below 10
                    ' three.
                    If (Folder(FID).EndFrequency - Folder(FID).StartFrequency > 100) Then
                        '// just like a ruler -- once you get to three decs...
                        strData = LTrim(Format(mm, "0.0"))
                    ElseIf (Folder(FID).EndFrequency - Folder(FID).StartFrequency >= 10 And Folder(FID).EndFrequency - Folder(FID).StartFrequency <= 100) Then
                        strData = LTrim(Format(mm, "0.00"))
                    Else
                        strData = LTrim(Format(mm, "0.000"))
                    End If
                    g.DrawString(strData, aFont, LabelBrush, x, y_pt)
                    g.DrawLine(LinePen, x, frmMDIForm.picGraph.Height - 35 + 12, x, frmMDIForm.picGraph.Height - 35)
                    If (VerticalGrid = True) Then
                        g.DrawLine(m_PenText, x, frmMDIForm.picGraph.Height - 35 + 5, x, 35)
                    End If
                Else
                    g.DrawLine(LinePen, x, frmMDIForm.picGraph.Height - 35 + 5, x, frmMDIForm.picGraph.Height - 35)
                End If
            End If
        Next y
        g.DrawLine(LinePen, 50, frmMDIForm.picGraph.Height - 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)

        curLong = frmMDIForm.picGraph.Width - 50 + 12
        g.DrawString("Hz", aFont, LabelBrush, curLong, y_pt)
        Exit Sub

OnErrorHandler:
    End Sub

    Public Sub LoadDataLabels()
        On Error GoTo OnErrorHandler
        Dim i, j As Short
        Dim Top, Left As Integer
        Dim intIndex As Integer
        Dim lblDataName As Label
        Dim lblName As Label

        ' Clearing first keeps control names unique. ShowFrequencyData and DrawFrequencyPlot find
        ' labels by name.
        Dim oldControls(frmMDIForm.SplitCursor.Panel2.Controls.Count - 1) As System.Windows.Forms.Control
        frmMDIForm.SplitCursor.Panel2.Controls.CopyTo(oldControls, 0)
        frmMDIForm.SplitCursor.Panel2.Controls.Clear()
        For Each oldControl As System.Windows.Forms.Control In oldControls
            oldControl.Dispose()
        Next

        Left = 10
        Top = 10

        'Frequency Label ----------------------------------
        lblName = New Label
        lblName.Left = Left
        lblName.Top = Top
        lblName.AutoSize = True
        lblName.Name = "Frequency"
        lblName.Tag = 0
        lblName.Text = "Frequency"
        frmMDIForm.SplitCursor.Panel2.Controls.Add(lblName)

        Top = Top + 18
        ' Frequency Data Label
        lblDataName = New Label
        lblDataName.Left = Left
        lblDataName.Top = Top
        lblDataName.Name = "TData"
        ' j has not been assigned yet, so this Tag is 0.
        lblDataName.Tag = j
        lblDataName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblDataName.AutoSize = False
        lblDataName.Width = 90
        lblDataName.Height = 16
        frmMDIForm.SplitCursor.Panel2.Controls.Add(lblDataName)

        Top = Top + 18

        intIndex = 0

        For i = 0 To NumberOfTiles - 1
            lblName = New Label
            lblName.Left = Left
            lblName.Top = Top
            lblName.AutoSize = True
            ' Names use the same "00" format that the lookups build, so they match even past 99.
            lblName.Name = "Label" & Format(i, "00")
            ' The tile label's Tag records the first data-label index for this tile, which
            ' ShowFrequencyData uses as a base.
            lblName.Tag = intIndex
            lblName.Text = "channel" & CStr(i)
            frmMDIForm.SplitCursor.Panel2.Controls.Add(lblName)

            Top = Top + 18
            ' The loop is inclusive, so each tile gets TileChannels(i) + 1 data labels, numbered
            ' on from the previous tile.
            For j = 0 To TileChannels(i)
                ' load the data labels on the left axis
                lblDataName = New Label
                lblDataName.Left = Left
                lblDataName.Top = Top
                lblDataName.Name = "Data" & Format(intIndex, "00")
                lblDataName.Tag = intIndex
                lblDataName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                lblDataName.AutoSize = False
                lblDataName.Width = 90
                lblDataName.Height = 16
                frmMDIForm.SplitCursor.Panel2.Controls.Add(lblDataName)
                Top = Top + 18
                intIndex = intIndex + 1
            Next j

        Next i
        Exit Sub

OnErrorHandler:
    End Sub

End Module
