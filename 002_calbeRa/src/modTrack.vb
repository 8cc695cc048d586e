Option Strict Off
Option Explicit On
''' <summary>
''' Track maps: the .MAP file (one TrackHeader record, then the points), the segments a map is
''' built from (frmTrackNew), and the drawing shared by the track window, splits and reports.
''' </summary>
Module modTrack

    ''' <summary>
    ''' Lap distance covered by one segment when a map is built, in the file's distance units.
    ''' </summary>
    Public Const SEGMENTLENGTH As Integer = 10

    ''' <summary>
    ''' Fixed-size header at byte 1 of a .MAP file. frmTrackSplits and EditTrackData rewrite it in
    ''' place, so its size must not change.
    ''' </summary>
    Public Structure TrackHeaderRecord
        <VBFixedString(16)> Public THTrackHeader As String
        <VBFixedString(16)> Public THTrackVersion As String
        <VBFixedString(32)> Public THTrackName As String
        <VBFixedString(64)> Public THComment As String
        Public THTrackMode As Short
        Public THTrackDistance As Integer
        Public THGlobalAngleInRad As Single
        Public THMinXVal As Single
        Public THMinYVal As Single
        Public THMaxXVal As Single
        Public THMaxYVal As Single
        Public THOfficialLength As Single
        Public THAverageSpeed As Boolean
        Public THFirstSegment As Short
        Public THTrackSegments As Short
        <VBFixedArray(127)> Public THSegments() As Integer
        Public THSplitCount As Short
        <VBFixedArray(127)> Public THSplitSegments() As Integer
        Public Sub Initialize()
            ReDim THSegments(127)
            ReDim THSplitSegments(127)
        End Sub
    End Structure

    ''' <summary>
    ''' One map point. TPDistance is the lap distance at the point; the GPS fields are degrees.
    ''' </summary>
    Public Structure TrackPointRecord
        Public TPXPos As Single
        Public TPYPos As Single
        Public TPBV As Single
        Public TPCornerSegment As Boolean
        Public TPDistance As Integer
        Public TPTurnNumber As Short
        Public TPSGPSLat As Double
        Public TPSGPSLong As Double
        Public TPSGPSAlt As Single
    End Structure

    ''' <summary>
    ''' Start of one segment of the lap: ms and distance from the lap start, the mean lateral G
    ''' (deg/s in gyro mode) over the segment, and the GPS position at its start.
    ''' </summary>
    Public Structure TrackSegmentRecord
        Public StartTime As Integer
        Public StartDistance As Integer
        Public GAverageValue As Single
        Public LatValue As Double
        Public LongValue As Double
        Public AltValue As Single
    End Structure

    Public Structure TrackLocationRecord
        Public Top As Integer
        Public Left As Integer
        Public Width As Integer
        Public Height As Integer
    End Structure

    Public TrackHeader As TrackHeaderRecord
    Public TrackData() As TrackPointRecord ' map points 0 to XYDataValues - 1
    Public TrackSegment() As TrackSegmentRecord ' segments 0 to NumberSegments, the last is the lap end
    Public XYDataValues As Integer
    Public NumberSegments As Integer
    Public TrackDistance As Integer ' lap length of the map
    Public SegmentMarkers() As Integer ' corner/straight starts; even indexes start straights
    Public TrackSegments As Short ' index of the last marker
    Public FirstSegment As Short ' 0 when marker 0 starts a straight, 1 when a corner
    Public SplitCount As Short
    Public SplitSegments() As Integer ' split distances from the start line, SplitCount = end
    Public PixelsPerMeter As Single ' scale of the last map drawn
    Public TrackStartX As Integer ' pixel of the map origin in the last map drawn
    Public TrackStartY As Integer
    Public OfficialLength As Single
    Public AverageSpeed As Boolean ' show laps as speed
    Public TrackName As String
    Public TrackComment As String
    Public TrackLocation As TrackLocationRecord ' track window position and size

    ' create options (frmTrackNew)
    Public CreateTrackMode As Short ' 0 lateral G, 1 gyro, 2 GPS
    Public CloseTrackEnds As Boolean
    Public TrackInverted As Boolean
    Public FigureOfEight As Boolean
    Public InvertCalibration As Boolean
    Public LatGIncrement As Single
    Public LatGStartLimit As Single
    Public LatGEndLimit As Single
    Public LatGForceOffset As Single
    Public GlobalAngle As Single
    Public ColorOfTurns As Integer
    Public ColorOfStraights As Integer

    ' working variables of the map calculation
    Public GlobalAngleInRad As Double
    Public AngularError As Double
    Public XError As Double
    Public YError As Double
    Public LastX As Double
    Public LastY As Double
    Public MinXVal As Single
    Public MinYVal As Single
    Public MaxXVal As Single
    Public MaxYVal As Single
    Public Chord As Double
    Public Radius As Double
    Public IncrementAngle As Double
    Public IncrementAngleInRad As Double
    Public MPS As Double
    Public SegmentTime As Integer
    Public SegmentDistance As Integer

    ''' <summary>
    ''' Segments of a lap from the lateral G (mode 0) or gyro (mode 1) channel. False stops the map.
    ''' </summary>
    Public Function ProcessTrack(ByVal lap As Short) As Boolean
        Dim ch As Short
        Dim k As Integer
        On Error GoTo ProcessErr

        If CreateTrackMode = 1 Then ch = Folder(FID).File(CID).GyroChannel Else ch = Folder(FID).File(CID).GForceChannel
        BuildSegments(lap)
        CalibrateChannel(CID, lap, ch)
        For k = 0 To NumberSegments - 1
            TrackSegment(k).GAverageValue = AverageValue(lap, ch, TrackSegment(k).StartTime, TrackSegment(k + 1).StartTime)
            If InvertCalibration Then TrackSegment(k).GAverageValue = -TrackSegment(k).GAverageValue
        Next k
        Return True
ProcessErr:
        Return False
    End Function

    ''' <summary>
    ''' Segments of a lap from the GPS channels. The lateral G of each segment comes from the change
    ''' of heading between its neighbours: v × dθ/dt.
    ''' </summary>
    Public Function ProcessGPSTrack(ByVal lap As Short) As Boolean
        Dim k As Integer
        Dim h1, h2, dt, v As Double
        On Error GoTo ProcessErr

        BuildSegments(lap)
        With Folder(FID).File(CID)
            CalibrateChannel(CID, lap, .GPSLatChannel)
            CalibrateChannel(CID, lap, .GPSLongChannel)
            If .GPSAltChannel <> -1 Then CalibrateChannel(CID, lap, .GPSAltChannel)
            For k = 0 To NumberSegments
                TrackSegment(k).LatValue = ValueAt(lap, .GPSLatChannel, TrackSegment(k).StartTime)
                TrackSegment(k).LongValue = ValueAt(lap, .GPSLongChannel, TrackSegment(k).StartTime)
                If .GPSAltChannel <> -1 Then TrackSegment(k).AltValue = ValueAt(lap, .GPSAltChannel, TrackSegment(k).StartTime)
            Next k
            For k = 1 To NumberSegments - 1
                h1 = Heading(k - 1, k)
                h2 = Heading(k, k + 1) - h1
                If h2 > Math.PI Then h2 = h2 - 2 * Math.PI
                If h2 < -Math.PI Then h2 = h2 + 2 * Math.PI
                dt = (TrackSegment(k + 1).StartTime - TrackSegment(k - 1).StartTime) / 1000
                If dt > 0 Then
                    v = (TrackSegment(k + 1).StartDistance - TrackSegment(k - 1).StartDistance) / dt
                    If .MetricUnits = 0 Then v = v * 0.3048
                    TrackSegment(k).GAverageValue = v * h2 / (dt / 2) / 9.8065
                End If
            Next k
        End With
        Return True
ProcessErr:
        Return False
    End Function

    ' One segment start every SEGMENTLENGTH of lap distance; entry NumberSegments is the lap end.
    Private Sub BuildSegments(ByVal lap As Short)
        Dim dch As Short = Folder(FID).File(CID).DistanceChannel
        Dim LapTime, LapDistance, k, j As Integer

        CalibrateChannel(CID, lap, dch)
        With Folder(FID).File(CID)
            LapTime = .LapData(lap + 1).LapTimes - .LapData(lap).LapTimes
            LapDistance = Int(ValueAt(lap, dch, LapTime) - .LapData(lap).Distances)
        End With
        If LapDistance < 0 Then LapDistance = 0
        NumberSegments = (LapDistance + SEGMENTLENGTH - 1) \ SEGMENTLENGTH
        ReDim TrackSegment(NumberSegments)
        j = 1
        For k = 1 To NumberSegments - 1
            TrackSegment(k).StartDistance = k * SEGMENTLENGTH
            TrackSegment(k).StartTime = DistanceToTime(lap, k * SEGMENTLENGTH, j)
        Next k
        TrackSegment(NumberSegments).StartDistance = LapDistance
        TrackSegment(NumberSegments).StartTime = LapTime
    End Sub

    ''' <summary>
    ''' Time in ms from the start of lap at which the lap distance d is reached on the distance
    ''' channel, or -1 when the lap data never reach it. j is the sample to search from.
    ''' </summary>
    Public Function DistanceToTime(ByVal lap As Short, ByVal d As Single, Optional ByRef j As Integer = 1) As Single
        Dim ch As Short = Folder(FID).File(CID).DistanceChannel
        Dim d1, d2 As Single

        CalibrateChannel(CID, lap, ch)
        With Folder(FID).File(CID)
            d = d + .LapData(lap).Distances
            If j < 1 Then j = 1
            Do While j <= UBound(.LapData(lap).Channel(ch).CalData)
                d2 = .LapData(lap).Channel(ch).CalData(j)
                If d2 >= d Then
                    d1 = .LapData(lap).Channel(ch).CalData(j - 1)
                    If d2 > d1 And d > d1 Then Return (j - 1 + (d - d1) / (d2 - d1)) / .Channel(ch).Frequency
                    Return (j - 1) / .Channel(ch).Frequency
                End If
                j = j + 1
            Loop
        End With
        Return -1
    End Function

    ' Value of channel ch at t ms into the lap, linear between samples.
    Private Function ValueAt(ByVal lap As Short, ByVal ch As Short, ByVal t As Single) As Double
        Dim x As Double
        Dim i, u As Integer
        With Folder(FID).File(CID)
            x = t * .Channel(ch).Frequency
            i = Int(x)
            u = UBound(.LapData(lap).Channel(ch).CalData)
            If i >= u Then Return .LapData(lap).Channel(ch).CalData(u)
            If i < 0 Then Return .LapData(lap).Channel(ch).CalData(0)
            Return .LapData(lap).Channel(ch).CalData(i) + (x - i) * (.LapData(lap).Channel(ch).CalData(i + 1) - .LapData(lap).Channel(ch).CalData(i))
        End With
    End Function

    ' Mean of channel ch over the samples from t1 up to t2 ms into the lap (at least one sample).
    Private Function AverageValue(ByVal lap As Short, ByVal ch As Short, ByVal t1 As Integer, ByVal t2 As Integer) As Single
        Dim i, i1, i2, u As Integer
        Dim sum As Double
        With Folder(FID).File(CID)
            u = UBound(.LapData(lap).Channel(ch).CalData)
            i1 = Math.Min(Int(t1 * .Channel(ch).Frequency), u)
            i2 = Math.Min(Int(t2 * .Channel(ch).Frequency) - 1, u)
            If i2 < i1 Then i2 = i1
            For i = i1 To i2
                sum = sum + .LapData(lap).Channel(ch).CalData(i)
            Next i
        End With
        Return sum / (i2 - i1 + 1)
    End Function

    ' Direction in radians from the GPS position of segment a to that of segment b.
    Private Function Heading(ByVal a As Integer, ByVal b As Integer) As Double
        Return Math.Atan2(TrackSegment(b).LatValue - TrackSegment(a).LatValue, (TrackSegment(b).LongValue - TrackSegment(a).LongValue) * Math.Cos(TrackSegment(a).LatValue * Math.PI / 180))
    End Function

    ''' <summary>
    ''' Reads Folder(FID).CurrentTrack: the header into the track globals, then the points up to
    ''' the end of the file.
    ''' </summary>
    Public Sub LoadTrack()
        Dim FileNum As Short
        Dim k As Integer
        Dim pt As TrackPointRecord
        On Error GoTo LoadErr

        FileNum = FreeFile()
        FileOpen(FileNum, Folder(FID).CurrentTrack, OpenMode.Binary, OpenAccess.Read)
        TrackHeader.Initialize()
        FileGet(FileNum, TrackHeader)
        TrackDistance = TrackHeader.THTrackDistance
        GlobalAngleInRad = TrackHeader.THGlobalAngleInRad
        CreateTrackMode = TrackHeader.THTrackMode
        MinXVal = TrackHeader.THMinXVal
        MinYVal = TrackHeader.THMinYVal
        MaxXVal = TrackHeader.THMaxXVal
        MaxYVal = TrackHeader.THMaxYVal
        OfficialLength = TrackHeader.THOfficialLength
        AverageSpeed = TrackHeader.THAverageSpeed
        TrackName = RTrim(TrackHeader.THTrackName)
        TrackComment = RTrim(TrackHeader.THComment)
        FirstSegment = TrackHeader.THFirstSegment
        TrackSegments = TrackHeader.THTrackSegments
        ReDim SegmentMarkers(127)
        For k = 0 To TrackSegments
            SegmentMarkers(k) = TrackHeader.THSegments(k)
        Next k
        SplitCount = TrackHeader.THSplitCount
        ReDim SplitSegments(SplitCount)
        For k = 0 To SplitCount
            SplitSegments(k) = TrackHeader.THSplitSegments(k)
        Next k

        XYDataValues = (LOF(FileNum) - Len(TrackHeader)) \ Len(pt)
        ReDim TrackData(XYDataValues)
        For k = 0 To XYDataValues - 1
            FileGet(FileNum, TrackData(k))
        Next k
        FileClose(FileNum)
        Exit Sub

LoadErr:
        FileClose(FileNum)
        XYDataValues = 0
        Folder(FID).CurrentTrack = ""
        MsgBox("Error loading track", MsgBoxStyle.Exclamation, "Track Map")
    End Sub

    ' Fits MinXVal..MaxYVal into the picture box with a margin, centred.
    Private Sub ScaleTrack(ByVal pic As PictureBox)
        Const MARGIN As Integer = 20
        PixelsPerMeter = Math.Min((pic.Width - 2 * MARGIN) / (MaxXVal - MinXVal), (pic.Height - 2 * MARGIN) / (MaxYVal - MinYVal))
        If PixelsPerMeter <= 0 Then PixelsPerMeter = 0.001
        TrackStartX = (pic.Width - (MaxXVal - MinXVal) * PixelsPerMeter) / 2 - MinXVal * PixelsPerMeter
        TrackStartY = (pic.Height - (MaxYVal - MinYVal) * PixelsPerMeter) / 2 - MinYVal * PixelsPerMeter
    End Sub

    Private Function MapPoint(ByVal i As Integer) As Point
        Return New Point(TrackStartX + TrackData(i).TPXPos * PixelsPerMeter, TrackStartY + TrackData(i).TPYPos * PixelsPerMeter)
    End Function

    ''' <summary>
    ''' Draws the map onto g, fitted to pic: corners in ColorOfTurns, straights in ColorOfStraights,
    ''' and a dot at the start line. Sets PixelsPerMeter and TrackStartX/Y.
    ''' </summary>
    Public Sub DrawTrack(ByVal g As Graphics, ByVal pic As PictureBox)
        Dim i As Integer
        If XYDataValues < 2 Then Exit Sub
        ScaleTrack(pic)
        Dim Turns As New Pen(Color.FromArgb(ColorOfTurns), 2)
        Dim Straights As New Pen(Color.FromArgb(ColorOfStraights), 2)
        For i = 1 To XYDataValues - 1
            g.DrawLine(If(TrackData(i).TPCornerSegment, Turns, Straights), MapPoint(i - 1), MapPoint(i))
        Next i
        g.FillEllipse(Brushes.Black, MapPoint(0).X - 4, MapPoint(0).Y - 4, 8, 8)
        Turns.Dispose()
        Straights.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the map coloured by the value of channel ch of the current lap at each point: band b
    ''' is BandData(b) up to BandData(b + 1) in BandColor(b), other values grey. With ShowKey the
    ''' band colours are listed at the bottom left.
    ''' </summary>
    Public Sub DrawTrackBands(ByVal g As Graphics, ByVal pic As PictureBox, ByVal ch As Short, ByVal ShowKey As Boolean)
        Dim i, b, j, s As Integer
        Dim t, v As Single
        Dim lap As Short = Folder(FID).File(CID).CurrentLap
        Dim c As Color
        If XYDataValues < 2 Then Exit Sub
        ScaleTrack(pic)
        CalibrateChannel(CID, lap, ch)
        j = 1
        For i = 1 To XYDataValues - 1
            c = Color.Gray
            t = DistanceToTime(lap, TrackData(i).TPDistance, j)
            If t >= 0 Then
                With Folder(FID).File(CID)
                    s = Math.Min(Int(t * .Channel(ch).Frequency), UBound(.LapData(lap).Channel(ch).CalData))
                    v = .LapData(lap).Channel(ch).CalData(s)
                End With
                For b = 0 To 4
                    If v >= BandData(b) And v < BandData(b + 1) Then c = Color.FromArgb(BandColor(b))
                Next b
            End If
            Dim p As New Pen(c, 3)
            g.DrawLine(p, MapPoint(i - 1), MapPoint(i))
            p.Dispose()
        Next i
        If ShowKey Then
            For b = 0 To 4
                g.FillRectangle(New SolidBrush(Color.FromArgb(BandColor(b))), 10, pic.Height - 100 + b * 18, 12, 12)
                g.DrawString(BandData(b) & " - " & BandData(b + 1), SystemFonts.DefaultFont, Brushes.Black, 26, pic.Height - 100 + b * 18)
            Next b
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the lap corrections of the outings in the folder against the current track and
    ''' drops their loaded distance data, which carries the old corrections.
    ''' </summary>
    Public Sub ResetLapCorrections()
        Dim i As Short
        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded Then
                GetLapCorrections(i)
                If Folder(FID).File(i).DistanceChannel <> -1 Then ResetChannelFlags(i, Folder(FID).File(i).DistanceChannel)
            End If
        Next i
    End Sub

End Module
