Imports System.Net
Imports System.Text.RegularExpressions
Imports ESV1.Core.Model.Geocoding
Imports Newtonsoft.Json

''' <summary>
''' Geocoding through a Nominatim-style service (setting "GeocodingURL", default the public
''' Nominatim): an address text gives its coordinates, a "lat,lng" text gives its address.
''' </summary>
Public Class GeocodingAPI
    ''' <summary>
    ''' One result of Search, with the coordinates kept as the text the service returned.
    ''' </summary>
    Public Class Location
        ''' <summary>With a dot as decimal separator, as the service sends it.</summary>
        Public Latitude As String
        Public Longitude As String
        Public Address As Adresse
    End Class

    Public Class Adresse
        Public Street As String = ""
        Public Housenumber As String = ""
        Private ReadOnly Ort As String

        Public Sub New(a As NominatimAddress)
            ' With no address data, Street and Housenumber stay "", but Ort stays Nothing, so
            ' GetCity then returns Nothing.
            If a Is Nothing Then Exit Sub
            Street = If(a.road, "")
            Housenumber = If(a.house_number, "")
            ' The first non-Nothing of city, town and village is used, for example town when city
            ' is missing, or "" when all three are missing.
            Ort = If(If(a.city, a.town), If(a.village, ""))
        End Sub

        Public Function GetCity() As String
            Return Ort
        End Function
    End Class

    ''' <summary>Nothing when the service finds nothing or cannot be reached.</summary>
    Public Function Search(Suchtext As String) As Location
        Dim Basis As String = XML_Verarbeitung.XML_lesen_Standard("GeocodingURL", "https://nominatim.openstreetmap.org/")
        If Not Basis.EndsWith("/") Then Basis &= "/"
        ' Two dot-decimal numbers separated by a comma, each optionally negative, select the
        ' reverse lookup; "52,5" also matches, as latitude 52 and longitude 5.
        Dim Koordinate As Match = Regex.Match(Suchtext, "^\s*(-?\d+(?:\.\d+)?)\s*,\s*(-?\d+(?:\.\d+)?)\s*$")
        Dim Treffer As NominatimData
        Try
            Using wc As New WebClient
                wc.Encoding = System.Text.Encoding.UTF8
                wc.Headers(HttpRequestHeader.UserAgent) = "Einsatzstellenverwaltung"
                If Koordinate.Success Then
                    Treffer = JsonConvert.DeserializeObject(Of NominatimData)(wc.DownloadString(Basis & "reverse?format=jsonv2&addressdetails=1&lat=" & Koordinate.Groups(1).Value & "&lon=" & Koordinate.Groups(2).Value))
                Else
                    ' With limit=1 the list holds at most one hit; an empty list gives Nothing
                    ' through FirstOrDefault.
                    Dim Liste As List(Of NominatimData) = JsonConvert.DeserializeObject(Of List(Of NominatimData))(wc.DownloadString(Basis & "search?format=jsonv2&addressdetails=1&limit=1&q=" & Uri.EscapeDataString(Suchtext)))
                    Treffer = If(Liste Is Nothing, Nothing, Liste.FirstOrDefault)
                End If
            End Using
        Catch ex As WebException
            ' Only network failures are caught here; errors from parsing the response pass to the
            ' caller.
            Return Nothing
        End Try
        ' A response without lat counts as no result, just like no response object at all.
        If Treffer Is Nothing OrElse Treffer.lat Is Nothing Then Return Nothing
        Return New Location With {.Latitude = Treffer.lat, .Longitude = Treffer.lon, .Address = New Adresse(Treffer.address)}
    End Function
End Class
