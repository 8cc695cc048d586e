''' <summary>
''' Renders a text table of channel values into the graph picture box and records the fastest
''' displayed channel for cursor work. DoNumericPlot lists every channel marked Displayed for the
''' current lap and stores the one with the highest frequency in FastestChannel. It then draws one
''' row for each of the 201 times from the file's StartTime onward. DoDataCursor uses the
''' FastestChannel chosen by the last DoNumericPlot, or 0 if none has run.
''' </summary>
Module DataDisplay
    Dim FastestChannel As Integer
    Dim FastestFrequency As Single
    Dim XPos As Integer
    Dim YPos As Integer

    Public Sub DoNumericPlot()
        Dim I As Integer
        Dim J As Long
        Dim K As Long
        Dim L As Long
        Dim Msg As String
        Dim laptime As Single
        Dim ThisLap As Integer
        Dim TraceWidth As Integer
        Dim TabIndex As Integer

        On Error GoTo DoNumericPlotError
        TabIndex = frmMDIForm.tabGraphs.SelectedIndex
        frmMDIForm.tabGraphs.TabPages(TabIndex).Text = RTrim(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label) & " vs Time"
        Dim NumberFont As Font
        NumberFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        CurrentPlot = 6
        Dim GraphImage As New Bitmap(frmMDIForm.picGraph.Width, frmMDIForm.picGraph.Height)
        Dim GraphDisplay As Graphics = Graphics.FromImage(GraphImage)
        GraphDisplay.Clear(Color.White)
        Dim MaxTime As Long = 200
        XPos = 10
        YPos = 30
        TraceWidth = 0
        ' Starts just above zero so any channel with a higher frequency replaces it; if none does,
        ' FastestChannel keeps its previous value.
        FastestFrequency = 0.001
        Msg = Space(4) & "Lap Time" & vbTab
        ThisLap = Folder(FID).File(CID).CurrentLap
        For I = 0 To Folder(FID).File(CID).TotalChannels - 1
            If Folder(FID).File(CID).LapData(ThisLap).Channel(I).Displayed Then
                Msg = Msg & TruncateName(Folder(FID).File(CID).Channel(I).Label, 5) & vbTab
                If Folder(FID).File(CID).Channel(I).Frequency > FastestFrequency Then
                    FastestFrequency = Folder(FID).File(CID).Channel(I).Frequency
                    FastestChannel = I
                End If
            End If
        Next I
        GraphDisplay.DrawString(Msg, NumberFont, Brushes.Black, XPos, YPos)
        YPos = YPos + 15
        L = Folder(FID).File(CID).StartTime
        J = L + MaxTime
        For K = L To J
            Msg = FormatTime(K) & vbTab
            For I = 0 To Folder(FID).File(CID).TotalChannels - 1
                If Folder(FID).File(CID).LapData(ThisLap).Channel(I).Displayed Then
                    ' Converts time K to a sample index by scaling it by the channel's frequency
                    ' and truncating; for example, K = 250 at frequency 0.5 gives index 125.
                    laptime = Int(K * Folder(FID).File(CID).Channel(I).Frequency)
                    Dim val As Single = Folder(FID).File(CID).LapData(ThisLap).Channel(I).CalData(laptime)
                    Msg = Msg & FormatDPS(CID, I, val) & vbTab
                End If
            Next I
            GraphDisplay.DrawString(Msg, NumberFont, Brushes.Black, XPos, YPos)
            YPos = YPos + 15
        Next K
        frmMDIForm.lblStatistics.ForeColor = Color.Black
        frmMDIForm.lblStatistics.Text = "Numeric Data"
        GraphDisplay.Dispose()
        NumberFont.Dispose()
        Dim OldImage As Image = frmMDIForm.picGraph.Image
        ' Shows a copy of the drawn bitmap so GraphImage can be disposed at once; the previous
        ' image is disposed only after the box holds the new one.
        frmMDIForm.picGraph.Image = New Bitmap(GraphImage)
        GraphImage.Dispose()
        If OldImage IsNot Nothing Then OldImage.Dispose()
        Exit Sub
DoNumericPlotError:
        ' Any error ends the plot without a message; only its description is kept in Msg.
        Msg = Err.Description
    End Sub

    Public Sub DoDataCursor()
        Dim CursPos As Single

        On Error GoTo DoDataCursorError
        CursPos = Folder(FID).File(CID).CurrentTime - Folder(FID).File(CID).StartTime
        ' Turns the cursor's offset from StartTime into a sample index on FastestChannel; the
        ' result stays local to this method.
        CursPos = CursPos * Folder(FID).File(CID).Channel(FastestChannel).Frequency
        Exit Sub
DoDataCursorError:
    End Sub

End Module
