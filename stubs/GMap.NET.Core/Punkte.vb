' Stand-in for the GMap.NET map library (no tiles are rendered): the point, area and pixel types and the
' enumerations of its core part.

Namespace GMap.NET

    ''' <summary>A geographic point in degrees (WGS84).</summary>
    Public Structure PointLatLng
        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub

        Public Property Lat As Double
        Public Property Lng As Double

        ''' <summary>True for 0/0, the value of a point never set.</summary>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Lat = 0 AndAlso Lng = 0
            End Get
        End Property
    End Structure

    ''' <summary>An area given by its top left corner (Lat, Lng) and its size in degrees.</summary>
    Public Structure RectLatLng
        Public Sub New(lat As Double, lng As Double, widthLng As Double, heightLat As Double)
            Me.Lat = lat
            Me.Lng = lng
            Me.WidthLng = widthLng
            Me.HeightLat = heightLat
        End Sub

        Public Property Lat As Double
        Public Property Lng As Double
        Public Property WidthLng As Double
        Public Property HeightLat As Double

        ''' <summary>True while the area has no width or no height, e.g. before any ALT selection.</summary>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return WidthLng = 0 OrElse HeightLat = 0
            End Get
        End Property
    End Structure

    ''' <summary>A pixel position on the map control.</summary>
    Public Structure GPoint
        Public Sub New(x As Long, y As Long)
            Me.X = x
            Me.Y = y
        End Sub

        Public Property X As Long
        Public Property Y As Long
    End Structure

    Public Enum AccessMode
        ServerOnly
        ServerAndCache
        CacheOnly
    End Enum

    ''' <summary>Result of a geocoding request; the names are the status texts of the geocoding answer.</summary>
    Public Enum GeoCoderStatusCode
        UNKNOWN_ERROR
        OK
        ZERO_RESULTS
        OVER_QUERY_LIMIT
        REQUEST_DENIED
        INVALID_REQUEST
    End Enum

End Namespace
