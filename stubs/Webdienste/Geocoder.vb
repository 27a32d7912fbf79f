' Part of the web-services stand-in (Programm.vb): geocoding from the address table
' Webdienste.Daten/Adressen.csv (Straße;Hausnummer;PLZ;Ort;Breite;Länge). Three forms:
'  /maps/api/geocode/xml?address=…   the XML answer that the client's Geocoding.vb reads (coordinates
'                                    and, for PLZ_suchen, the postal_code component)
'  /maps/api/geocode/json?address=…  the same in JSON, for the map library's geocoder
'  /search?q=… and /reverse?lat=…&lon=…  Nominatim's jsonv2 form, for GeocodingAPI.vb
' An address matches a row when its text holds every word of the street, the house number if the
' row has one, and the town or the postal code; a row with a house number wins over one without.
' An unknown address gets the answer for no result.

Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Webdienste

    Public Module Geocoder
        Private Class Eintrag
            Public Straße As String
            Public Hausnummer As String
            Public PLZ As String
            Public Ort As String
            Public Breite As Double
            Public Länge As Double

            Public ReadOnly Property Anschrift As String
                Get
                    Return (Straße & " " & Hausnummer).Trim() & ", " & PLZ & " " & Ort & ", Deutschland"
                End Get
            End Property
        End Class

        Private ReadOnly Tabelle As New List(Of Eintrag)

        Public Sub Laden(Datei As String)
            If Not File.Exists(Datei) Then Return
            For Each Zeile In File.ReadAllLines(Datei).Skip(1)
                Dim f As String() = Zeile.Split(";"c)
                If f.Length < 6 Then Continue For
                Tabelle.Add(New Eintrag With {.Straße = f(0).Trim(), .Hausnummer = f(1).Trim(), .PLZ = f(2).Trim(), .Ort = f(3).Trim(),
                    .Breite = Double.Parse(f(4), CultureInfo.InvariantCulture), .Länge = Double.Parse(f(5), CultureInfo.InvariantCulture)})
            Next
        End Sub

        ''' <summary>Words in lower case; "…str" and "…strasse" count as "…straße".</summary>
        Private Function Wörter(Text As String) As HashSet(Of String)
            Dim w As New HashSet(Of String)
            For Each x In Regex.Split(Text.ToLowerInvariant, "[^\p{L}\p{N}]+")
                If x = "" Then Continue For
                w.Add(Regex.Replace(x, "(str|strasse)$", "straße"))
            Next
            Return w
        End Function

        ''' <summary>
        ''' Returns at most one row, so each form below answers with a single result, where Google
        ''' and Nominatim can return several results for one query.
        ''' </summary>
        Private Function Suchen(Text As String) As Eintrag
            Dim Gesucht = Wörter(Text)
            Dim Bester As Eintrag = Nothing
            For Each e In Tabelle
                If Not Wörter(e.Straße).IsSubsetOf(Gesucht) Then Continue For
                If Not (Wörter(e.Ort).IsSubsetOf(Gesucht) OrElse Gesucht.Contains(e.PLZ)) Then Continue For
                If e.Hausnummer <> "" AndAlso Not Gesucht.Contains(e.Hausnummer.ToLowerInvariant) Then Continue For
                If Bester Is Nothing OrElse (Bester.Hausnummer = "" And e.Hausnummer <> "") Then Bester = e
            Next
            Return Bester
        End Function

        Private Function Zahl(d As Double) As String
            Return d.ToString("0.0######", CultureInfo.InvariantCulture)
        End Function

        Public Function Bearbeiten(a As Anfrage) As Antwort
            Select Case a.Pfad.ToLowerInvariant
                ' Only the address parameter is read and any key parameter is ignored, whereas
                ' Google's geocoding API answers REQUEST_DENIED when no valid key is sent.
                Case "/maps/api/geocode/xml"
                    Return Xml(a.Wert("address"))
                Case "/maps/api/geocode/json"
                    Return GoogleJson(a.Wert("address"))
                Case "/search"
                    Dim e As Eintrag = Suchen(a.Wert("q"))
                    Return Antwort.Json(If(e Is Nothing, New JArray, New JArray(Nominatim(e))))
                Case "/reverse"
                    Dim Breite, Länge As Double
                    Double.TryParse(a.Wert("lat"), NumberStyles.Float, CultureInfo.InvariantCulture, Breite)
                    Double.TryParse(a.Wert("lon"), NumberStyles.Float, CultureInfo.InvariantCulture, Länge)
                    ' The nearest row within about 200 m.
                    Dim e As Eintrag = Tabelle.OrderBy(Function(x) Abstand(x, Breite, Länge)).FirstOrDefault()
                    If e Is Nothing OrElse Abstand(e, Breite, Länge) > 200 Then Return Antwort.Json(New JObject From {{"error", "Unable to geocode"}})
                    Return Antwort.Json(Nominatim(e))
            End Select
            Return Antwort.Fehler(404, "unbekannte Adresse")
        End Function

        ''' <summary>Metres, flat approximation (enough for a town).</summary>
        Private Function Abstand(e As Eintrag, Breite As Double, Länge As Double) As Double
            Dim dy As Double = (e.Breite - Breite) * 111320
            Dim dx As Double = (e.Länge - Länge) * 111320 * Math.Cos(Breite * Math.PI / 180)
            Return Math.Sqrt(dx * dx + dy * dy)
        End Function

        Private Function Komponenten(e As Eintrag) As List(Of KeyValuePair(Of String, String()))
            Dim k As New List(Of KeyValuePair(Of String, String()))
            If e.Hausnummer <> "" Then k.Add(New KeyValuePair(Of String, String())(e.Hausnummer, {"street_number"}))
            k.Add(New KeyValuePair(Of String, String())(e.Straße, {"route"}))
            k.Add(New KeyValuePair(Of String, String())(e.Ort, {"locality", "political"}))
            k.Add(New KeyValuePair(Of String, String())("Deutschland", {"country", "political"}))
            k.Add(New KeyValuePair(Of String, String())(e.PLZ, {"postal_code"}))
            Return k
        End Function

        Private Function Status(Text As String, e As Eintrag) As String
            If Text.Trim() = "" Then Return "INVALID_REQUEST"
            Return If(e Is Nothing, "ZERO_RESULTS", "OK")
        End Function

        Private Function Xml(Text As String) As Antwort
            Dim e As Eintrag = Suchen(Text)
            Dim Wurzel As New XElement("GeocodeResponse", New XElement("status", Status(Text, e)))
            If e IsNot Nothing Then
                Dim Ergebnis As New XElement("result", New XElement("type", If(e.Hausnummer = "", "route", "street_address")),
                                             New XElement("formatted_address", e.Anschrift))
                For Each k In Komponenten(e)
                    Ergebnis.Add(New XElement("address_component", New XElement("long_name", k.Key), New XElement("short_name", k.Key),
                                              k.Value.Select(Function(t) New XElement("type", t))))
                Next
                Ergebnis.Add(New XElement("geometry", New XElement("location", New XElement("lat", Zahl(e.Breite)), New XElement("lng", Zahl(e.Länge))),
                                          New XElement("location_type", If(e.Hausnummer = "", "GEOMETRIC_CENTER", "ROOFTOP"))))
                Wurzel.Add(Ergebnis)
            End If
            Return Antwort.Text("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf & Wurzel.ToString(), 200, "application/xml; charset=utf-8")
        End Function

        Private Function GoogleJson(Text As String) As Antwort
            Dim e As Eintrag = Suchen(Text)
            Dim Ergebnisse As New JArray
            If e IsNot Nothing Then
                Dim Teile As New JArray
                For Each k In Komponenten(e)
                    Teile.Add(New JObject From {{"long_name", k.Key}, {"short_name", k.Key}, {"types", New JArray(k.Value)}})
                Next
                ' This geometry holds only the location, while Google's JSON answer also gives
                ' location_type and a viewport, the first of which the XML form above does
                ' include.
                Ergebnisse.Add(New JObject From {{"formatted_address", e.Anschrift}, {"address_components", Teile},
                    {"geometry", New JObject From {{"location", New JObject From {{"lat", e.Breite}, {"lng", e.Länge}}}}},
                    {"types", New JArray(If(e.Hausnummer = "", "route", "street_address"))}})
            End If
            Return Antwort.Json(New JObject From {{"results", Ergebnisse}, {"status", Status(Text, e)}})
        End Function

        Private Function Nominatim(e As Eintrag) As JObject
            Dim Nummer As Integer = Tabelle.IndexOf(e) + 1
            Dim Adresse As New JObject From {{"road", e.Straße}, {"city", e.Ort}, {"postcode", e.PLZ}, {"country", "Deutschland"}, {"country_code", "de"}}
            If e.Hausnummer <> "" Then Adresse.AddFirst(New JProperty("house_number", e.Hausnummer))
            ' Nominatim's jsonv2 output names this field category; class is its name in the plain
            ' json format.
            Return New JObject From {{"place_id", Nummer}, {"osm_id", Nummer}, {"lat", Zahl(e.Breite)}, {"lon", Zahl(e.Länge)},
                {"display_name", e.Anschrift}, {"class", "place"}, {"type", If(e.Hausnummer = "", "road", "house")}, {"address", Adresse}}
        End Function
    End Module
End Namespace
