' Shows a car chassis as three scaled line drawings (side, rear and front) with tires, links,
' springs, shocks and an optional driveline, and marks instant centres and a weight-based centre
' alongside pitch and roll readouts. Dimensions and corner weights are read from the Visual Basic
' settings store on load and written back on close. ReDrawChassis draws every frame. Each view's
' Calc routine sets the shared scale and wheel-centre fields, and the Draw routines after it read
' those fields and pass points to one another through SaveX and SaveY, so their call order
' matters. Animate and TrackBar_Scroll change the four shock values that stretch the drawn shocks,
' then redraw; Animate reads those values from the logged data at the current playback time.
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Public Class frmChassis
    Const RAD As Double = 0.0174603
    Const PI As Single = 3.142
    ''' <summary>
    ''' PI_2 turns degree settings into radians as deg / 360 * PI_2, and the roll and pitch labels
    ''' turn radians back with theta / PI_2 * 360. Both directions use the same rounded pi, so a
    ''' round trip returns the input.
    ''' </summary>
    Const PI_2 As Single = 2 * PI
    ''' <summary>
    ''' WHEELBASE sets the side-view scale. CalcMainView uses width / 115 * MAINSCALEFACTOR, so the
    ''' wheelbase always fills half the picture width and the axles sit 57.5 scaled units either
    ''' side of centre. REARSCALEFACTOR instead makes the track fill 60% of the rear and front
    ''' views.
    ''' </summary>
    Private Const WHEELBASE As Single = 115.0
    Const MAINSCALEFACTOR As Single = 0.5
    Const REARSCALEFACTOR As Single = 0.6
    ''' <summary>
    ''' ResizeEnd keeps Height = Width / ASPECTRATIO, so a 1000 pixel wide window becomes 719 pixels
    ''' high.
    ''' </summary>
    Const ASPECTRATIO As Single = 1.3907
    ''' <summary>
    ''' A calibrated shock sample is multiplied by GAIN before it becomes extra shock length, so a
    ''' sample of 0.5 lengthens that corner's drawn shock by 1 unit.
    ''' </summary>
    Const GAIN As Integer = 2

    'Picture box lines
    Dim OriginX As Integer
    Dim OriginY As Integer
    ''' <summary>
    ''' X1/Y1 and X2/Y2 hold the two wheel centres of the view calculated last: rear and front axle
    ''' in the side view, left and right wheel in the rear and front views. Every Calc routine
    ''' overwrites them, so a Draw routine is only correct straight after its own Calc.
    ''' </summary>
    Dim X1 As Integer
    Dim Y1 As Integer
    Dim X2 As Integer
    Dim Y2 As Integer
    ''' <summary>
    ''' D1 to D4 are the rear tire, front tire, rear wheel and front wheel diameters in pixels. Only
    ''' CalcMainView sets them, and DrawFourLink reads D1 to find the ground line.
    ''' </summary>
    Dim D1 As Integer
    Dim D2 As Integer
    Dim D3 As Integer
    Dim D4 As Integer
    ''' <summary>
    ''' ratio is pixels per stored unit for the current view, recomputed by each Calc routine from
    ''' its own picture box.
    ''' </summary>
    Dim ratio As Single
    ''' <summary>
    ''' SaveX and SaveY hand one point between drawing routines: the rear shock top from
    ''' DrawFourLink to DrawMacPherson, the gearbox end from DrawEngine to DrawDifferential, and the
    ''' left front spring top from the left to the right front spring.
    ''' </summary>
    Dim SaveX As Single
    Dim SaveY As Single
    ''' <summary>
    ''' Each shock value is extra length added to that corner's static shock, in stored units. They
    ''' start at zero so a fresh form draws the static car; Animate and TrackBar_Scroll change them.
    ''' </summary>
    Dim LFShock As Single = 0.0
    Dim RFShock As Single = 0.0
    Dim LRShock As Single = 0.0
    Dim RRShock As Single = 0.0
    ''Global to Project
    'Generic cad differences
    Const DiffX As Integer = 10
    ''' <summary>
    ''' DiffX doubles as a pixel size. Rear springs swing DiffX pixels either side, and
    ''' DrawInstantCenter sizes its marker from it.
    ''' </summary>
    Const DiffY As Integer = DiffX - 4
    Const EngineOffset As Single = 2.0
    Const EngineY As Single = 8.0
    Const EngineZ As Single = 5.0
    Const EnginePanY As Single = 6

    ''' <summary>
    ''' BellHousingY is the bell housing height in scaled units, and DrawFrontSprings and some
    ''' engine arcs also use it as a raw 10 pixel offset.
    ''' </summary>
    Const BellHousingY As Single = 10.0
    Const GearBoxY As Single = 6.0
    Public EngineX As Single = 24.0
    Public BellHousingX As Single = 6
    Public GearBoxX As Single = 14
    Public DriveShaftDia As Single = 3
    Public Displacement As Single = 903.0
    Public EngineType As Integer

    Public LFCornerWeight As Single = 600.0
    Public RFCornerWeight As Single = 600.0
    Public LRCornerWeight As Single = 600.0
    Public RRCornerWeight As Single = 600.0
    Public DriverWeight As Single = 200.0

    Public RearTrack As Single = 60
    Public EngineSetBack As Single = 2.0
    Public FrontTrack As Single = 50.0
    Public FrontArmHeight As Single = 8.0
    Public FrontTireDiameter As Single = 26.0
    Public FrontTireWidth As Single = 6.0
    Public FrontWheel As Single = 15.0
    Public FrontShockLength As Single = 16.0
    Public FrontControlArm As Single = 12.0
    Public SteeringAxis As Single = 20.0
    Public RearTireDiameter As Single = 34.5
    Public RearTireWidth As Single = 17.0
    Public RearWheel As Single = 16.0
    Public RearShockLength As Single = 16.0
    Public BottomControlArm As Single = 16.0
    Public TopControlArm As Single
    Public FourLinkWidth As Single = 30
    ''' <summary>
    ''' Field initializers only hold until Chassis_Load replaces them from settings, where several
    ''' defaults differ: RearSpread loads as 8, FourLinkWidth as 34 and WheelieBarLength as 55.
    ''' </summary>
    Public RearSpread As Single = BellHousingY
    Public FrontSpread As Single = 8
    Public WheelieBarLength As Single = 75.0

    Public DisplayDriveline As Boolean
    Public DisplayBodyWork As Boolean

    ''' <summary>
    ''' theta is scratch for every angle in the form. Each routine uses it right after setting it,
    ''' so no value carries from one routine to the next.
    ''' </summary>
    Dim L3 As Single
    Dim theta As Single
    Dim SAI_Angle As Single
    ''' <summary>
    ''' These pens live as long as the form and are shared by all the drawing routines.
    ''' </summary>
    Dim myFourLinkPen As New Pen(Color.Blue, 2)
    Dim myTirePen As New Pen(Color.Black, 2)
    Dim myShocksPen As New Pen(Color.Red, 1)
    Dim myDriveLine As New Pen(Color.Gray, 1)


    ''' <summary>
    ''' Every setting is filled in before the first drawing, so the initial views already use stored
    ''' values.
    ''' </summary>
    Private Sub Chassis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ''Chassis setup
        RearTrack = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTrack", CStr(60)))
        ' GetSetting reads the current user's Visual Basic program settings, and the default
        ' applies only when the key is missing. Key names must match the ones written in
        ' frmChassis_FormClosed, or a value will not carry over between runs.
        FrontTrack = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTrack", CStr(50)))
        FrontArmHeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontArmHeight", CStr(8)))
        EngineSetBack = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "EngineSetBack", CStr(2)))
        FrontTireDiameter = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTireDiameter", CStr(26.0)))
        FrontTireWidth = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTireWidth", CStr(6.0)))
        FrontWheel = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontWheel", CStr(15)))
        FrontShockLength = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontShockLength", CStr(16)))
        FrontControlArm = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontControlArm", CStr(12)))
        SteeringAxis = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "SteeringAxis", CStr(20)))
        RearTireDiameter = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTireDiameter", CStr(34.5)))
        RearTireWidth = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTireWidth", CStr(17.0)))
        RearWheel = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearWheel", CStr(16)))
        RearShockLength = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearShockLength", CStr(16)))
        BottomControlArm = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "BottomControlArm", CStr(16)))
        TopControlArm = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "TopControlArm", CStr(16)))
        FourLinkWidth = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FourLinkWidth", CStr(34)))
        RearSpread = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RearSpread", CStr(8)))
        FrontSpread = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontSpread", CStr(5)))
        ' The stored key for WheelieBarLength is "WheelieBar", not the field name.
        WheelieBarLength = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "WheelieBar", CStr(55)))

        LFCornerWeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "LFCornerWeight", CStr(600)))
        RFCornerWeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RFCornerWeight", CStr(600)))
        LRCornerWeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "LRCornerWeight", CStr(600)))
        RRCornerWeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "RRCornerWeight", CStr(600)))
        DriverWeight = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "DriverWeight", CStr(200)))

        EngineX = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "Engine Length", CStr(24)))
        BellHousingX = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "Bruno Length", CStr(6)))
        GearBoxX = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "GearBox Length", CStr(14)))
        DriveShaftDia = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "Driveshaft", CStr(3)))
        Displacement = CSng(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "Displacement", CStr(903)))
        ' The default EngineType of 8 is the last named case in GetEngineLogo.
        EngineType = CInt(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "EngineType", CStr(8)))
        ' Booleans are stored as their text form, so the default is passed as CStr(True).
        DisplayDriveline = CBool(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "DisplayDriveline", CStr(True)))
        DisplayBodyWork = CBool(GetSetting("Power to Win 9.0\Analysis", "Vehicle", "DisplayBodyWork", CStr(True)))

        Dim fn As String
        ' With body work on, each view takes a bitmap from TrackDirectory as its background, and
        ' Zoom scales it without distorting its shape. A missing file leaves that box's background
        ' as it was. With body work off, all three backgrounds are cleared.
        If DisplayBodyWork = True Then
            fn = TrackDirectory & "\car_side.bmp"
            If FileExists(fn) Then
                picChassis.BackgroundImage = Image.FromFile(fn)
                picChassis.BackgroundImageLayout = ImageLayout.Zoom
            End If

            fn = TrackDirectory & "\car_rear.bmp"
            If FileExists(fn) Then
                picRear.BackgroundImage = Image.FromFile(fn)
                picRear.BackgroundImageLayout = ImageLayout.Zoom
            End If

            fn = TrackDirectory & "\car_front.bmp"
            If FileExists(fn) Then
                picFront.BackgroundImage = Image.FromFile(fn)
                picFront.BackgroundImageLayout = ImageLayout.Zoom
            End If
        Else
            picChassis.BackgroundImage = Nothing
            picRear.BackgroundImage = Nothing
            picFront.BackgroundImage = Nothing

        End If
        ' Drawing happens before ChassisVisible is set. SetParent is then called with this form's
        ' handle and frmMDIForm's handle.
        ReDrawChassis()
        ChassisVisible = True
        lngReturn = SetParent(Me.Handle.ToInt32, frmMDIForm.Handle.ToInt32)
    End Sub
    ''' <summary>
    ''' Each view is rendered into a fresh bitmap sized to its picture box and then swapped in.
    ''' Within each view the call order matters, because routines hand points through SaveX/SaveY
    ''' and overwrite the shared layout fields.
    ''' </summary>
    Public Sub ReDrawChassis()
        lblEngine.Text = GetEngineLogo() & " " & CStr(Displacement)
        ' Degrees to radians: the default 20 gives 20 / 360 * 6.284 = 0.3491.
        SAI_Angle = SteeringAxis / 360 * PI_2

        ' The local bitmaps named picRear and picFront hide the controls of the same name, so the
        ' controls are reached through Me.
        Dim picAnalysis As Bitmap = New Bitmap(picChassis.Width, picChassis.Height)
        Dim picRear As Bitmap = New Bitmap(Me.picRear.Width, Me.picRear.Height)
        Dim picFront As Bitmap = New Bitmap(Me.picFront.Width, Me.picFront.Height)

        Dim g As Graphics = Graphics.FromImage(picAnalysis)
        CalcMainView()
        ' Engine and differential come after DrawMainView because DrawEngine overwrites
        ' SaveX/SaveY with the gearbox end, replacing the rear shock top that DrawMacPherson has
        ' already used; DrawDifferential then reads the new point.
        DrawMainView(g)
        If DisplayDriveline = True Then
            DrawEngine(g)
            DrawDifferential(g)
        End If

        g.Dispose()

        Dim oldImage As Image = Me.picChassis.Image
        ' The box gets a copy, so the working bitmap can be disposed at once. The old image is
        ' disposed only after it has been replaced, so the box never shows a disposed image.
        Me.picChassis.Image = New Bitmap(picAnalysis)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picAnalysis.Dispose()

        Dim g2 As Graphics = Graphics.FromImage(picRear)
        CalcRearView(g2)
        DrawRearView(g2)
        g2.Dispose()

        oldImage = Me.picRear.Image
        Me.picRear.Image = New Bitmap(picRear)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picRear.Dispose()


        Dim g3 As Graphics = Graphics.FromImage(picFront)
        ' Left front must be drawn before right front. The left spring stores its top in
        ' SaveX/SaveY, and the right spring measures roll against that point.
        CalcFrontView(g3)
        DrawLeftFrontView(g3)
        DrawRightFrontView(g3)
        If DisplayDriveline = True Then
            DrawEngineFront(g3)
        End If
        g3.Dispose()

        oldImage = Me.picFront.Image
        Me.picFront.Image = New Bitmap(picFront)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picFront.Dispose()

    End Sub

    Public Sub CalcMainView()
        ' Worked example for an 800 pixel wide box: ratio = 800 / 115 * 0.5 = 3.478, OriginX =
        ' 400, X1 = 400 - 200 = 200 (rear axle), X2 = 600 (front axle). A 34.5 rear tire gives D1
        ' = 120 pixels.
        ratio = picChassis.Width / WHEELBASE * MAINSCALEFACTOR
        D1 = CInt(RearTireDiameter * ratio)
        D2 = CInt(FrontTireDiameter * ratio)
        D3 = CInt(RearWheel * ratio)
        D4 = CInt(FrontWheel * ratio)

        OriginX = CInt(picChassis.Width / 2)
        X1 = CInt(OriginX - 57.5F * ratio)
        X2 = CInt(OriginX + 57.5F * ratio)
        ' Each axle sits so its tire bottom is 2.65 scaled units above the picture bottom. With D1
        ' = 120 and ratio 3.478, Y1 = Height - 60 - 9.
        Y1 = CInt(picChassis.Height - D1 / 2 - 2.65 * ratio)
        Y2 = CInt(picChassis.Height - D2 / 2 - 2.65 * ratio)
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the remaining parts still draw when one step fails. DrawFourLink
    ''' must run before DrawMacPherson, which reads the rear shock top it saved.
    ''' </summary>
    Public Sub DrawMainView(ByRef g As Graphics)
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        On Error Resume Next
        DrawFourLink(g)
        DrawMacPherson(g)
        Dim r As Rectangle = New Rectangle(CInt(X1 - D1 / 2), CInt(Y1 - D1 / 2), CInt(D1), CInt(D1))
        ' GDI+ angles run clockwise from the right, so sweeping 321° from 110° leaves a gap from
        ' 71° to 110° at the bottom of the rear tire. The next line closes that gap with a
        ' straight chord.
        g.DrawArc(myTirePen, r, 110, 321)

        ' theta is 20° in radians. The chord ends sit sin(20°) of the radius to each side and
        ' cos(20°) below centre, exactly at the arc's gap, so the tire shows a flat contact patch.
        theta = 0.3491111
        g.DrawLine(myTirePen, X1 - CSng(Math.Sin(theta) * (D1 / 2)), Y1 + CSng(Math.Cos(theta) * (D1 / 2)), X1 + CSng(Math.Sin(theta) * (D1 / 2)), Y1 + CSng(Math.Cos(theta) * (D1 / 2)))
        Dim D3a As Rectangle = New Rectangle(CInt(X1 - D3 / 2), CInt(Y1 - D3 / 2), CInt(D3), CInt(D3))
        g.DrawEllipse(System.Drawing.Pens.Black, D3a)
        ' Hub circles are a fixed 16 pixels and do not scale with the view.
        g.DrawEllipse(System.Drawing.Pens.Gray, X1 - 8, Y1 - 8, 16, 16)

        Dim r2 As Rectangle = New Rectangle(CInt(X2 - D2 / 2), CInt(Y2 - D2 / 2), CInt(D2), CInt(D2))
        g.DrawEllipse(myTirePen, r2)

        Dim D4a As Rectangle = New Rectangle(CInt(X2 - D4 / 2), CInt(Y2 - D4 / 2), CInt(D4), CInt(D4))
        g.DrawEllipse(System.Drawing.Pens.Black, D4a)
        g.DrawEllipse(System.Drawing.Pens.Gray, X2 - 8, Y2 - 8, 16, 16)

        ' The weight mark sits RF / (RR + RF) of the wheelbase forward of the rear axle. With 600
        ' and 600 it lands midway, 0.5 * 115 * 3.478 = 200 pixels from X1.
        Dim w As Single = RFCornerWeight / (RRCornerWeight + RFCornerWeight)
        Dim A3 As Single = X1 + w * WHEELBASE * ratio
        Dim A4 As Single = Y1
        DrawInstantCenter(CInt(A3), CInt(A4), g)
        lblCofG.Left = CInt(A3 + 5)
        lblCofG.Top = CInt(A4 - 14)
        ShowData(g)
        myfont.Dispose()
    End Sub
    Public Sub CalcRearView(ByRef g As Graphics)
        ' The rear track fills 60% of the box: width 400 and track 60 give ratio 4, OriginX 200,
        ' X1 = 80 and X2 = 320. OriginY puts the tire bottoms 2.65 scaled units above the picture
        ' bottom, as in the side view.
        ratio = picRear.Width / RearTrack * REARSCALEFACTOR
        OriginX = CInt(picRear.Width / 2)
        OriginY = CInt(picRear.Height - ((RearTireDiameter * ratio) / 2) - (2.65 * ratio))
        X1 = CInt(OriginX - ((RearTrack / 2) * ratio))
        X2 = CInt(OriginX + ((RearTrack / 2) * ratio))
        Y1 = OriginY
        Y2 = OriginY

    End Sub

    ''' <summary>
    ''' Rear view: the axle and its housing, two tires, each side's link pair with spring and shock
    ''' top, the roll angle between the two shock tops, and a weight-based centre mark. Any error
    ''' jumps to the empty handler, so the later parts and the roll label are skipped for that
    ''' frame.
    ''' </summary>
    Public Sub DrawRearView(ByRef g As Graphics)

        On Error GoTo ErrHandler
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim Dtire1 As Rectangle, Dtire2 As Rectangle
        Dim W As Single, D As Single
        Dim tireW As Single = RearTireWidth * ratio
        D = RearTireDiameter * ratio
        ' Crosshair at the axle centre.
        g.DrawLine(System.Drawing.Pens.Gray, OriginX, Y1 - 8, OriginX, Y2 + 8)
        g.DrawLine(System.Drawing.Pens.Gray, OriginX - 8, Y1, OriginX + 8, Y2)

        Dim Dmac As Single = 8 * ratio
        Dim Dh As New Rectangle(CInt(OriginX - Dmac / 2), CInt(OriginY - Dmac / 2), CInt(Dmac), CInt(Dmac))
        g.DrawEllipse(Pens.Gray, Dh)

        Dim Wlen As Single, X As Single
        ' Axle tubes run from each tire's inner edge to 7 units from centre, drawn 5 pixels above
        ' and below the axle line. Two arcs then round off the 14 unit centre section.
        Wlen = X1 + tireW / 2
        X = OriginX - 7 * ratio
        g.DrawLine(myDriveLine, Wlen, Y1 - 5, X, Y2 - 5)
        g.DrawLine(myDriveLine, Wlen, Y1 + 5, X, Y2 + 5)

        Dim Wlen2 As Single, XR As Single
        Wlen2 = X2 - tireW / 2
        XR = OriginX + 7 * ratio
        g.DrawLine(myDriveLine, Wlen2, Y1 - 5, XR, Y2 - 5)
        g.DrawLine(myDriveLine, Wlen2, Y1 + 5, XR, Y2 + 5)

        Dim drTire As Rectangle = New Rectangle(CInt(X), CInt(OriginY - 7 * ratio), CInt(14 * ratio), CInt(14 * ratio))
        g.DrawArc(myDriveLine, drTire, 190, 160)
        g.DrawArc(myDriveLine, drTire, 10, 160)


        Dtire1 = New Rectangle(CInt(X1 - tireW / 2), CInt(Y1 - D / 2), CInt(tireW), CInt(D))
        g.DrawRectangle(myTirePen, Dtire1)

        Dtire2 = New Rectangle(CInt(X2 - tireW / 2), CInt(Y2 - D / 2), CInt(tireW), CInt(D))
        g.DrawRectangle(myTirePen, Dtire2)

        ' The left link brackets sit FourLinkWidth / 2 left of centre and RearSpread / 2 above and
        ' below the axle. The spring starts at the upper bracket.
        Wlen = OriginX - FourLinkWidth / 2 * ratio
        Dim lenB As Single = OriginY - RearSpread / 2 * ratio
        g.DrawEllipse(myFourLinkPen, Wlen - 3, lenB - 3, 6, 6)

        X = OriginX - FourLinkWidth / 2 * ratio
        W = OriginY + RearSpread / 2 * ratio
        g.DrawEllipse(myFourLinkPen, X - 3, W - 3, 6, 6)
        g.DrawLine(myFourLinkPen, Wlen, lenB, X, W)

        DrawRearSprings(g, CInt(Wlen), CInt(lenB), LRShock)

        ' The shock top is RearShockLength plus the live LRShock above the upper bracket, the same
        ' point where DrawRearSprings ends.
        lenB = lenB - RearShockLength * ratio - LRShock * ratio
        g.DrawEllipse(myFourLinkPen, Wlen - 3, lenB - 3, 6, 6)

        Dim lenB2 As Single
        Wlen2 = OriginX + FourLinkWidth / 2 * ratio
        lenB2 = OriginY - RearSpread / 2 * ratio
        g.DrawEllipse(myFourLinkPen, Wlen2 - 3, lenB2 - 3, 6, 6)

        Dim W2 As Single
        XR = OriginX + FourLinkWidth / 2 * ratio
        W2 = OriginY + RearSpread / 2 * ratio
        g.DrawEllipse(myFourLinkPen, XR - 3, W2 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, Wlen2, lenB2, XR, W2)

        DrawRearSprings(g, CInt(Wlen2), CInt(lenB2), RRShock)

        lenB2 = lenB2 - RearShockLength * ratio - RRShock * ratio
        g.DrawEllipse(myFourLinkPen, Wlen2 - 3, lenB2 - 3, 6, 6)

        ' Roll is the slope between the two shock tops across the link width. With ratio 4,
        ' FourLinkWidth 34, LRShock 1 and RRShock 0: atan(-4 / 136) = -0.0294 rad, shown as -1.68
        ' degrees.
        theta = Math.Atan(CDbl((lenB - lenB2) / (FourLinkWidth * ratio)))
        ' These locals hide the diameter fields. The mark sits D3 / (D1 + D2 + D3) of the track
        ' from the left wheel. With a 200 driver, link width 34, track 60 and 600 per corner:
        ' 18000 / 39400 = 0.457, about 110 pixels at ratio 4.
        Dim D1 As Single = FourLinkWidth / 2 * DriverWeight
        Dim D2 As Single = RearTrack / 2 * LRCornerWeight
        Dim D3 As Single = RearTrack / 2 * RRCornerWeight

        Dim w1 As Single = D3 / (D2 + D1 + D3)
        Wlen = X1 + w1 * RearTrack * ratio
        lenB = Y1
        DrawInstantCenter(CInt(Wlen), CInt(lenB), g)
        lblRollRear.Text = "Roll (deg): " & FormatDecimal(theta / PI_2 * 360)
        myfont.Dispose()
        Exit Sub

ErrHandler:
    End Sub
    ''' <summary>
    ''' Draws a coil spring upward from (x, y) in 14 equal steps covering (RearShockLength + shk) *
    ''' ratio. The steps are one straight, one lead-in, five zigzag pairs swinging DiffX pixels
    ''' either side, one lead-out and one straight. The top lands exactly on the shock-top pins the
    ''' callers draw, so the step count and the divisor must change together.
    ''' </summary>
    Public Sub DrawRearSprings(ByRef g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal shk As Single)
        Dim I As Integer
        Dim d As Single
        Dim stepy As Single = (RearShockLength + shk) * ratio / 14
        Dim y1 As Single
        y1 = CSng(y)
        d = y1 - stepy
        g.DrawLine(myShocksPen, CSng(x), y1, CSng(x), d)

        y1 = d
        d = y1 - stepy
        g.DrawLine(myShocksPen, CSng(x), y1, CSng(x + DiffX), d)
        For I = 0 To 4
            y1 = d
            d = y1 - stepy
            g.DrawLine(myShocksPen, CSng(x + DiffX), y1, CSng(x - DiffX), d)

            y1 = d
            d = y1 - stepy
            g.DrawLine(myShocksPen, CSng(x - DiffX), y1, CSng(x + DiffX), d)
        Next I

        y1 = d
        d = y1 - stepy
        g.DrawLine(myShocksPen, CSng(x + DiffX), y1, CSng(x), d)

        y1 = d
        d = y1 - stepy
        g.DrawLine(myShocksPen, CSng(x), y1, CSng(x), d)

        ' The gray box starts 5 pixels below the last straight step and runs BellHousingY steps
        ' down, drawing the shock body over the spring.
        Dim DbellHousing As Rectangle = New Rectangle(CInt(x - 4), CInt(y1 + 5), CInt(8), CInt(stepy * BellHousingY))
        g.DrawRectangle(Pens.Gray, DbellHousing)
    End Sub
    Public Sub DrawFourLink(ByRef g As Graphics)

        On Error GoTo ErrHandler
        ' theta is the convergence of the rear and front link spreads over BottomControlArm, and
        ' L3 is how far past the front brackets the links meet: L3 = FrontSpread *
        ' BottomControlArm / (RearSpread - FrontSpread). With 8, 5 and 16 that is 5 * 16 / 3 =
        ' 26.67. Equal spreads make L3 infinite, and the error handler then ends the routine
        ' before the IC is placed, keeping the rear shock top and clearing the IC labels.
        theta = Math.Atan(CDbl(RearSpread - FrontSpread) / BottomControlArm)
        L3 = CSng(FrontSpread / Math.Tan(theta))

        ' These locals hide the layout fields, so Me.X1 and Me.Y1 reach the rear axle. A and B are
        ' the upper and lower rear brackets, C is the lower link's front end raised by RRShock,
        ' and D sits FrontSpread above C.
        Dim X1, X2 As Single, Y1, Y2 As Single
        X1 = Me.X1
        Y1 = Me.Y1 - RearSpread / 2 * ratio 'move up
        g.DrawEllipse(myFourLinkPen, X1 - 3, Y1 - 3, 6, 6)
        X2 = Me.X1   'move over
        Y2 = Me.Y1 + RearSpread / 2 * ratio  'move down
        g.DrawEllipse(myFourLinkPen, X2 - 3, Y2 - 3, 6, 6)

        Dim X3, X4 As Single, Y3, Y4 As Single
        X3 = X2 + BottomControlArm * ratio 'move over
        Y3 = Y2 - RRShock * ratio 'move up
        g.DrawEllipse(myFourLinkPen, X3 - 3, Y3 - 3, 6, 6)
        X4 = X3   'move over
        Y4 = Y3 - FrontSpread * ratio 'move up
        g.DrawEllipse(myFourLinkPen, X4 - 3, Y4 - 3, 6, 6)

        Dim pointA As New Point(CInt(X1), CInt(Y1))
        Dim pointB As New Point(CInt(X2), CInt(Y2))
        Dim pointC As New Point(CInt(X3), CInt(Y3))
        Dim pointD As New Point(CInt(X4), CInt(Y4))
        Dim currentPoints() As Point = {pointA, pointB, pointC, pointD}

        g.DrawPolygon(myFourLinkPen, currentPoints)

        Dim X5 As Single, Y5 As Single
        ' The instant centre extends the line from B to C by L3 further horizontally: X5 = X3 + L3
        ' * ratio, and Y5 keeps the same slope. Defaults give L3 = 26.67 and th = 1.667.
        Dim th As Single = L3 / BottomControlArm
        X5 = X3 + (((BottomControlArm * ratio)) * th)   'move over
        Y5 = Y3 - ((RRShock * ratio) * th)  'move up
        g.DrawLine(Pens.LightGray, X3, Y3, X5, Y5)
        g.DrawLine(Pens.LightGray, X4, Y4, X5, Y5)

        DrawInstantCenter(CInt(X5), CInt(Y5), g)
        lblIC.Left = CInt(X5 + 5)
        lblIC.Top = CInt(Y5 + 5)

        ' IC length from the rear axle in stored units works out to BottomControlArm + L3, so
        ' defaults give 16 + 26.67 = 42.67.
        Dim d As Single = CSng((X5 - X2) / (ratio))
        lblLength.Text = "IC Length : " & FormatDecimal(d)

        ' Me.Y1 + D1 / 2 is the ground under the rear tire, so the height is measured up from the
        ' ground.
        Dim h As Single = CSng(((Me.Y1 + D1 / 2) - Y5) / ratio)
        lblHeight.Text = "IC Height : " & FormatDecimal(h)

        Dim X6 As Single, Y6 As Single
        ' The rear shock top is saved for DrawMacPherson's pitch angle, and the spring is drawn up
        ' to it.
        X6 = X1
        Y6 = Y1 - RearShockLength * ratio - RRShock * ratio
        g.DrawEllipse(myFourLinkPen, X6 - 3, Y6 - 3, 6, 6)
        SaveX = X6
        SaveY = Y6

        DrawRearSprings(g, CInt(X1), CInt(Y1), RRShock)

        Dim Wheelie_Y As Single = CSng(Me.Y1 + D1 / 2)
        theta = Math.Asin(CDbl(Wheelie_Y - Y2) / (WheelieBarLength * ratio))
        Y3 = CSng(WheelieBarLength * ratio * Math.Cos(theta))
        Exit Sub

ErrHandler:
        ' This fallback still saves a rear shock top, so DrawMacPherson has a point to measure
        ' from. X1 and Y1 here are the locals, which are zero if the error came before they were
        ' set.
        SaveX = X1
        SaveY = Y1 - RearShockLength * ratio - RRShock * ratio
        lblLength.Text = "IC Length : "
        lblHeight.Text = "IC Height : "
    End Sub
    ''' <summary>
    ''' Front strut in the side view: one pin at the front axle centre, one FrontArmHeight above the
    ''' ground, and a shock top FrontShockLength plus RFShock above the axle. Pitch is the slope
    ''' from the rear shock top saved by DrawFourLink to this front shock top.
    ''' </summary>
    Public Sub DrawMacPherson(ByRef g As Graphics)
        Dim brush As New SolidBrush(Color.LightGray)
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim W As Single, D As Single
        Dim tireW As Single = FrontTireWidth * ratio
        D = FrontTireDiameter * ratio
        'From the right

        Dim X2 As Single, X3 As Single, X4 As Single
        X2 = Me.X2
        Dim Y2 As Single, Y3 As Single, Y4 As Single
        Y2 = Me.Y2  'move up
        g.DrawEllipse(myFourLinkPen, X2 - 3, Y2 - 3, 6, 6)
        X3 = X2
        ' Y2 + D / 2 is the ground under the front tire, so this pin sits FrontArmHeight above the
        ' ground.
        Y3 = Y2 + D / 2 - FrontArmHeight * ratio 'move down
        g.DrawEllipse(myFourLinkPen, X3 - 3, Y3 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, X2, Y2, X3, Y3)

        X4 = X3
        Y4 = Y2 - (FrontShockLength + RFShock) * ratio ' move up
        g.DrawEllipse(myFourLinkPen, X4 - 3, Y4 - 3, 6, 6)

        DrawRearSprings(g, CInt(X2), CInt(Y2), RFShock)

        ' With both shock tops level, pitch reads 0. The sign follows screen coordinates, where y
        ' grows downward.
        theta = Math.Atan((Y4 - SaveY) / (X4 - SaveX))
        lblPitch.Text = "Pitch (deg): " & FormatDecimal(theta / PI_2 * 360)
        brush.Dispose()
        myfont.Dispose()

    End Sub
    Public Sub CalcFrontView(ByRef g As Graphics)
        ' The front view uses the same 60% factor: width 400 and track 50 give ratio 4.8, X1 = 80
        ' and X2 = 320.
        ratio = picFront.Width / FrontTrack * REARSCALEFACTOR
        OriginX = CInt(picFront.Width / 2)
        OriginY = CInt(picFront.Height - ((FrontTireDiameter * ratio) / 2) - (2.65 * ratio))
        X1 = CInt(OriginX - ((FrontTrack / 2) * ratio))
        X2 = CInt(OriginX + ((FrontTrack / 2) * ratio))
        Y1 = OriginY
        Y2 = OriginY
    End Sub

    ''' <summary>
    ''' Left front wheel seen from the front. It draws the tire outline and a steering axis tilted
    ''' inward by SAI_Angle from the ground point under the wheel centre. It adds an upper pin at
    ''' axle height, a lower pin FrontArmHeight up that axis, and a level lower arm running
    ''' FrontControlArm toward centre. Errors end the routine silently.
    ''' </summary>
    Public Sub DrawLeftFrontView(ByRef g As Graphics)
        On Error GoTo ErrHandler
        Dim drTire As Rectangle
        Dim brush As New SolidBrush(Color.LightGray)
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim W As Single
        Dim L As Single, D As Single, centerLine As Single
        W = FrontTireWidth * ratio
        D = FrontTireDiameter * ratio

        drTire = New Rectangle(CInt(Me.X1 - W / 2), CInt(Me.Y1 - D / 2), CInt(W), CInt(D))
        g.DrawRectangle(myTirePen, drTire)

        ' The upper pin moves inward at axle height. With tire 26, ratio 4.8 and SAI 0.3491, the
        ' offset is 13 * 4.8 * 0.342 = 21.3 pixels.
        W = CSng(FrontTireDiameter / 2 * ratio * Math.Sin(SAI_Angle))
        Dim X1 As Single, X2 As Single, X3 As Single, Y1 As Single, Y2 As Single, Y3 As Single
        X1 = Me.X1
        Y1 = Me.Y1 + D / 2
        X2 = CSng(X1 + W)
        Y2 = Me.Y1    'move up
        g.DrawEllipse(myFourLinkPen, X2 - 3, Y2 - 3, 6, 6)

        ' The lower pin lies FrontArmHeight along the tilted axis from the ground point. With 8
        ' and ratio 4.8 it is 13.1 pixels inward and 36.1 pixels up.
        X3 = CSng(X1 + (FrontArmHeight * ratio) * Math.Sin(SAI_Angle))
        Y3 = CSng(Y1 - (FrontArmHeight * ratio) * Math.Cos(SAI_Angle))
        g.DrawEllipse(myFourLinkPen, X3 - 3, Y3 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, X2, Y2, X3, Y3)

        Dim X4 As Single, Y4 As Single
        X4 = X3 + FrontControlArm * ratio
        Y4 = Y3    'move over
        g.DrawEllipse(myFourLinkPen, X4 - 3, Y3 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, X3, Y3, X4, Y4)

        ' lr = -1 makes DrawFrontSprings lean the spring toward centre (rightward) and store its
        ' top for the roll angle.
        DrawFrontSprings(g, X2, Y2, LFShock, -1)
        brush.Dispose()
        myfont.Dispose()
        Exit Sub

