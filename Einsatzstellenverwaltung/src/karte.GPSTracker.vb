' Parts of the karte user control: small data classes for map markers and vehicles, a message
' record, a street-directory lookup that fills the street and town boxes, a track importer, a
' number parser and the map style switch. The importer reads track points from an XML file into
' two parallel arrays. It reserves a new Polygon_ID and a run of IDs in the _tblTaktZeichen table
' named from Einsatz_aktuell, writes one line row per point through the shared cmd and con, then
' calls load_Linien. stringToDouble serves the importer by cutting each attribute text down to its
' numeric prefix. The style switch only replaces Lagekarte_map's MapProvider.
Imports System.Xml
Imports GMap.NET.MapProviders

Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Every field, coordinates included, is held as a string.
    ''' </summary>
    Private Class Karte_marker
        Public Property lat As String
        Public Property lng As String
        Public Property straße As String
        Public Property ort As String
        Public Property ENR As String
        Public Property Einsatzart As String
        Public Property Fahrzeuge As String
        Public Property Status As String
        Public Property Aufgabe As String
        Public Property Alarmstichwort As String
        Public Property Priorität As String
        Public Property Anfang As String
        Public Property Ende As String
        Public Property PersonName As String
        Public Property Geschlecht As String
        Public Property PatAlter As String
        Public Property Suchgrund As String
        Public Property Anzahlvermisste As String
        Public Property Medis As String
    End Class
    ''' <summary>
    ''' One vehicle entry with its symbol image; unlike the marker class it is public.
    ''' </summary>
    Public Class Fahrzeuge
        Public Property Funkruf As String
        Public Property Typ As String
        Public Property Status As String
        Public Property bos As String
        Public Property Zeichen As Image
    End Class
    ''' <summary>
    ''' The fields follow the order of the Win32 MSG record, with the cursor point split into pt_x
    ''' and pt_y; a Structure keeps its fields in declaration order.
    ''' </summary>
    Private Structure MSG
        Public hwnd As IntPtr
        Public message As Integer
        Public wParam As IntPtr
        Public lParam As IntPtr
        Public time As Integer
        Public pt_x As Integer
        Public pt_y As Integer
    End Structure
    ''' <summary>
    ''' Opens the street directory seeded with the current street and town, then copies its result
    ''' back.
    ''' </summary>
    Sub straßenverzeichnis_aufrufen(autocomplete As Boolean)
        Dim Straßenverzeichnis As New Straßenverzeichnis
        Straßenverzeichnis.Straße = txtStraße.Text
        Straßenverzeichnis.Stadt = txtOrt.Text
        ' And binds tighter than Or, and neither short-circuits, so Check_Autovervollständigung is
        ' called in both modes; the dialog is skipped only when autocomplete is requested and that
        ' check returns True.
        If autocomplete = True And Straßenverzeichnis.Check_Autovervollständigung = False Or autocomplete = False Then
            Straßenverzeichnis.ShowDialog(Me)
        End If
        ' Values are copied back only when both are non-empty, so an empty result leaves the text
        ' boxes as typed.
        If Straßenverzeichnis.Stadt <> "" And Straßenverzeichnis.Straße <> "" Then
            txtOrt.Text = Straßenverzeichnis.Stadt
            txtStraße.Text = Straßenverzeichnis.Straße
        End If
        ' The directory object is created per call and disposed here after its values are read.
        Straßenverzeichnis.Dispose()
    End Sub




    ''' <summary>
    ''' Only the last trk among the root's children and, inside it, the last trkseg are read,
    ''' because each loop overwrites the list; their trkpt elements become one line.
    ''' </summary>
    Private Sub GPS_auslesen(Gerät As String, Pfad As String)
        Dim doc As XmlDocument = New XmlDocument()
        doc.Load(Pfad)
        Dim root As XmlElement = doc.DocumentElement
        Dim nodeList As XmlNodeList = Nothing
        Dim nodeList2 As XmlNodeList = Nothing
        Dim nodeList3 As XmlNodeList = Nothing
        nodeList = root.ChildNodes

        Dim str As String = Nothing

        For Each xn1 As XmlNode In nodeList
            If xn1.Name = "trk" Then
                nodeList2 = xn1.ChildNodes
            End If
        Next
        For Each xn1 As XmlNode In nodeList2
            If xn1.Name = "trkseg" Then
                nodeList3 = xn1.ChildNodes
            End If
        Next


        Dim lati() As Double
        Dim longi() As Double
        ' Each array starts with one slot, and each point adds a slot and fills the one before it,
        ' so the top slot stays an unused zero. After three points the upper bound is 3 with slots
        ' 0 to 2 filled, which is why the insert loop stops at GetUpperBound - 1.
        ReDim lati(0)
        ReDim longi(0)

        For Each xn As XmlNode In nodeList3

            If xn.Name = "trkpt" Then
                str = xn.OuterXml
            End If
            Dim newTEST As Integer = 1
            Dim lat As String = Nothing
            Dim lon As String = Nothing
            Dim lat2 As Double = Nothing
            Dim lon2 As Double = Nothing
            Dim time As Date = Nothing
            ' Finds "lat=" in OuterXml and keeps everything from L+5, which skips the four
            ' characters and the opening quote; stringToDouble later cuts at the closing quote.
            ' For lat="52.5" lon="13.4" this gives 52.5" lon="13.4"> and then 52.5. A later match
            ' overwrites an earlier one.
            For L As Integer = 1 To Len(str)
                If Mid(str, L, 4) = "lat=" Then
                    newTEST = L + 5
                    lat = Mid(str, newTEST)
                End If
            Next

            For L As Integer = 1 To Len(str)
                If Mid(str, L, 4) = "lon=" Then
                    newTEST = L + 5
                    lon = Mid(str, newTEST)
                End If
            Next
            ReDim Preserve lati(lati.GetUpperBound(0) + 1)
            lati(lati.GetUpperBound(0) - 1) = stringToDouble(lat)
            ReDim Preserve longi(longi.GetUpperBound(0) + 1)
            longi(longi.GetUpperBound(0) - 1) = stringToDouble(lon)
        Next
        Dim iaa As Integer = 0
        ' The new track gets max(Polygon_ID)+1, and an empty table makes max return NULL, so
        ' numbering starts at 0. ExecuteScalar runs once for the NULL test and again for the
        ' value.
        cmd.CommandText = "select max(Polygon_ID) from " & Einsatz_aktuell & "_tblTaktZeichen"
        con.Open()
        If Not IsDBNull(cmd.ExecuteScalar) Then
            iaa = CInt(cmd.ExecuteScalar()) + 1
        Else
            iaa = 0
        End If
        Dim iaa2 As Integer = 0
        ' Point IDs continue from max(ID)+1, so point i gets ID iaa2+i.
        cmd.CommandText = "select max(ID) from " & Einsatz_aktuell & "_tblTaktZeichen"
        If Not IsDBNull(cmd.ExecuteScalar) Then
            iaa2 = CInt(cmd.ExecuteScalar()) + 1
        Else
            iaa2 = 0
        End If
        con.Close()
        con.Close()
        con.Open()
        ' Every point row shares one Polygon_ID and is typed 'Linie' with the name 'GPSTRACKER'
        ' and fixed color strings; coordinates are written as text through ToString.
        For i = 0 To lati.GetUpperBound(0) - 1
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_tblTaktZeichen (ID, Polygon_ID, lat, lng , Typ , Name, Forecolor, Backcolor) values ('" & (iaa2 + i).ToString & "','" & iaa.ToString & "', '" & lati(i).ToString & "', '" & longi(i).ToString & "', 'Linie', 'GPSTRACKER','3$-16777216','0')"
            cmd.ExecuteNonQuery()
        Next
        con.Close()
        load_Linien()
    End Sub
    ''' <summary>
    ''' For 8.25" lon="… the scan stops at the quote and returns 8.25; a comma text such as 8,25 is
    ''' turned into 8.25 before Val reads it.
    ''' </summary>
    Public Function stringToDouble(ByVal StrText As String) As Double
        Dim outText As Double = 0.0
        For i As Integer = 0 To Len(StrText) - 1
            ' Only the leading run of digits, commas and points is kept.
            If Not IsNumeric(Mid(StrText, i + 1, 1)) And Not Mid(StrText, i + 1, 1) = "," And Not Mid(StrText, i + 1, 1) = "." Then
                StrText = Mid(StrText, 1, i)
                Exit For
            End If
        Next

        ' GPX writes a decimal point; Val reads it whatever the culture.
        outText = Val(StrText.Replace(",", "."))

        Return outText
    End Function

    ''' <summary>
    ''' Maps the displayed item text to a provider; text that matches no Case leaves the current
    ''' provider in place.
    ''' </summary>
    Private Sub cboMapStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMapStyle.SelectedIndexChanged

        Select Case cboMapStyle.SelectedItem.ToString
            Case "OpenStreetMap"
                Lagekarte_map.MapProvider = GMapProviders.OpenStreetMap
                GMapProviders.OpenStreetMap.YoursClientName = "Einstatzstellenverwaltung"
            Case "OpenSeaMap"
                Lagekarte_map.MapProvider = GMapProviders.OpenSeaMapHybrid
            Case "Google"
                Lagekarte_map.MapProvider = GMapProviders.GoogleMap
            Case "Bing"
                Lagekarte_map.MapProvider = GMapProviders.BingMap
            Case "Bing (Hybrid)"
                Lagekarte_map.MapProvider = GMapProviders.BingHybridMap
            Case "OpenTopoMap"
                Lagekarte_map.MapProvider = Maps.OpenTopoMap
            Case "BaseMap DE"
                Lagekarte_map.MapProvider = Maps.BaseMap_DE
            Case "BaseMap DE S/W"
                Lagekarte_map.MapProvider = Maps.BaseMap_DE_BW
        End Select
    End Sub

End Class
