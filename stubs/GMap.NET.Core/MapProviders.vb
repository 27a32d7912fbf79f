' Stand-in for the GMap.NET map library (no tiles are rendered): map providers. A provider here is a name,
' an optional tile address and the projection; no tiles are loaded.
' GoogleMapProvider.GetPoint sends the request of the program's own Geocoding.vb (address with spaces as
' "+", sensor, language, key) in its JSON form to the address in the environment variable
' GMAP_GEOCODER_URL, by default https://maps.google.com/maps/api/geocode/json.

Imports System.Net
Imports System.Text.RegularExpressions
Imports GMap.NET.Projections

Namespace GMap.NET.MapProviders

    ''' <summary>Base of every provider. Subclasses give their name and may give a tile address.</summary>
    Public MustInherit Class GMapProvider
        ''' <summary>Proxy and user agent of every web request (geocoding).</summary>
        Public Shared WebProxy As IWebProxy
        Public Shared UserAgent As String

        Protected Sub New()
        End Sub

        Public MustOverride ReadOnly Property Name As String

        ''' <summary>Tile address with {x}, {y} and {z}; empty where none is known.</summary>
        Public Overridable ReadOnly Property TileUrl As String
            Get
                Return ""
            End Get
        End Property

        Public Overridable ReadOnly Property Projection As PureProjection
            Get
                Return MercatorProjection.Instance
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>The shared provider objects.</summary>
    Public NotInheritable Class GMapProviders
        Public Shared ReadOnly OpenStreetMap As New OpenStreetMapProvider
        Public Shared ReadOnly OpenSeaMapHybrid As GMapProvider = New BenannterProvider("OpenSeaMapHybrid")
        Public Shared ReadOnly GoogleMap As New GoogleMapProvider
        Public Shared ReadOnly BingMap As GMapProvider = New BenannterProvider("BingMap")
        Public Shared ReadOnly BingHybridMap As GMapProvider = New BenannterProvider("BingHybridMap")

        Private Sub New()
        End Sub
    End Class

    Friend NotInheritable Class BenannterProvider
        Inherits GMapProvider
        Private ReadOnly _name As String

        Friend Sub New(name As String)
            _name = name
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
    End Class

    Public Class OpenStreetMapProvider
        Inherits GMapProvider

        Public YoursClientName As String

        Friend Sub New()
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "OpenStreetMap"
            End Get
        End Property
    End Class

    Public Class GoogleMapProvider
        Inherits GMapProvider

        Friend Sub New()
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "GoogleMap"
            End Get
        End Property

        ''' <summary>Coordinates of an address; Nothing unless status is OK.</summary>
        Public Function GetPoint(keywords As String, ByRef status As GeoCoderStatusCode) As PointLatLng?
            Try
                Dim adresse As String = Environment.GetEnvironmentVariable("GMAP_GEOCODER_URL")
                If String.IsNullOrEmpty(adresse) Then adresse = "https://maps.google.com/maps/api/geocode/json"
                Dim antwort As String
                Using client As New WebClient()
                    client.Encoding = System.Text.Encoding.UTF8
                    If WebProxy IsNot Nothing Then client.Proxy = WebProxy
                    If Not String.IsNullOrEmpty(UserAgent) Then client.Headers(HttpRequestHeader.UserAgent) = UserAgent
                    antwort = client.DownloadString(adresse & "?address=" & keywords.Replace(" ", "+") & "&sensor=false&language=de+CA&key=YOUR_GOOGLE_MAPS_API_KEY")
                End Using

                Dim zustand As String = Regex.Match(antwort, """status""\s*:\s*""([^""]*)""").Groups(1).Value
                If zustand <> "OK" Then
                    If Not [Enum].TryParse(zustand, status) Then status = GeoCoderStatusCode.UNKNOWN_ERROR
                    Return Nothing
                End If
                ' The first result's geometry.location holds "lat" and "lng" as JSON numbers.
                Dim ort As String = Regex.Match(antwort, """location""\s*:\s*\{([^}]*)\}").Groups(1).Value
                Dim lat As Match = Regex.Match(ort, """lat""\s*:\s*(-?[0-9.eE+-]+)")
                Dim lng As Match = Regex.Match(ort, """lng""\s*:\s*(-?[0-9.eE+-]+)")
                If Not lat.Success OrElse Not lng.Success Then
                    status = GeoCoderStatusCode.UNKNOWN_ERROR
                    Return Nothing
                End If
                status = GeoCoderStatusCode.OK
                Return New PointLatLng(Double.Parse(lat.Groups(1).Value, Globalization.CultureInfo.InvariantCulture),
                                       Double.Parse(lng.Groups(1).Value, Globalization.CultureInfo.InvariantCulture))
            Catch ex As Exception
                status = GeoCoderStatusCode.UNKNOWN_ERROR
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
