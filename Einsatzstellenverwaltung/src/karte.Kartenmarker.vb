' Loads the current incident's data and several reference tables from the database into GMap
' overlays on the Lagekarte_map control, and moves the map to stored or geocoded places.
' KarteAktualisieren is the main refresh: it buffers incident rows, resolves each position from
' stored coordinates or by geocoding, builds a damage-account marker and grid row plus a
' type-specific marker and tooltip, then redraws tactical symbols and shapes. Hydranten_load,
' objekte_load and takt_zeichen_aktualisieren each fill one overlay from one table. All of them
' share the class's connection, command, reader and the reusable point field, so every query
' closes its reader before the next one runs. Haupteinsatz_anfliegen, GoHome and anfliegen only
' reposition the map.
Imports ESV1.Core.Model
Imports ESV1.Core.Pin
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing
Imports System.Data.OleDb
Imports System.IO


Partial Public Class karte
    Inherits System.Windows.Forms.UserControl

#Region "Einsatz"

    ''' <summary>
    ''' Incident rows are copied into liste1 and the reader is closed before any marker is built, so
    ''' the later per-incident queries and geocoding run with no reader open on the shared
    ''' connection.
    ''' </summary>
    Public Sub KarteAktualisieren()


        db_connection()


        Dim liste1 As New List(Of Karte_marker)

        'Einsatz aus Einsatztabelle 

        If Not tblIsEmpty(Einsatz_aktuell & "_Einsatz") Then


            ' Closing first lets Open succeed whether an earlier caller left the connection open
            ' or closed, because Close on a closed OleDbConnection does nothing.
            con.Close()
            con.Open()
            Dim marker As Karte_marker

            ' Sorting by ENR adds markers and Schadenskonto_DGV rows in ascending incident number;
            ' the row with ENR 0 is the one Haupteinsatz_anfliegen moves the map to.
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
            reader = cmd.ExecuteReader
            While reader.Read
                marker = New Karte_marker
                ' Every column is read through ToString, so a DBNull value becomes an empty
                ' string; the coordinate and address tests below treat "" as "not set".
                marker.lat = reader("lat").ToString
                marker.lng = reader("lng").ToString
                marker.straße = reader("straße").ToString
                marker.ort = reader("ort").ToString
                marker.ENR = reader("ENR").ToString
                marker.Einsatzart = reader("Einsatzart").ToString
                marker.Fahrzeuge = reader("Fahrzeuge").ToString
                marker.Status = reader("Status").ToString
                marker.Aufgabe = reader("Aufgabe").ToString
                marker.Alarmstichwort = reader("Alarmstichwort").ToString
                marker.Priorität = reader("Priorität").ToString
                marker.Anfang = reader("Anfang").ToString
                marker.Ende = reader("Ende").ToString
                marker.PersonName = reader("PersonName").ToString
                marker.Geschlecht = reader("Geschlecht").ToString
                marker.PatAlter = reader("PatAlter").ToString
                marker.Suchgrund = reader("Suchgrund").ToString
                marker.Anzahlvermisste = reader("Anzahlvermisste").ToString
                marker.Medis = reader("Medis").ToString
                liste1.Add(marker)

            End While
            reader.Close()
            con.Close()

        End If

        'Marker 
        If chk_Marker.Checked = True Then
            ' The free markers are reloaded only while chk_Marker is checked and the Marker table
            ' has rows; otherwise overlayMarker is left exactly as it was.
            If Not tblIsEmpty("Marker") Then

                overlayMarker.Markers.Clear()
                con.Close()
                con.Open()

                cmd.CommandText = "select * from Marker"
                reader = cmd.ExecuteReader
                While reader.Read
                    Dim marker As GMap.NET.WindowsForms.GMapMarker
                    ' The shared point field is overwritten for every row and then passed to the
                    ' marker constructor.
                    point.Lat = reader("lat")
                    point.Lng = reader("lng")
                    marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(point, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.blue_pushpin)
                    ' The tooltip shows the name, then a blank line (CR LF twice), then the
                    ' description.
                    marker.ToolTipText = reader("Name").ToString & Chr(13) + Chr(10) + Chr(13) + Chr(10) & reader("Beschreibung").ToString
                    marker.ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
                    overlayMarker.Markers.Add(marker)

                End While
                reader.Close()
                con.Close()
            End If
        End If



        ' Schadenskonto 

        ' These are cleared on every refresh, so with an empty incident table no previous
        ' markers or grid rows stay.
        overlaySchadenskonten.Markers.Clear()
        ' With an empty incident table liste1 stays empty, so clearing here removes every
        ' damage-account marker and grid row from earlier refreshes.
        Schadenskonto_DGV.Rows.Clear()

        ' Incident markers are rebuilt from scratch on every call; the loop below adds them again
        ' only for incidents that can be located.
        overlayEinsätze.Markers.Clear()

        If liste1.Count > 0 Then

            For Each i1 As Karte_marker In liste1


                Dim aktuellerPunkt As New PointLatLng
                ' Resetting to the default empty point means the position stays empty when
                ' geocoding fails, when the machine is offline, or when neither coordinates nor an
                ' address exist; the IsEmpty checks below then skip the incident.
                aktuellerPunkt = Nothing


                ' Einsatzort umrechnen sofern keine Koordinaten hinterlegt sind

                If (i1.lat = "" Or i1.lng = "") And i1.straße <> "" And i1.ort <> "" Then
                    If Netzwerk.internet(False) = True Then
                        Dim result = Geocoding.Geocode($"{i1.straße} {i1.ort}", $"{i1.ENR}")
                        If result.HasValue Then
                            aktuellerPunkt = result.Value
                        End If
                    End If

                ElseIf (i1.lat = "" Or i1.lng = "") And (i1.straße = "" Or i1.ort = "") Then
                    ' A missing coordinate together with a missing street or town cannot be
                    ' resolved, so the user is told and the incident gets no marker.
                    MsgBox($"Einsatz {i1.ENR} kann nicht lokalisiert werden!")
                ElseIf i1.lat <> "" And i1.lng <> "" Then
                    ' The two strings are converted to Double implicitly by Visual Basic under the
                    ' current culture.
                    aktuellerPunkt = New PointLatLng(i1.lat, i1.lng)

                End If

                ' Marker setzen und in Schadenskonto DGV eintragen
                If aktuellerPunkt.IsEmpty = False And i1.Einsatzart <> "Transportauftrag" Then


                    Dim markerSchaden As New EigeneMarker.Schadenskonto(aktuellerPunkt, i1.ENR, 90.0F)
                    markerSchaden.Tag = i1.ENR
                    markerSchaden.ToolTipText = $"Schadenskonto {i1.ENR}"
                    markerSchaden.ToolTipMode = MarkerTooltipMode.Never
                    overlaySchadenskonten.Markers.Add(markerSchaden)
                    Schadenskonto_DGV.Rows.Add(i1.ENR)

                End If

                ' Incidents without a position have already been handled above and get no incident
                ' marker.
                If aktuellerPunkt.IsEmpty Then Continue For

                ' text1 is declared for each incident and is set only in the finished-status
                ' branch of the Einsatz case. In the other cases it is still Nothing, and
                ' concatenating Nothing adds an empty string.
                Dim text1 As String = Nothing

                ' An Einsatzart that matches none of the cases below, such as Transportauftrag,
                ' gets no marker on overlayEinsätze.
                Select Case i1.Einsatzart

                    Case "Einsatz"

                        ' The fill colour comes from the priority and the border colour from the
                        ' status. For example, priority "hoch" with status "läuft" gives a red
                        ' fill and a LawnGreen border. Status "abgeschlossen" turns both gray
                        ' whatever the priority and appends the end time.
                        Dim farbe_rand As Color = System.Drawing.Color.Green
                        Dim farbe_füllung As Color = System.Drawing.Color.Green
                        Dim farbe_schrift As Color = System.Drawing.Color.Black
                        Dim Bemerkung As String = Nothing

                        Select Case i1.Priorität

                            Case "hoch"
                                farbe_füllung = System.Drawing.Color.Red
                            Case "mittel"
                                farbe_füllung = System.Drawing.Color.Yellow
                            Case "niedrig"
                                farbe_füllung = System.Drawing.Color.LawnGreen

                        End Select

                        Select Case i1.Status

                            Case "offen"
                                farbe_rand = System.Drawing.Color.Yellow
                            Case "läuft"
                                farbe_rand = System.Drawing.Color.LawnGreen
                            Case "abgeschlossen"
                                farbe_rand = System.Drawing.Color.Gray
                                farbe_füllung = System.Drawing.Color.Gray
                                text1 = Chr(13) + Chr(10) & "Ende: " & i1.Ende

                        End Select


                        ' Finished incidents are recognised by their gray border, and only the
                        ' "abgeschlossen" branch sets gray. For unfinished incidents with no
                        ' vehicles, a warning is added and the text turns red.
                        If i1.Fahrzeuge = "" And farbe_rand <> System.Drawing.Color.Gray Then
                            Bemerkung = Chr(13) + Chr(10) + Chr(13) + Chr(10) & "ACHTUNG: Kein Fahrzeug zugeordnet !!"
                            farbe_schrift = System.Drawing.Color.Red

                        Else
                            farbe_schrift = System.Drawing.Color.Black


                        End If


                        Dim text As String = "Einsatznummer: " & i1.ENR & Chr(13) + Chr(10) &
                                             "Einsatzort: " & i1.straße & " ,  " & i1.ort & Chr(13) + Chr(10) &
                                             "Alarmstichwort: " & i1.Alarmstichwort & Chr(13) + Chr(10) &
                                             "Auftrag: " & i1.Aufgabe & Chr(13) + Chr(10) &
                                             "Status: " & i1.Status & Chr(13) + Chr(10) &
                                             "Priorität: " & i1.Priorität & Chr(13) + Chr(10) &
                                             "Anfang: " & i1.Anfang & text1 & Bemerkung


                        Dim mymarker As New EigeneMarker.Marker(aktuellerPunkt, farbe_schrift, farbe_rand, farbe_füllung)
                        mymarker.ToolTipText = text
                        ' The tooltip background matches the status-dependent border colour.
                        mymarker.ToolTip.Fill = New SolidBrush(farbe_rand)
                        mymarker.ToolTip.Foreground = Brushes.Black
                        mymarker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                        mymarker.Tag = i1.ENR
                        overlayEinsätze.Markers.Add(mymarker)


                    Case "Bereitstellungsraum"

                        ' The status is passed to the staging-area marker's constructor.
                        Dim mymarker As New EigeneMarker.Bereitstellungsraum(aktuellerPunkt, "Bereitstellungsraum", i1.Status)

                        Dim test As String = Nothing
                        Dim text As String = i1.Fahrzeuge
                        Dim sp1 As Integer = 1
                        Dim lg1 As Integer = Len(text)
                        Dim i4 As Integer

                        ' Splits the comma-separated vehicle list into one line per vehicle using
                        ' 1-based Mid. With "HLF 1,RTW 2", i4 = 6 finds the comma, "HLF 1" is
                        ' emitted and sp1 becomes 7. After the loop, Mid(text, 7) adds "RTW 2".
                        ' Spaces after a comma are kept.
                        For i4 = 1 To lg1
                            If Mid(text, i4, 1) = "," Then
                                test = test & Mid(text, sp1, i4 - sp1) & Chr(13) + Chr(10)
                                sp1 = i4 + 1
                            End If
                        Next

                        ' Adds the text after the last comma, or the whole text when there is no
                        ' comma. An empty vehicle list yields only a line break.
                        test = test & Mid(text, sp1) & Chr(13) + Chr(10)



                        mymarker.Tag = i1.ENR

                        mymarker.ToolTipText = "Bereitstellungsraum: " & i1.straße & " ,  " & i1.ort &
                                               Chr(13) + Chr(10) & "Status: " & i1.Status &
                                               Chr(13) + Chr(10) & "--------------------" &
                                               Chr(13) + Chr(10) & test &
                                               "--------------------" &
                                               Chr(13) + Chr(10) & "Anfang: " & i1.Anfang &
                                                text1

                        mymarker.ToolTip.Fill = Brushes.Beige
                        mymarker.ToolTip.Foreground = Brushes.Black
                        mymarker.ToolTipMode = MarkerTooltipMode.OnMouseOver

                        overlayEinsätze.Markers.Add(mymarker)

                    Case "Behandlungsplatz"


                        Dim mymarker As New EigeneMarker.Behandlungsplatz(aktuellerPunkt, "Behandlungsplatz")


                        mymarker.Tag = i1.ENR

                        ' The counts are fetched per treatment area by its ENR and come back as
                        ' strings.
                        Dim Triage_rot As String = Patienten_Triage("rot", mymarker.Tag.ToString)
                        Dim Triage_gelb As String = Patienten_Triage("gelb", mymarker.Tag.ToString)
                        Dim Triage_grün As String = Patienten_Triage("grün", mymarker.Tag.ToString)
                        Dim Triage_blau As String = Patienten_Triage("blau", mymarker.Tag.ToString)
                        Dim Gesamt As String = Patienten_Gesamt(mymarker.Tag.ToString)
                        ' Patients on site = total minus the figure from Patienten_VorOrt; for
                        ' example, "12" and "5" give "7". CInt throws if either string is not
                        ' numeric.
                        Dim vor_ort As String = (CInt(Gesamt) - CInt(Patienten_VorOrt(mymarker.Tag.ToString))).ToString

                        Dim status_all = "Pat gesamt: " & Gesamt.ToString & Chr(13) + Chr(10) &
                                        "Pat vor Ort: " & vor_ort.ToString & Chr(13) + Chr(10) &
                                         "Rot: " & Triage_rot.ToString & Chr(13) + Chr(10) &
                                         "Gelb: " & Triage_gelb.ToString & Chr(13) + Chr(10) &
                                         "Grün:" & Triage_grün.ToString & Chr(13) + Chr(10) &
                                         "Blau: " & Triage_blau.ToString & Chr(13) + Chr(10)

                        mymarker.ToolTipText = "Behandlungsplatz: " & i1.straße & " ,  " & i1.ort &
                                       Chr(13) + Chr(10) & "Status: " & i1.Status &
                                        Chr(13) + Chr(10) & "--------------------" &
                                        Chr(13) + Chr(10) & status_all &
                                       "--------------------" &
                                       Chr(13) + Chr(10) & "Anfang: " & i1.Anfang &
                                       text1
                        mymarker.ToolTip.Fill = Brushes.Wheat
                        mymarker.ToolTip.Foreground = Brushes.Black
                        mymarker.ToolTipMode = MarkerTooltipMode.OnMouseOver

                        overlayEinsätze.Markers.Add(mymarker)

                    Case "Betreuungsstelle"


                        Dim mymarker As New EigeneMarker.Betreuungsstelle(aktuellerPunkt, "Behandlungsplatz")


                        mymarker.Tag = i1.ENR

                        Dim Gesamt As String = Betroffene_Gesamt(mymarker.Tag.ToString)
                        ' Affected persons on site are computed the same way as the patient figure
                        ' above, and CInt fails on non-numeric results in the same way.
                        Dim vor_ort As String = (CInt(Gesamt) - CInt(Betroffene_VorOrt(mymarker.Tag.ToString))).ToString

                        Dim Geschlecht_weiblich As String = Betroffene_Geschlecht_Statistik("männlich", mymarker.Tag.ToString)
                        Dim Geschlecht_männlich As String = Betroffene_Geschlecht_Statistik("weiblich", mymarker.Tag.ToString)
                        Dim Geschlecht_unbekannt As String = Betroffene_Geschlecht_Statistik("unbekannt", mymarker.Tag.ToString)



                        Dim status_all = "Betr. gesamt: " & Gesamt.ToString & Chr(13) + Chr(10) &
                                        "Betr. vor Ort: " & vor_ort.ToString & Chr(13) + Chr(10) &
                                         "Männlich: " & Geschlecht_weiblich.ToString & Chr(13) + Chr(10) &
                                         "Weiblich: " & Geschlecht_männlich.ToString & Chr(13) + Chr(10) &
                                         "Unbekannt:" & Geschlecht_unbekannt.ToString & Chr(13) + Chr(10)


                        mymarker.ToolTipText = "Betreuungsstelle: " & i1.straße & " ,  " & i1.ort &
                                               Chr(13) + Chr(10) & "Status: " & i1.Status &
                                        Chr(13) + Chr(10) & "--------------------" &
                                        Chr(13) + Chr(10) & status_all &
                                        "--------------------" &
                                               Chr(13) + Chr(10) & "Anfang: " & i1.Anfang &
                                                text1

                        mymarker.ToolTip.Fill = Brushes.Wheat
                        mymarker.ToolTip.Foreground = Brushes.Black
                        mymarker.ToolTipMode = MarkerTooltipMode.OnMouseOver


                        overlayEinsätze.Markers.Add(mymarker)


                    Case "Sucheinsatz"


                        Dim mymarker As New EigeneMarker.Sucheinsatz(aktuellerPunkt, "Sucheinsatz")
                        mymarker.Tag = i1.ENR

                        ' One parameter serves all three queries below: OleDb binds "?"
                        ' placeholders by position, and each query has exactly one. The name
                        ' "@ENR" is not used for matching. The parameter is cleared again at the
                        ' end so the shared cmd2 carries nothing into later calls.
                        cmd2.Parameters.Clear()
                        cmd2.Parameters.AddWithValue("@ENR", mymarker.Tag.ToString)

                        'Update Hundeführer
                        con2.Close()
                        con2.Open()

                        ' Total number of dog-team rows recorded for this search.
                        cmd2.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Hunde where ENR = ?"
                        Dim HF As String = cmd2.ExecuteScalar()
                        con2.Close()

                        'Update Hundeführer ABE
                        con2.Close()
                        con2.Open()
                        ' Counts teams with a non-empty Ende. Teams on site = total minus that
                        ' count; for example, 8 teams with 3 ended give 5.
                        cmd2.CommandText = "SELECT COUNT (Ende) FROM " & Einsatz_aktuell & "_Hunde where Ende <>  ''  and ENR = ?"

                        Dim HFeingesetzt As String = (CInt(HF) - CInt(cmd2.ExecuteScalar.ToString)).ToString

                        con2.Close()


                        'Update Hundstunden
                        con2.Close()
                        con2.Open()
                        ' Counts rows with a non-empty Personzeit for this ENR; the tooltip shows
                        ' this count as the third figure.
                        cmd2.CommandText = "SELECT COUNT (Personzeit) FROM " & Einsatz_aktuell & "_Hunde where Personzeit <> '' and ENR = ?"
                        Dim Hundstunden As String = cmd2.ExecuteScalar()
                        con2.Close()
                        cmd2.Parameters.Clear()


                        Dim status2 = "Teams gesamt: " & HF.ToString & Chr(13) + Chr(10) &
                                        "Teams vor Ort: " & HFeingesetzt.ToString & Chr(13) + Chr(10) &
                                         "gefundene Personen: " & Hundstunden & Chr(13) + Chr(10)

                        mymarker.ToolTipText = "Sucheinsatz: " & i1.straße & " ,  " & i1.ort &
                                       Chr(13) + Chr(10) & "Status: " & i1.Status &
                                        Chr(13) + Chr(10) & "--------------------" &
                                        Chr(13) + Chr(10) & "Name: " & i1.PersonName &
                                        Chr(13) + Chr(10) & "Geschlecht: " & i1.Geschlecht &
                                        Chr(13) + Chr(10) & "Alter: " & i1.PatAlter &
                                        Chr(13) + Chr(10) & "Suchgrund: " & i1.Suchgrund &
                                        Chr(13) + Chr(10) & "Anzahl vermisster: " & i1.Anzahlvermisste &
                                        Chr(13) + Chr(10) & "Medikamente / Vorerkrankungen:" & Chr(13) + Chr(10) & i1.Medis &
                                        Chr(13) + Chr(10) & "--------------------" &
                                       Chr(13) + Chr(10) & status2 &
                                       "--------------------" &
                                       Chr(13) + Chr(10) & "Anfang: " & i1.Anfang &
                                       text1
                        mymarker.ToolTip.Fill = Brushes.Wheat
                        mymarker.ToolTip.Foreground = Brushes.Black
                        mymarker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                        overlayEinsätze.Markers.Add(mymarker)


                End Select


            Next


        End If

        ' Taktische Zeichen löschen und neu hinzufügen 

        takt_zeichen_aktualisieren()

        ' The tactical symbols and the polygon, circle and line layers are reloaded after the
        ' incident markers on every refresh.
        load_Polygone()
        load_Kreise()
        load_Linien()


        FzgVorauswahl_PNL.Visible = False
        Vorauswahl()

        ' Redraws the control so the rebuilt overlays become visible.
        Lagekarte_map.Refresh()

    End Sub

#End Region

#Region "Hydranten & Treffpunkte"


    ''' <summary>
    ''' The checkbox is only made visible here, never hidden. con is opened without a preceding
    ''' Close, so the connection must be closed on entry.
    ''' </summary>
    Public Sub Hydranten_load()

        If Not tblIsEmpty("Hydranten") Then chkHydranten.Visible = True

        If Not tblIsEmpty("Hydranten") Then
            con.Open()

            cmd.CommandText = "select * from Hydranten"

            reader = cmd.ExecuteReader
            While reader.Read

                point.Lat = reader("lat").ToString
                point.Lng = reader("lng").ToString

                Dim beschr As String = ""

                ' Above-ground and underground hydrants are labelled with their diameter; every
                ' other type is labelled with its type name.
                Select Case reader("Typ").ToString
                    Case "Überflurhydrant", "Unterflurhydrant"
                        beschr = reader("Durchmesser").ToString
                    Case Else
                        beschr = reader("Typ").ToString
                End Select


                Dim marker As GMap.NET.WindowsForms.GMapMarker = New EigeneMarker.Hydrant(point, "", beschr)

                marker.ToolTipText = reader("Typ").ToString
                ' The tooltip starts with the type and adds diameter and remark lines only when
                ' those columns are non-empty.
                If reader("Durchmesser").ToString <> "" Then marker.ToolTipText += vbNewLine & "Durchmesser: " & reader("Durchmesser").ToString
                If reader("Beschreibung").ToString <> "" Then marker.ToolTipText += vbNewLine & "Bemerkung: " & reader("Beschreibung").ToString

                marker.ToolTipMode = MarkerTooltipMode.OnMouseOver

                ' Each hydrant marker gets its own Arial 12 font for the tooltip.
                Dim newFont As New Font("Arial", 12)
                marker.ToolTip.Font = newFont
                marker.ToolTip.Fill = Brushes.Blue
                marker.ToolTip.Foreground = Brushes.White

                overlayHydranten.Markers.Add(marker)

            End While
            reader.Close()
            con.Close()
        End If
    End Sub

#End Region

#Region "Objekte"

    ''' <summary>
    ''' Rows are loaded without an emptiness check, and rows missing either coordinate are skipped.
    ''' As in Hydranten_load, con is opened without a prior Close.
    ''' </summary>
    Public Sub objekte_load()

        con.Open()

        cmd.CommandText = "select * from Objektverzeichnis"
        reader = cmd.ExecuteReader

        While reader.Read
            If reader("lat").ToString <> "" And reader("lng").ToString <> "" Then

                point.Lat = reader("lat").ToString
                point.Lng = reader("lng").ToString

                Dim marker As New EigeneMarker.Marker(point, Color.Black, Color.SkyBlue, Color.SkyBlue)


                marker.ToolTipText = reader("Objekt").ToString
                marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                ' The object's ID is kept in Tag, so the marker can be matched back to its
                ' Objektverzeichnis row.
                marker.Tag = reader("ID").ToString

                Dim newFont As New Font("Arial", 12)
                marker.ToolTip.Font = newFont
                marker.ToolTip.Fill = Brushes.Green
                marker.ToolTip.Foreground = Brushes.White

                overlayObjekte.Markers.Add(marker)
            End If
        End While

        reader.Close()
        con.Close()
    End Sub

#End Region

#Region "Takte_zeichnen"

    ''' <summary>
    ''' Does nothing unless the zeichen folder exists under the start-up path. With the default ID
    ''' "%" the whole overlay is rebuilt. With a specific ID, only the first marker whose Tag equals
    ''' that ID is removed and the matching row is reloaded. An empty table clears the overlay.
    ''' Polygon, Kreis and Linie rows are excluded; the load_ methods handle those.
    ''' </summary>
    Public Sub takt_zeichen_aktualisieren(Optional ByVal ID As String = "%")

        If Directory.Exists(Application.StartupPath & "\zeichen") Then

            If Not tblIsEmpty(Einsatz_aktuell & "_tblTaktZeichen") Then
                If ID = "%" Then
                    overlayTaktZeichen.Markers.Clear()
                    cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where Typ <>'Polygon' and Typ <> 'Kreis' and Typ <>'Linie'"
                Else
                    ' The loop exits right after RemoveAt, so the index never runs past the
                    ' shortened collection and at most one marker is removed.
                    For t = 0 To overlayTaktZeichen.Markers.Count - 1
                        If overlayTaktZeichen.Markers(t).Tag.ToString = ID Then
                            overlayTaktZeichen.Markers.RemoveAt(t)
                            Exit For
                        End If
                    Next
                    ' Clearing before adding keeps the single "?" bound to this ID even if the
                    ' shared cmd still held parameters.
                    cmd.Parameters.Clear()
                    cmd.CommandText = "select * from " & Einsatz_aktuell & "_tblTaktZeichen where ID = ?"
                    cmd.Parameters.AddWithValue("@ID", ID)
                End If
                con.Close()
                ' tblTaktzeichen anzeigen
                con.Open()
                reader = cmd.ExecuteReader

                While reader.Read
                    point.Lat = reader("lat")
                    point.Lng = reader("lng")
                    ' The symbol image is loaded from Taktzeichen_path joined with the row's Bild
                    ' value.
                    Dim marker As GMap.NET.WindowsForms.GMapMarker = New EigeneMarker.Einheit(point, reader("Name"), Taktzeichen_path & reader("Bild"))
                    marker.Tag = reader("ID")
                    marker.ToolTipText = reader("Name")
                    marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    overlayTaktZeichen.Markers.Add(marker)
                End While

                reader.Close()
                con.Close()
                ' The parameter is cleared so the shared cmd does not pass a stale ID to the next
                ' query.
                cmd.Parameters.Clear()
            Else
                overlayTaktZeichen.Markers.Clear()
            End If
        End If
    End Sub

#End Region

#Region "Funktionen"


    ''' <summary>
    ''' Moves the map to the ENR 0 incident using its stored coordinates, or to the configured home
    ''' position when lat is empty. With no ENR 0 row nothing happens; with several rows, each one
    ''' moves the map and the last row wins.
    ''' </summary>
    Public Sub Haupteinsatz_anfliegen()
        con.Close()
        con.Open()

        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz where ENR = 0 "
        reader = cmd.ExecuteReader
        While reader.Read
            If reader("lat").ToString <> "" Then
                Funkruf.Karte_GeheZu_Koordinate(reader("lat").ToString, reader("lng").ToString)
            Else
                GoHome()
            End If
        End While
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Online, a stored "karte" address is geocoded with ", Germany" appended; a failed lookup
    ''' leaves the map unmoved. Without an address, and whenever offline, the stored
    ''' kartelat/kartelng pair is used. Online this path checks only kartelng, while offline both
    ''' values must be set, otherwise an info dialog appears.
    ''' </summary>
    Sub GoHome()
        With Lagekarte_map

            Dim Adresse As PointLatLng


            If Netzwerk.internet(False) = True Then
                If XML_Verarbeitung.XML_lesen("karte") <> "" Then
                    Dim ergebnis As PointLatLng? = Geocoding.Geocode(XML_Verarbeitung.XML_lesen("karte", False) & ", Germany", "")
                    If Not ergebnis.HasValue Then Exit Sub
                    Adresse = ergebnis.Value

                Else
                    If XML_Verarbeitung.XML_lesen("kartelng") <> "" Then
                        Adresse = New PointLatLng(XML_Verarbeitung.XML_lesen("kartelat", False).ToString, XML_Verarbeitung.XML_lesen("kartelng", False).ToString)
                    Else
                        Dim dlg As New Info_Dialog("Kein Startpunkt hinterlegt", Color.Black)
                        dlg.Show()
                        Exit Sub
                    End If
                End If
            Else
                If XML_Verarbeitung.XML_lesen("kartelat", False).ToString = "" Or XML_Verarbeitung.XML_lesen("kartelng", False).ToString = "" Then
                    Dim dlg As New Info_Dialog("Kein Startpunkt hinterlegt", Color.Black)
                    dlg.Show()
                    Exit Sub
                End If
                Adresse = New PointLatLng(XML_Verarbeitung.XML_lesen("kartelat", False).ToString, XML_Verarbeitung.XML_lesen("kartelng", False).ToString)
            End If

            .Position = Adresse

            ' Zoom is set through the Zoom_TB slider, not directly on the map.
            Zoom_TB.Value = 17

            .MarkersEnabled = True
            .VerticalScroll.Enabled = True
            .HorizontalScroll.Enabled = True

            .FromLatLngToLocal(.Position)

            ' The shared point field is set to the new map centre.
            point.Lat = .Position.Lat
            point.Lng = .Position.Lng

        End With
    End Sub
    ''' <summary>
    ''' A town is required. Online, street and town are geocoded. If that fails the position is not
    ''' changed, but the cross marker is still placed at the current centre. Offline, the two fields
    ''' are read as coordinates. Either way overlayUTM ends up with exactly one cross marker.
    ''' </summary>
    Public Sub anfliegen(ByVal straße As String, ByVal ort As String)

        If ort = "" Then
            Dim dlg As New Info_Dialog("Sie müssen einen Ort eingeben!", Color.Red)
            dlg.Show()
            Exit Sub
        End If
        If straße <> "" And ort = "" Then
            Dim dlg As New Info_Dialog("Sie müssen einen Ort zure Straße eingeben", Color.Red)
            dlg.Show()
            Exit Sub
        End If
        With Lagekarte_map
            If Netzwerk.internet(False) = True Then

                Dim dlg As PointLatLng? = Geocoding.Geocode(straße & " " & ort, "")
                If dlg.HasValue Then
                    .Position = dlg.Value
                End If

            Else
                ' Offline there is no geocoding, so the two text fields are read as latitude
                ' (straße) and longitude (ort). "." is swapped for the current culture's decimal
                ' separator, so "50.1" becomes "50,1" under a German culture before the conversion
                ' to Double.
                .Position = New PointLatLng(straße.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ort.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            End If

            Zoom_TB.Value = 17

            .FromLatLngToLocal(.Position)

            point.Lat = .Position.Lat
            point.Lng = .Position.Lng

            Dim myMarker As GMap.NET.WindowsForms.GMapMarker
            ' The cross is placed at point, which now holds the map centre.
            myMarker = New GMap.NET.WindowsForms.Markers.GMarkerCross(point)

            overlayUTM.Markers.Clear()
            overlayUTM.Markers.Add(myMarker)

        End With

        ' The input fields are cleared only once the validation above has passed; an early Exit
        ' Sub leaves them as entered.
        txtOrt.Text = ""
        txtStraße.Text = ""

    End Sub


#End Region

End Class
