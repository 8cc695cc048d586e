''' <summary>
''' Draws every displayed channel of each loaded, visible file and lap against distance onto a fresh
''' bitmap, then shows that bitmap in the main form's graph picture. DrawDistancePlot drives the
''' work: it rebuilds the cursor-panel labels, walks files, laps and displayed channels, and calls
''' DoDistancePlot and DrawTileAxis for each channel. It then draws the distance axis, the value
''' axes when not tiled, the statistics text, segment and lap markers, and the datum marker. State
''' is shared through module fields: DrawDistancePlot must set DistanceChannel before DoDistancePlot
''' reads it, and DoDistancePlot writes the CID file's StartDistance and EndDistance, which
''' DrawDistanceAxis and ShowCorners then use for scaling. The plot area keeps 50-pixel margins left
''' and right and 35-pixel margins top and bottom.
''' </summary>
Module DistancePlot
    ''' <summary>
    ''' Whole-number part of the fractional distance-channel index for the current sample; it is
    ''' stored as a Single and used directly as an array index.
    ''' </summary>
    Private sv As Single
    ''' <summary>
    ''' Sample stride that DoDistancePlot chooses so that roughly 2000 points are drawn per channel.
    ''' </summary>
    Private Inc As Integer
    Private XInc As Single
    Private YInc As Single
    Private StartSample As Integer
    Private EndSample As Integer
    ''' <summary>
    ''' Written by DrawDistancePlot for each file before DoDistancePlot reads it; -1 means the file
    ''' has no distance channel, and that file is skipped.
    ''' </summary>
    Private DistanceChannel As Int16
    Private DatumX As Int16
    Private DatumY As Int16

    Public Sub DrawDistancePlot()
        On Error GoTo DrawDistancePlotErr

        Dim win As Int16
        Dim chan As Int16
        Dim g As Graphics

        ' win first holds the selected tab so its title can be set; it is then reused as the file
        ' index in the loop below.
        win = frmMDIForm.tabGraphs.SelectedIndex
        frmMDIForm.tabGraphs.TabPages(win).Text = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & " vs Distance"

        CurrentPlot = 1

        Dim bmp As Bitmap = New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
        g = Graphics.FromImage(bmp)
        g.Clear(BackgroundColor)

        ' Must run before the file loop, because the loop finds the header labels by the "LabelNN"
        ' names that LoadDataLabels creates.
        LoadDataLabels()

        ' Walks all 16 file slots; slots that are not loaded or whose outing is hidden are
        ' skipped.
        For win = 0 To 15
            With Folder(FID).File(win)
                If .FileLoaded And Not .OutingHidden Then
                    DistanceChannel = Folder(FID).File(win).DistanceChannel
                    If DistanceChannel <> -1 Then
                        For lap As Int16 = 0 To Folder(FID).File(win).LapCount - 1
                            If Folder(FID).File(win).LapData(lap).Loaded Then
                                ' The distance channel is calibrated for each lap before any
                                ' displayed channel, because DoDistancePlot reads its CalData to
                                ' position every point.
                                CalibrateChannel(win, lap, DistanceChannel)
                                For chan = 0 To Folder(FID).File(win).TotalChannels - 1
                                    With Folder(FID).File(win).LapData(lap).Channel(chan)
                                        If .Displayed Then
                                            CalibrateChannel(win, lap, chan)
                                            DoDistancePlot(win, lap, chan, g)
                                            DrawTileAxis(win, lap, chan, g)

                                            ' Replaces the placeholder "channelN" text of this
                                            ' channel's tile header with the channel label and
                                            ' units; if several displayed channels share a tile,
                                            ' the last one drawn wins.
                                            Dim tIndex = Folder(FID).File(win).LapData(lap).Channel(chan).TileIndex
                                            For Each ctrl As Control In frmMDIForm.SplitCursor.Panel2.Controls
                                                If ctrl.Name = "Label" & Format(tIndex, "00") Then
                                                    ctrl.Text = RTrim(Folder(FID).File(win).Channel(chan).Label) & " (" & RTrim(Folder(FID).File(win).Channel(chan).Units) & ")"
                                                End If
                                            Next
                                        End If
                                    End With
                                Next
                            End If
                        Next lap
                    End If
                End If
            End With
        Next win
        DrawDistanceAxis(g)
        If Not TileGraphs Then
            DrawLeftAxis(g)
            DrawRightAxis(g)
        End If

        ' Statistics are computed for the current file, lap and channel only, whichever files were
        ' drawn above.
        FindTimeMMAvg(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel)
        With frmMDIForm
            .lblStatistics.ForeColor = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
            .lblStatistics.BackColor = BackgroundColor 'fix for Tile init flash

            .lblStatistics.Text = GetStatistics()
        End With

        ShowCorners(g)
        DrawDatumPoint(g)
        g.Dispose()
        Dim oldImage As Image = frmMDIForm.picGraph.Image
        ' A copy of bmp is shown because bmp itself is disposed at the label below, which the
        ' success path also falls through to; the previous image is disposed only after it has
        ' been replaced.
        frmMDIForm.picGraph.Image = New Bitmap(CType(bmp, Image))
        If oldImage IsNot Nothing Then oldImage.Dispose()

