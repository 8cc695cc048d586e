''' <summary>
''' Draws a histogram of the displayed channels' calibrated data onto the graph picture box and
''' shows cursor readings in a side panel. DrawHistogramPlot drives everything: it builds the two
''' reading labels with LoadDataLabels, runs CalcHistogram for every displayed lap channel so the
''' shared MaxHistoRatio holds the largest bin fraction, then draws the bottom axis, one set of bars
''' per channel through DrawOneHisto, and a percentage or time left axis. The plot area is inset 50
''' pixels left and right and 35 top and bottom, and every drawing routine and ShowHistogramData use
''' those same margins, so they must change together. Each routine ends at an ErrorHandler label
''' that normal flow also reaches, so its disposal runs on success and failure alike.
''' </summary>
Module HistoPlot

    Public Sub DrawHistogramPlot()
Dim CanvasWidth As Integer
Dim CanvasHeight As Integer
Dim FileIndex As Short
Dim LapIndex As Short
Dim ChanIndex As Short
Dim PlotIndex As Short
Dim HistoBitmap As Bitmap
Dim g As Graphics



On Error GoTo ErrorHandler


  ' The selected tab's caption is named after the current channel of the current file (CID), even
  ' though bars are drawn for every displayed channel.
  PlotIndex = frmMDIForm.tabGraphs.SelectedIndex

  With Folder(FID).File(CID)
    frmMDIForm.tabGraphs.TabPages(PlotIndex).Text = RTrim(.Channel(Folder(FID).CurrentChannel).Label) & " Histogram"
  End With


  'set the current plot type
  CurrentPlot = 3

  'set the canvas width and height
  CanvasWidth = frmMDIForm.picGraph.Width
  CanvasHeight = frmMDIForm.picGraph.Height

  HistoBitmap = New Bitmap(CanvasWidth, CanvasHeight)
  g = Graphics.FromImage(HistoBitmap)
  g.Clear(BackgroundColor)


  Call LoadDataLabels()

  ' Reset before the first pass because CalcHistogram only ever raises it; that pass must finish
  ' for every channel before any bar is drawn, since autoscaled bar heights and left-axis labels
  ' divide by this shared maximum.
  MaxHistoRatio = 0

  'first calculate the bins for a channel
  For FileIndex = 0 To 15
    ' Sixteen file slots are scanned; a file contributes only when loaded and not hidden, and
    ' within it only loaded laps and channels flagged Displayed, the same filter the drawing pass
    ' uses.
    With Folder(FID).File(FileIndex)
      If (.FileLoaded And Not .OutingHidden) Then
        For LapIndex = 0 To .LapCount - 1
          If (.LapData(LapIndex).Loaded) Then
            For ChanIndex = 0 To .TotalChannels - 1
              If (.LapData(LapIndex).Channel(ChanIndex).Displayed) Then
                ' Calibration runs first for each lap channel because CalcHistogram reads that
                ' lap's CalData.
                Call CalibrateChannel(FileIndex, LapIndex, ChanIndex)
                Call CalcHistogram(FileIndex, LapIndex, ChanIndex)
              End If
            Next
          End If
        Next
      End If
    End With
  Next

  ' Drawn before the bars so its vertical grid lines sit underneath them.
  Call DrawBottomAxis(g)


  Dim idx As Integer
  ' idx counts displayed lap channels in drawing order and becomes the slot each one's bar takes
  ' within a bin; e.g. the third displayed channel gets idx 2.
  idx = 0


  For FileIndex = 0 To 15
    With Folder(FID).File(FileIndex)
      If (.FileLoaded And Not .OutingHidden) Then
        For LapIndex = 0 To .LapCount - 1
          If (.LapData(LapIndex).Loaded) Then
            For ChanIndex = 0 To .TotalChannels - 1
              If (.LapData(LapIndex).Channel(ChanIndex).Displayed) Then
                Call DrawOneHisto(FileIndex, LapIndex, ChanIndex, idx, g)
                idx = idx + 1
              End If
            Next
          End If
        Next
      End If
    End With
  Next


  ' The left axis is drawn last so its grid lines and labels lie over the bars.
  If HistoTimeScale Then
    Call DrawTimeAxis(g)
  Else
    Call DrawLeftAxis(g)
  End If

  frmMDIForm.lblStatistics.BackColor = BackgroundColor
  g.Dispose()

  Dim OldImage As Image = frmMDIForm.picGraph.Image
  ' A copy goes to the picture box so HistoBitmap can be disposed below; the previous image is
  ' disposed only after it has been replaced, so the box never holds a disposed image.
  frmMDIForm.picGraph.Image = New Bitmap(HistoBitmap)
  If OldImage IsNot Nothing Then OldImage.Dispose()


