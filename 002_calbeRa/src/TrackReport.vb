' Renders a track report: DoTrackReport draws the track, either plain or banded, into an
' off-screen bitmap and writes a legend and a status line. DrawTrackLabels then walks the lap's
' distance channel segment by segment. For each report row it calls ProcessSegment, which computes
' a value and places a draggable label at the matching track point. The walk and ProcessSegment
' pass data through module fields (s, SegmentSample, ratio, cnt, Index, CurrentReport) rather than
' parameters, so CurrentReport must be set before DrawLegend or DrawTrackLabels run.
' RemoveTrackLabels clears the labels but keeps the graph picture and the statistics label.
Option Strict On
Option Explicit On

Module TrackReport

    Private CurrentReport As Short
    Private TrackPosition As Integer
    ''' <summary>
    ''' Next free GraphicData slot and the number given to the next label; DrawTrackLabels resets it
    ''' to 0.
    ''' </summary>
    Private Index As Short
    ''' <summary>
    ''' Distance-channel sample where the current segment began; together with s it bounds the range
    ''' that ProcessSegment evaluates.
    ''' </summary>
    Private SegmentSample As Integer
    ''' <summary>
    ''' ratio converts a distance-channel sample index into the report channel's index. cnt is the
    ''' row's position among found channels and sets how far labels stack. s is the shared sample
    ''' cursor.
    ''' </summary>
    Private td As Short, ratio As Single, cnt As Short, s As Integer
    ''' <summary>
    ''' Press point inside the label, used as the drag anchor; all labels share it.
    ''' </summary>
    Private MouseX As Integer
    Private MouseY As Integer
    Private g As Graphics

    Public Sub DoTrackReport()

        On Error GoTo PlotError

        CurrentReport = SelectedReport

        Dim tabIndex As Short = CShort(frmMDIForm.tabGraphs.SelectedIndex)
        frmMDIForm.tabGraphs.TabPages(tabIndex).Text = RTrim(eData(CurrentReport).Name)

        CurrentPlot = 8
        Dim bmp As New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
        g = Graphics.FromImage(bmp)

        g.Clear(Color.White)

        If Folder(FID).CurrentTrack <> "" Then

            ' With banding on, a BandChannel that is not in this file draws no track, but the
            ' legend and labels are still produced.
            If DoBanding = False Then
                DrawTrack(g, frmMDIForm.picGraph)
            Else
                Dim ch As Short = FindChannelIndex(FID, CID, BandChannel)
                If ch = -1 Then
                Else
                    DrawTrackBands(g, frmMDIForm.picGraph, ch, True)
                End If
            End If

            DrawLegend(g)
            DrawTrackLabels()

        End If

        g.Dispose()

        ' The picture receives a copy of bmp so bmp itself can be disposed. The old image is
        ' disposed only after it has been replaced.
        Dim oldImage As Image = frmMDIForm.picGraph.Image
        frmMDIForm.picGraph.Image = CType(New Bitmap(bmp), Image)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        bmp.Dispose()

        Exit Sub
