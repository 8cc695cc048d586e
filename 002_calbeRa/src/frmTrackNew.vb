''' <summary>
''' Builds a track map for one lap from logged sensor channels, shows it in picTrkNew, lets the user
''' retag points as corner or straight, and saves the result as a .MAP file. CreateTrack checks that
''' the needed channels exist. Once ProcessTrack or ProcessGPSTrack returns True, CalculateTrack
''' (lateral G or gyro) or CalculateGPSTrack turns TrackSegment into TrackData points and a bounding
''' box, and DrawNewTrack rebuilds the corner/straight markers and paints the picture. Settings live
''' in shared module values: Load reads them from stored settings, LoadTrackData copies them into
''' the controls, SaveTrackData reads them back before each build, and FormClosing stores them
''' again. Two left clicks select a point range that the edit menu retags, and Save writes a header
''' followed by every point.
''' </summary>
Friend Class frmTrackNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Half-width in pixels of the square hit box around each plotted point that picTrkNew_MouseUp
    ''' accepts as a click on that point.
    ''' </summary>
    Const CLICKZONE As Short = 10
    Const XHAIR As Short = 10
    ''' <summary>
    ''' Stored as a Short but assigned True or False, so it holds -1 or 0. It carries the corner
    ''' state from one segment to the next, and OutPutData and CalculateGPSTrack copy it into
    ''' TPCornerSegment.
    ''' </summary>
    Dim CornerSegment As Short
    ''' <summary>
    ''' Index of the first selected point; -1 means no selection is pending. DrawNewTrack and
    ''' mnuCancel reset it to -1.
    ''' </summary>
    Dim FirstEditSeg As Short
    ''' <summary>
    ''' Index of the second selected point; with FirstEditSeg it bounds the range that the corner
    ''' and straight menus retag.
    ''' </summary>
    Dim LastEditSeg As Short

    Dim TimerFlag As Boolean
    ''' <summary>
    ''' Lap offset added to the file's RaceLap for titles and messages; the next and previous lap
    ''' menus keep it between 1 and LapCount - 2.
    ''' </summary>
    Dim CurrentLap As Short
    Dim CurrentSplit As Short

    Dim LastXPos As Integer
    Dim LastYPos As Integer
    ' *******************************************************************
    '       Create New Track                                             *
    '*******************************************************************
    Public Sub CreateTrack()
        Dim Answer As String
        Dim CList As Object
        Dim CSel As Object
        ' Each mode needs its own source channels, and a channel index of -1 means that channel
        ' was not logged. A mode value other than 0 to 2 skips this check.
        Select Case CreateTrackMode
            Case 0
                If Folder(FID).File(CID).GForceChannel = -1 Then
                    MsgBox("Lateral G channel not logged", MsgBoxStyle.Exclamation, "Track Map")
                    Exit Sub
                End If
            Case 1
                If Folder(FID).File(CID).GyroChannel = -1 Then
                    MsgBox("Gyro channel not logged", MsgBoxStyle.Exclamation, "Track Map")
                    Exit Sub
                End If
            Case 2
                If Folder(FID).File(CID).GPSLatChannel = -1 Or Folder(FID).File(CID).GPSLongChannel = -1 Then
                    MsgBox("GPS channel(s) not logged", MsgBoxStyle.Exclamation, "Track Map")
                    Exit Sub
                End If
        End Select

        ' Every mode also needs distance. A LapCount below 2 is reported as no beacons, so there
        ' is no complete lap to map.
        If Folder(FID).File(CID).DistanceChannel = -1 Then
            MsgBox("Distance channel not logged", MsgBoxStyle.Exclamation, "Track Map")

            Exit Sub
        End If
        If Folder(FID).File(CID).LapCount < 2 Then
            MsgBox("No Beacons detected", MsgBoxStyle.Exclamation, "Track Map")
            Exit Sub
        End If
        ' Order matters: segment processing must return True before calculation, because the
        ' calculation fills the TrackData that DrawNewTrack reads. Modes 0 and 1 share
        ' CalculateTrack, which branches on the mode internally.
        Select Case CreateTrackMode
            Case 0, 1
                If ProcessTrack(CurrentLap) = True Then
                    CalculateTrack()
                    DrawNewTrack()
                End If
            Case 2
                If ProcessGPSTrack(CurrentLap) = True Then
                    CalculateGPSTrack()
                    DrawNewTrack()
                End If
        End Select

    End Sub
    ' *******************************************************************
    '       Draw New Track                                               *
    '*******************************************************************
    Public Sub DrawNewTrack()
        Dim TempBMP As Bitmap
        Dim DrawArea As Graphics

        ' Markers are rebuilt from the current TPCornerSegment flags before drawing, so edits made
        ' through the corner and straight menus appear on the map.
        Call SaveSegmentData()

        ' Any half-made selection is dropped, so the next click after a redraw starts a new range.
        FirstEditSeg = -1

        ' The map is drawn off screen first. A copy is then assigned, and the old image is
        ' disposed only after it has been replaced, so the picture box never shows a disposed
        ' image.
        TempBMP = New Bitmap(picTrkNew.Width, picTrkNew.Height)
        DrawArea = Graphics.FromImage(TempBMP)
        DrawArea.Clear(Color.White)

        Call DrawTrack(DrawArea, picTrkNew)
        DrawArea.Dispose()

        Dim OldImage As Image = picTrkNew.Image
        picTrkNew.Image = New Bitmap(TempBMP)
        TempBMP.Dispose()
        If OldImage IsNot Nothing Then OldImage.Dispose()

    End Sub
    ' *******************************************************************
    '       Calculate Track Points                                       *
    '*******************************************************************
    Public Sub CalculateTrack()

        Dim q As Short
        Dim k As Short
        Dim SegIncCount As Short
        Dim SegDegIncCnt As Short
        Dim DegreeCount As Short
        Dim SumX As Single
        Dim SumY As Single
        Dim LastAngle As Single
        Dim SPrsAve As Short
        Dim XPos As Object
        Dim YPos As Object
        Dim ArcSin As Single
        Dim ArcCos As Single
        Dim ArcAngle As Single
        Dim ArcLength As Single
        Dim ArcTan As Single
        Dim ArcAtn As Single
        Dim QR As Single
        Dim QL As Single

        ' Any runtime error leaves through CalErr1 without enabling cmdSave, so a partly built map
        ' cannot be saved from this call.
        On Error GoTo CalErr1

        ' q counts passes over the lap: pass 0 measures heading drift, pass 1 measures the
        ' end-position gap, pass 2 counts points, and pass 3 writes them. Starting at 2 skips both
        ' calibration passes, and the errors stay at the zeros set next.
        If CloseTrackEnds = False Then
            q = 2
        End If
        ' Errors are cleared before the passes so the first pass walks the raw, uncorrected path.
        XError = 0
        YError = 0
        AngularError = 0

        CornerSegment = 0
        ' Distance covered between the first and last segment boundaries; laps of 100 units or
        ' less are rejected below.
        TrackDistance = TrackSegment(NumberSegments).StartDistance - TrackSegment(0).StartDistance

        If TrackDistance <= 100 Then
            MsgBox("Insufficient distance data : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")", MsgBoxStyle.Exclamation, "Track Map")

            Exit Sub
        End If


        ' Each pass replays the same dead-reckoning walk from the origin. With closed ends q runs
        ' 0, 1, 2, 3, and the Select after each pass handles the pass just finished; when q - 1
        ' reaches 3, Case Else ends the loop. Without closed ends only passes 2 and 3 run.
        Do
            XYDataValues = 0
            LastX = 0
            LastY = 0
            DegreeCount = 0
            ' Each pass starts at the origin facing GlobalAngle, converted from degrees to
            ' radians.
            GlobalAngleInRad = GlobalAngle * 0.01745329277777778

            ' The bounds start as a 1 by 1 box at the origin, so the width and height are at least
            ' 1 even for a degenerate path.
            MinXVal = LastX
            MinYVal = LastY
            MaxXVal = LastX + 1
            MaxYVal = LastY + 1

            For SPrsAve = 0 To NumberSegments - 1
                ' The corner flag uses hysteresis. It switches on above LatGStartLimit and off
                ' only below LatGEndLimit; between the two the previous state holds. With the
                ' defaults of 1.5 and 0.5, values of 1.6, 1.0 and 0.4 give corner, corner,
                ' straight.
                If Math.Abs(TrackSegment(SPrsAve).GAverageValue) > LatGStartLimit Then
                    CornerSegment = True
                ElseIf Math.Abs(TrackSegment(SPrsAve).GAverageValue) < LatGEndLimit Then
                    CornerSegment = False
                End If

                SegmentTime = TrackSegment(SPrsAve + 1).StartTime - TrackSegment(SPrsAve).StartTime
                SegmentDistance = TrackSegment(SPrsAve + 1).StartDistance - TrackSegment(SPrsAve).StartDistance
                ' A segment with zero or negative distance adds no points and does not move the
                ' position.
                If SegmentDistance > 0 Then
                    ' Segments below LatGIncrement are drawn as straight: one unit step along the
                    ' current heading per unit of distance, with Y subtracted so that a larger
                    ' heading moves up the picture.
                    If LatGIncrement > Math.Abs(TrackSegment(SPrsAve).GAverageValue) Then
                        For SegIncCount = 1 To SegmentDistance
                            LastX = LastX + Math.Cos(GlobalAngleInRad)
                            LastY = LastY - Math.Sin(GlobalAngleInRad)
                            OutPutData(SPrsAve, q)
                        Next
                        ' Bounds are checked only once, after the straight, because the extremes
                        ' of a straight line are its end points and the start point was already
                        ' checked.
                        CheckLastXandY()
                    Else
                        Select Case CreateTrackMode
                            Case 0
                                ' Mode 0 gets the radius from v² / (g × a). For example, 30 units
                                ' in 1000 time units gives v = 30 and v² = 900; with G = 1.5 the
                                ' radius is 900 / (9.8065 × 1.5) ≈ 61.2.
                                MPS = Math.Pow((SegmentDistance / (SegmentTime / 1000)), 2)
                                Radius = MPS / (9.8065 * Math.Abs(TrackSegment(SPrsAve).GAverageValue + LatGForceOffset))
                            Case 1
                                ' Mode 1 takes the average rate plus the offset, multiplied by the
                                ' segment time / 1000, as the angle turned in degrees. The radius
                                ' is the distance divided by that angle in radians. For example,
                                ' 20 over 2000 gives 40° ≈ 0.698 rad, and a distance of 50 gives a
                                ' radius of about 71.6.
                                ArcLength = (Math.Abs(TrackSegment(SPrsAve).GAverageValue) + LatGForceOffset) * SegmentTime / 1000
                                Radius = SegmentDistance / (ArcLength * 0.01745329277777778)
                            ' CreateTrack sends mode 2 to CalculateGPSTrack, so this case sets
                            ' nothing and Radius keeps its previous value.
                            Case 2

                        End Select

                        ' In lateral G mode the radius is scaled by 0.3048, feet to metres, when
                        ' the file is not metric.
                        If Folder(FID).File(CID).MetricUnits = 0 And CreateTrackMode = 0 Then
                            Radius = Radius * 0.3048
                        End If
                        ' Degrees turned per unit of arc length, 360 / (2πR). With R ≈ 61.2 that
                        ' is about 0.936°.
                        IncrementAngle = 360 / (6.2831854 * Radius)
                        IncrementAngleInRad = IncrementAngle * 0.01745329277777778
                        ' The chord for one unit of arc is 2R·cos(90° − θ/2), which equals
                        ' 2R·sin(θ/2). For small θ it is just under 1, so turns place points as
                        ' densely as straights do.
                        ArcAngle = (90 - IncrementAngle / 2) * 0.01745329277777778
                        Chord = 2 * Radius * Math.Cos(ArcAngle)
                        ' One chord step and one output point per distance unit. DegreeCount
                        ' counts only turn steps, and it is the divisor that spreads the
                        ' corrections over the turns.
                        For SegDegIncCnt = 1 To SegmentDistance
                            ProcessTurn(SPrsAve, ArcAngle)
                            DegreeCount = DegreeCount + 1
                            CheckLastXandY()
                            OutPutData(SPrsAve, q)
                        Next
                    End If
                End If
            Next SPrsAve
            q = q + 1
            ' Selects on the pass that has just finished, because q was already advanced.
            Select Case q - 1
                Case 0
                    ' A closed lap should end one full turn (2π) past its start heading: minus 2π
                    ' when inverted, and zero net turn for a figure of eight. The shortfall is
                    ' split evenly over the turn steps. For example, a 0.183 rad shortfall over
                    ' 500 steps adds 0.000366 rad per step in ProcessTurn.
                    If DegreeCount > 0 Then
                        If FigureOfEight = True Then
                            AngularError = -(GlobalAngleInRad - GlobalAngle * 0.01745329277777778) / DegreeCount
                        ElseIf TrackInverted = True Then
                            AngularError = (GlobalAngle * 0.01745329277777778 - 6.2831854 - GlobalAngleInRad) / DegreeCount
                        Else
                            AngularError = (6.2831854 - GlobalAngleInRad + GlobalAngle * 0.01745329277777778) / DegreeCount
                        End If
                    Else
                        ' With no turn steps there is nowhere to spread a heading correction.
                        AngularError = 0
                    End If
                Case 1
                    If DegreeCount > 0 Then
                        ' After the heading fix, the remaining end-point offset from the origin is
                        ' split over the turn steps, and ProcessTurn subtracts one share per step
                        ' so the path closes on its start.
                        XError = LastX / DegreeCount
                        YError = LastY / DegreeCount
                    End If
                Case 2
                    ' XYDataValues now holds the point count from pass 2. ReDim gives indices 0 to
                    ' that count, enough for every index pass 3 writes.
                    ReDim TrackData(XYDataValues)
                Case Else
                    Exit Do
            End Select


        Loop
        ' Save becomes available only when every pass has completed.
        cmdSave.Enabled = True

        Exit Sub