ErrorHandler:
  DisposeAll(HistoBitmap)

End Sub

Public Sub CalcHistogram(ByVal ID As Integer, ByVal lap As Integer, ByVal ch As Integer)
Dim binsize As Single
Dim bincnt As Integer
Dim temppoint As Single
Dim idx As Integer
Dim jump As Single
Dim sidx As Long
Dim eidx As Long
Dim sampcnt As Long
Dim sratio As Single

                    On Error GoTo ErrorHandler

  ' Reallocating clears any earlier bins for this lap channel; indexes 0 to HistogramBins - 1 are
  ' filled and read.
  ReDim Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(0 To HistogramBins)

  'first calculate the bin size
  sidx = Folder(FID).File(ID).StartTime * Folder(FID).File(ID).Channel(ch).Frequency
  ' Start and end times multiplied by the channel frequency give sample indexes into CalData; the
  ' end is clamped to the array's last index.
  eidx = Folder(FID).File(ID).EndTime * Folder(FID).File(ID).Channel(ch).Frequency
  idx = UBound(Folder(FID).File(ID).LapData(lap).Channel(ch).CalData)
  If eidx > idx Then eidx = idx
  sampcnt = eidx - sidx
  ' Long spans are thinned to about 2000 samples; e.g. sampcnt 5000 gives jump Ceiling(2.5) = 3,
  ' so every third sample is read and HistoSamples is set to 5000 / 3.
  If sampcnt < 2000 Then
    jump = 1
  Else
    jump = Math.Ceiling(sampcnt / 2000)
  End If

  Folder(FID).File(ID).LapData(lap).Channel(ch).HistoSamples = sampcnt / jump

  'first calcuate the width of the bin
  binsize = (Folder(FID).File(ID).Channel(ch).UpperLimit - Folder(FID).File(ID).Channel(ch).LowerLimit) / HistogramBins

  ' Bin edges step evenly from LowerLimit; e.g. limits 0 to 100 with 10 bins give binsize 10, and
  ' bin 3 covers 30 up to but excluding 40.
  For bincnt = 0 To HistogramBins - 1
    temppoint = Folder(FID).File(ID).Channel(ch).LowerLimit + (bincnt * binsize)
    Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).LowestVal = temppoint
    Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).HighestVal = temppoint + binsize
    Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).BinSamples = 0
  Next


  Dim f As Single
  For idx = sidx To eidx Step jump
    f = Folder(FID).File(ID).LapData(lap).Channel(ch).CalData(idx)
    ' Linear search: the first bin with LowestVal <= f < HighestVal gets the count; a value below
    ' LowerLimit or at or above UpperLimit matches no bin and is not counted.
    For bincnt = 0 To HistogramBins - 1
      If f >= Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).LowestVal And f < Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).HighestVal Then
        Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).BinSamples = Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).BinSamples + 1
        Exit For
      End If
    Next
  Next


  'now calcuate the max sample to sample ratio for all the channels being plotted
  For bincnt = 0 To HistogramBins - 1
    ' Each bin's fraction of HistoSamples is compared with the shared MaxHistoRatio, so after all
    ' calls it holds the tallest bin fraction across every displayed channel.
    sratio = Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(bincnt).BinSamples / Folder(FID).File(ID).LapData(lap).Channel(ch).HistoSamples
    If sratio > MaxHistoRatio Then
      MaxHistoRatio = sratio
    End If
  Next


ErrorHandler:

End Sub

