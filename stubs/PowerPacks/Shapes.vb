' Stand-in for the line shapes of Microsoft.VisualBasic.PowerPacks: only what calbeRa's modGraphics.vb calls.
' A ShapeContainer put on a control draws its lines over that control; a LineShape is one line in it.
' Of Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6, which XYPlot.vb only imports, nothing is used.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Friend ReadOnly Lines As New List(Of LineShape)
        Private DrawnOn As Control

        ''' <summary>Draws the lines after each paint of the new parent.</summary>
        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            If DrawnOn IsNot Nothing Then RemoveHandler DrawnOn.Paint, AddressOf DrawLines
            DrawnOn = Parent
            If DrawnOn IsNot Nothing Then AddHandler DrawnOn.Paint, AddressOf DrawLines
            Redraw()
            MyBase.OnParentChanged(e)
        End Sub

        ''' <summary>
        ''' Draws each line in its BorderColor with a pen of default width and solid style, one
        ''' pixel wide. The real LineShape also has BorderWidth and BorderStyle properties that
        ''' change how it is drawn; this stub has neither, so every line looks the same apart from
        ''' its colour.
        ''' </summary>
        Private Sub DrawLines(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each line As LineShape In Lines
                Using pen As New Pen(line.BorderColor)
                    e.Graphics.DrawLine(pen, line.X1, line.Y1, line.X2, line.Y2)
                End Using
            Next
        End Sub

        Friend Sub Redraw()
            If DrawnOn IsNot Nothing Then DrawnOn.Invalidate()
        End Sub
    End Class

    Public Class LineShape
        Private _Parent As ShapeContainer
        Private _BorderColor As Color = SystemColors.WindowText
        Private _X1, _Y1, _X2, _Y2 As Integer

        ''' <summary>Kept only: a line here takes no mouse input in any case.</summary>
        Public Property Enabled As Boolean = True

        Public Property Parent As ShapeContainer
            Get
                Return _Parent
            End Get
            Set(ByVal value As ShapeContainer)
                If _Parent IsNot Nothing Then _Parent.Lines.Remove(Me) : _Parent.Redraw()
                _Parent = value
                If value IsNot Nothing Then value.Lines.Add(Me) : value.Redraw()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                _BorderColor = value
                Changed()
            End Set
        End Property

        Public Property X1 As Integer
            Get
                Return _X1
            End Get
            Set(ByVal value As Integer)
                _X1 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _Y1
            End Get
            Set(ByVal value As Integer)
                _Y1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _X2
            End Get
            Set(ByVal value As Integer)
                _X2 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _Y2
            End Get
            Set(ByVal value As Integer)
                _Y2 = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If _Parent IsNot Nothing Then _Parent.Redraw()
        End Sub
    End Class
End Namespace
