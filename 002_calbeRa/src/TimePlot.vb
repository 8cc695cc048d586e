''' <summary>
''' Draws the time-based graph. For each loaded, visible file slot and each loaded lap, every
''' displayed channel is calibrated, traced onto an off-screen bitmap and named in the side panel.
''' Axes, drag-strip distance bands, event bars, statistics and the measure-cursor datum are then
''' drawn on top before the bitmap replaces the picture box image. The module fields carry the
''' sample window, the sample step and the scales from one drawing routine to the next, so
''' DoEventPlot depends on the Inc left by the last DoTimePlot. LoadDataLabels builds the "Label##"
''' and "Data##" panel labels that DrawTimePlot names and ShowNumerics fills with values at the
''' cursor.
''' </summary>
Module TimePlot
  ''' <summary>
  ''' Sample step for the trace loop, set by DoTimePlot and reused as the scan step by DoEventPlot.
  ''' </summary>
  Private Inc As Integer
  ''' <summary>
  ''' Pixels per sample along x, set by DoTimePlot for the trace it is drawing.
  ''' </summary>
  Private XInc As Single
  Private YInc As Single
  ''' <summary>
  ''' First and last sample index of the visible window, rewritten by DoTimePlot and DoEventPlot for
  ''' whichever file and channel they handle.
  ''' </summary>
  Private StartSample As Integer
  Private EndSample As Integer
  ''' <summary>
  ''' Sample index looked up while ShowDistanceMarkers scans the distance channel.
  ''' </summary>
  Private sv As Single
  ''' <summary>
  ''' Pixel position of the datum marker drawn by DrawDatumPoint.
  ''' </summary>
  Private DatumX As Short
  Private DatumY As Short

  ''' <summary>
  ''' Redraws the whole time graph. On any error it jumps to the handler, which disposes the bitmap
  ''' without assigning it, so the picture box keeps its previous image.
  ''' </summary>
  Public Sub DrawTimePlot()
    On Error GoTo ErrorHandler

    Dim lc, ch As Short
    Dim g As Graphics
    Dim bm As Bitmap
    Dim id As Short

    id = frmMDIForm.tabGraphs.SelectedIndex
    frmMDIForm.tabGraphs.TabPages(id).Text = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & " vs Time"

    ' Marks the time plot as current. ShowNumerics reads this to show time rather than distance in
    ' the TData box.
    CurrentPlot = 0

    ' All drawing goes to this bitmap so the picture box changes once, only after everything is
    ' drawn.
    bm = New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
    g = Graphics.FromImage(bm)
    g.Clear(BackgroundColor)

    ' The panel labels must exist before the loop, because the loop writes channel names into the
    ' "Label##" controls.
    LoadDataLabels()

    For id = 0 To 15
      If Folder(FID).File(id).FileLoaded And Folder(FID).File(id).OutingHidden = False Then
        For lc = 0 To Folder(FID).File(id).LapCount - 1
          If Folder(FID).File(id).LapData(lc).Loaded Then
            For ch = 0 To Folder(FID).File(id).TotalChannels - 1
              If Folder(FID).File(id).LapData(lc).Channel(ch).Displayed Then
                ' CalData is filled here before DoTimePlot and DrawTileAxis read it.
                CalibrateChannel(id, lc, ch)
                DoTimePlot(id, lc, ch, g)
                DrawTileAxis(id, lc, ch, g)

                ' The tile header is found by name, for example TileIndex 3 matches "Label03".
                ' Several channels can share a tile, and the last one drawn sets the header text.
                Dim tileIndex As Short = Folder(FID).File(id).LapData(lc).Channel(ch).TileIndex
                For Each lbl As Control In frmMDIForm.SplitCursor.Panel2.Controls
                  If lbl.Name = "Label" & Format(tileIndex, "00") Then
                    lbl.Text = RTrim(Folder(FID).File(id).Channel(ch).Label) & " (" & RTrim(Folder(FID).File(id).Channel(ch).Units) & ")"
                    Exit For
                  End If
                Next
              End If
            Next
          End If
        Next
      End If
    Next

    If TurnMarkerOn Then
      ShowDistanceMarkers(g)
    End If

    ' Drawn after the traces so the baseline and ticks sit over them.
    DrawTimeAxis(g)
    ' The shared left and right axes are drawn only in single-graph mode. Tiled mode gets its axes
    ' per channel from DrawTileAxis.
    If TileGraphs = False Then
      DrawLeftAxis(g)
      DrawRightAxis(g)
    End If

    ' Computes the current channel's min, max and average first, because DoEventPlot places its
    ' min and max labels from TimeMMA.
    FindTimeMMAvg(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel)
    If EventMarkers And Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).EventMarker Then
      DoEventPlot(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel, g)
    End If

    frmMDIForm.lblStatistics.ForeColor = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
    frmMDIForm.lblStatistics.BackColor = BackgroundColor
    frmMDIForm.lblStatistics.Text = GetStatistics()
    ' Drawn last so the datum crosshair overlays traces and axes. It also stores the datum values
    ' that ShowNumerics subtracts.
    DrawDatumPoint(g)

    g.Dispose()

    Dim oldImage As Image = frmMDIForm.picGraph.Image
    ' A copy is assigned because the handler below always disposes bm. The old image is disposed
    ' only after the swap, so the picture box never holds a disposed image.
    frmMDIForm.picGraph.Image = New Bitmap(bm)
    If oldImage IsNot Nothing Then oldImage.Dispose()