' On error the image swap is skipped, so the previous picture stays on screen.
PlotError:
        If g IsNot Nothing Then g.Dispose()
        If bmp IsNot Nothing Then bmp.Dispose()

    End Sub

    Public Sub DrawLegend(ByRef g As Graphics)
        Dim ch As Short, lc As Integer

        Dim myFont As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)

        Dim v As Integer = 50
        Dim h As Integer = 10

        Dim i As Short
        ' One legend line per report row whose channel exists, starting at y=50 and moving down 18
        ' pixels per line.
        For i = 0 To 15
            ch = FindChannelIndex(FID, CID, eData(CurrentReport).Report(i).Channel)
            If ch <> -1 Then

                Dim tColor As Color = Color.FromArgb(ColorPalette(Folder(FID).File(CID).Channel(ch).ChlColor))

                Dim br As New SolidBrush(tColor)
                Dim s As String = CStr(RTrim(Folder(FID).File(CID).Channel(ch).Label) & " - " & modExcelReports.CurrentMethod(eData(CurrentReport).Report(i).Method) & " (" & modExcelReports.CurrentWhere(eData(CurrentReport).Report(i).Where) & ")")
                g.DrawString(s, myFont, br, h, v)
                br.Dispose()
                v += 18

            End If
        Next i
        myFont.Dispose()

        ' Lap duration is the next lap's start time minus this lap's, so a CurrentLap+1 entry must
        ' exist; for example, 190 - 100 gives 90.
        lc = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapTimes

        Dim s4 As String
        If AverageSpeed = True Then s4 = " - Speed : " & GetTimeOrSpeed(lc) Else s4 = " - Time : " & GetTimeOrSpeed(lc)

        ' The lap number is RaceLap + CurrentLap padded to three digits; for example, 2 + 5 gives
        ' "007".
        Dim s3 = RTrim(Folder(FID).File(CID).FileDate) & " : " & Folder(FID).File(CID).SessionInfo & " - " & RTrim(Folder(FID).File(CID).Driver) & " - " & RTrim(Folder(FID).File(CID).Track) & " : Lap (" & Format(CShort(Folder(FID).File(CID).RaceLap + Folder(FID).File(CID).CurrentLap), "000") & ")" & s4

        frmMDIForm.lblStatistics.ForeColor = Color.Black
        frmMDIForm.lblStatistics.Text = s3

    End Sub

    Public Sub DrawTrackLabels()

        On Error GoTo PlotError

        ' Disposing a control removes it from its parent's collection, so index 0 keeps moving to
        ' the next control until the panel is empty.
        Do While frmMDIForm.SplitCursor.Panel2.Controls.Count > 0
            frmMDIForm.SplitCursor.Panel2.Controls(0).Dispose()
        Loop
        frmMDIForm.SplitCursor.Panel2.Controls.Clear()
        Dim i As Short
        ' Allows up to 16 report rows for each segment.
        ReDim GraphicData(16 * TrackSegments)

        Dim z As Short = Folder(FID).File(CID).DistanceChannel
        Index = 0
        If z <> -1 Then

            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, z)

            Dim currentseg As Short = 0
            SegmentSample = 0

            ' Index of the lap's last distance sample; for example, a duration of 2 at 100 Hz
            ' gives 200 samples, so the last index is 199.
            Dim segments As Integer = CInt(((Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapTimes) * Folder(FID).File(CID).Channel(z).Frequency) - 1)

            Dim dst As Integer

            For s = 0 To segments

                dst = CInt(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(z).CalData(s))
                ' Segment markers are relative to the lap, so the lap's starting distance is added
                ' before comparing with the calibrated distance.
                If dst >= SegmentMarkers(currentseg + 1) + Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Distances Then

                    cnt = 0

                    Dim ch As Short

                    For i = 0 To 15

                        ch = FindChannelIndex(FID, CID, eData(CurrentReport).Report(i).Channel)
                        If ch = -1 Then
                        Else

                            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, ch)
                            ratio = Folder(FID).File(CID).Channel(ch).Frequency / Folder(FID).File(CID).Channel(z).Frequency

                            ' Where 0 reports only odd segments, 1 only even segments, 2 every
                            ' segment and 3 none.
                            Select Case eData(CurrentReport).Report(i).Where
                                Case 0
                                    If currentseg Mod 2 > 0 Then ProcessSegment(i, ch, currentseg)
                                Case 1
                                    If currentseg Mod 2 = 0 Then ProcessSegment(i, ch, currentseg)
                                Case 2
                                    ProcessSegment(i, ch, currentseg)
                                Case 3
                            End Select
                            ' cnt counts every found channel, even those skipped by Where, so each
                            ' row keeps the same stacking offset in every segment.
                            cnt += 1S

                        End If

                    Next i

                    ' The sample that closed this segment becomes the start of the next one.
                    SegmentSample = s
                    currentseg += 1S
                    ' The walk stops one segment early; the final segment is handled below, ending
                    ' at the lap's last sample.
                    If currentseg = TrackSegments - 1 Then Exit For
                End If
            Next s

            ' Processes the segment still open after the walk, with the same per-row rules.
            cnt = 0
            Dim ch2 As Short
            For i = 0 To 15
                ch2 = FindChannelIndex(FID, CID, eData(CurrentReport).Report(i).Channel)
                If ch2 = -1 Then
                Else
                    CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, ch2)
                    ratio = Folder(FID).File(CID).Channel(ch2).Frequency / Folder(FID).File(CID).Channel(z).Frequency
                    ' ProcessSegment reads s, so setting it to the last sample closes the range at
                    ' the lap end.
                    s = segments

                    Select Case eData(CurrentReport).Report(i).Where
                        Case 0
                            If currentseg Mod 2 > 0 Then ProcessSegment(i, ch2, currentseg)
                        Case 1
                            If currentseg Mod 2 = 0 Then ProcessSegment(i, ch2, currentseg)
                        Case 2
                            ProcessSegment(i, ch2, currentseg)
                        Case 3
                    End Select
                    cnt += 1S

                End If

            Next i

        Else
            MsgBox("No distance data", MsgBoxStyle.Exclamation, "Track Report")
        End If


        Exit Sub