Public Sub DrawOneHisto(ByVal ID As Integer, ByVal lap As Integer, ByVal ch As Integer, ByVal Index As Integer, ByRef g As Graphics)
Dim c As Color
Dim BinIndex As Integer
Dim factor As Single
Dim bw As Single
Dim bl As Single
Dim ybin As Single

                    On Error GoTo ErrorHandler

  c = Color.FromArgb(GetColorPalette(ID, lap, ch))

  Dim fb As New SolidBrush(c)
  Dim DrawPen As New Pen(c)

  ' Each bin is split into equal slots, one per displayed channel; e.g. a 600 pixel wide box and
  ' 10 bins give bw 50, and 2 displayed channels give bl 25.
  bw = (frmMDIForm.picGraph.Width - 50 - 50) / HistogramBins
  bl = bw / Folder(FID).ChannelsDisplayed

  'now calculate the the ratio between the Y pixel and the actual number of samples
  If Not HistoTimeScale Then
    If HistoAutoScale Then
      factor = (frmMDIForm.picGraph.Height - 35 - 35) / (Folder(FID).File(ID).LapData(lap).Channel(ch).HistoSamples * MaxHistoRatio)
    Else
      factor = (frmMDIForm.picGraph.Height - 35 - 35) / (Folder(FID).File(ID).LapData(lap).Channel(ch).HistoSamples * HistogramScale / 100)
    End If
  Else
    factor = (frmMDIForm.picGraph.Height - 35 - 35) / Folder(FID).File(ID).LapData(lap).Channel(ch).HistoSamples
  End If

  'first draw the bar chart
  Dim x As Single
  Dim ps As Point()

  For BinIndex = 0 To HistogramBins - 1
    ' Empty bins draw nothing.
    If Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(BinIndex).BinSamples > 0 Then
      ' e.g. bin 3 with Index 1, bw 50 and bl 25 starts at 50 + 150 + 25 = 225.
      x = 50 + (BinIndex * bw) + (Index * bl)
      ' Screen Y grows downward, so the bar top is the baseline minus its scaled height.
      ybin = ((frmMDIForm.picGraph.Height - 35) - (Folder(FID).File(ID).LapData(lap).Channel(ch).HistoArray(BinIndex).BinSamples * factor))
      Dim sp As New Point(x, frmMDIForm.picGraph.Height - 35)
      Dim tp As New Point(x, ybin)
      Dim ep As New Point(x + bl, ybin)
      Dim up As New Point(x + bl, frmMDIForm.picGraph.Height - 35)

      ' The four corners, traced from the baseline up, across and back down, form the bar
      ' rectangle.
      ps = New Point() {sp, tp, ep, up}

      If FillHistogram Then
        g.FillPolygon(fb, ps)
      Else
        g.DrawPolygon(DrawPen, ps)
      End If
    End If
  Next

ErrorHandler:
  DisposeAll(fb, DrawPen)

End Sub

Private Sub DrawLeftAxis(ByRef g As Graphics)
Dim ly As Single
Dim ttext As String
Dim j As Integer
Dim DrawFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
Dim b As SolidBrush
Dim DrawPen As Pen
Dim GridPen As Pen
Dim x As Integer
Dim yp As Single
Dim y As Integer

                    On Error GoTo ErrorHandler

  GridPen = New Pen(Color.LightGray)
  DrawPen = New Pen(ForegroundColor)

  b = New SolidBrush(ForegroundColor)
  GridPen.DashStyle = Drawing2D.DashStyle.Dash


    With frmMDIForm

      ' The plot height is split into 50 ticks; every fifth is long, labelled and may get a grid
      ' line.
      yp = (.picGraph.Height - 35 - 35) / 50
      For j = 0 To 49
        y = .picGraph.Height - 35 - (j * yp)
        x = 0
        If j Mod 5 = 0 Then


          ' Labels are percentages: tick j sits j/50 of the way up, so with autoscale it reads
          ' j/50 * MaxHistoRatio * 100 = j * 2 * MaxHistoRatio, e.g. 10 at j = 25 with ratio 0.2;
          ' with manual scale the top equals HistogramScale.
          If HistoAutoScale Then
            ly = (j * 2) * MaxHistoRatio
          Else
            ly = (j * 2) * HistogramScale / 100
          End If

          ttext = FormatDecimal(ly)

          g.DrawString(ttext, DrawFont, b, x, y - 10)
          g.DrawLine(DrawPen, 38, y, 50, y)
          If HorizontalGrid Then g.DrawLine(GridPen, 50, y, .picGraph.Width - 50, y)
        Else
          g.DrawLine(DrawPen, 45, y, 50, y)
        End If
      Next


      'draw y - axis
      g.DrawLine(DrawPen, 50, 35, 50, .picGraph.Height - 35)
      ' x and y still hold the last loop values (j = 49, near the top), so the unit sign sits
      ' above the highest tick.
      g.DrawString("%", DrawFont, b, x, y - 15)


      'draw bottom x - axis
      g.DrawLine(DrawPen, 50, .picGraph.Height - 35, .picGraph.Width - 50, .picGraph.Height - 35)

    End With

ErrorHandler:
  DisposeAll(DrawFont, b, DrawPen, GridPen)

End Sub