' Reached on normal completion as well as on error, so the bitmap is released on both paths.
ErrorHandler:
    If bm IsNot Nothing Then bm.Dispose()

  End Sub

  ''' <summary>
  ''' Draws one channel's trace for one file and lap. The plot area is the picture box inset 50 px
  ''' left and right and 35 px top and bottom.
  ''' </summary>
  Public Sub DoTimePlot(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByRef g As Graphics)
    On Error GoTo ErrorHandler

    Dim X0, Y0, STime, ETime As Single
    Dim x As Integer
    Dim pk, Samples As Integer
    Dim colr As Color
    Dim plotPen As Pen
    Dim xb As Integer
    Dim pY As Single
    Dim yo As Integer
    Dim yTop As Integer

    ' The window is converted to samples. STime keeps the fraction so x positions stay sub-sample
    ' accurate; for example StartTime 2.505 at Frequency 10 gives StartSample 25 and STime 25.05.
    StartSample = Int((Folder(FID).File(ID).StartTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    EndSample = Int((Folder(FID).File(ID).EndTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    STime = Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency
    ' Samples is taken before the clamp below, so the step size and the array size follow the
    ' requested window rather than the available data.
    Samples = EndSample - StartSample
    ' Keeps the loop from indexing past the end of CalData when the window runs beyond the
    ' recorded samples.
    If UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData) < EndSample Then
      EndSample = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
    End If

    ' Thins the trace to about 2000 drawn points. For example, 10000 samples give Inc 5. Inc is
    ' module-level, and DoEventPlot scans with the Inc left by the most recent DoTimePlot call, or
    ' with a step of 1 when no trace has been drawn yet.
    If Samples < 2000 Then
      Inc = 1
    Else
      Inc = CInt(Samples / 2000)
    End If

    ' Holds Samples + 1 points. Stepping by Inc from StartSample never produces more than that.
    Dim thePoints(Samples) As Point

    ' Plot width divided by the samples in the window; for example a 1100 px box leaves 1000 px,
    ' and 5000 samples give 0.2 px per sample.
    XInc = (frmMDIForm.picGraph.Width - 50 - 50) / ((Folder(FID).File(ID).EndTime - Folder(FID).File(ID).StartTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    ' SetScaleValues returns pixels per calibrated unit for the inner height. GetYOffset gives
    ' this trace's vertical shift within that height.
    YInc = SetScaleValues(ID, ch, frmMDIForm.picGraph.Height - 35 - 35, True)
    yo = GetYOffset(ID, lap, ch, frmMDIForm.picGraph.Height - 35 - 35)
    ' yTop is the largest screen y allowed, which is the bottom of this channel's tile in tiled
    ' mode and the bottom margin otherwise.
    If TileGraphs Then
      yTop = frmMDIForm.picGraph.Height - 35 - yo
    Else
      yTop = frmMDIForm.picGraph.Height - 35
    End If

    For x = StartSample To EndSample Step Inc
      X0 = 50 + XInc * (x - STime)
      ' Screen y grows downward, so the value above TimeLowerScale is subtracted from the
      ' baseline. For example baseline 400, value 30, lower scale 10 and YInc 2 give y 360.
      Y0 = (frmMDIForm.picGraph.Height - 35 - yo) - (Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) - Folder(FID).File(ID).Channel(ch).TimeLowerScale) * YInc
      ' Off-scale values are clamped to the plot edges so they draw as flat lines along the border
      ' instead of leaving the area.
      If Y0 > yTop Then Y0 = yTop
      If Y0 < 35 Then Y0 = 35
      If X0 > frmMDIForm.picGraph.Width - 50 Then X0 = frmMDIForm.picGraph.Width - 50
      If X0 < 50 Then X0 = 50
      thePoints(pk).X = X0
      thePoints(pk).Y = Y0
      pk += 1
    Next

    '*** draw plot on picture box
    colr = Color.FromArgb(GetColorPalette(ID, lap, ch))
    plotPen = New Pen(colr)
    ' Joins consecutive points. With fewer than two points the upper bound is negative and nothing
    ' is drawn.
    For x = 0 To pk - 2
      g.DrawLine(plotPen, thePoints(x).X, thePoints(x).Y, thePoints(x + 1).X, thePoints(x + 1).Y)
    Next
    plotPen.Dispose()

ErrorHandler:

  End Sub

  ''' <summary>
  ''' Draws the time baseline with major and minor ticks, labels, an optional dashed vertical grid,
  ''' and then lap boundaries or the run-start line.
  ''' </summary>
  Public Sub DrawTimeAxis(ByRef g As Graphics)
    On Error GoTo ErrorHandler

    Dim i As Short
    Dim sngX, sngXInc, TimeDelta As Single
    Dim PixelPosition As Integer
    Dim theTime As Integer
    Dim fntLabel As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Dim xPos, yPos As Integer
    Dim LabelStr As String
    Dim theColor As Color
    Dim lightPen, mainPen As Pen
    Dim labelBrush As SolidBrush
    Dim DblTimeDelta As Double
    Dim dblLabelTime As Double
    Dim sngXOffset As Single

    lightPen = New Pen(Color.LightGray)
    mainPen = New Pen(ForegroundColor)
    labelBrush = New SolidBrush(ForegroundColor)
    lightPen.DashStyle = Drawing2D.DashStyle.Dash

    ' A zero or negative span would divide by zero below, so only a bare baseline and "no time"
    ' are drawn.
    TimeDelta = Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime
    If TimeDelta <= 0 Then
      g.DrawLine(mainPen, 50, (frmMDIForm.picGraph.Height - 35), frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)
      xPos = frmMDIForm.picGraph.Width - 50 - 25
      yPos = (frmMDIForm.picGraph.Height - 35) + 15
      g.DrawString("no time", fntLabel, labelBrush, xPos, yPos)
      GoTo ErrorHandler
    End If

    ' Reduces the span to a mantissa below 10 and counts the decades in i; for example a span of
    ' 4200 becomes 4.2 with i = 3.
    i = 0
    Do Until TimeDelta < 10
      TimeDelta /= 10
      i += 1
    Loop
    ' The mantissa picks the tick step; 4.2 falls in 3.5 to 7.5 and gives 5 * 10^2 / 5 = 100. The
    ' ranges share their end values, and the first matching case wins.
    Select Case TimeDelta
      Case 0 To 1.5 : sngXInc = 1 * 10 ^ (i - 1) / 5
      Case 1.5 To 3.5 : sngXInc = 2.5 * 10 ^ (i - 1) / 5
      Case 3.5 To 7.5 : sngXInc = 5 * 10 ^ (i - 1) / 5
      Case 7.5 To 10 : sngXInc = 10 * 10 ^ (i - 1) / 5
    End Select

    ' Pixels per time unit across the inner width.
    sngX = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime)

    If RoadRaceFormat = False Then
      ' Shifts the tick scan so ticks line up with the run start. For example RunStartTime 2350
      ' gives theTime 650, so t = 3350 is scanned as 4000, hits the 1000 boundary, and is labelled
      ' (4000 - 2350 - 650) / 1000 = "1.00".
      theTime = 1000 - (Folder(FID).File(CID).RunStartTime Mod 1000)
      For DblTimeDelta = Folder(FID).File(CID).StartTime + theTime To Folder(FID).File(CID).EndTime + theTime Step 1
        yPos = frmMDIForm.picGraph.Height - 35 + 12
        xPos = 50 + (sngX * (DblTimeDelta - Folder(FID).File(CID).StartTime - theTime))
        ' Every tenth step gets a 12 px tick and a label, and the other steps get a 5 px tick. The
        ' checks use the shifted time, which is why the labels count from the run start.
        If (DblTimeDelta Mod (sngXInc * 10)) = 0 Then
          LabelStr = LTrim(Format((DblTimeDelta - Folder(FID).File(CID).RunStartTime - theTime) / 1000, "0.00"))
          g.DrawString(LabelStr, fntLabel, labelBrush, xPos, yPos)
          g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35) + 12, xPos, frmMDIForm.picGraph.Height - 35)

          If VerticalGrid And xPos > 50 Then
            g.DrawLine(lightPen, xPos, frmMDIForm.picGraph.Height - 35, xPos, 35)
          End If
        Else
          If DblTimeDelta Mod sngXInc = 0 Then
            g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35) + 5, xPos, frmMDIForm.picGraph.Height - 35)
          End If
        End If
      Next

    Else
      ' In road race format ticks sit on absolute multiples of the step counted from zero, and
      ' steps before StartTime are skipped.
      For DblTimeDelta = 0 To Folder(FID).File(CID).EndTime Step sngXInc
        If DblTimeDelta >= Folder(FID).File(CID).StartTime Then
          yPos = frmMDIForm.picGraph.Height - 35 + 12
          xPos = 50 + (sngX * (DblTimeDelta - Folder(FID).File(CID).StartTime))
          ' Labels every fifth tick; with a step of 100 that puts them at 0, 500, 1000 and so on,
          ' shown divided by 1000.
          If (DblTimeDelta * 10) Mod (sngXInc * 50) = 0 Then
            dblLabelTime = DblTimeDelta
            LabelStr = LTrim(Format(dblLabelTime / 1000, "0.00"))
            g.DrawString(LabelStr, fntLabel, labelBrush, xPos, yPos)
            g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35) + 12, xPos, frmMDIForm.picGraph.Height - 35)

            If VerticalGrid And xPos > 50 Then
              g.DrawLine(lightPen, xPos, frmMDIForm.picGraph.Height - 35, xPos, 35)
            End If
          Else
            g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35) + 5, xPos, frmMDIForm.picGraph.Height - 35)
          End If
        End If
      Next
    End If
    ' The baseline is drawn after the ticks so it stays unbroken across them.
    g.DrawLine(mainPen, 50, (frmMDIForm.picGraph.Height - 35), frmMDIForm.picGraph.Width - 50, frmMDIForm.picGraph.Height - 35)

    xPos = (frmMDIForm.picGraph.Width - 50) + 12

    If RoadRaceFormat Then
      If EntireOuting Then
        ' For the longest file, each lap boundary is offset by the longest lap's LapTimes and by
        ' StartTime. The loop stops at the first boundary past the right edge, and only boundaries
        ' right of the left margin are drawn.
        For i = 0 To Folder(FID).File(Folder(FID).LongestID).LapCount
          xPos = 50 + (sngX * ((Folder(FID).File(Folder(FID).LongestID).LapData(i + 1).LapTimes - Folder(FID).File(Folder(FID).LongestID).LapData(Folder(FID).LongestLap).LapTimes) - Folder(FID).File(CID).StartTime))
          If xPos >= frmMDIForm.picGraph.Width - 50 Then Exit For
          If xPos > 50 Then g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35), xPos, 35)
        Next
      End If
    Else
      ' In drag format a full-height line marks the run start when it falls inside the plot.
      If Folder(FID).File(CID).RunStartTime <> 0 Then
        xPos = 50 + (sngX * (Folder(FID).File(CID).RunStartTime - Folder(FID).File(CID).StartTime))
        If xPos < frmMDIForm.picGraph.Width - 50 Then
          If xPos > 50 Then g.DrawLine(mainPen, xPos, (frmMDIForm.picGraph.Height - 35), xPos, 35)
        End If
      End If
    End If