ErrHandler:
    End Sub
    Public Sub DrawRightFrontView(ByRef g As Graphics)
        On Error GoTo ErrHandler
        Dim drTire As Rectangle
        Dim brush As New SolidBrush(Color.LightGray)
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim W As Single
        Dim L As Single, D As Single, CenterLine As Single
        W = FrontTireWidth * ratio
        D = FrontTireDiameter * ratio

        drTire = New Rectangle(CInt(Me.X2 - W / 2), CInt(Me.Y2 - D / 2), CInt(W), CInt(D))
        g.DrawRectangle(myTirePen, drTire)

        ' Mirror of the left side: the offsets are subtracted, so this axis leans left toward
        ' centre.
        W = CSng(((FrontTireDiameter / 2) * ratio) * Math.Sin(SAI_Angle))
        Dim X1 As Single, X2 As Single, X3 As Single, Y1 As Single, Y2 As Single, Y3 As Single
        X1 = Me.X2
        Y1 = Me.Y2 + D / 2
        X2 = X1 - W
        Y2 = Me.Y2    'Move up
        g.DrawEllipse(myFourLinkPen, X2 - 3, Y2 - 3, 6, 6)

        X3 = X1 - CSng((FrontArmHeight * ratio) * Math.Sin(SAI_Angle))
        Y3 = CSng(Y1 - (FrontArmHeight * ratio) * Math.Cos(SAI_Angle))
        g.DrawEllipse(myFourLinkPen, X3 - 3, Y3 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, X2, Y2, X3, Y3)

        Dim X4 As Single, Y4 As Single
        X4 = X3 - FrontControlArm * ratio
        Y4 = Y3   'Move over
        g.DrawEllipse(myFourLinkPen, X4 - 3, Y3 - 3, 6, 6)
        g.DrawLine(myFourLinkPen, X3, Y3, X4, Y4)

        ' lr = 0 makes DrawFrontSprings lean left and compute front roll from the left spring top
        ' saved just before.
        DrawFrontSprings(g, X2, Y2, RFShock, 0)
        brush.Dispose()
        myfont.Dispose()
        Exit Sub

