' Stand-in for the Visual Basic Power Packs shapes (Microsoft.VisualBasic.PowerPacks.Vs.dll), which
' are not available here. Only what the designer code sets: a ShapeContainer control that holds
' the shapes and draws their lines in the control's fore colour.

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String

        Friend Overridable Sub Zeichnen(g As Graphics, stift As Pen)
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Zeichnen(g As Graphics, stift As Pen)
            g.DrawLine(stift, X1, Y1, X2, Y2)
        End Sub
    End Class

    ' Only declared by the client (Meldung.vb: Main_SHP), never given a position, so it draws nothing.
    Public Class RectangleShape
        Inherits Shape
    End Class

    ''' <summary>Control that draws its shapes on its own surface.</summary>
    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of Shape)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using stift As New Pen(ForeColor)
                For Each s As Shape In Shapes
                    s.Zeichnen(e.Graphics, stift)
                Next
            End Using
        End Sub
    End Class

End Namespace
