' Stand-in for the GeoUtility library (GeoUtility.dll), which is not available here.
' It offers only what the client calls: WGS84 geographic coordinates, UTM and MGRS, and the four
' conversions between them, computed with the transverse Mercator series on the WGS84 ellipsoid.
' UTM values are rounded to centimetres, MGRS values truncated to whole metres within the 100 km
' square. Zones follow the Norway and Svalbard exceptions; the polar UPS areas are not covered.

Namespace GeoUtility

    ''' <summary>
    ''' The WGS84 ellipsoid and the transverse Mercator projection with the UTM scale and offsets.
    ''' </summary>
    Public NotInheritable Class Ellipsoid
        Public Const A As Double = 6378137.0
        Public Const F As Double = 1.0 / 298.257223563
        Friend Const K0 As Double = 0.9996
        Friend Const FalseEasting As Double = 500000.0
        Friend Const FalseNorthingSouth As Double = 10000000.0

        Private Shared ReadOnly E2 As Double = F * (2 - F)
        Private Shared ReadOnly EP2 As Double = E2 / (1 - E2)

        Private Sub New()
        End Sub

        Friend Shared Function CentralMeridian(zone As Integer) As Double
            Return zone * 6 - 183
        End Function

        ''' <summary>Zone number of a position, with the Norway and Svalbard exceptions.</summary>
        Friend Shared Function ZoneOf(lon As Double, lat As Double) As Integer
            If lat >= 56 And lat < 64 And lon >= 3 And lon < 12 Then Return 32
            If lat >= 72 And lat < 84 And lon >= 0 And lon < 42 Then
                If lon < 9 Then Return 31
                If lon < 21 Then Return 33
                If lon < 33 Then Return 35
                Return 37
            End If
            Dim zone As Integer = CInt(Math.Floor((lon + 180) / 6)) + 1
            If zone > 60 Then zone = 1
            Return zone
        End Function

        Friend Const BandLetters As String = "CDEFGHJKLMNPQRSTUVWX"

        ''' <summary>Latitude band letter, C (80° S) to X (72° N to 84° N).</summary>
        Friend Shared Function BandOf(lat As Double) As String
            Dim i As Integer = CInt(Math.Floor((lat + 80) / 8))
            Return BandLetters.Substring(Math.Max(0, Math.Min(19, i)), 1)
        End Function

        Friend Shared Function IsSouth(band As String) As Boolean
            Return String.Compare(band.ToUpper, "N", StringComparison.Ordinal) < 0
        End Function

        Private Shared Function Meridian(phi As Double) As Double
            Dim e4 As Double = E2 * E2, e6 As Double = e4 * E2
            Return A * ((1 - E2 / 4 - 3 * e4 / 64 - 5 * e6 / 256) * phi _
                - (3 * E2 / 8 + 3 * e4 / 32 + 45 * e6 / 1024) * Math.Sin(2 * phi) _
                + (15 * e4 / 256 + 45 * e6 / 1024) * Math.Sin(4 * phi) _
                - (35 * e6 / 3072) * Math.Sin(6 * phi))
        End Function

        ''' <summary>Projects lon/lat (degrees) into the given zone; the northing has no southern offset.</summary>
        Friend Shared Sub ToGrid(lon As Double, lat As Double, zone As Integer, ByRef east As Double, ByRef north As Double)
            Dim phi As Double = lat * Math.PI / 180
            Dim n As Double = A / Math.Sqrt(1 - E2 * Math.Sin(phi) ^ 2)
            Dim t As Double = Math.Tan(phi) ^ 2
            Dim c As Double = EP2 * Math.Cos(phi) ^ 2
            Dim aa As Double = (lon - CentralMeridian(zone)) * Math.PI / 180 * Math.Cos(phi)
            east = FalseEasting + K0 * n * (aa + (1 - t + c) * aa ^ 3 / 6 _
                + (5 - 18 * t + t * t + 72 * c - 58 * EP2) * aa ^ 5 / 120)
            north = K0 * (Meridian(phi) + n * Math.Tan(phi) * (aa ^ 2 / 2 _
                + (5 - t + 9 * c + 4 * c * c) * aa ^ 4 / 24 _
                + (61 - 58 * t + t * t + 600 * c - 330 * EP2) * aa ^ 6 / 720))
        End Sub

        ''' <summary>Inverse of ToGrid: east with false easting, north without southern offset.</summary>
        Friend Shared Sub FromGrid(east As Double, north As Double, zone As Integer, ByRef lon As Double, ByRef lat As Double)
            Dim e4 As Double = E2 * E2, e6 As Double = e4 * E2
            Dim mu As Double = north / K0 / (A * (1 - E2 / 4 - 3 * e4 / 64 - 5 * e6 / 256))
            Dim e1 As Double = (1 - Math.Sqrt(1 - E2)) / (1 + Math.Sqrt(1 - E2))
            Dim phi1 As Double = mu + (3 * e1 / 2 - 27 * e1 ^ 3 / 32) * Math.Sin(2 * mu) _
                + (21 * e1 ^ 2 / 16 - 55 * e1 ^ 4 / 32) * Math.Sin(4 * mu) _
                + (151 * e1 ^ 3 / 96) * Math.Sin(6 * mu) + (1097 * e1 ^ 4 / 512) * Math.Sin(8 * mu)
            Dim s As Double = Math.Sin(phi1)
            Dim c1 As Double = EP2 * Math.Cos(phi1) ^ 2
            Dim t1 As Double = Math.Tan(phi1) ^ 2
            Dim n1 As Double = A / Math.Sqrt(1 - E2 * s * s)
            Dim r1 As Double = A * (1 - E2) / (1 - E2 * s * s) ^ 1.5
            Dim d As Double = (east - FalseEasting) / (n1 * K0)
            Dim phi As Double = phi1 - (n1 * Math.Tan(phi1) / r1) * (d ^ 2 / 2 _
                - (5 + 3 * t1 + 10 * c1 - 4 * c1 * c1 - 9 * EP2) * d ^ 4 / 24 _
                + (61 + 90 * t1 + 298 * c1 + 45 * t1 * t1 - 252 * EP2 - 3 * c1 * c1) * d ^ 6 / 720)
            Dim lambda As Double = (d - (1 + 2 * t1 + c1) * d ^ 3 / 6 _
                + (5 - 2 * c1 + 28 * t1 - 3 * c1 * c1 + 8 * EP2 + 24 * t1 * t1) * d ^ 5 / 120) / Math.Cos(phi1)
            lat = phi * 180 / Math.PI
            lon = CentralMeridian(zone) + lambda * 180 / Math.PI
        End Sub
    End Class

End Namespace

Namespace GeoUtility.GeoSystem

    ''' <summary>WGS84 position in degrees; the constructor takes the longitude first.</summary>
    Public Class Geographic
        Public Property Longitude As Double
        Public Property Latitude As Double

        Public Sub New(lon As Double, lat As Double)
            Longitude = lon
            Latitude = lat
        End Sub

        Public Shared Narrowing Operator CType(g As Geographic) As UTM
            Dim zone As Integer = Ellipsoid.ZoneOf(g.Longitude, g.Latitude)
            Dim east, north As Double
            Ellipsoid.ToGrid(g.Longitude, g.Latitude, zone, east, north)
            If g.Latitude < 0 Then north += Ellipsoid.FalseNorthingSouth
            Return New UTM(zone, Ellipsoid.BandOf(g.Latitude), Math.Round(east, 2), Math.Round(north, 2))
        End Operator

        Public Shared Narrowing Operator CType(g As Geographic) As MGRS
            Dim zone As Integer = Ellipsoid.ZoneOf(g.Longitude, g.Latitude)
            Dim east, north As Double
            Ellipsoid.ToGrid(g.Longitude, g.Latitude, zone, east, north)
            If g.Latitude < 0 Then north += Ellipsoid.FalseNorthingSouth
            Dim column As Integer = CInt(Math.Floor(east / 100000))
            Dim row As Integer = CInt(Math.Floor(north / 100000))
            Dim grid As String = MGRS.ColumnLetter(zone, column) & MGRS.RowLetter(zone, row)
            Return New MGRS(zone, Ellipsoid.BandOf(g.Latitude), grid, Math.Floor(east - column * 100000.0), Math.Floor(north - row * 100000.0))
        End Operator
    End Class

    ''' <summary>UTM coordinate: zone number, latitude band letter, easting and northing in metres.</summary>
    Public Class UTM
        Public Property Zone As Integer
        Public Property Band As String
        Public Property East As Double
        Public Property North As Double

        Public Sub New(zone As Integer, band As String, east As Double, north As Double)
            Me.Zone = zone
            Me.Band = band
            Me.East = east
            Me.North = north
        End Sub

        Public Shared Narrowing Operator CType(u As UTM) As Geographic
            Dim north As Double = u.North
            If Ellipsoid.IsSouth(u.Band) Then north -= Ellipsoid.FalseNorthingSouth
            Dim lon, lat As Double
            Ellipsoid.FromGrid(u.East, north, u.Zone, lon, lat)
            Return New Geographic(lon, lat)
        End Operator
    End Class

    ''' <summary>
    ''' MGRS coordinate: zone, band, the two letters of the 100 km square (column, row) and the
    ''' easting and northing inside that square.
    ''' </summary>
    Public Class MGRS
        Public Property Zone As Integer
        Public Property Band As String
        Public Property Grid As String
        Public Property East As Double
        Public Property North As Double

        ' Column letters run A-H, J-R, S-Z for zones 1, 2, 3 (repeating); row letters A-V repeat
        ' every 2000 km and start at F in even zones.
        Private Const ColumnLetters As String = "ABCDEFGHJKLMNPQRSTUVWXYZ"
        Private Const RowLetters As String = "ABCDEFGHJKLMNPQRSTUV"

        Public Sub New(zone As Integer, band As String, grid As String, east As Double, north As Double)
            Me.Zone = zone
            Me.Band = band
            Me.Grid = grid
            Me.East = east
            Me.North = north
        End Sub

        Friend Shared Function ColumnLetter(zone As Integer, column As Integer) As String
            Return ColumnLetters.Substring(((zone - 1) Mod 3) * 8 + column - 1, 1)
        End Function

        Friend Shared Function RowLetter(zone As Integer, row As Integer) As String
            Return RowLetters.Substring((row + If(zone Mod 2 = 0, 5, 0)) Mod 20, 1)
        End Function

        Public Shared Narrowing Operator CType(m As MGRS) As Geographic
            Dim grid As String = m.Grid.ToUpper
            Dim column As Integer = ColumnLetters.IndexOf(grid.Substring(0, 1)) - ((m.Zone - 1) Mod 3) * 8 + 1
            Dim row As Integer = (RowLetters.IndexOf(grid.Substring(1, 1)) - If(m.Zone Mod 2 = 0, 5, 0) + 20) Mod 20
            Dim east As Double = column * 100000.0 + m.East
            Dim north As Double = row * 100000.0 + m.North
            ' The row letters repeat every 2000 km: take the first repetition at or above the
            ' lowest northing of the band, which lies on the central meridian.
            Dim bandLat As Double = -80 + 8 * Ellipsoid.BandLetters.IndexOf(m.Band.ToUpper)
            Dim e0, bandNorth As Double
            Ellipsoid.ToGrid(Ellipsoid.CentralMeridian(m.Zone), bandLat, m.Zone, e0, bandNorth)
            If bandLat < 0 Then bandNorth += Ellipsoid.FalseNorthingSouth
            While north < bandNorth - 100000
                north += 2000000
            End While
            Return CType(New UTM(m.Zone, m.Band, east, north), Geographic)
        End Operator
    End Class

End Namespace