DrawDistancePlotErr:
        If bmp IsNot Nothing Then bmp.Dispose()
    End Sub

    Public Sub DoDistancePlot(ByVal ID As Int16, ByVal lap As Int16, ByVal ch As Int16, ByRef g As Graphics)
        Dim v1 As Single
        Dim s2 As Single
        Dim c As Single
        Dim Yt As Single
        Dim PtIndex As Integer
        Dim PrevInc As Integer
        Dim XYPoints() As Point

        On Error GoTo DoDistancePlotErr

        ' Converts the file's visible time window into this channel's sample indices; for example,
        ' StartTime 12.5 s at 100 Hz gives sample 1250.
        StartSample = Int(Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency)
        s2 = Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency
        EndSample = Int(Folder(FID).File(ID).EndTime * Folder(FID).File(ID).Channel(ch).Frequency)

        ' Taken before EndSample is clamped, so XYPoints is always large enough for the points the
        ' loop can store.
        Dim NumberOfSamples = EndSample - StartSample
        ' Each call overwrites the CID file's distance window with values derived from file ID's
        ' times; the axis and marker code later scale against this window.
        Folder(FID).File(CID).StartDistance = GetCurrentDistance(ID, Folder(FID).File(ID).StartTime)
        Folder(FID).File(CID).EndDistance = GetCurrentDistance(ID, Folder(FID).File(ID).EndTime)

        Dim DistanceEndSample As Integer = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
        If EndSample > DistanceEndSample Then EndSample = DistanceEndSample

        ' Ratio used to map a channel sample to a distance sample; for example, distance at 20 Hz
        ' and channel at 100 Hz gives 0.2, so sample 57 maps to distance index 11.4.
        v1 = Folder(FID).File(ID).Channel(DistanceChannel).Frequency / Folder(FID).File(ID).Channel(ch).Frequency

        ' For example, 10000 samples gives Inc 5. Because CInt rounds, 4500 samples gives Inc 2
        ' and about 2250 points.
        If NumberOfSamples < 2000 Then
            Inc = 1
        Else
            Inc = CInt(NumberOfSamples / 2000)
        End If
        ReDim XYPoints(NumberOfSamples)

        ' Pixels per distance unit across the plot width minus both 50-pixel margins.
        XInc = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance)
        YInc = SetScaleValues(ID, ch, frmMDIForm.picGraph.Height - 35 - 35, True)
        Dim YOffset As Integer = GetYOffset(ID, lap, ch, frmMDIForm.picGraph.Height - 35 - 35)
        Dim SampleCount As Integer
        Dim DistanceSampleCount As Integer
        Dim Dist As Single
        Dim Xt As Single
        ' Lowest allowed y pixel: the bottom of this channel's tile when tiled, otherwise the
        ' bottom of the plot area.
        If TileGraphs Then
            DistanceSampleCount = frmMDIForm.picGraph.Height - 35 - YOffset
        Else
            DistanceSampleCount = frmMDIForm.picGraph.Height - 35
        End If

        ' Upper bound of the distance data; points stop once interpolation would need a sample
        ' beyond it.
        PrevInc = UBound(Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData)

        ' Starting at -1 keeps the first point from being treated as a repeated distance.
        Dist = -1
        For SampleCount = StartSample To EndSample Step Inc
            ' Continuing the example above, index 11.4 gives sv 11 and s2 0.4, so Yt is
            ' CalData(11) + 0.4 × (CalData(12) − CalData(11)), minus the lap's Distances offset.
            sv = Int(SampleCount * v1) 'find equivalent point in distance ch
            s2 = (SampleCount * v1) - sv
            Yt = Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData(sv) - Folder(FID).File(ID).LapData(lap).Distances
            If sv + 1 < PrevInc Then
                Yt += s2 * (Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData(CInt(sv + 1)) - Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData(sv))
            Else
                Exit For
            End If
            ' When the distance channel has not changed since the last accepted value, x is
            ' advanced by the estimate c, so the points do not stack up in one column.
            If Yt = Dist Then
                Xt += c
            Else
                ' A smaller distance than the current x leaves Xt unchanged, so the trace never
                ' moves left; the point is still drawn, at the previous x.
                If Yt < Xt Then 'goes backwards temporarily, ignore it
                Else
                    ' Distances before the window start are pinned to its left edge, and Dist is
                    ' not updated.
                    If Yt < Folder(FID).File(CID).StartDistance Then
                        Xt = Folder(FID).File(CID).StartDistance
                    Else
                        Xt = Yt
                        Dist = Xt
                        ' c is the change across the next five distance samples, multiplied by the
                        ' distance frequency, v1 and 20. Near the end of the data it keeps its
                        ' previous value, and it starts at 0.
                        If sv + 5 < PrevInc Then
                            c = (Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData(CInt(sv + 5)) - Folder(FID).File(ID).LapData(lap).Channel(DistanceChannel).CalData(sv)) * Folder(FID).File(ID).Channel(DistanceChannel).Frequency
                            c = (c * v1) * 20
                        End If
                    End If
                End If
            End If
            ' Both coordinates are clamped to the plot area, so out-of-range values are drawn
            ' along its edges rather than outside it.
            Dim xVal As Single = 50 + (XInc * (Xt - Folder(FID).File(CID).StartDistance))

            Dim ZeroLinePos = (frmMDIForm.picGraph.Height - 35 - YOffset)
            ' Values are measured up from the zero line; for example, with Height 400 and YOffset
            ' 0, a value equal to TimeLowerScale lands at y 365.
            Dim yVal As Single = ZeroLinePos - ((Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(SampleCount) - Folder(FID).File(ID).Channel(ch).TimeLowerScale) * YInc)
            If yVal > DistanceSampleCount Then yVal = DistanceSampleCount
            If yVal < 35 Then yVal = 35
            If xVal > frmMDIForm.picGraph.Width - 50 Then xVal = frmMDIForm.picGraph.Width - 50
            If xVal < 50 Then xVal = 50
            XYPoints(PtIndex).X = CInt(xVal)
            XYPoints(PtIndex).Y = CInt(yVal)
            PtIndex += 1
        Next SampleCount

        Dim lineColor As Color = Color.FromArgb(GetColorPalette(ID, lap, ch))
        Dim aPen As New Pen(lineColor)

        ' Joins consecutive stored points; with fewer than two points nothing is drawn.
        For SampleCount = 0 To PtIndex - 2
            g.DrawLine(aPen, XYPoints(SampleCount).X, XYPoints(SampleCount).Y, XYPoints(SampleCount + 1).X, XYPoints(SampleCount + 1).Y)
        Next SampleCount