Public Sub DrawTimeAxis(ByRef g As Graphics)
Dim ts As Single
Dim tl As Single
Dim ttext As String
Dim j As Integer
Dim DrawFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
Dim b As SolidBrush
Dim DrawPen As Pen
Dim GridPen As Pen
Dim x As Integer
Dim yp As Single
Dim y As Integer

                    On Error GoTo ErrorHandler

  GridPen = New Pen(Color.LightGray)
  DrawPen = New Pen(ForegroundColor)

  b = New SolidBrush(ForegroundColor)
  GridPen.DashStyle = Drawing2D.DashStyle.Dash

    With frmMDIForm

      ' Tick spacing is the file's EndTime minus StartTime over 50, so the top of the axis stands
      ' for the whole span, matching DrawOneHisto's time-scale factor where a bar's height is its
      ' sample fraction of that span.
      ts = (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime) / 50
      yp = (.picGraph.Height - 35 - 35) / 50
      For j = 0 To 49
        y = .picGraph.Height - 35 - (j * yp)
        x = 0
        If j Mod 5 = 0 Then

          ' Divided by 1000 for the labels, which are captioned secs.
          tl = j * ts / 1000

          ttext = FormatDecimal(tl)

          g.DrawString(ttext, DrawFont, b, x, y - 10)
          g.DrawLine(DrawPen, 38, y, 50, y)

          If HorizontalGrid Then g.DrawLine(GridPen, 50, y, .picGraph.Width - 50, y)
        Else
          g.DrawLine(DrawPen, 45, y, 50, y)
        End If
      Next


      'draw y - axis
      g.DrawLine(DrawPen, 50, 35, 50, .picGraph.Height - 35)
      g.DrawString("secs", DrawFont, b, x, y - 15)


      'draw bottom x - axis
      g.DrawLine(DrawPen, 50, .picGraph.Height - 35, .picGraph.Width - 50, .picGraph.Height - 35)

    End With

ErrorHandler:
  DisposeAll(DrawFont, b, DrawPen, GridPen)

End Sub


Public Sub DrawBottomAxis(ByRef g As Graphics)
Dim bw As Single
Dim c As Color
Dim bx As Integer
Dim by As Integer
Dim bin As Single
Dim FileIndex As Integer
Dim LapIndex As Integer
Dim ChanIndex As Integer

                    On Error GoTo ErrorHandler


  Dim DrawFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
  ' Labels and ticks use the colour of the current file's current lap and channel, and the bin
  ' edges come from that channel's limits, even when other channels are shown.
  c = Color.FromArgb(GetColorPalette(CID, Folder(FID).File(CID).CurrentLap, Folder(FID).CurrentChannel))
  Dim b As New SolidBrush(c)
  Dim DrawPen As New Pen(c)
  Dim GridPen As New Pen(Color.LightGray)
  GridPen.DashStyle = Drawing2D.DashStyle.Dash

  bin = (Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).UpperLimit - Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).LowerLimit) / HistogramBins
  Dim bv As Single
  Dim t As String


    bw = (frmMDIForm.picGraph.Width - 50 - 50) / HistogramBins
    For FileIndex = 0 To HistogramBins - 1
      ' Each label marks a bin's lower edge, placed 15 pixels below the baseline above a 12 pixel
      ' tick.
      bx = 50 + (FileIndex * bw)
      by = frmMDIForm.picGraph.Height - 35 + 15
      t = FormatDecimal(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).LowerLimit + (FileIndex * bin))
      g.DrawString(t, DrawFont, b, bx, by)
      g.DrawLine(DrawPen, bx, frmMDIForm.picGraph.Height - 35 + 12, bx, frmMDIForm.picGraph.Height - 35)

      If VerticalGrid Then
        g.DrawLine(GridPen, bx, frmMDIForm.picGraph.Height - 35, bx, 35)
      End If

      LapIndex = Folder(FID).File(CID).CurrentLap
      ChanIndex = Folder(FID).CurrentChannel
      bv = Folder(FID).File(CID).LapData(LapIndex).Channel(ChanIndex).HistoArray(FileIndex).BinSamples / Folder(FID).File(CID).LapData(LapIndex).Channel(ChanIndex).HistoSamples * 100
      If HistoTimeScale Then
        bv = bv * (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime) / 100000
      End If

    Next

    ' Units are written past the right margin at the same height as the bin labels, reusing by
    ' from the loop.
    bx = frmMDIForm.picGraph.Width - 50 + 12
    t = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Units
    g.DrawString(t, DrawFont, b, bx, by)

ErrorHandler:
  DisposeAll(DrawFont, b, DrawPen, GridPen)