' Reached on every path, including the early "no time" exit, so the font, pens and brush are
' always released.
ErrorHandler:
    fntLabel.Dispose()
    If lightPen IsNot Nothing Then lightPen.Dispose()
    If mainPen IsNot Nothing Then mainPen.Dispose()
    If labelBrush IsNot Nothing Then labelBrush.Dispose()

  End Sub

  ''' <summary>
  ''' Rebuilds the side panel: a "Time" header with its TData box, then a header and value boxes for
  ''' each tile.
  ''' </summary>
  Public Sub LoadDataLabels()
    On Error GoTo ErrorHandler

    Dim ch As Short
    Dim tilecnt As Integer
    Dim x As Short
    Dim topPos As Integer = 10
    Dim leftPos As Integer = 10
    Dim lbl As Label
    Dim txt As Label

    ' Disposing a control removes it from its parent's collection, so Count drops until the panel
    ' is empty.
    Do While frmMDIForm.SplitCursor.Panel2.Controls.Count > 0
      frmMDIForm.SplitCursor.Panel2.Controls(0).Dispose()
    Loop
    frmMDIForm.SplitCursor.Panel2.Controls.Clear()
    'use the labels in current channel axis for time data labels
    lbl = New Label
    lbl.Left = leftPos
    lbl.Top = topPos
    lbl.AutoSize = True
    lbl.Name = "Time"
    lbl.Tag = 0
    lbl.Text = "Time"
    frmMDIForm.SplitCursor.Panel2.Controls.Add(lbl)
    topPos += 18

    txt = New Label
    txt.Left = leftPos
    txt.Top = topPos
    txt.Name = "TData"
    ' ch is still 0 at this point.
    txt.Tag = ch
    txt.BorderStyle = BorderStyle.FixedSingle
    txt.AutoSize = False
    txt.Width = 90
    txt.Height = 16
    frmMDIForm.SplitCursor.Panel2.Controls.Add(txt)
    topPos += 18
    ' tilecnt runs across all tiles so every "Data##" name is unique. Each tile header's Tag holds
    ' the index of its first value box, which ShowNumerics relies on.
    tilecnt = 0
    For x = 0 To NumberOfTiles - 1
      lbl = New Label
      lbl.Left = leftPos
      lbl.Top = topPos
      lbl.AutoSize = True
      lbl.Name = "Label" & Format(x, "00")
      lbl.Tag = tilecnt
      ' Placeholder text that DrawTimePlot replaces with the channel label and units.
      lbl.Text = "channel" & x
      frmMDIForm.SplitCursor.Panel2.Controls.Add(lbl)
      topPos += 18
      ' The bound is inclusive, so a tile gets TileChannels(x) + 1 boxes; for example
      ' TileChannels(0) = 1 creates Data00 and Data01, and tile 1's header then gets Tag 2.
      For ch = 0 To TileChannels(x)
        txt = New Label
        txt.Left = leftPos
        txt.Top = topPos
        txt.Name = "Data" & Format(tilecnt, "00")
        txt.Tag = tilecnt
        txt.BorderStyle = BorderStyle.FixedSingle
        txt.AutoSize = False
        txt.Width = 90
        txt.Height = 16
        frmMDIForm.SplitCursor.Panel2.Controls.Add(txt)
        topPos += 18
        tilecnt += 1
      Next
    Next