DoDistancePlotErr:
        If aPen IsNot Nothing Then aPen.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the bottom distance axis for the CID file's distance window, with tick spacing chosen
    ''' from the size of the range.
    ''' </summary>
    Public Sub DrawDistanceAxis(ByRef g As Graphics)
        Dim n1 As Single
        Dim n2 As Short
        Dim aPen As Pen
        Dim aBrush As SolidBrush

        On Error GoTo DrawDistanceAxisErr

        'x-axis label strings
        Dim a_font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        aPen = New Pen(ForegroundColor)
        aBrush = New SolidBrush(ForegroundColor)

        Dim DistanceRange As Single
        DistanceRange = Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance

        'if nothing to display then just draw boxes
        If DistanceRange <= 0 Then
            ' With an empty or inverted range, only the frame lines and a notice are drawn, and
            ' control jumps straight to the cleanup.
            g.DrawLine(aPen, 50, frmMDIForm.picGraph.Height - 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)
            Dim vLeft As Integer = frmMDIForm.picGraph.Width - 50 - 75
            Dim vTop As Integer = frmMDIForm.picGraph.Height - 35 + 15
            g.DrawString("no distance data", a_font, aBrush, vLeft, vTop)
            g.DrawLine(aPen, 50, 35, 50, frmMDIForm.picGraph.Height - 35)
            GoTo DrawDistanceAxisErr
        End If

        Dim cd As Double
        Dim TickIncrement As Single
        Dim n4 As Integer
        Dim n5 As Single

        n1 = DistanceRange

        n2 = 0
        ' Scales the range down to below 10 while counting decades; for example, 3400 becomes 3.4
        ' with n2 = 3.
        Do While n1 >= 10
            n1 /= 10
            n2 += 1
        Loop

        'Now between 0 and 9
        If n1 >= 0 And n1 <= 1.5 Then
            ' The leading digit picks a tick step of 1, 2.5, 5 or 10 times 10^(n2−1), divided by
            ' 5; 3.4 with n2 3 gives 2.5 × 100 / 5 = 50.
            TickIncrement = ((1.0# * 10 ^ (n2 - 1)) / 5)
        ElseIf n1 >= 1.5 And n1 <= 3.5 Then
            TickIncrement = ((2.5 * 10 ^ (n2 - 1)) / 5)
        ElseIf n1 >= 3.5 And n1 <= 7.5 Then
            TickIncrement = ((5.0 * 10 ^ (n2 - 1)) / 5)
        ElseIf n1 >= 7.5 And n1 <= 10 Then
            TickIncrement = ((10.0 * 10 ^ (n2 - 1)) / 5)
        End If

        n5 = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance)
        ' Ticks are counted from zero, so they fall on round distances, but only those inside the
        ' window are drawn.
        For cd = 0 To Folder(FID).File(CID).EndDistance Step (TickIncrement)
            If cd >= Folder(FID).File(CID).StartDistance Then
                n4 = frmMDIForm.picGraph.Height - 35 + 12
                n2 = 50 + n5 * (cd - Folder(FID).File(CID).StartDistance)
                ' Every fifth tick is a long, labelled tick; with a step of 50, labels appear at
                ' 0, 250, 500 and so on.
                If (cd * 10) Mod (TickIncrement * 50) = 0 Then
                    Dim s As String = LTrim(FormatDecimal(cd))
                    g.DrawString(s, a_font, aBrush, n2, n4)
                    g.DrawLine(aPen, n2, frmMDIForm.picGraph.Height - 35 + 12, n2, frmMDIForm.picGraph.Height - 35)
                Else
                    g.DrawLine(aPen, n2, frmMDIForm.picGraph.Height - 35 + 5, n2, frmMDIForm.picGraph.Height - 35)
                End If
            End If
        Next
        g.DrawLine(aPen, 50, frmMDIForm.picGraph.Height - 35, frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)

        n2 = frmMDIForm.picGraph.Width - 50 + 12
        ' The unit text follows bit 1 of MetricUnits on the longest file. n4 keeps the y position
        ' set inside the tick loop.
        If Folder(FID).File(Folder(FID).LongestID).MetricUnits And 1 Then
            g.DrawString("mtrs", a_font, aBrush, n2, n4)
        Else
            g.DrawString("feet", a_font, aBrush, n2, n4)
        End If

DrawDistanceAxisErr:
        If a_font IsNot Nothing Then a_font.Dispose()
        If aPen IsNot Nothing Then aPen.Dispose()
        If aBrush IsNot Nothing Then aBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Draws track-segment bands when a track is set and turn markers are on, and a lap-boundary
    ''' line for each lap when the whole outing is shown.
    ''' </summary>
    Public Sub ShowCorners(ByRef g As Graphics)
        On Error GoTo ShowCornersErr

        Dim X0 As Long
        Dim corner As Integer
        Dim IS_index As Integer
        Dim Xstart As Long
        Dim Xend As Long
        Dim strtext As String
        Dim a_font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim n4 As Integer
        Dim aPen As Pen
        Dim aPen2 As Pen
        Dim aBrush As SolidBrush

        aPen = New Pen(Color.LightGray)
        aPen2 = New Pen(ForegroundColor)
        aBrush = New SolidBrush(ForegroundColor)

        aPen.DashStyle = Drawing2D.DashStyle.Dash

        ' Recomputed locally from the same window as DoDistancePlot; it does not touch the
        ' module-level XInc.
        Dim XInc = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance)

        X0 = 50
        Dim LC As Integer = Folder(FID).File(Folder(FID).LongestID).LapCount
        If Not (Folder(FID).CurrentTrack = "") And TurnMarkerOn Then
            For corner = Folder(FID).LongestLap To LC
                Dim DistanceOffset As Long
                ' Shifts each lap's segment markers by that lap's start distance relative to the
                ' longest lap, so the bands repeat once per lap along the axis.
                DistanceOffset = Folder(FID).File(Folder(FID).LongestID).LapData(corner).Distances - Folder(FID).File(Folder(FID).LongestID).LapData(Folder(FID).LongestLap).Distances
                For IS_index = FirstSegment To TrackSegments - 1
                    ' Odd segment indices open a band at Xstart and the following even index
                    ' closes it at Xend; index 0 never closes one.
                    If IS_index Mod 2 Then
                        Xstart = CLng(50 + (XInc * (SegmentMarkers(IS_index) - Folder(FID).File(CID).StartDistance + DistanceOffset)))
                        If Xstart < 50 Then Xstart = 50
                    ElseIf IS_index <> 0 Then
                        Xend = CLng(50 + (XInc * (SegmentMarkers(IS_index) - Folder(FID).File(CID).StartDistance + DistanceOffset)))
                        If Xend > frmMDIForm.picGraph.Width - 50 Then Xend = frmMDIForm.picGraph.Width - 50
                        ' A band is drawn only if it overlaps the plot area, with its edges
                        ' already clamped to the margins.
                        If Xstart < frmMDIForm.picGraph.Width - 50 And Xend > 50 Then

                            g.DrawLine(aPen, Xstart, frmMDIForm.picGraph.Height - 35, Xstart, 35)
                            g.DrawLine(aPen, Xend, frmMDIForm.picGraph.Height - 35, Xend, 35)

                            Dim point1, point2, point3, point4 As Point
                            point1 = New Point(Xstart, 35)
                            point2 = New Point(Xend, 35)
                            point3 = New Point(Xend, 41)
                            point4 = New Point(Xstart, 41)
                            Dim points() As Point = {point1, point2, point3, point4}
                            g.FillPolygon(Brushes.Gray, points)
                            ' The band number is half the closing index; for example, markers 3
                            ' and 4 give band "2", centred in the gray strip from y 35 to 41.
                            strtext = LTrim(Str$(IS_index / 2))
                            X0 = CLng(Xstart + (Xend - Xstart) / 2 - 5)
                            n4 = 41
                            g.DrawString(strtext, a_font, aBrush, X0, n4)

                        End If
                    End If
                Next IS_index
            Next corner
            g.DrawLine(Pens.LightGray, 50, 35, frmMDIForm.picGraph.Width - 50, 35)
            g.DrawLine(Pens.LightGray, 50, 41, frmMDIForm.picGraph.Width - 50, 41)
        End If

        If EntireOuting Then
            ' Each line sits at the start distance of the next lap; the routine ends at the
            ' cleanup label once a line reaches the right margin.
            For corner = Folder(FID).LongestLap To LC
                X0 = CLng(50 + (XInc * (Folder(FID).File(Folder(FID).LongestID).LapData(corner + 1).Distances - Folder(FID).File(Folder(FID).LongestID).LapData(Folder(FID).LongestLap).Distances - Folder(FID).File(CID).StartDistance)))
                If X0 >= frmMDIForm.picGraph.Width - 50 - 1 Then GoTo ShowCornersErr
                If X0 > 50 Then
                    g.DrawLine(aPen2, X0, frmMDIForm.picGraph.Height - 35, X0, 35)
                End If
            Next corner
        End If


