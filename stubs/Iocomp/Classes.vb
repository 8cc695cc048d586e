' Stand-in for the Iocomp instrumentation library's namespaces Iocomp.Classes and Iocomp.Types: the parts of
' the instrument controls that vsConfig's designers set (frmLEDDisplay, frmSteering, frmShiftLamps,
' frmOscilloscope) and the event arguments frmSatellites.vb handles.
Namespace Iocomp.Classes

    ''' <summary>A coloured stretch of a bar, from Start to Stop in percent of its scale.</summary>
    Public Class ColorSection
        Public Property Color As Color = Color.Red
        Public Property Start As Double
        Public Property [Stop] As Double = 100
    End Class

    Public Class ValueDoubleEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>The value an instrument shows; setting it repaints the instrument.</summary>
    Public Class ValueDouble
        Private ReadOnly Owner As Instrumentation.Standard.Instrument
        Private _AsDouble As Double

        Friend Sub New(ByVal owner As Instrumentation.Standard.Instrument)
            Me.Owner = owner
        End Sub

        Public Property AsDouble As Double
            Get
                Return _AsDouble
            End Get
            Set(ByVal value As Double)
                If value = _AsDouble Then Exit Property
                _AsDouble = value
                Owner.OnValueChanged()
            End Set
        End Property
    End Class

    Public Class Bezel
        Public Property Thickness As Integer = 1
    End Class

    ''' <summary>The lamp of a Led or SwitchLed.</summary>
    Public Class Indicator
        Public ReadOnly Property Bezel As New Bezel
        Public Property ColorInactive As Color = Color.DarkGreen
        Public Property ColorInactiveAuto As Boolean = True
        Public Property Alignment As AlignmentQuadSide
    End Class

    ''' <summary>The segments of a seven-segment display.</summary>
    Public Class DisplaySegment
        Public Property ColorOn As Color = Color.Red
    End Class

    ''' <summary>The lamps of a LedBar.</summary>
    Public Class BarSegments
        Public Property CountDesired As Integer = 10
        Public Property Thickness As Integer = 3
        Public Property Width As Integer = 10
    End Class

    Public Class ScaleRange
        Public Property Span As Double = 100
    End Class
End Namespace

Namespace Iocomp.Types
    Public Enum AlignmentQuadSide
        Left
        Top
        Right
        Bottom
    End Enum
End Namespace