ErrorHandler:

  End Sub

  ''' <summary>
  ''' Writes the cursor position and each displayed channel's value at that position into the side
  ''' panel, and builds the dX and dY readout when the measure cursor is on.
  ''' </summary>
  Public Sub ShowNumerics()
    On Error GoTo ErrorHandler

    Dim ch As Short
    Dim i, lc As Short
    Dim pos As Single
    Dim theValue As Single
    Dim g, tT, tC, tV, nT, nC, nV As Control
    Dim vPtr As Integer
    Dim sP As Single
    Dim Sample As Integer
    Dim cP As Integer     'control position
    Dim strStats As String

    For Each tV In frmMDIForm.SplitCursor.Panel2.Controls
      If tV.Name = "TData" Then
        If CurrentPlot = 0 Then
          If RoadRaceFormat Then
            tV.Text = LTrim(FormatTime(Folder(FID).File(CID).CurrentTime))
          Else
            ' In drag format, time is shown in seconds from the run start; for example CurrentTime
            ' 5350 and RunStartTime 2350 give "3.000".
            tV.Text = LTrim(Format((Folder(FID).File(CID).CurrentTime - Folder(FID).File(CID).RunStartTime) / 1000, "0.000"))
          End If
        ElseIf CurrentPlot = 1 Then
          tV.Text = LTrim(Folder(FID).File(CID).CurrentDistance)
        End If
        Exit For
      End If
    Next

    cP = 0
    ' Walks the same files, laps and channels as DrawTimePlot, so every value box it fills matches
    ' a drawn trace.
    For i = 0 To 15
      If Folder(FID).File(i).FileLoaded And Folder(FID).File(i).OutingHidden = False Then
        For lc = 0 To Folder(FID).File(i).LapCount - 1
          If Folder(FID).File(i).LapData(lc).Loaded Then
            pos = Folder(FID).File(i).CurrentTime
            For ch = 0 To Folder(FID).File(i).TotalChannels - 1
              If Folder(FID).File(i).LapData(lc).Channel(ch).Displayed Then
                'find the sample we are tracking
                Sample = Int(pos * Folder(FID).File(i).Channel(ch).Frequency)
                ' The strict upper bound guarantees Sample + 1 exists. Positions outside the data
                ' show 0.
                If Sample >= 0 And Sample < UBound(Folder(FID).File(i).LapData(lc).Channel(ch).CalData) Then
                  sP = pos * Folder(FID).File(i).Channel(ch).Frequency - Sample
                  sP *= Folder(FID).File(i).LapData(lc).Channel(ch).CalData(Sample + 1) - Folder(FID).File(i).LapData(lc).Channel(ch).CalData(Sample)
                  theValue = Folder(FID).File(i).LapData(lc).Channel(ch).CalData(Sample) + sP
                Else
                  theValue = 0
                End If

                cP = Folder(FID).File(i).LapData(lc).Channel(ch).TileIndex
                ' Reads the tile header's first-box index. If no header matches, vPtr keeps its
                ' value from the previous channel.
                For Each tC In frmMDIForm.SplitCursor.Panel2.Controls
                  If tC.Name = "Label" & Format(cP, "00") Then
                    vPtr = tC.Tag
                  End If
                Next
                ' Value box index = first box of the tile + TilePosition; for example Tag 2 and
                ' TilePosition 1 select "Data03".
                cP = vPtr + Folder(FID).File(i).LapData(lc).Channel(ch).TilePosition
                For Each nV In frmMDIForm.SplitCursor.Panel2.Controls
                  If nV.Name = "Data" & Format(cP, "00") Then
                    nV.ForeColor = Color.FromArgb(GetColorPalette(i, lc, ch))
                    nV.Text = FormatDPS(i, ch, theValue)
                    ' Only the current file, lap and channel is highlighted. Its value is stored
                    ' in CurrentValue, which the dY readout and DrawDatumPoint read.
                    If i = CID And lc = Folder(FID).File(i).CurrentLap And ch = Folder(FID).CurrentChannel Then
                      Folder(FID).File(i).CurrentValue = theValue
                      nV.BackColor = Color.LightGray
                    Else
                      nV.BackColor = Color.Transparent
                    End If
                    Exit For
                  End If
                Next

              End If
            Next
          End If
        Next
      End If
    Next

    ' dX and dY are measured from the datum that DrawDatumPoint last stored.
    If MeasureCursor Then
      strStats = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & Space(4)
      If CurrentPlot = 0 Then
        strStats &= "dX : " & LTrim(FormatTime(Folder(FID).File(CID).CurrentTime - DatumTime)) & Space(4)
      Else
        strStats &= "dX : " & LTrim(Folder(FID).File(CID).CurrentDistance - DatumTime) & Space(4)
      End If
      strStats &= "dY : " & LTrim(FormatDPS(CID, Folder(FID).CurrentChannel, Folder(FID).File(CID).CurrentValue - DatumValue))

      frmMDIForm.lblStatistics.Text = strStats
    End If

