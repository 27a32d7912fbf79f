' Stand-in for the GMap.NET map library (no tiles are rendered): the ready-made markers, drawn as simple shapes.

Imports System.Drawing.Drawing2D

Namespace GMap.NET.WindowsForms.Markers

    ''' <summary>
    ''' GMap.NET's own enum has many more marker kinds, with other colours and small or dot
    ''' variants; this stub keeps only these two.
    ''' </summary>
    Public Enum GMarkerGoogleType
        arrow
        blue_pushpin
    End Enum

    ''' <summary>A pin whose tip marks the point: a red arrow or a blue pushpin.</summary>
    Public Class GMarkerGoogle
        Inherits GMapMarker

        Private ReadOnly _typ As GMarkerGoogleType

        Public Sub New(p As PointLatLng, type As GMarkerGoogleType)
            MyBase.New(p)
            _typ = type
            Size = New Size(16, 26)
            Offset = New Point(-8, -26)
        End Sub

        ''' <summary>
        ''' GMap.NET draws these markers from bitmap images; this stub draws simple shapes instead.
        ''' </summary>
        Public Overrides Sub OnRender(g As Graphics)
            Dim x As Integer = LocalPosition.X, y As Integer = LocalPosition.Y
            g.SmoothingMode = SmoothingMode.AntiAlias
            If _typ = GMarkerGoogleType.arrow Then
                Dim spitze As Point() = {New Point(x, y), New Point(x + 16, y), New Point(x + 8, y + 26)}
                g.FillPolygon(Brushes.Red, spitze)
                g.DrawPolygon(Pens.DarkRed, spitze)
            Else
                Using nadel As New Pen(Color.DimGray, 2)
                    g.DrawLine(nadel, x + 8, y + 12, x + 8, y + 26)
                End Using
                g.FillEllipse(Brushes.RoyalBlue, x + 1, y, 14, 14)
                g.DrawEllipse(Pens.Navy, x + 1, y, 14, 14)
            End If
        End Sub
    End Class

    ''' <summary>A red cross centred on the point.</summary>
    Public Class GMarkerCross
        Inherits GMapMarker

        Public Sub New(p As PointLatLng)
            MyBase.New(p)
            Size = New Size(20, 20)
            Offset = New Point(-10, -10)
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            Dim x As Integer = LocalPosition.X, y As Integer = LocalPosition.Y
            Using stift As New Pen(Color.Red, 2)
                g.DrawLine(stift, x, y + 10, x + 20, y + 10)
                g.DrawLine(stift, x + 10, y, x + 10, y + 20)
            End Using
        End Sub
    End Class

End Namespace