ErrHandler:
    End Sub
    ''' <summary>
    ''' Draws a coil spring along the steering axis from (x, y). Dividing by cos(SAI) keeps the
    ''' vertical rise at FrontShockLength plus the vertical share of shk. Each of the 14 steps
    ''' splits into sAY up and stepx sideways. Default example: 16 / 0.9397 = 17.03, and ratio 4.8
    ''' gives stepy 5.84, sAY 5.49 and stepx ±2.0. The callers pass lr as -1 for left and 0 for
    ''' right.
    ''' </summary>
    Public Sub DrawFrontSprings(ByRef g As Graphics, ByVal x As Single, ByVal y As Single, ByVal shk As Single, ByVal lr As Integer)
        Dim Y2 As Single, stepx As Single, stepy As Single, sAY As Single,
        shockLen As Single
        Dim cX1 As Single, cY1 As Single, cX2 As Single, cY2 As Single
        Dim I As Integer


        shockLen = CSng(FrontShockLength / Math.Cos(SAI_Angle))
        stepy = (shockLen + shk) * ratio / 14

        Dim y1 As Single
        If lr = -1 Then
            stepx = CSng(stepy * Math.Sin(SAI_Angle))
        Else
            stepx = CSng(-stepy * Math.Sin(SAI_Angle))
        End If
        sAY = CSng(stepy * Math.Cos(SAI_Angle))

        y1 = y
        Y2 = y1 - sAY
        g.DrawLine(myShocksPen, x, y, CSng(x + stepx), Y2)

        x += stepx
        y1 = Y2
        Y2 = CSng(y1 - sAY)
        ' Zigzags swing BellHousingY pixels sideways. cX1/cY1 and cX2/cY2 record where the zigzags
        ' start and end, so the shock body can be drawn between them.
        g.DrawLine(myShocksPen, x, y1, CSng(x + stepx + BellHousingY), Y2)

        cX1 = CSng(x + stepx)
        cY1 = Y2

        For I = 0 To 4

            x += stepx
            y1 = Y2

            Y2 = CSng(y1 - sAY)
            g.DrawLine(myShocksPen, CSng(x + BellHousingY), y1, CSng(x + stepx - BellHousingY), Y2)
            x += stepx
            y1 = Y2

            Y2 = CSng(y1 - sAY)
            g.DrawLine(myShocksPen, CSng(x - BellHousingY), y1, CSng(x + stepx + BellHousingY), Y2)
        Next I

        cX2 = CSng(x + stepx)
        cY2 = Y2

        x += stepx
        y1 = Y2
        Y2 = CSng(y1 - sAY)
        g.DrawLine(myShocksPen, CSng(x + BellHousingY), y1, CSng(x + stepx), Y2)
        x += stepx
        y1 = Y2
        Y2 = CSng(y1 - sAY)
        g.DrawLine(myShocksPen, CSng(x), y1, CSng(x + stepx), Y2)

        ' Pin at the spring top, 14 steps from the start.
        g.DrawEllipse(myFourLinkPen, x + stepx - 3, Y2 - 3, 6, 6)

        Dim rcos As Single
        Dim rsin As Single

        ' The shock body is a box 8 pixels wide around the axis from cX1 to cX2. Left and right
        ' flip the sign of rsin, so each box tilts with its own axis.
        rcos = CSng(4 * Math.Cos(SAI_Angle))
        rsin = CSng(4 * Math.Sin(SAI_Angle))

        If lr <> 0 Then
            g.DrawLine(Pens.Gray, cX1 - rcos, cY1 - rsin, cX1 + rcos, cY1 + rsin)
            g.DrawLine(Pens.Gray, cX2 - rcos, cY2 - rsin, cX2 + rcos, cY2 + rsin)
            g.DrawLine(Pens.Gray, cX1 - rcos, cY1 - rsin, cX2 - rcos, cY2 - rsin)
            g.DrawLine(Pens.Gray, cX1 + rcos, cY1 + rsin, cX2 + rcos, cY2 + rsin)
        Else
            g.DrawLine(Pens.Gray, cX1 - rcos, cY1 + rsin, cX1 + rcos, cY1 - rsin)
            g.DrawLine(Pens.Gray, cX2 - rcos, cY2 + rsin, cX2 + rcos, cY2 - rsin)
            g.DrawLine(Pens.Gray, cX1 - rcos, cY1 + rsin, cX2 - rcos, cY2 + rsin)
            g.DrawLine(Pens.Gray, cX1 + rcos, cY1 - rsin, cX2 + rcos, cY2 - rsin)
        End If

        ' The left spring stores its top. The right spring measures roll as the slope from the
        ' left top to its own top, so equal shock values read 0.
        If lr <> 0 Then
            SaveX = CSng(x + stepx)
            SaveY = Y2
        Else
            theta = Math.Atan((Y2 - SaveY) / ((x + stepx) - SaveX))
            lblRollFront.Text = "Roll (deg): " & FormatDecimal(theta / PI_2 * 360)
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, and arrow keys, Tab and Return do nothing. Any other key disables
    ''' frmMDIForm.Timer2, the timer the speed menu items start.
    ''' </summary>
    Private Sub Chassis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        Select Case KeyCode
            Case Keys.Left
            Case Keys.Right
            Case Keys.Up
            Case Keys.Down
            Case Keys.Tab
            Case Keys.Return
            Case Keys.Escape
                Me.Close()
            Case Else
                frmMDIForm.Timer2.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Dragging with the left button on the side view moves the window: mouse capture is released
    ''' and a title-bar press is sent to the form.
    ''' </summary>
    Private Sub picChassis_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picChassis.MouseMove
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ReleaseCapture()
                lngReturn = SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
            Case Windows.Forms.MouseButtons.Right

        End Select
    End Sub
    ''' <summary>
    ''' Reads the four shock channels at the current time, then redraws. A channel of -1 is not
    ''' logged and keeps its value. The sample index is Int(CurrentTime * Frequency), e.g. 2500 *
    ''' 0.2 = 500. It must be above 0 and below the last index, or that corner keeps its previous
    ''' value. Any error skips the redraw.
    ''' </summary>
    Public Sub Animate()
        On Error GoTo ErrHandler
        Dim ch As Integer
        Dim p As Single

        ch = Folder(FID).File(CID).LFShockChannel
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then LFShock = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p)) * GAIN
        End If

        ch = Folder(FID).File(CID).RFShockChannel
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then RFShock = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p)) * GAIN
        End If

        ch = Folder(FID).File(CID).LRShockChannel
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then LRShock = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p)) * GAIN
        End If

        ch = Folder(FID).File(CID).RRShockChannel
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then RRShock = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p)) * GAIN
        End If

        ReDrawChassis()
        GoTo Exit_Animate
ErrHandler:
Exit_Animate:
        Exit Sub

    End Sub
    ''' <summary>
    ''' Fills status panels 0 to 3 with elapsed time (CurrentTime / 1000), distance, RPM and speed,
    ''' using the same sample-index rule as Animate. A panel updates only when its channel exists,
    ''' and an index out of range shows 0.
    ''' </summary>
    Public Sub ShowData(ByRef g As Graphics)
        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim ch As Integer
        Dim p As Single
        Dim value As Single

        stbChassis.Items(0).Text = "ET : " & FormatDecimal(Folder(FID).File(CID).CurrentTime / 1000)

        ch = Folder(FID).File(CID).DistanceChannel
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then value = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p))
            stbChassis.Items(1).Text = "Distance : " & CStr(value)
        End If

        ch = Folder(FID).File(CID).EngineRPMChannel
        value = 0
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then value = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p))
            stbChassis.Items(2).Text = "RPM : " & CStr(value)

        End If

        ch = Folder(FID).File(CID).SpeedChannel
        value = 0
        If ch <> -1 Then
            CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CShort(ch))
            p = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
            If (p > 0) And (p < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData)) Then value = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(CInt(p))
            stbChassis.Items(3).Text = "Speed : " & CStr(value)

        End If
        myfont.Dispose()


    End Sub
    ''' <summary>
    ''' Draws the marker used for the weight centre and the instant centres: a cross 2 * DiffX
    ''' pixels across and a DiffX circle with two opposite quarters filled. Errors show a message
    ''' box.
    ''' </summary>
    Public Sub DrawInstantCenter(ByVal x As Integer, ByVal y As Integer, ByVal g As Graphics)
        On Error GoTo ErrHandler

        Dim myfont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim lPen As New Pen(Color.Black)
        Dim notSoSolidBrush As New SolidBrush(Color.Black)
        g.DrawLine(lPen, x - DiffX, y, x + DiffX, y)
        g.DrawLine(lPen, x, y - DiffX, x, y + DiffX)

        Dim r As Rectangle = New Rectangle(x - (DiffX \ 2), y - (DiffX \ 2), DiffX, DiffX)
        g.DrawEllipse(lPen, r)

        ' FillPie angles run clockwise from the right, so 0 to 90 fills the bottom-right quarter
        ' and 180 to 270 the top-left.
        g.FillPie(notSoSolidBrush, r, 0, 90)
        g.FillPie(notSoSolidBrush, r, 180, 90)
        notSoSolidBrush.Dispose()
        lPen.Dispose()
        myfont.Dispose()
        Exit Sub

ErrHandler:
        ShowMessage(Err.Description, vbOKOnly)
    End Sub

    ''' <summary>
    ''' One handler serves all three speed menu items, chosen by Tag: 0, 1 and 2 set
    ''' LiveTimeInterval to 100, 50 and 25, and any other Tag keeps the interval. Playback then
    ''' restarts at StartTime and Timer2 is enabled.
    ''' </summary>
    Private Sub mnuFullSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHalfSpeed.Click, mnuQtrSpeed.Click, mnuFullSpeed.Click
        Select Case sender.tag
            Case 0
                LiveTimeInterval = 100
            Case 1
                LiveTimeInterval = 50
            Case 2
                LiveTimeInterval = 25
        End Select

        Folder(FID).File(CID).CurrentTime = Folder(FID).File(CID).StartTime
        frmMDIForm.Timer2.Enabled = True

    End Sub
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        ' Redraws only when the setup dialog returns OK.
        If frmChassisSetup.ShowDialog() = DialogResult.OK Then
            ReDrawChassis()
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears ChassisVisible and writes every setting back under the same keys Chassis_Load reads,
    ''' so values changed while the form was open are used at the next load.
    ''' </summary>
    Private Sub frmChassis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ChassisVisible = False

        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTrack", CStr(RearTrack))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTrack", CStr(FrontTrack))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontArmHeight", CStr(FrontArmHeight))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "EngineSetBack", CStr(EngineSetBack))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTireDiameter", CStr(FrontTireDiameter))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontTireWidth", CStr(FrontTireWidth))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontWheel", CStr(FrontWheel))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontShockLength", CStr(FrontShockLength))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontControlArm", CStr(FrontControlArm))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "SteeringAxis", CStr(SteeringAxis))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTireDiameter", CStr(RearTireDiameter))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearTireWidth", CStr(RearTireWidth))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearWheel", CStr(RearWheel))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearShockLength", CStr(RearShockLength))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "BottomControlArm", CStr(BottomControlArm))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "TopControlArm", CStr(TopControlArm))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FourLinkWidth", CStr(FourLinkWidth))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RearSpread", CStr(RearSpread))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "FrontSpread", CStr(FrontSpread))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "WheelieBar", CStr(WheelieBarLength))

        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "LFCornerWeight", CStr(LFCornerWeight))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RFCornerWeight", CStr(RFCornerWeight))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "LRCornerWeight", CStr(LRCornerWeight))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "RRCornerWeight", CStr(RRCornerWeight))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "DriverWeight", CStr(DriverWeight))

        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "Engine Length", CStr(EngineX))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "Bruno Length", CStr(BellHousingX))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "GearBox Length", CStr(GearBoxX))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "Driveshaft", CStr(DriveShaftDia))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "Displacement", CStr(Displacement))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "EngineType", CStr(EngineType))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "DisplayDriveline", CStr(DisplayDriveline))
        SaveSetting("Power to Win 9.0\Analysis", "Vehicle", "DisplayBodyWork", CStr(DisplayBodyWork))

    End Sub
    ''' <summary>
    ''' Side-view driveline, laid out from the front axle X2 backward: engine block and head, bell
    ''' housing, gearbox and oil pan. engineLength = EngineX + EngineSetBack, so with 26 units at
    ''' ratio 3.478 the engine's rear face sits 90 pixels behind X2, and the block runs EngineX
    ''' forward from there. Every part is lifted by RFShock so it moves with the front shock.
    ''' </summary>
    Public Sub DrawEngine(ByRef g As Graphics)
        Dim X1, X2, X3, X4, Y1, Y2, Y3, Y4 As Single

        Dim engineLength As Single = EngineX + EngineSetBack
        ' This shifts the shared Me.Y2 up by 2 units. CalcMainView recomputes it at the next
        ' redraw, so the shift does not build up, and DrawDifferential reads only Me.Y1.
        Me.Y2 = CInt(Me.Y2 - 2 * ratio)
        X1 = CSng(Me.X2 - engineLength * ratio)
        Y1 = CSng(Me.Y2 - RFShock * ratio)

        Dim r As Rectangle, r2 As Rectangle, r3 As Rectangle


        X1 = CSng(Me.X2 - engineLength * ratio)
        Y1 = CSng(Me.Y2 - (5 * ratio) - RFShock * ratio)

        ' The bell housing runs BellHousingX back from the engine's rear face and is BellHousingY
        ' tall, with DiffX arcs rounding two corners.
        X2 = CSng(X1 - (BellHousingX * ratio))
        Y2 = Y1
        g.DrawLine(myDriveLine, X1, Y1, X2 + 5, Y2)
        r = New Rectangle(CInt(X2), CInt(Y2), CInt(DiffX), CInt(DiffX))
        g.DrawArc(myDriveLine, r, 180, 90)

        X3 = X2
        Y3 = CSng((Y2 + (BellHousingY * ratio)))
        g.DrawLine(myDriveLine, X2, Y2 + 5, X3, Y3 - 5)

        X4 = X1
        Y4 = Y3
        g.DrawLine(myDriveLine, X3 + 5, Y3, X4, Y4)
        r2 = New Rectangle(CInt(X3), CInt(Y3 - BellHousingY), CInt(DiffX), CInt(DiffX))
        g.DrawArc(myDriveLine, r2, 90, 90)

        ' The gearbox starts behind the bell housing, GearBoxX long and 6 units tall, centred 3
        ' units above the shifted axle line.
        X1 = CSng(Me.X2 - (engineLength + BellHousingX) * ratio)
        Y1 = CSng(Me.Y2 - (3 * ratio) - RFShock * ratio)

        X2 = CSng(X1 - (GearBoxX * ratio))
        Y2 = Y1

        ' The gearbox rear end, at the height of Me.Y2, becomes the driveshaft's front point for
        ' DrawDifferential.
        SaveX = X2
        SaveY = CSng(Me.Y2 - RFShock * ratio)

        X3 = CSng(X2)
        Y3 = CSng(Y2 + (6 * ratio))
        X4 = X1
        Y4 = Y3

        DrawRectangle(CInt(X1), CInt(Y1), CInt(X2), CInt(Y2), CInt(X3), CInt(Y3), CInt(X4), CInt(Y4), g)

        ' The engine block is 8 units tall above the line and the head 5 units above the block.
        ' The engine label goes just inside the head's top-left corner.
        X1 = CSng(Me.X2 - engineLength * ratio)
        Y1 = CSng(Me.Y2 - RFShock * ratio)
        X2 = CSng(X1 + (EngineX * ratio))
        Y2 = Y1

        X3 = X2
        Y3 = CSng(Y2 - (8 * ratio))
        X4 = X1
        Y4 = Y3

        DrawRectangle(CInt(X1), CInt(Y1), CInt(X2), CInt(Y2), CInt(X3), CInt(Y3), CInt(X4), CInt(Y4), g)

        X1 = CSng(Me.X2 - engineLength * ratio)
        Y1 = CSng(Y4)
        X2 = CSng(X1 + (EngineX * ratio))
        Y2 = Y1

        X3 = X2
        Y3 = CSng(Y2 - (5 * ratio))
        X4 = X1
        Y4 = Y3

        DrawRectangle(CInt(X1), CInt(Y1), CInt(X2), CInt(Y2), CInt(X3), CInt(Y3), CInt(X4), CInt(Y4), g)

        lblEngine.Left = CInt(CSng(X1 + 2))
        lblEngine.Top = CInt(CSng(Y3 + 1))
        ' End engine draw

        X1 = CSng(Me.X2 - (engineLength * ratio))
        ' Oil pan: drops 6 units at the engine's rear, runs half the engine length, steps up 3
        ' units, then runs the other half and rises 3 more.
        Y1 = CSng(Me.Y2 - (RFShock * ratio))
        X2 = X1
        Y2 = CSng(Y1 + (6 * ratio))
        g.DrawLine(myDriveLine, X1, Y1, X2, Y2)
        X3 = X2 + (EngineX / 2 * ratio)
        Y3 = Y2
        g.DrawLine(myDriveLine, X2, Y2, X3 - 5, Y3)
        X4 = X3
        Y4 = CSng(Y3 - (3 * ratio))
        g.DrawLine(myDriveLine, X3, Y3 - 5, X4, Y4)
        r3 = New Rectangle(CInt(X3 - BellHousingY), CInt(Y3 - BellHousingY), CInt(DiffX), CInt(DiffX))
        g.DrawArc(myDriveLine, r3, 0, 90)

        X1 = X4
        Y1 = Y4
        X2 = X1 + (EngineX / 2 * ratio)
        Y2 = Y1

        g.DrawLine(myDriveLine, X1, Y1, X2, Y2)
        X3 = X2
        Y3 = CSng(Y2 - (3 * ratio))
        g.DrawLine(myDriveLine, X2, Y2, X3, Y3)

    End Sub
    ''' <summary>
    ''' Draws the differential housing around the rear axle X1 and the driveshaft to the gearbox end
    ''' that DrawEngine left in SaveX/SaveY. It is only correct when called right after DrawEngine
    ''' in the same redraw, as ReDrawChassis does.
    ''' </summary>
    Public Sub DrawDifferential(ByRef g As Graphics)

        Dim X1 As Single, X2 As Single, X3 As Single, X4 As Single
        Dim Y1 As Single, Y2 As Single, Y3 As Single, Y4 As Single
        Dim d As Single, dh As Single
        Dim Vertexes() As Point, P1 As Point, P2 As Point, P3 As Point

        ' The housing outline starts 5 units behind and 3 above the axle, drops to 6 below, and
        ' reaches 7 units ahead. A curve through three points closes the top.
        X1 = CSng(Me.X1 - 5 * ratio)
        Y1 = CSng(Me.Y1 - 3 * ratio)
        X2 = X1
        Y2 = CSng(Y1 + 6 * ratio)
        g.DrawLine(myDriveLine, X1, Y1, X2, Y2)

        X3 = CSng(X2 + (5 * ratio))
        Y3 = CSng(Y2 + (3 * ratio))
        g.DrawLine(myDriveLine, X2, Y2, X3, Y3)
        X4 = CSng((X3 + (5 * ratio)) + 2 * ratio)
        Y4 = Y2
        g.DrawLine(myDriveLine, X3, Y3, X4, Y4)
        g.DrawLine(myDriveLine, X4, Y4, X4, Me.Y1)

        X2 = X3
        Y2 = CSng(Y1 - (3 * ratio))
        g.DrawLine(myDriveLine, X1, Y1, X2, Y2)

        X3 = X2 + (X4 - X2) / 2
        Y3 = CSng(Me.Y1 - (Me.Y1 - Y2) / 4)

        P1 = New Point(CInt(X4), CInt(Me.Y1))
        P2 = New Point(CInt(X3), CInt(Y3))
        P3 = New Point(CInt(X2), CInt(Y2))
        Vertexes = {P1, P2, P3}

        g.DrawCurve(myDriveLine, Vertexes)

        ' Two joint circles 2 units across mark the pinion and the gearbox end, with a shaft
        ' DriveShaftDia thick between them.
        dh = 2 * ratio
        Y4 = CSng(Y4 - 1.5 * ratio)
        d = DriveShaftDia / 2 * ratio
        g.DrawEllipse(myDriveLine, X4, Y4 - dh / 2, dh, dh)
        g.DrawEllipse(myDriveLine, SaveX - dh, SaveY - dh / 2, dh, dh)
        DrawRectangle(CInt(X4 + dh), CInt(Y4 - d), CInt(SaveX - dh), CInt(SaveY - d), CInt(SaveX - dh), CInt(SaveY + d), CInt(X4 + dh), CInt(Y4 + d), g)

    End Sub

    ''' <summary>
    ''' Front view of the engine: a crank circle 8 units across at centre, raised by 2 units plus
    ''' LFShock, a pan BellHousingY wide, and two banks. Math.Tan(0.7855) is about 1, so each bank
    ''' rises 8 units while moving 8 units outward. Each bank top then turns 5 units inward and up,
    ''' and a line joins the two tops.
    ''' </summary>
    Public Sub DrawEngineFront(ByRef g As Graphics)
        Dim D As Single, D2 As Single, X1 As Single, Y1 As Single, X2 As Single, Y2 As Single, x3 As Single, Y3 As Single, X4 As Single, Y4 As Single, X5 As Single, Y5 As Single

        D = 8 * ratio
        X1 = OriginX
        Y1 = CSng(Me.Y1 - 2 * ratio - LFShock * ratio)
        g.DrawEllipse(myDriveLine, X1 - D / 2, Y1 - D / 2, D, D)
        g.DrawLine(myDriveLine, X1 - 6, Y1, X1 + 6, Y1)
        g.DrawLine(myDriveLine, X1, Y1 - 6, X1, Y1 + 6)

        X1 = CSng(OriginX - 5 * ratio)
        Y1 = CSng(Me.Y1 - 2 * ratio - LFShock * ratio)
        X2 = X1
        Y2 = CSng(Y1 + 3 * ratio)
        g.DrawLine(myDriveLine, X1, Y1, X2, Y2)
        x3 = CSng(X1 + BellHousingY * ratio)
        Y3 = CSng(Y2)
        g.DrawLine(myDriveLine, X2, Y2, x3, Y3)
        X4 = x3
        Y4 = CSng(Y1)
        g.DrawLine(myDriveLine, x3, Y3, X4, Y4)
        D2 = CSng(Math.Tan(0.7855F) * 8 * ratio)
        X5 = CSng((X4 + D2))
        Y5 = CSng((Y4 - 8 * ratio))
        g.DrawLine(myDriveLine, X4, Y4, X5, Y5)

        X4 = CSng((X5 - (5 * ratio)))
        Y4 = CSng((Y5 - (5 * ratio)))
        g.DrawLine(myDriveLine, X5, Y5, X4, Y4)
        ' SaveX keeps the right top's x so the closing line can reach it from the left top; both
        ' tops share the same height.
        SaveX = X4

        X5 = CSng((X1 - D2))
        Y5 = CSng((Y1 - 8 * ratio))
        g.DrawLine(myDriveLine, X1, Y1, X5, Y5)
        X4 = CSng((X5 + (5 * ratio)))
        Y4 = CSng((Y5 - (5 * ratio)))
        g.DrawLine(myDriveLine, X5, Y5, X4, Y4)

        g.DrawLine(myDriveLine, SaveX, Y4, X4, Y4)

    End Sub
    ''' <summary>
    ''' Draws a closed outline through four corners in the given order with the driveline pen. The
    ''' corners need not form a rectangle.
    ''' </summary>
    Public Sub DrawRectangle(ByVal xa As Integer, ByVal ya As Integer, ByVal xb As Integer, ByVal yb As Integer, ByVal xc As Integer, ByVal yc As Integer, ByVal xd As Integer, ByVal yd As Integer, ByRef g As Graphics)

        Dim La As New Point(xa, ya)
        Dim Lb As New Point(xb, yb)
        Dim Lc As New Point(xc, yc)
        Dim Ld As New Point(xd, yd)
        Dim Poly() As Point = {La, Lb, Lc, Ld}
        g.DrawPolygon(myDriveLine, Poly)
    End Sub

    ''' <summary>
    ''' Forces the height from the width, then redraws so the bitmaps match the picture boxes'
    ''' current sizes.
    ''' </summary>
    Private Sub frmChassis_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim I As Integer
        I = CInt(Me.Width / ASPECTRATIO)
        Me.Height = I

        ReDrawChassis()

    End Sub
    ''' <summary>
    ''' Maps EngineType 0 to 8 to a name for the engine label, with "None" for any other value. The
    ''' name is also left in Callbacks.txt.
    ''' </summary>
    Public Function GetEngineLogo() As String
        Dim s As String = ""

        Select Case EngineType
            Case 0 : Callbacks.txt = "Musi"
            Case 1 : Callbacks.txt = "Sonnys"
            Case 2 : Callbacks.txt = "Albert"
            Case 3 : Callbacks.txt = "Buck"
            Case 4 : Callbacks.txt = "Reher"
            Case 5 : Callbacks.txt = "Faulton"
            Case 6 : Callbacks.txt = "Morris"
            Case 7 : Callbacks.txt = "BAE"
            Case 8 : Callbacks.txt = "Other"
            Case Else
                Callbacks.txt = "None"
        End Select

        Return Callbacks.txt
    End Function
    ''' <summary>
    ''' Tag picks the corner ("LR", "RR", "LF" or "RF"), and the control's Value becomes that
    ''' corner's shock value before a redraw. Any other tag only redraws.
    ''' </summary>
    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.tag
            Case "LR" : LRShock = CSng(sender.value)
            Case "RR" : RRShock = CSng(sender.value)
            Case "LF" : LFShock = CSng(sender.value)
            Case "RF" : RFShock = CSng(sender.value)
        End Select

        ReDrawChassis()
    End Sub
End Class