ErrorHandler:

  End Sub

  ''' <summary>
  ''' Marks the datum at the mouse x and the current value's y with a crosshair and circle, and
  ''' stores that time and value as the reference for ShowNumerics. GDI+ angles run clockwise from
  ''' the x axis, so the two pies fill the lower-right and upper-left quarters.
  ''' </summary>
  Public Sub DrawDatumPoint(ByVal g As Graphics)
    On Error GoTo ErrorHandler

    Dim ctr As Integer
    Dim mainPen As Pen
    Dim tb As New SolidBrush(ForegroundColor)

    mainPen = New Pen(ForegroundColor)

    If MeasureCursor = False Then Exit Sub

    ctr = CurrentChannelTimeYPos(Folder(FID).CurrentChannel, Folder(FID).File(CID).CurrentValue)
    DatumX = MxPos
    DatumY = ctr
    g.DrawLine(mainPen, DatumX - 10, DatumY, DatumX + 10, DatumY)
    g.DrawLine(mainPen, DatumX, DatumY - 10, DatumX, DatumY + 10)
    g.DrawEllipse(mainPen, New Rectangle(DatumX - 5, DatumY - 5, 10, 10))
    g.FillPie(tb, New Rectangle(DatumX - 5, DatumY - 5, 10, 10), 0, 90)
    g.FillPie(tb, New Rectangle(DatumX - 5, DatumY - 5, 10, 10), 180, 90)

    DatumTime = Folder(FID).File(CID).CurrentTime
    DatumValue = Folder(FID).File(CID).CurrentValue

ErrorHandler:

  End Sub

  ''' <summary>
  ''' Draws bars along the bottom of the plot wherever the channel meets its event condition, then
  ''' optional min and max value labels.
  ''' </summary>
  Public Sub DoEventPlot(ByVal ID As Short, ByVal lap As Short, ByVal ch As Short, ByRef g As Graphics)
    On Error GoTo ErrorHandler

    Dim X0, Y0 As Single
    Dim x As Integer
    Dim pk, Samples As Integer
    Dim colr As Color
    Dim xb As Integer
    Dim pY As Single
    Dim s As Integer
    Dim X1 As Integer
    Dim font1 As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Dim labelBrush As SolidBrush
    Dim STime As Single
    Dim sngXInc As Single
    Dim labelStr As String
    Dim Y1 As Integer
    Dim yp As Integer


    colr = Color.FromArgb(GetColorPalette(ID, lap, ch))

    ' The window is recomputed for this file and channel, but the step is the Inc left by the last
    ' traced channel.
    StartSample = Int((Folder(FID).File(ID).StartTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    EndSample = Int((Folder(FID).File(ID).EndTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    STime = Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency
    If UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData) < EndSample Then
      EndSample = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
    End If
    ' Falls back to a step of 1 when no trace has set Inc yet.
    If Inc < 1 Then Inc = 1
    sngXInc = (frmMDIForm.picGraph.Width - 50 - 50) / ((Folder(FID).File(ID).EndTime - Folder(FID).File(ID).StartTime) * Folder(FID).File(ID).Channel(ch).Frequency)
    ' The low byte picks the condition; the 256 and 512 bits below add min and max labels
    ' independently of it.
    Select Case (Folder(FID).File(ID).Channel(ch).EventType And &HFF)
      Case 0   'none
      Case 1   'event >
        For x = StartSample To EndSample Step Inc
          ' s holds the start pixel of an open event, and 0 means none is open. The end test is
          ' the strict opposite of the start test, so a value equal to the limit neither opens nor
          ' closes a "greater than" or "less than" event.
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) > Folder(FID).File(ID).Channel(ch).EventLimit Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) < Folder(FID).File(ID).Channel(ch).EventLimit Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
      Case 2   'event <
        For x = StartSample To EndSample Step Inc
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) < Folder(FID).File(ID).Channel(ch).EventLimit Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) > Folder(FID).File(ID).Channel(ch).EventLimit Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
      Case 4   'event =
        For x = StartSample To EndSample Step Inc
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) = Folder(FID).File(ID).Channel(ch).EventLimit Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) <> Folder(FID).File(ID).Channel(ch).EventLimit Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
      Case 8   'event <>
        For x = StartSample To EndSample Step Inc
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) <> Folder(FID).File(ID).Channel(ch).EventLimit Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) = Folder(FID).File(ID).Channel(ch).EventLimit Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
      ' These two cases treat the channel as on or off, split at 0.5.
      Case 16   '1>
        For x = StartSample To EndSample Step Inc
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) > 0.5 Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) < 0.5 Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
      Case 32   '0>
        For x = StartSample To EndSample Step Inc
          If s = 0 Then
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) < 0.5 Then
              s = 50 + (sngXInc * (x - STime))
            End If
          Else
            If Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(x) > 0.5 Then
              X1 = 50 + (sngXInc * (x - STime))
              DrawEvent(s, X1, colr, g)
              s = 0
            End If
          End If
        Next
    End Select

    ' After the loop x is one step past the last sample scanned, so an event still open is closed
    ' there, clamped to the right margin.
    If s <> 0 Then
      X1 = 50 + (sngXInc * (x - STime))
      If X1 > frmMDIForm.picGraph.Width - 50 Then X1 = frmMDIForm.picGraph.Width - 50
      DrawEvent(s, X1, colr, g)
    End If

    ' The minimum label is placed below its point and the maximum above it, each moved 10 px left
    ' at the right edge.
    If (Folder(FID).File(ID).Channel(ch).EventType And 256) > 0 Then 'min
      x = Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MinSample
      X1 = 50 + (sngXInc * (x - STime))
      If X1 >= frmMDIForm.picGraph.Width - 50 Then
        X1 -= 10
      End If
      Y1 = CurrentChannelTimeYPos(ch, Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Minimum)
      labelStr = FormatDecimal(Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Minimum)
      g.DrawString(labelStr, font1, Brushes.Black, X1, Y1 + 5)
    End If
    If (Folder(FID).File(ID).Channel(ch).EventType And 512) > 0 Then 'max
      x = Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.MaxSample
      X1 = 50 + (sngXInc * (x - STime))
      If X1 >= frmMDIForm.picGraph.Width - 50 Then
        X1 -= 10
      End If
      Y1 = CurrentChannelTimeYPos(ch, Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Maximum)
      labelStr = FormatDecimal(Folder(FID).File(ID).LapData(lap).Channel(ch).TimeMMA.Maximum)
      g.DrawString(labelStr, font1, Brushes.Black, X1, Y1 - 15)
    End If


ErrorHandler:

  End Sub

  ''' <summary>
  ''' Fills a 5 px tall bar from X0 to X1, ending 3 px above the baseline.
  ''' </summary>
  Public Sub DrawEvent(ByVal X0 As Integer, ByVal X1 As Integer, ByVal colr As Color, ByRef g As Graphics)
    Dim Y0 As Integer
    Dim tb As New SolidBrush(colr)
    Dim dp(3) As Point
    Dim p1, p2, p3, p4 As Point
    Dim trg() As Point

    Y0 = frmMDIForm.picGraph.Height - 35 - 8
    p1 = New Point(X0, Y0) : dp(0) = p1
    p2 = New Point(X0, Y0 + 5) : dp(1) = p2
    p3 = New Point(X1, Y0 + 5) : dp(2) = p3
    p4 = New Point(X1, Y0) : dp(3) = p4
    trg = dp
    g.FillPolygon(tb, trg)

  End Sub

  ''' <summary>
  ''' Drag format only: shades and labels the bands where the distance channel passes the thresholds
  ''' named in the labels, found by scanning from the run start.
  ''' </summary>
  Public Sub ShowDistanceMarkers(ByRef g As Graphics)
    On Error GoTo ErrorHandler

    Dim distchan As Integer
    Dim d As Single
    Dim t60, t330, t660, t1000, t1320 As Single
    Dim tsq As Single
    Dim scale As Single
    Dim p0, p1 As Long
    Dim ln As Single
    Dim lab As String
    Dim labPosX As Long
    Dim labPosY As Long
    Dim fntLabel As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Dim lgtPen, mainPen As Pen
    Dim labelBrush As SolidBrush

    If RoadRaceFormat Then Exit Sub
    ' Needs a run start, because every scan starts from RunStartTime.
    If Folder(FID).File(CID).RunStartTime = 0 Then Exit Sub

    lgtPen = New Pen(Color.LightGray)
    mainPen = New Pen(ForegroundColor)
    labelBrush = New SolidBrush(ForegroundColor)
    lgtPen.DashStyle = Drawing2D.DashStyle.Dash

    distchan = Folder(FID).File(CID).DistanceChannel
    ' A DistanceChannel of -1 skips the scans, leaving the band times at 0.
    If distchan <> -1 Then

      CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, distchan)

      ' These three default to EndTime, so a threshold that is never reached puts the band's end
      ' at the right edge. t1000 and t1320 default to 0, which the last band checks.
      t60 = Folder(FID).File(CID).EndTime
      t330 = Folder(FID).File(CID).EndTime
      t660 = Folder(FID).File(CID).EndTime

      ' Steps one time unit at a time and keeps the first time the distance reaches the threshold.
      ' Each of the five scans starts again from the run start.
      For tsq = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
        sv = Int(tsq * Folder(FID).File(CID).Channel(distchan).Frequency)
        d = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(distchan).CalData(sv)
        If d >= 60 Then
          t60 = tsq
          Exit For
        End If
      Next

      For tsq = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
        sv = Int(tsq * Folder(FID).File(CID).Channel(distchan).Frequency)
        d = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(distchan).CalData(sv)
        If d >= 330 Then
          t330 = tsq
          Exit For
        End If
      Next

      For tsq = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
        sv = Int(tsq * Folder(FID).File(CID).Channel(distchan).Frequency)
        d = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(distchan).CalData(sv)
        If d >= 660 Then
          t660 = tsq
          Exit For
        End If
      Next

      For tsq = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
        sv = Int(tsq * Folder(FID).File(CID).Channel(distchan).Frequency)
        d = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(distchan).CalData(sv)
        If d >= 1000 Then
          t1000 = tsq
          Exit For
        End If
      Next

      For tsq = Folder(FID).File(CID).RunStartTime To Folder(FID).File(CID).EndTime
        sv = Int(tsq * Folder(FID).File(CID).Channel(distchan).Frequency)
        d = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(distchan).CalData(sv)
        If d >= 1320 Then
          t1320 = tsq
          Exit For
        End If
      Next
    End If

    scale = (frmMDIForm.picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime)

    ' Band starts are clamped to the left margin. A band is drawn only when its end lies to the
    ' right of its start.
    p0 = 50 + ((Folder(FID).File(CID).RunStartTime - Folder(FID).File(CID).StartTime) * scale)
    If p0 < 50 Then p0 = 50
    p1 = 50 + ((t60 - Folder(FID).File(CID).StartTime) * scale)

    If p1 > p0 Then
      g.DrawLine(lgtPen, p0, frmMDIForm.picGraph.Height - 35, p0, 35)
      g.DrawLine(lgtPen, p1, frmMDIForm.picGraph.Height - 35, p1, 35)
      FillRectangle(p0, 35, p1, 35, p1, 41, p0, 41, g)
      lab = "0 - 60 ft"
      ' Centres the label roughly by moving it 15 px left of the band's midpoint.
      labPosX = p0 + ((p1 - p0) / 2) - 15
      g.DrawString(lab, fntLabel, labelBrush, labPosX, 43)
    End If

    p0 = 50 + ((t330 - Folder(FID).File(CID).StartTime) * scale)
    If p0 < 50 Then p0 = 50
    p1 = 50 + ((t660 - Folder(FID).File(CID).StartTime) * scale)
    If p1 > p0 Then
      g.DrawLine(lgtPen, p0, frmMDIForm.picGraph.Height - 35, p0, 35)
      g.DrawLine(lgtPen, p1, frmMDIForm.picGraph.Height - 35, p1, 35)
      FillRectangle(p0, 35, p1, 35, p1, 41, p0, 41, g)
      lab = "330 - 660 ft"
      labPosX = p0 + ((p1 - p0) / 2) - 15
      g.DrawString(lab, fntLabel, labelBrush, labPosX, 43)
    End If

    p0 = 50 + ((t1000 - Folder(FID).File(CID).StartTime) * scale)
    If p0 < 50 Then p0 = 50
    p1 = 50 + ((t1320 - Folder(FID).File(CID).StartTime) * scale)
    If p1 > p0 And t1320 <> 0 Then
      g.DrawLine(lgtPen, p0, frmMDIForm.picGraph.Height - 35, p0, 35)
      g.DrawLine(lgtPen, p1, frmMDIForm.picGraph.Height - 35, p1, 35)
      FillRectangle(p0, 35, p1, 35, p1, 41, p0, 41, g)
      lab = "1000 - 1320 ft"
      labPosX = p0 + ((p1 - p0) / 2) - 15
      g.DrawString(lab, fntLabel, labelBrush, labPosX, 43)
    End If

    ' Outlines the strip between rows 35 and 41 that the bands fill.
    g.DrawLine(Pens.LightGray, 50, 35, frmMDIForm.picGraph.Width - 50, 35)
    g.DrawLine(Pens.LightGray, 50, 41, frmMDIForm.picGraph.Width - 50, 41)

ErrorHandler:

  End Sub

  ''' <summary>
  ''' Fills the quadrilateral through the four given corners, in that order, with gray.
  ''' </summary>
  Public Sub FillRectangle(ByVal xa As Integer, ByVal ya As Integer, ByVal xb As Integer, ByVal yb As Integer, ByVal xc As Integer, ByVal yc As Integer, ByVal xd As Integer, ByVal yd As Integer, ByRef g As Graphics)
    Dim p1, p2, p3, p4 As Point
    Dim dp(3) As Point
    Dim ms() As Point

    p1 = New Point(xa, ya) : dp(0) = p1
    p2 = New Point(xb, yb) : dp(1) = p2
    p3 = New Point(xc, yc) : dp(2) = p3
    p4 = New Point(xd, yd) : dp(3) = p4
    ms = dp
    g.FillPolygon(Brushes.Gray, ms)

  End Sub

End Module
