' Stand-in for the GMap.NET map library (no tiles are rendered): the marker base class and its tooltip.

Imports GMap.NET.WindowsForms.ToolTips

Namespace GMap.NET.WindowsForms

    Public Enum MarkerTooltipMode
        OnMouseOver
        Never
    End Enum

    ''' <summary>
    ''' A marker draws itself in OnRender. Before each paint the map sets LocalPosition to the pixel of
    ''' Position plus Offset, so the marker covers LocalPosition .. LocalPosition + Size; that rectangle is
    ''' also where clicks and the mouse-over tooltip hit it.
    ''' </summary>
    Public MustInherit Class GMapMarker
        Private _toolTipText As String

        Public Sub New(pos As PointLatLng)
            Position = pos
        End Sub

        Public Property Position As PointLatLng
        Public Property LocalPosition As Point
            Get
                Return _localPosition
            End Get
            Friend Set(value As Point)
                _localPosition = value
            End Set
        End Property
        Private _localPosition As Point
        Public Property Size As Size
        Public Property Offset As Point
        Public Property Tag As Object
        Public Property ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        ''' <summary>Nothing until ToolTipText is first set to a text.</summary>
        Public Property ToolTip As GMapToolTip

        Public Property ToolTipText As String
            Get
                Return _toolTipText
            End Get
            Set(value As String)
                _toolTipText = value
                If ToolTip Is Nothing AndAlso Not String.IsNullOrEmpty(value) Then ToolTip = New GMapToolTip()
            End Set
        End Property

        Public Property Overlay As GMapOverlay
            Get
                Return _overlay
            End Get
            Friend Set(value As GMapOverlay)
                _overlay = value
            End Set
        End Property
        Private _overlay As GMapOverlay

        Public Overridable Sub OnRender(g As Graphics)
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.ToolTips

    ''' <summary>A text box drawn beside the marker under the mouse.</summary>
    Public Class GMapToolTip
        Private Shared ReadOnly StandardFill As Brush = New SolidBrush(Color.FromArgb(235, 255, 255, 225))
        Private Shared ReadOnly StandardFont As New Font("Arial", 9)

        Public Fill As Brush = StandardFill
        Public Foreground As Brush = Brushes.Black
        Public Font As Font = StandardFont

        ''' <summary>Draws text in a box whose lower left corner is 10 px right of and above punkt.</summary>
        Friend Sub Zeichnen(g As Graphics, text As String, punkt As Point)
            Dim groesse As SizeF = g.MeasureString(text, Font)
            Dim kasten As New RectangleF(punkt.X + 10, punkt.Y - groesse.Height - 16, groesse.Width + 8, groesse.Height + 6)
            If kasten.Y < 0 Then kasten.Y = punkt.Y + 10
            g.FillRectangle(Fill, kasten)
            g.DrawRectangle(Pens.DimGray, kasten.X, kasten.Y, kasten.Width, kasten.Height)
            g.DrawString(text, Font, Foreground, kasten.X + 4, kasten.Y + 3)
        End Sub
    End Class

End Namespace
