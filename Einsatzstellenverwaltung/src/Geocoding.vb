' Turns addresses into coordinates and postal codes by calling the Google Maps Geocoding web
' service and reading its XML reply, and measures distances with the haversine formula. Geocode
' and PLZ_suchen build the same request from a configurable base URL read through
' XML_Verarbeitung, check the reply's status element, and report failures with message boxes
' instead of exceptions. HaversineInM wraps HaversineInKM, which uses the module's equatorial
' radius and degree-to-radian factor. SonderZ repairs four German letters whose UTF-8 bytes were
' read as single-byte characters.
Imports System.IO
Imports GMap.NET
Imports System.Xml
Imports System.Xml.Linq
Imports GeoUtility

Friend Module Geocoding
    Dim _eQuatorialEarthRadius As Double = 6378.137 ' KM
    Dim _d2r As Double = Math.PI / 180.0 'Radians

    ''' <summary>
    ''' Returns Nothing when no coordinates are found: GeoUtility.dll is missing (its download
    ''' starts instead), there is no internet connection (no message), the address is empty, the
    ''' status is not OK, or an exception is thrown.
    ''' </summary>
    Public Function Geocode(anschrift As String, Optional enr As String = "") As PointLatLng?
        Dim geoPkt As PointLatLng ' Längen- und Breitengrad
        If File.Exists(Application.StartupPath & "\GeoUtility.dll") Then
            If Netzwerk.internet(False) Then
                If anschrift <> "" Then
                    Dim m_WebClient As New System.Net.WebClient()
                    Dim m_Dom As XDocument
                    Dim m_sXMLReply, status As String
                    Try
                        ' Only spaces are encoded, as '+'; the rest of the address goes into the
                        ' query unchanged.
                        anschrift = anschrift.Replace(" ", "+")

                        m_sXMLReply = m_WebClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Geocoding", "https://maps.google.com/maps/api/geocode/xml?address=") & anschrift & "&sensor=false&language=de+CA&key=YOUR_GOOGLE_MAPS_API_KEY")
                        m_Dom = XDocument.Parse(m_sXMLReply)

                        status = m_Dom.<GeocodeResponse>.<status>.Value

                        ' The Value of an XML axis is the first matching element's text, so when
                        ' several results come back, the coordinates come from the first one.
                        If status = "OK" Then
                            ' The reply always uses "." as decimal point. It is swapped for the
                            ' current culture's separator before the implicit conversion to
                            ' Double, so "52.52" becomes "52,52" under German settings.
                            geoPkt.Lat = m_Dom.<GeocodeResponse>.<result>.<geometry>.<location>.<lat>.Value.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            geoPkt.Lng = m_Dom.<GeocodeResponse>.<result>.<geometry>.<location>.<lng>.Value.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                            Return geoPkt
                        Else
                            ' A failed lookup shows no message when enr is "Haupteinsatz
                            ' erstellen".
                            If enr <> "Haupteinsatz erstellen" Then
                                MsgBox("Einsatz " & enr & vbCr & vbCr & "Für diesen Einsatz konnten keine Koordinaten erfasst werden!" & vbNewLine & "Ort / Straße überprüfen oder Koordinaten manuell festlegen.")
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox("Funktion zur Zeit nicht verfügbar" & vbNewLine & "oder" & vbNewLine & "Kontigent aufgebraucht", MsgBoxStyle.Exclamation)
                        Return Nothing
                    End Try
                Else
                    MsgBox("Straße / Ort überprüfen!")
                End If
            End If
        Else
            Funkruf.DLL_Download_Geo_Code()
        End If
        Return Nothing
    End Function
    Public Function HaversineInM(lat1 As Double, long1 As Double, lat2 As Double, long2 As Double) As Integer
        ' Fix truncates toward zero; two points one degree of latitude apart on one meridian give
        ' 6378.137 × 0.0174533 ≈ 111.32 km, so 111319 m.
        Return CInt(Fix(1000 * HaversineInKM(lat1, long1, lat2, long2)))
    End Function

    Function HaversineInKM(lat1 As Double, long1 As Double, lat2 As Double, long2 As Double) As Double
        ' Inputs are in degrees and _d2r turns them into radians; the equatorial radius is used at
        ' every latitude.
        Dim dlong As Double = (long2 - long1) * _d2r
        Dim dlat As Double = (lat2 - lat1) * _d2r
        Dim a As Double = Math.Pow(Math.Sin(dlat / 2.0), 2.0) + Math.Cos(lat1 * _d2r) * Math.Cos(lat2 * _d2r) * Math.Pow(Math.Sin(dlong / 2.0), 2.0)
        ' c is the central angle in radians, and d is the arc length in kilometres.
        Dim c As Double = 2.0 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1.0 - a))
        Dim d As Double = _eQuatorialEarthRadius * c

        Return d
    End Function
    ''' <summary>
    ''' Returns the found postal code, the passed plz when the status is not OK, or an empty string
    ''' on any exception.
    ''' </summary>
    Public Function PLZ_suchen(straße As String, ort As String, plz As String) As String
        Dim m_WebClient As New System.Net.WebClient()
        Dim m_Dom As XDocument
        Dim m_sXMLReply, status As String
        Try
            straße = straße.Replace(" ", "+")
            ' The address is sent as street, postal code and town; only spaces in the street are
            ' replaced.
            m_sXMLReply = m_WebClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Geocoding", "https://maps.google.com/maps/api/geocode/xml?address=") & straße & "," & plz & "+" & ort & "&sensor=false&language=de+CA&key=YOUR_GOOGLE_MAPS_API_KEY")
            m_Dom = XDocument.Parse(m_sXMLReply)

            status = m_Dom.<GeocodeResponse>.<status>.Value
            Dim adresse As String = plz
            If status = "OK" Then
                ' xe.<type>.Value reads only the first type element of each address component.
                Dim results = From xe In m_Dom.<GeocodeResponse>.<result>...<address_component>
                              Where xe.<type>.Value = "postal_code"
                              Select xe
                ' A result without a postal code component (e.g. only the town) keeps the passed one.
                adresse = If(results.<short_name>.Value, plz)
            Else
                MessageBox.Show("Keine Postleitzahl gefunden!")
            End If
            Return adresse
        Catch ex As Exception
            MsgBox("Funktion zur Zeit nicht verfügbar" & vbNewLine & "oder" & vbNewLine & "Kontigent aufgebraucht", MsgBoxStyle.Exclamation)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Maps four two-character sequences back to ß, ä, ü and ö; capitals and all other characters
    ''' are left unchanged.
    ''' </summary>
    Function SonderZ(ZS As String) As String
        ZS = ZS.Replace("ÃŸ", "ß")
        ZS = ZS.Replace("Ã¤", "ä")
        ZS = ZS.Replace("Ã¼", "ü")
        ZS = ZS.Replace("Ã¶", "ö")

        Return ZS
    End Function
End Module