CalErr1:

        Exit Sub

    End Sub
    ' *******************************************************************
    '       Output Data To Track Memory                                  *
    '*******************************************************************
    Public Sub OutPutData(ByVal i As Short, ByVal p As Single)
        ' p is the pass number, and only pass 3 stores points. Earlier passes only count, so the
        ' count from pass 2 matches the pass 3 indices exactly.
        If p = 3 Then
            TrackData(XYDataValues).TPXPos = LastX
            TrackData(XYDataValues).TPYPos = LastY
            TrackData(XYDataValues).TPBV = TrackSegment(i).GAverageValue
            TrackData(XYDataValues).TPCornerSegment = CornerSegment
            ' TPDistance here is the point index, which equals distance steps from the lap start
            ' because there is one point per unit.
            TrackData(XYDataValues).TPDistance = XYDataValues
            TrackData(XYDataValues).TPTurnNumber = 0
        End If


        ' The counter advances on every pass, including the passes that write nothing.
        XYDataValues = XYDataValues + 1

    End Sub
    ' *******************************************************************
    '       Check Last X and Y Values                                   *
    '*******************************************************************
    Public Sub CheckLastXandY()
        ' Widens the running bounding box; SaveNewTrack stores these bounds in the header.
        If LastX < MinXVal Then
            MinXVal = LastX
        End If
        If LastY < MinYVal Then
            MinYVal = LastY
        End If
        If LastX > MaxXVal Then
            MaxXVal = LastX
        End If
        If LastY > MaxYVal Then
            MaxYVal = LastY
        End If
    End Sub
    ' *******************************************************************
    '       Process Turn Points                                         *
    '*******************************************************************
    Public Sub ProcessTurn(ByRef SerialPointer As Short, ByRef ArcAngle As Single)
        ' The turn direction comes from G relative to LatGForceOffset: above it the heading
        ' increases, otherwise it decreases. TrackInverted swaps the two branches, which mirrors
        ' the map. Each step moves one chord at ArcAngle off the heading, then rotates the heading
        ' by one increment.
        If TrackInverted = False Then
            If TrackSegment(SerialPointer).GAverageValue > LatGForceOffset Then
                LastX = LastX + Chord * Math.Sin(ArcAngle - GlobalAngleInRad)
                LastY = LastY - Chord * Math.Cos(ArcAngle - GlobalAngleInRad)
                GlobalAngleInRad = GlobalAngleInRad + IncrementAngleInRad
            Else
                LastX = LastX + Chord * Math.Sin(GlobalAngleInRad + ArcAngle)
                LastY = LastY + Chord * Math.Cos(GlobalAngleInRad + ArcAngle)
                GlobalAngleInRad = GlobalAngleInRad - IncrementAngleInRad
            End If
        Else
            If TrackSegment(SerialPointer).GAverageValue > LatGForceOffset Then
                LastX = LastX + Chord * Math.Sin(GlobalAngleInRad + ArcAngle)
                LastY = LastY + Chord * Math.Cos(GlobalAngleInRad + ArcAngle)
                GlobalAngleInRad = GlobalAngleInRad - IncrementAngleInRad
            Else
                LastX = LastX + Chord * Math.Sin(ArcAngle - GlobalAngleInRad)
                LastY = LastY - Chord * Math.Cos(ArcAngle - GlobalAngleInRad)
                GlobalAngleInRad = GlobalAngleInRad + IncrementAngleInRad
            End If
        End If
        ' Calibration corrections are applied on every turn step. They are zero during pass 0, and
        ' XError and YError are still zero during pass 1.
        GlobalAngleInRad = GlobalAngleInRad + AngularError
        LastX = LastX - XError
        LastY = LastY - YError
    End Sub
    ' *******************************************************************
    '       Calculate Track Points GPS Version                           *
    '*******************************************************************
    Public Sub CalculateGPSTrack()
        Dim ArcAtn As Single
        Dim p As Single
        Dim r As Single
        Dim DegreeCount As Short
        Dim Sum As Single
        Dim LastAngle As Single
        Dim SPrsAve As Short
        Dim XPos As Object
        Dim YPos As Object
        ' Any runtime error exits silently, leaving cmdSave as it was.
        On Error GoTo CalErr1
        CornerSegment = 0
        TrackDistance = TrackSegment(NumberSegments).StartDistance - TrackSegment(0).StartDistance
        If TrackDistance <= 100 Then
            MsgBox("Insufficient distance data : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")", MsgBoxStyle.Exclamation, "Track Map")

            Exit Sub
        End If
        XYDataValues = 0
        LastX = 0
        LastY = 0
        DegreeCount = 0
        ' In GPS mode GlobalAngle does not set a starting heading; it rotates the whole map about
        ' the first point.
        GlobalAngleInRad = GlobalAngle * 0.01745329277777778

        MinXVal = LastX
        MinYVal = LastY
        MaxXVal = LastX + 1
        MaxYVal = LastY + 1

        ' One point per segment, indices 0 to NumberSegments. The loop fills 0 to NumberSegments -
        ' 1.
        ReDim TrackData(NumberSegments)
        For SPrsAve = 0 To NumberSegments - 1
            If Math.Abs(TrackSegment(SPrsAve).GAverageValue) > LatGStartLimit Then
                CornerSegment = True
            ElseIf Math.Abs(TrackSegment(SPrsAve).GAverageValue) < LatGEndLimit Then
                CornerSegment = False
            End If

            SegmentTime = TrackSegment(SPrsAve + 1).StartTime - TrackSegment(SPrsAve).StartTime
            SegmentDistance = TrackSegment(SPrsAve + 1).StartDistance - TrackSegment(SPrsAve).StartDistance

            ' Positions are offsets from segment 0's coordinates, scaled by 1000, with latitude on
            ' X and longitude on Y.
            LastX = (TrackSegment(SPrsAve).LatValue - TrackSegment(0).LatValue) * 1000
            LastY = (TrackSegment(SPrsAve).LongValue - TrackSegment(0).LongValue) * 1000
            ' The first point stays at the origin. For later points p is the distance from the
            ' origin.
            If SPrsAve > 0 Then
                p = Math.Sqrt(LastX ^ 2 + LastY ^ 2)
                If p <> 0 Then
                    ' r is the sine of the point's polar angle, and arcsin is built from Atan(r /
                    ' Sqrt(1 − r²)). The values ±1 are handled separately because that square root
                    ' would be zero.
                    r = LastY / p
                    If Math.Abs(r) = 1 Then
                        ArcAtn = Math.Sign(r) * Math.PI / 2
                    Else
                        ArcAtn = Math.Atan(r / Math.Sqrt(1 - r ^ 2))
                    End If
                    ' Arcsin only returns −π/2 to π/2. For X < 0 the true angle is π − ArcAtn,
                    ' which the negated cosine and the reversed sign reproduce. Both branches
                    ' therefore rotate the point by −GlobalAngleInRad; at 180° the point (x, y)
                    ' becomes (−x, −y).
                    If LastX < 0 Then
                        LastX = -p * Math.Cos(ArcAtn + GlobalAngleInRad)
                        LastY = p * Math.Sin(ArcAtn + GlobalAngleInRad)
                    Else
                        LastX = p * Math.Cos(ArcAtn - GlobalAngleInRad)
                        LastY = p * Math.Sin(ArcAtn - GlobalAngleInRad)
                    End If
                End If
            End If
            TrackData(SPrsAve).TPXPos = LastX
            TrackData(SPrsAve).TPYPos = LastY
            TrackData(SPrsAve).TPBV = TrackSegment(SPrsAve).GAverageValue
            TrackData(SPrsAve).TPCornerSegment = CornerSegment
            ' Unlike CalculateTrack, TPDistance here is the segment's logged start distance rather
            ' than a point index.
            TrackData(SPrsAve).TPDistance = TrackSegment(SPrsAve).StartDistance
            TrackData(SPrsAve).TPTurnNumber = 0
            ' Only this path fills the GPS fields that HighliteSegment shows.
            TrackData(SPrsAve).TPSGPSLat = TrackSegment(SPrsAve).LatValue
            TrackData(SPrsAve).TPSGPSLong = TrackSegment(SPrsAve).LongValue
            TrackData(SPrsAve).TPSGPSAlt = TrackSegment(SPrsAve).AltValue
            If LastX < MinXVal Then
                MinXVal = LastX
            End If
            If LastY < MinYVal Then
                MinYVal = LastY
            End If
            If LastX > MaxXVal Then
                MaxXVal = LastX
            End If
            If LastY > MaxYVal Then
                MaxYVal = LastY
            End If
        Next SPrsAve
        ' The point count equals the segment count, so saving writes points 0 to NumberSegments -
        ' 1.
        XYDataValues = NumberSegments
        cmdSave.Enabled = True

        Exit Sub


CalErr1:

        Exit Sub

   End Sub

    ' *******************************************************************
    '       Save New Track                                               *
    '*******************************************************************
    Public Function SaveNewTrack() As Boolean
        Dim TrackFile As String
        Dim FileNum As Short
        Dim k As Integer
        Dim TempLength As Single
        Dim TempComment As String
        ' The previous length and comment are kept so that cancelling the dialog restores them.
        TempLength = OfficialLength

        TempComment = TrackComment


        ' Bit 0 of MetricUnits selects kilometres (÷1000) or miles (÷5280) for the official length
        ' shown in the dialog.
        If (Folder(FID).File(CID).MetricUnits And 1) > 0 Then
            OfficialLength = TrackDistance / 1000
        Else
            OfficialLength = TrackDistance / 5280
        End If
        ' TrackName is cleared before the dialog, and whatever it holds after OK becomes the file
        ' name.
        TrackName = ""

        If frmTrackData.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Everything from the first dot onward is dropped, so "Oval.map" becomes "Oval" before
            ' ".MAP" is appended.
            If InStr(TrackName, ".") <> 0 Then
                TrackName = Strings.Left(TrackName, InStr(TrackName, ".") - 1)
            End If
            TrackFile = TrackDirectory & "\" & RTrim(TrackName) & ".MAP"
            FileNum = FreeFile()
            ' An existing file is deleted first because a binary open does not truncate, and bytes
            ' from a longer old file would otherwise remain at the end.
            If FileExists(TrackFile) Then Kill(TrackFile)
            FileOpen(FileNum, TrackFile, OpenMode.Binary)
            TrackHeader.THTrackDistance = TrackDistance
            TrackHeader.THGlobalAngleInRad = GlobalAngleInRad
            TrackHeader.THTrackMode = CreateTrackMode
            TrackHeader.THMinXVal = MinXVal
            TrackHeader.THMinYVal = MinYVal
            TrackHeader.THMaxXVal = MaxXVal
            TrackHeader.THMaxYVal = MaxYVal
            TrackHeader.THOfficialLength = OfficialLength
            TrackHeader.THAverageSpeed = AverageSpeed
            TrackHeader.THComment = TrackComment
            TrackHeader.THTrackName = TrackName
            TrackHeader.THTrackHeader = "EFI Track Header"
            TrackHeader.THTrackVersion = AnalysisVersion
            TrackHeader.THFirstSegment = FirstSegment
            TrackHeader.THTrackSegments = TrackSegments

            ' Marker slots 0 to TrackSegments are copied into the header.
            For k = 0 To TrackSegments
                TrackHeader.THSegments(k) = SegmentMarkers(k)
            Next k

            ' With no logged splits, the corner/straight markers also serve as the split points.
            If Folder(FID).File(CID).SplitCount = 0 Then
                TrackHeader.THSplitCount = TrackSegments
                For k = 0 To TrackSegments
                    TrackHeader.THSplitSegments(k) = SegmentMarkers(k)
                Next k
            Else
                TrackHeader.THSplitCount = Folder(FID).File(CID).SplitCount
                ' Splits are stored relative to the first split's distance. If any comes out
                ' negative, both the header and the file are cut back to one split and copying
                ' stops.
                For k = 0 To Folder(FID).File(CID).SplitCount
                    TrackHeader.THSplitSegments(k) = Folder(FID).File(CID).SplitDistance(k) - Folder(FID).File(CID).SplitDistance(0)
                    If TrackHeader.THSplitSegments(k) < 0 Then
                        TrackHeader.THSplitCount = 1
                        Folder(FID).File(CID).SplitCount = 1
                        Exit For
                    End If
                Next
            End If

            ' File layout: one header record, then the points in index order.
            FilePut(FileNum, TrackHeader)
            For k = 0 To XYDataValues - 1
                FilePut(FileNum, TrackData(k))
            Next k

            FileClose(FileNum)
            ' The new file becomes the folder's current track, which LoadTrack in cmdSave_Click
            ' follows.
            Folder(FID).CurrentTrack = TrackFile
            SaveNewTrack = True
        Else
            OfficialLength = TempLength
            TrackComment = TempComment
        End If

        Exit Function

SaveErr1:
        Select Case Err.Number
            Case 76                                   '   Path not found
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case 2                                    '   File Not found
        End Select
        Exit Function

    End Function
    ' *******************************************************************
    '       Sort Track Segments Create Track Segments                    *
    '*******************************************************************
    Public Sub SaveSegmentData()
        Dim q As Integer
        ' This local Boolean shadows the field. True means a straight is in progress and the next
        ' corner point opens a marker; False means the reverse.
        Dim CornerSegment As Boolean
        ' Any error, such as TrackData not yet being sized, ends the rebuild with the markers made
        ' so far.
        On Error GoTo ErrNoTrack
        ReDim SegmentMarkers(127)

        ' q is still 0 here, so this tests the first point. Starting in a corner puts an empty
        ' straight at index 0, so even marker indices are always straights and odd ones are
        ' corners.
        If TrackData(q).TPCornerSegment = True Then
            CornerSegment = False
            FirstSegment = 1
        Else
            CornerSegment = True
            FirstSegment = 0
        End If
        TrackSegments = FirstSegment
        SegmentMarkers(TrackSegments) = 0

        For q = 0 To XYDataValues - 1
            If TrackData(q).TPCornerSegment = False And CornerSegment = False Then
                CornerSegment = True
                TrackSegments = TrackSegments + 1
                SegmentMarkers(TrackSegments) = TrackData(q).TPDistance
            ElseIf TrackData(q).TPCornerSegment = True And CornerSegment = True Then
                CornerSegment = False
                TrackSegments = TrackSegments + 1
                SegmentMarkers(TrackSegments) = TrackData(q).TPDistance
            End If
            ' Stopping at 126 lets the closing increment reach 127, the last index of the ReDim
            ' above.
            If TrackSegments = 126 Then Exit For
        Next q
        TrackSegments = TrackSegments + 1

        ' The final marker closes the last piece at the lap's end distance.
        SegmentMarkers(TrackSegments) = TrackSegment(NumberSegments).StartDistance

        Exit Sub

ErrNoTrack:

        Exit Sub

    End Sub
    ' *******************************************************************
    '       Save Track Data                                              *
    '*******************************************************************
    Public Sub SaveTrackData()

        ' Val reads a leading number and yields 0 for text that is not numeric. The limits are
        ' stored as absolute values because they are compared with Math.Abs of G, while the offset
        ' keeps its sign.
        LatGIncrement = Math.Abs(Val(txtIncrement.Text))
        LatGStartLimit = Math.Abs(Val(txtStart.Text))
        LatGEndLimit = Math.Abs(Val(txtEnd.Text))
        LatGForceOffset = Val(txtOffset.Text)
        ' An angle outside 0 to 360 is ignored and the previous GlobalAngle is kept.
        If Val(txtAngle.Text) >= 0 And Val(txtAngle.Text) <= 360 Then
            GlobalAngle = Val(txtAngle.Text)
        End If

        If chkClose.CheckState = System.Windows.Forms.CheckState.Checked Then
            CloseTrackEnds = True
        Else
            CloseTrackEnds = False
        End If

        If chkInvert.CheckState = System.Windows.Forms.CheckState.Checked Then
            TrackInverted = True
        Else
            TrackInverted = False
        End If

        If chkFigure.CheckState = System.Windows.Forms.CheckState.Checked Then
            FigureOfEight = True
        Else
            FigureOfEight = False
        End If

        ' The option buttons' CheckedChanged handlers also set CreateTrackMode whenever the
        ' selection changes.
        If optMode0.Checked = 1 Then
            CreateTrackMode = 0
        ElseIf optMode1.Checked = 1 Then
            CreateTrackMode = 1
        ElseIf optMode2.Checked = 1 Then
            CreateTrackMode = 2
        End If

        If chkInvCal.CheckState = System.Windows.Forms.CheckState.Checked Then
            InvertCalibration = True
        Else
            InvertCalibration = False
        End If

    End Sub
    ' *******************************************************************
    '       Set Defaults                                                 *
    '*******************************************************************
    Public Sub SetDefaults()
        ' Set Factory Defaults
        CloseTrackEnds = True
        ' Factory values, matching the defaults read in frmTrackNew_Load.
        TrackInverted = True
        CreateTrackMode = 0
        LatGForceOffset = 0
        LatGIncrement = 0.3
        LatGStartLimit = 1.5
        LatGEndLimit = 0.5
        GlobalAngle = 180
        FigureOfEight = False

        InvertCalibration = False

        ' The values are pushed into the controls and the map is rebuilt immediately, so a later
        ' Create reads these values back.
        LoadTrackData()
        CreateTrack()
    End Sub
    ' *******************************************************************
    '       Command Button Cancel Clicked                                *
    '*******************************************************************
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Dim tempx As Integer
        Me.Close()
    End Sub
    ' *******************************************************************
    '       Command Button Create Track Clicked                            *
    '*******************************************************************
    Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click

        ' The controls are read before the build so that typed changes take effect.
        SaveTrackData()
        CreateTrack()

    End Sub
    ' *******************************************************************
    '       Command Button Save Clicked                                  *
    '*******************************************************************
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim i As Short
        Dim k As Short
        Dim ii As Short
        Select Case CreateTrackMode
            Case 0, 1
                k = 0
                For i = 0 To XYDataValues - 1
                    TrackData(k) = TrackData(i)
                    k = k + 1
                Next i
                XYDataValues = k
            Case 2

        End Select

        ' On success the saved file is reloaded, the template and lap correction state is reset,
        ' and the track view is shown. On failure the dialog result is cleared so the form stays
        ' open if it was shown modally.
        If SaveNewTrack() = True Then
            LoadTrack()

            ClearTemplateFlags()
            ResetLapCorrections()

            frmViewTrack.ShowTrack()
            frmViewTrack.Visible = True

        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If

    End Sub

    ' *******************************************************************
    '       Form Key Press                                               *
    '*******************************************************************
    Private Sub frmTrackNew_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier keys sit above the key code in KeyData, so dividing by &H10000 gives 1 for
        ' Shift, 2 for Ctrl and 4 for Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Escape    '   Exit

                ' Escape goes through the cancel button so it behaves exactly like clicking it.
                cmdCancel.PerformClick()

            Case System.Windows.Forms.Keys.Enter

            Case System.Windows.Forms.Keys.Up, Windows.Forms.Keys.Down, Windows.Forms.Keys.Right, Windows.Forms.Keys.Left
                ' No Keyboard Commands

            Case System.Windows.Forms.Keys.Tab

        End Select
    End Sub
    '*******************************************************************
    '       Draw All Splits                                                   *
    '*******************************************************************
   
    Public Sub DrawAllSplits()
        Dim i As Short
        Dim m As Short
        Dim sx As Short
        Dim sy As Short

        On Error GoTo LocalError

        ' Needs at least two splits. Split index m walks forward as the points pass each split's
        ' offset from the first split; because the points are in distance order, one pass finds
        ' them all.
        If Folder(FID).File(CID).SplitCount > 1 Then


            m = 1
            ' Process Laptime Track Position Indexes
            For i = 0 To XYDataValues - 1
                If TrackData(i).TPDistance >= Folder(FID).File(CID).SplitDistance(m) - Folder(FID).File(CID).SplitDistance(0) Then
                    sx = TrackStartX + TrackData(i).TPXPos * PixelsPerMeter + 1.5
                    sy = TrackStartY + TrackData(i).TPYPos * PixelsPerMeter + 1.5
                    LastXPos = 0
                    LastYPos = 0
                    m = m + 1
                    ' Stops once every split after the first has been matched.
                    If m >= Folder(FID).File(CID).SplitCount Then Exit For
                End If
            Next

        End If
LocalError:
    End Sub

    Private Sub frmTrackNew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' GetSetting returns text, which is converted to each value's type. The defaults here
        ' match SetDefaults.
        CloseTrackEnds = GetSetting("Power to Win 9.0\Analysis", "Track", "Closed", True)
        TrackInverted = GetSetting("Power to Win 9.0\Analysis", "Track", "Invert", True)
        CreateTrackMode = GetSetting("Power to Win 9.0\Analysis", "Track", "CreateMode", 0)
        LatGForceOffset = GetSetting("Power to Win 9.0\Analysis", "Track", "LatGOffset", 0)
        LatGIncrement = GetSetting("Power to Win 9.0\Analysis", "Track", "LatGIncrement", 0.3)
        LatGStartLimit = GetSetting("Power to Win 9.0\Analysis", "Track", "LatGStartLimit", 1.5)
        LatGEndLimit = GetSetting("Power to Win 9.0\Analysis", "Track", "LatGEndLimit", 0.5)
        GlobalAngle = GetSetting("Power to Win 9.0\Analysis", "Track", "GlobalAngle", 180)
        FigureOfEight = GetSetting("Power to Win 9.0\Analysis", "Track", "FigureOfEight", False)
        InvertCalibration = GetSetting("Power to Win 9.0\Analysis", "Track", "InvertCalibration", False)

        ' The controls are filled before CreateTrack runs, so they show the settings used for the
        ' first build.
        LoadTrackData()
        SplitCount = 0
        ' Starts on the lap that is current in the loaded file.
        CurrentLap = (Folder(FID).File(CID).CurrentLap)
        Text = "Create Track : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")"
        CreateTrack()

    End Sub

    ' *******************************************************************
    '       Load Track Data                                              *
    '*******************************************************************
    Public Sub LoadTrackData()
        Dim i As Short

        txtIncrement.Text = FormatDecimal(LatGIncrement)
        ' Selecting the whole text means the first keystroke in the box replaces the value.
        txtIncrement.SelectionLength = Len(txtIncrement.Text)
        txtStart.Text = FormatDecimal(LatGStartLimit)
        txtStart.SelectionLength = Len(txtStart.Text)
        txtEnd.Text = FormatDecimal(LatGEndLimit)
        txtEnd.SelectionLength = Len(txtEnd.Text)
        txtOffset.Text = FormatDecimal(LatGForceOffset)
        txtOffset.SelectionLength = Len(txtOffset.Text)
        txtAngle.Text = FormatDecimal(GlobalAngle)
        txtAngle.SelectionLength = Len(txtAngle.Text)

        If CloseTrackEnds = True Then
            chkClose.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkClose.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If TrackInverted = True Then
            chkInvert.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkInvert.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If FigureOfEight = True Then
            chkFigure.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkFigure.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        Select Case CreateTrackMode
            Case 0
                optMode0.Checked = True
            Case 1
                optMode1.Checked = True
            Case 2
                optMode2.Checked = True
            ' An unknown mode is shown as mode 0.
            Case Else
                optMode0.Checked = True
        End Select

        If InvertCalibration = True Then
            chkInvCal.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkInvCal.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

    End Sub
    Private Sub frmTrackNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The module values are stored, not the control text, so a typed change that was never
        ' applied with Create is not kept.
        SaveSetting("Power to Win 9.0\Analysis", "Track", "Closed", CloseTrackEnds)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "Invert", TrackInverted)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "CreateMode", CreateTrackMode)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "LatGOffset", LatGForceOffset)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "LatGIncrement", LatGIncrement)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "LatGStartLimit", LatGStartLimit)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "LatGEndLimit", LatGEndLimit)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "GlobalAngle", GlobalAngle)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "FigureOfEight", FigureOfEight)
        SaveSetting("Power to Win 9.0\Analysis", "Track", "InvertCalibration", InvertCalibration)

    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Public Sub mnuCorner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCorner.Click
        Dim i As Short
        ' Retags the inclusive range between the two selected points, in whichever order they were
        ' picked; the redraw then rebuilds the markers from the new flags.
        Select Case FirstEditSeg
            Case Is < LastEditSeg
                For i = FirstEditSeg To LastEditSeg
                    TrackData(i).TPCornerSegment = True
                Next
            Case Else
                For i = LastEditSeg To FirstEditSeg
                    TrackData(i).TPCornerSegment = True
                Next
        End Select
        DrawNewTrack()
    End Sub

    Public Sub mnuStraight_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStraight.Click
        Dim i As Short
        Select Case FirstEditSeg
            Case Is < LastEditSeg
                For i = FirstEditSeg To LastEditSeg
                    TrackData(i).TPCornerSegment = False
                Next
            Case Else
                For i = LastEditSeg To FirstEditSeg
                    TrackData(i).TPCornerSegment = False
                Next
        End Select
        DrawNewTrack()
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEXit.Click
        Me.Close()
    End Sub

    Public Sub mnuNextLap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNextLap.Click
        ' Laps are limited to 1 through LapCount - 2, with a beep at either end.
        If CurrentLap < Folder(FID).File(CID).LapCount - 2 Then
            CurrentLap = CurrentLap + 1
            Text = "Create Track : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")"
            CreateTrack()
        Else
            Beep()
        End If
    End Sub

    Public Sub mnuPreviousLap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreviousLap.Click
        If CurrentLap > 1 Then
            CurrentLap = CurrentLap - 1
            Text = "Create Track : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")"
            CreateTrack()
        Else
            Beep()
        End If
    End Sub

    Public Sub mnuReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReset.Click
        SetDefaults()
    End Sub

    Public Sub mnuSaveTrack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveTrack.Click
        ' Saves without the reload and view steps that cmdSave_Click performs afterwards.
        SaveNewTrack()
    End Sub

    Public Sub mnuSelectLap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectLap.Click

        MessageText = "Select Lap"

        If frmLapSelect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen lap is read from ReturnArray(0) after the dialog closes with OK.
            CurrentLap = ReturnArray(0)
            Text = "Create Track : Lap (" & (Folder(FID).File(CID).RaceLap + CurrentLap) & ")"
            CreateTrack()
        End If

    End Sub

    Private Sub picTrkNew_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTrkNew.MouseUp
        Dim i As Integer
        Dim MX As Single = e.Location.X
        Dim x As Short
        Dim MY As Single = e.Location.Y
        Dim y As Short
        Select Case e.Button

            Case MouseButtons.Right

            Case MouseButtons.Left

                ' Screen position is TrackStart plus the map coordinate times PixelsPerMeter, and
                ' the first point within CLICKZONE pixels of the click wins. The first hit sets
                ' the start of the range; the second sets the end and opens the edit menu near the
                ' cursor.
                For i = 0 To XYDataValues

                    x = TrackStartX + TrackData(i).TPXPos * PixelsPerMeter
                    y = TrackStartY + TrackData(i).TPYPos * PixelsPerMeter
                    If MX > x - CLICKZONE And MX < x + CLICKZONE And MY > y - CLICKZONE And MY < y + CLICKZONE Then
                        If FirstEditSeg = -1 Then
                            FirstEditSeg = i
                            HighliteSegment(i)
                        Else
                            LastEditSeg = i
                            HighliteSegment(i)
                            mnuTrackEdit.Show(MX + Me.Left + picTrkNew.Left, MY + Me.Top + picTrkNew.Top)
                        End If
                        Exit For
                    End If
                Next


        End Select
    End Sub
    Public Sub HighliteSegment(ByVal i As Short)
        Dim x As Integer
        Dim y As Integer
        x = TrackStartX + TrackData(i).TPXPos * PixelsPerMeter
        y = TrackStartY + TrackData(i).TPYPos * PixelsPerMeter
        ' Any set bit counts as metric here, whereas SaveNewTrack tests only bit 0.
        If (Folder(FID).File(CID).MetricUnits And -1) <> 0 Then
            lblData.Text = "Distance : " & TrackData(i).TPDistance & " mtrs"
        Else
            lblData.Text = "Distance : " & TrackData(i).TPDistance & " feet"
        End If

        ' The GPS fields are filled only when the map was built by CalculateGPSTrack.
        lblLat.Text = "Lat : " & Format(TrackData(i).TPSGPSLat, "0.0000") & " deg"
        lblLong.Text = "Long : " & Format(TrackData(i).TPSGPSLong, "0.0000") & " deg"

    End Sub

    Private Sub mnuColors0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColors0.Click
        Dim OldColor As System.Drawing.Color = System.Drawing.Color.FromArgb(ColorOfTurns)

        ' The new colour takes effect through a full Create, which also re-reads the controls and
        ' recalculates the map.
        ColorOfTurns = frmMDIForm.GetPaletteColor(OldColor).ToArgb

        cmdCreate.PerformClick()

    End Sub

    Private Sub mnuColors1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColors1.Click
        Dim OldColor As System.Drawing.Color = System.Drawing.Color.FromArgb(ColorOfStraights)

        ColorOfStraights = frmMDIForm.GetPaletteColor(OldColor).ToArgb

        cmdCreate.PerformClick()

    End Sub

    Private Sub mnuTrackWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrackWidth.Click

    End Sub

    Private Sub optMode0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMode0.CheckedChanged
        ' Lateral G and gyro modes use the increment, offset, closing, invert and figure-of-eight
        ' settings, so those controls are enabled.
        CreateTrackMode = 0
        txtIncrement.Enabled = True
        txtOffset.Enabled = True
        chkClose.Enabled = True
        chkInvert.Enabled = True
        chkFigure.Enabled = True
    End Sub

    Private Sub optMode1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMode1.CheckedChanged
        CreateTrackMode = 1
        txtIncrement.Enabled = True
        txtOffset.Enabled = True
        chkClose.Enabled = True
        chkInvert.Enabled = True
        chkFigure.Enabled = True
    End Sub

    Private Sub optMode2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMode2.CheckedChanged
        ' CalculateGPSTrack reads none of these settings, so their controls are disabled. The
        ' start and end limits and the angle stay active.
        CreateTrackMode = 2
        txtIncrement.Enabled = False
        txtOffset.Enabled = False
        chkClose.Enabled = False
        chkInvert.Enabled = False
        chkFigure.Enabled = False
    End Sub

    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
        HtmlHelp(Handle.ToInt32, HelpFileName, 1, 0)
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancel.Click
        ' Drops the pending selection so the next click starts a new range.
        FirstEditSeg = -1
    End Sub

    Private Sub mnuPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
        Dim i As Short
        frmMDIForm.PageSetupDialog1.PageSettings = New Printing.PageSettings
        frmMDIForm.PageSetupDialog1.PrinterSettings = New Printing.PrinterSettings

        If frmMDIForm.PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click


        Dim changeSize As System.Drawing.Size
        Dim temporaryGraphic As Bitmap

        Dim tempGraphic As Graphics
        Dim LocationX As Integer
        Dim LocationY As Integer

        changeSize = picTrkNew.Size

        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        ' memoryImage must hold the capture before Print runs, because the PrintPage handler draws
        ' it scaled to the page margins.
        memoryImage = New Bitmap(changeSize.Width, changeSize.Height)
        tempGraphic = Graphics.FromImage(memoryImage)

        LocationX = Me.Location.X + picTrkNew.Location.X
        LocationY = Me.Location.Y + picTrkNew.Location.Y + 24

        'get the screen shot
        tempGraphic.CopyFromScreen(LocationX, LocationY, 0, 0, changeSize)

        'print our screenshot
        PrintDocument1.Print()
        tempGraphic.Dispose()

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'print the screenshot
        e.Graphics.DrawImage(memoryImage, e.MarginBounds)

    End Sub
End Class