ShowCornersErr:
        If a_font IsNot Nothing Then a_font.Dispose()
        If aPen IsNot Nothing Then aPen.Dispose()
        If aPen2 IsNot Nothing Then aPen2.Dispose()
        If aBrush IsNot Nothing Then aBrush.Dispose()
    End Sub

    ''' <summary>
    ''' When the measure cursor is on, marks the datum at the mouse x and at the current value's y,
    ''' and records that distance and value as the datum.
    ''' </summary>
    Public Sub DrawDatumPoint(ByVal g As Graphics)
        On Error GoTo DrawDatumPointErr

        Dim tempYpos As Integer
        Dim aPen As Pen
        Dim aBrush As SolidBrush

        aPen = New Pen(ForegroundColor)
        aBrush = New SolidBrush(ForegroundColor)

        If MeasureCursor Then
            tempYpos = CurrentChannelTimeYPos(Folder(FID).CurrentChannel, Folder(FID).File(CID).CurrentValue)
            DatumX = MxPos
            DatumY = tempYpos
            ' Draws a 20-pixel cross with a 10-pixel circle whose 0–90° and 180–270° quarters are
            ' filled.
            g.DrawLine(aPen, DatumX - 10, DatumY, DatumX + 10, DatumY)
            g.DrawLine(aPen, DatumX, DatumY - 10, DatumX, DatumY + 10)
            Dim rec As New Rectangle(DatumX - 5, DatumY - 5, 10, 10)
            g.DrawEllipse(aPen, rec)
            g.FillPie(aBrush, rec, 0, 90)
            g.FillPie(aBrush, rec, 180, 90)
            ' The current distance is stored in DatumTime, since on this plot distance takes the
            ' place of time.
            DatumTime = Folder(FID).File(CID).CurrentDistance
            DatumValue = Folder(FID).File(CID).CurrentValue
        End If

