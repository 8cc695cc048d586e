' Stand-in for the Iocomp instrumentation controls of Iocomp.Instrumentation.Standard that vsConfig's forms
' hold (Led, LedBar, SevenSegmentAnalog, SwitchLed): plain Windows Forms controls with the properties the
' designers set and the events the code handles, painted simply: a lamp as a circle in its colour (nothing in
' the program lights one, so it shows its inactive colour), a bar as lamps lit up to its value, a
' seven-segment display as its digits in text.
Namespace Iocomp.Instrumentation.Standard

    Public MustInherit Class Instrument
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub LoadingBegin()
            SuspendLayout()
        End Sub

        Public Sub LoadingEnd()
            ResumeLayout()
            Invalidate()
        End Sub

        Protected Friend Overridable Sub OnValueChanged()
            Invalidate()
        End Sub

        Protected Shared Sub DrawLamp(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal lamp As Indicator)
            Dim bezel As Integer = lamp.Bezel.Thickness
            g.FillEllipse(Brushes.DimGray, bounds)
            bounds.Inflate(-bezel, -bezel)
            Using brush As New SolidBrush(lamp.ColorInactive)
                g.FillEllipse(brush, bounds)
            End Using
        End Sub
    End Class

    Public Class Led
        Inherits Instrument

        Public ReadOnly Property Indicator As New Indicator

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            DrawLamp(e.Graphics, New Rectangle(0, 0, Width - 1, Height - 1), Indicator)
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class SwitchLed
        Inherits Instrument

        Public ReadOnly Property Indicator As New Indicator
        Public Property BorderThickness As Integer = 2

        ''' <summary>A raised button with its lamp on the side the indicator is aligned to and its text.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(SystemColors.Control)
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Raised)
            Dim side As Integer = Math.Max(4, Math.Min(Width, Height) \ 2)
            Dim lamp As New Rectangle((Width - side) \ 2, (Height - side) \ 2, side, side)
            Dim text As Rectangle = ClientRectangle
            text.Inflate(-BorderThickness, -BorderThickness)
            Select Case Indicator.Alignment
                Case AlignmentQuadSide.Left : lamp.X = BorderThickness + 2 : text.X = lamp.Right : text.Width = Width - lamp.Right
                Case AlignmentQuadSide.Right : lamp.X = Width - side - BorderThickness - 2 : text.Width = lamp.Left
                Case AlignmentQuadSide.Top : lamp.Y = BorderThickness + 2 : text.Y = lamp.Bottom : text.Height = Height - lamp.Bottom
                Case AlignmentQuadSide.Bottom : lamp.Y = Height - side - BorderThickness - 2 : text.Height = lamp.Top
            End Select
            DrawLamp(e.Graphics, lamp, Indicator)
            TextRenderer.DrawText(e.Graphics, Me.Text, Font, text, ForeColor)
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class LedBar
        Inherits Instrument

        Public ReadOnly Property ColorSections As New List(Of ColorSection)
        Public ReadOnly Property ScaleRange As New ScaleRange
        Public ReadOnly Property Segments As New BarSegments
        Public ReadOnly Property Value As ValueDouble

        Public Sub New()
            Value = New ValueDouble(Me)
        End Sub

        ''' <summary>Lamps from the bottom up; a lamp is lit when the value reaches it, in its section's colour.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            Dim count As Integer = Math.Max(1, Segments.CountDesired)
            Dim pitch As Single = CSng(Height / count)
            For i As Integer = 0 To count - 1
                Dim percent As Double = (i + 0.5) * 100 / count
                Dim colour As Color = Color.Lime
                For Each section As ColorSection In ColorSections
                    If percent >= section.Start AndAlso percent <= section.Stop Then colour = section.Color
                Next
                If percent > Value.AsDouble * 100 / ScaleRange.Span Then colour = ControlPaint.Dark(colour, 0.75F)
                Using brush As New SolidBrush(colour)
                    e.Graphics.FillRectangle(brush, 1, Height - (i + 1) * pitch + 1, Width - 2, Math.Max(1, pitch - 1))
                End Using
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class SevenSegmentAnalog
        Inherits Instrument

        Public Property DigitCount As Integer = 4
        Public Property Precision As Integer
        Public Property ShowSign As Boolean = True
        Public ReadOnly Property Segment As New DisplaySegment
        Public ReadOnly Property Value As ValueDouble

        Public Event ValueChanged As EventHandler(Of ValueDoubleEventArgs)

        Public Sub New()
            Value = New ValueDouble(Me)
        End Sub

        Protected Friend Overrides Sub OnValueChanged()
            MyBase.OnValueChanged()
            RaiseEvent ValueChanged(Me, New ValueDoubleEventArgs)
        End Sub

        ''' <summary>The value's digits, right-aligned in DigitCount places, in the segments' colour on black.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            Dim digits As String = Math.Abs(Value.AsDouble).ToString("F" & Math.Max(0, Precision))
            If ShowSign Then digits = If(Value.AsDouble < 0, "-", " ") & digits
            Using digitFont As New Font(FontFamily.GenericMonospace, Math.Max(6.0F, Height * 0.7F), FontStyle.Bold, GraphicsUnit.Pixel)
                TextRenderer.DrawText(e.Graphics, digits.PadLeft(DigitCount), digitFont, ClientRectangle, Segment.ColorOn,
                                      TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace
