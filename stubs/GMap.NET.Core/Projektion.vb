' Stand-in for the GMap.NET map library (no tiles are rendered): the map projection. Web-Mercator with
' 256-pixel tiles, so pixel positions and ground resolution match the usual web map tiles.

Namespace GMap.NET

    Public MustInherit Class PureProjection
        ''' <summary>Pixel edge of one tile.</summary>
        Public MustOverride ReadOnly Property TileSize As Integer

        ''' <summary>Ground metres per pixel at this zoom and latitude.</summary>
        Public MustOverride Function GetGroundResolution(zoom As Integer, latitude As Double) As Double

        ''' <summary>Pixel of a point on the whole map at this zoom (0/0 is the north-west corner).</summary>
        Public MustOverride Sub FromLatLngToPixel(p As PointLatLng, zoom As Double, ByRef x As Double, ByRef y As Double)

        Public MustOverride Function FromPixelToLatLng(x As Double, y As Double, zoom As Double) As PointLatLng
    End Class

End Namespace

Namespace GMap.NET.Projections

    Public Class MercatorProjection
        Inherits PureProjection

        Public Shared ReadOnly Instance As New MercatorProjection

        Private Const Erdradius As Double = 6378137
        Private Const MaxBreite As Double = 85.05112878

        Public Overrides ReadOnly Property TileSize As Integer
            Get
                Return 256
            End Get
        End Property

        ''' <summary>Pixel edge of the whole map at this zoom: 256 at zoom 0, doubling per level.</summary>
        Private Function Kartengroesse(zoom As Double) As Double
            Return TileSize * Math.Pow(2, zoom)
        End Function

        Public Overrides Function GetGroundResolution(zoom As Integer, latitude As Double) As Double
            Return Math.Cos(latitude * Math.PI / 180) * 2 * Math.PI * Erdradius / Kartengroesse(zoom)
        End Function

        Public Overrides Sub FromLatLngToPixel(p As PointLatLng, zoom As Double, ByRef x As Double, ByRef y As Double)
            Dim s As Double = Kartengroesse(zoom)
            Dim breite As Double = Math.Max(-MaxBreite, Math.Min(MaxBreite, p.Lat))
            Dim laenge As Double = Math.Max(-180, Math.Min(180, p.Lng))
            Dim sinBreite As Double = Math.Sin(breite * Math.PI / 180)
            x = (laenge + 180) / 360 * s
            y = (0.5 - Math.Log((1 + sinBreite) / (1 - sinBreite)) / (4 * Math.PI)) * s
        End Sub

        Public Overrides Function FromPixelToLatLng(x As Double, y As Double, zoom As Double) As PointLatLng
            Dim s As Double = Kartengroesse(zoom)
            Dim n As Double = Math.PI - 2 * Math.PI * y / s
            Return New PointLatLng(180 / Math.PI * Math.Atan(Math.Sinh(n)), x / s * 360 - 180)
        End Function
    End Class

End Namespace