DrawDatumPointErr:
        If aPen IsNot Nothing Then aPen.Dispose()
        If aBrush IsNot Nothing Then aBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the cursor panel as one column, 18 pixels per row: a "Distance" heading and its
    ''' value box, then for each tile a "LabelNN" header followed by its "DataNN" value boxes.
    ''' </summary>
    Sub LoadDataLabels()
        Dim c_index As Short
        Dim chan As Short
        Dim Tile As Integer
        Dim Ptop As Integer
        Dim Pleft As Integer
        Dim aLabel As Label
        Dim aData As Label

        On Error GoTo LoadDataLabelsErr

        ' Disposing a control removes it from its parent's collection, so the loop shrinks Count
        ' until the panel is empty.
        Do While frmMDIForm.SplitCursor.Panel2.Controls.Count > 0
            frmMDIForm.SplitCursor.Panel2.Controls(0).Dispose()
        Loop
        frmMDIForm.SplitCursor.Panel2.Controls.Clear()

        Ptop = 10
        Pleft = 10
        aLabel = New Label
        aLabel.Left = Pleft
        aLabel.Top = Ptop
        aLabel.AutoSize = True
        aLabel.Name = "Time"
        aLabel.Tag = 0
        aLabel.Text = "Distance"
        frmMDIForm.SplitCursor.Panel2.Controls.Add(aLabel)

        Ptop = Ptop + 18
        aData = New Label
        aData.Left = Pleft
        aData.Top = Ptop
        aData.Name = "TData"
        aData.Tag = chan
        aData.BorderStyle = BorderStyle.FixedSingle
        aData.AutoSize = False
        aData.Width = 90
        aData.Height = 16

        frmMDIForm.SplitCursor.Panel2.Controls.Add(aData)
        Ptop = Ptop + 18
        Tile = 0
        ' Tile counts value boxes across all tiles, so box names run on from one tile to the next;
        ' for example, TileChannels {1, 0} gives Label00, Data00, Data01, Label01, Data02.
        For c_index = 0 To NumberOfTiles - 1
            aLabel = New Label
            aLabel.Left = Pleft
            aLabel.Top = Ptop
            aLabel.AutoSize = True
            aLabel.Name = "Label" & Format(c_index, "00")
            aLabel.Tag = Tile
            aLabel.Text = "channel" & CStr(c_index)
            frmMDIForm.SplitCursor.Panel2.Controls.Add(aLabel)

            Ptop = Ptop + 18
            ' The upper bound is inclusive, so each tile gets TileChannels(c_index) + 1 value
            ' boxes.
            For chan = 0 To TileChannels(c_index)

                aData = New Label
                aData.Left = Pleft
                aData.Top = Ptop
                aData.Name = "Data" & Format(Tile, "00")
                aData.Tag = Tile
                aData.BorderStyle = BorderStyle.FixedSingle
                aData.AutoSize = False
                aData.Width = 90
                aData.Height = 16
                frmMDIForm.SplitCursor.Panel2.Controls.Add(aData)

                Ptop = Ptop + 18
                Tile = Tile + 1

            Next chan
        Next c_index

LoadDataLabelsErr:
    End Sub

End Module