' Errors are swallowed, so labels placed before the failure remain.
PlotError:
    End Sub

    Public Sub ProcessSegment(ByVal i As Short, ByVal ch As Short, ByVal Segment As Short)

        ' Evaluates the range in the channel's own samples; for example, SegmentSample 100, s 150
        ' and ratio 2 give samples 200 to 300.
        Dim distance As Single = GetReportValue(CID, Folder(FID).File(CID).CurrentLap, ch, CInt(SegmentSample * ratio), CInt(s * ratio), eData(CurrentReport).Report(i).Method)

        ' AtSameSample is read immediately after GetReportValue and divided by the channel
        ' frequency, then converted to a lap distance.
        Dim at As Integer = CInt(AtSameSample / Folder(FID).File(CID).Channel(ch).Frequency) 'return point in lap time MS's
        Dim d2 As Integer = CInt(GetCurrentDistance(CID, at))

        ' Min and Max are anchored where the value occurred, Start and End at the segment markers,
        ' and every other method at the segment midpoint.
        Select Case eData(CurrentReport).Report(i).Method
            Case Is = 0 'Min
                TrackPosition = d2
            Case Is = 1 'Max
                TrackPosition = d2
            Case Is = 3 'Start
                TrackPosition = SegmentMarkers(Segment)
            Case Is = 4 'End
                TrackPosition = SegmentMarkers(Segment + 1)
            Case Else
                ' Midpoint; for example, markers 400 and 600 give 100 + 400 = 500.
                TrackPosition = CInt((SegmentMarkers(Segment + 1) - SegmentMarkers(Segment)) / 2)
                TrackPosition += SegmentMarkers(Segment)
        End Select


        Dim trackindex As Integer = 0
        ' Uses the first track point at or beyond TrackPosition. If none exists, no label is made
        ' and Index does not advance.
        For td = CShort(trackindex) To CShort(XYDataValues - 1)

            If TrackData(td).TPDistance >= TrackPosition Then

                GraphicData(Index).X0 = CInt(TrackStartX + (TrackData(td).TPXPos * PixelsPerMeter))
                GraphicData(Index).Y0 = CInt(TrackStartY + (TrackData(td).TPYPos * PixelsPerMeter))

                ' Labels in the right half are offset 15 pixels to the right; labels in the left
                ' half move 50 pixels left to leave room for text.
                If GraphicData(Index).X0 > frmMDIForm.picGraph.Width / 2 Then
                    GraphicData(Index).X1 = GraphicData(Index).X0 + 15
                Else
                    GraphicData(Index).X1 = GraphicData(Index).X0 - 50
                End If


                ' Rows stack 15 pixels apart, downward in the lower half and upward in the upper
                ' half; for example, cnt 2 with Y0 300 in a 400-pixel-high picture gives 330.
                If GraphicData(Index).Y0 > frmMDIForm.picGraph.Height / 2 Then
                    GraphicData(Index).Y1 = (cnt * 15) + GraphicData(Index).Y0
                Else
                    GraphicData(Index).Y1 = (cnt * -15) + GraphicData(Index).Y0
                End If

                If eData(CurrentReport).Template = True Then
                End If

                Dim FindTextControl As New Label
                FindTextControl.Left = GraphicData(Index).X1
                FindTextControl.Top = GraphicData(Index).Y1
                FindTextControl.BorderStyle = BorderStyle.FixedSingle
                FindTextControl.AutoSize = True
                ' The label is named from the slot number, such as "Data03", and its Tag holds the
                ' same slot.
                FindTextControl.Name = "Data" & Format(Index, "00")
                FindTextControl.Tag = Index
                FindTextControl.Text = FormatDPS(CID, ch, distance) & " "
                FindTextControl.ForeColor = Color.FromArgb(ColorPalette(Folder(FID).File(CID).Channel(ch).ChlColor))
                frmMDIForm.SplitCursor.Panel1.Controls.Add(FindTextControl)

                FindTextControl.BringToFront()
                AddHandler FindTextControl.MouseDown, AddressOf myData_MouseDown
                AddHandler FindTextControl.MouseMove, AddressOf myData_MouseMove

                Index += 1S

                ' Only one label is placed per call.
                Exit For

            End If

        Next td

    End Sub

    ''' <summary>
    ''' Stores the press point in label-local coordinates.
    ''' </summary>
    Private Sub myData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseX = e.Location.X
        MouseY = e.Location.Y
    End Sub


    ''' <summary>
    ''' The label moves with the cursor, so shifting it by the change from the press point keeps the
    ''' grab point under the cursor.
    ''' </summary>
    Private Sub myData_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim FindTextControl As Label = CType(sender, Label)
            FindTextControl.Left = FindTextControl.Left + e.Location.X - MouseX
            FindTextControl.Top = FindTextControl.Top + e.Location.Y - MouseY
        End If

    End Sub

    Public Sub RemoveTrackLabels()

        ' Walks backward so removals do not shift the indices still to be visited.
        For i As Short = CShort(frmMDIForm.SplitCursor.Panel1.Controls.Count - 1) To 0 Step -1
            Dim ctl As Control = frmMDIForm.SplitCursor.Panel1.Controls(i)
            If ctl.Name <> frmMDIForm.picGraph.Name And ctl.Name <> frmMDIForm.lblStatistics.Name Then
                frmMDIForm.SplitCursor.Panel1.Controls.Remove(ctl)
                ctl.Dispose()
            End If
        Next i

    End Sub


End Module