End Sub


  Public Sub LoadDataLabels()
  Dim c As Label
  Dim X As Short
  Dim xpos As Integer
  Dim ypos As Integer
  Dim j As Short
  Dim l As Label
  Dim LabelText(1) As String

                      On Error GoTo ErrorHandler

    LabelText(0) = "X - Data"
    LabelText(1) = "Y - Data"

    ' The loop relies on Dispose taking each control out of Panel2.Controls so Count falls to
    ' zero; Clear then empties any remainder.
    Do While frmMDIForm.SplitCursor.Panel2.Controls.Count > 0
      frmMDIForm.SplitCursor.Panel2.Controls(0).Dispose()
    Loop
    frmMDIForm.SplitCursor.Panel2.Controls.Clear()

    xpos = 10
    ypos = 10
    j = 0
    ' Two caption and value pairs are stacked 18 pixels apart: Label00 at 10, Data00 at 28,
    ' Label01 at 46 and Data01 at 64. ShowHistogramData finds the value boxes by the names Data00
    ' and Data01.
    For X = 0 To 1
      c = New System.Windows.Forms.Label
      c.Left = xpos
      c.Top = ypos
      c.AutoSize = True
      c.Name = "Label" & Format(X, "00")
      c.Tag = j
      c.Text = LabelText(X)
      frmMDIForm.SplitCursor.Panel2.Controls.Add(c)
      ypos = ypos + 18

      l = New System.Windows.Forms.Label
      l.Left = xpos
      l.Top = ypos
      l.Name = "Data" & Format(X, "00")
      l.Tag = j
      l.BorderStyle = BorderStyle.FixedSingle
      l.AutoSize = False
      l.Width = 90
      l.Height = 16
      frmMDIForm.SplitCursor.Panel2.Controls.Add(l)
      ypos = ypos + 18
    Next


ErrorHandler:

  End Sub

  Public Sub ShowHistogramData(ByVal X As Integer, ByVal Y As Integer)
Dim ch As Short
Dim cp As Short
Dim ct As Control
Dim CtrlText As String
Dim CtrlTime As Single
Dim CtrlAmplitude As Single


    ch = Folder(FID).CurrentChannel
    cp = Folder(FID).File(CID).CurrentLap

    ' Maps X across the plot width between the 50 pixel margins onto the channel's value
    ' range.
    CtrlTime = Folder(FID).File(CID).Channel(ch).LowerLimit + (X - 50) * (Folder(FID).File(CID).Channel(ch).UpperLimit - Folder(FID).File(CID).Channel(ch).LowerLimit) / (frmMDIForm.picGraph.Width - 50 - 50)

    ' Y is measured up from the baseline at Height - 35 as a fraction of the plot height, then
    ' scaled like the left axis; e.g. height 400 and Y 200 give 165 / 330 = 0.5, which reads 10
    ' percent when MaxHistoRatio is 0.2.
    If HistoTimeScale Then
      CtrlAmplitude = ((frmMDIForm.picGraph.Height - 35 - Y) * (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime)) / (frmMDIForm.picGraph.Height - 35 - 35)
      CtrlText = FormatTime(CtrlAmplitude)
    Else
      If HistoAutoScale Then
        CtrlAmplitude = (((frmMDIForm.picGraph.Height - 35 - Y) * MaxHistoRatio * 100) / (frmMDIForm.picGraph.Height - 35 - 35))
      Else
        CtrlAmplitude = (((frmMDIForm.picGraph.Height - 35 - Y) * HistogramScale) / (frmMDIForm.picGraph.Height - 35 - 35))
      End If
      CtrlText = FormatDecimal(CtrlAmplitude)
    End If

    For Each ct In frmMDIForm.SplitCursor.Panel2.Controls
      Select Case ct.Name
        Case "Data00"
          ' Data00 shows the channel value under X and Data01 the percentage or time under Y, both
          ' in the current lap channel's colour.
          ct.Text = FormatDPS(CID, ch, CtrlTime)
          ct.ForeColor = Color.FromArgb(GetColorPalette(CID, cp, ch))
        Case "Data01"
          ct.Text = CtrlText
          ct.ForeColor = Color.FromArgb(GetColorPalette(CID, cp, ch))

      End Select
    Next ct

  End Sub

  ''' <summary>
  ''' Nothing entries are skipped, so callers can pass objects that an early error left unassigned.
  ''' </summary>
  Private Sub DisposeAll(ByVal ParamArray items() As IDisposable)
    For Each item As IDisposable In items
      If item IsNot Nothing Then item.Dispose()
    Next
  End Sub

End Module
