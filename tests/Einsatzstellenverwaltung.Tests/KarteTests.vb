Imports System.Reflection
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>The situation map, objects, rescue cards, streets, geocoding (jobs MAP-01 … MAP-44).</summary>
Public Class KarteTests
    Inherits Umgebung

    ''' <summary>
    ''' What the start leaves behind: the settings file, the database brought up to date and
    ''' incident 1 made through Create_Einsatz and chosen.
    ''' </summary>
    Private Sub Einsatz_1()
        Verbinden()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
    End Sub

    Private Function Karte_öffnen() As karte
        Einsatz_1()
        Return Karte_zeigen()
    End Function

    ''' <summary>The map tab as set_fenster makes it (get_lagekarte), in a window of its own.</summary>
    Private Function Karte_zeigen() As karte
        Dim f As New Form With {.Size = New Size(1200, 800)}
        Dim k As karte = Programm.Forms.Funkruf.get_lagekarte()
        f.Controls.Add(k)
        f.Show()
        Application.DoEvents()
        Return k
    End Function

    ''' <summary>A private layer of the map tab (karte.2.vb), e.g. "overlayEinsätze".</summary>
    Private Shared Function Ebene(k As karte, Name As String) As GMapOverlay
        Return GetType(karte).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(k)
    End Function

    ''' <summary>
    ''' MAP-01: hydrants and objects at load; a refresh draws every incident of the list by its
    ''' kind at its stored coordinate (German decimals), each with its damage account.
    ''' </summary>
    <Fact>
    Public Sub Lagebild_zeigt_Einsätze_Hydranten_und_Objekte()
        Einsatz_1()
        Wert("INSERT INTO Hydranten (lat, lng, Typ, Durchmesser) VALUES ('50,11', '8,68', 'Überflurhydrant', 'DN 100')")
        Wert("INSERT INTO Objektverzeichnis (Objekt, lat, lng) VALUES ('Schule', '50,12', '8,69')")
        Wert("INSERT INTO Objektverzeichnis (Objekt) VALUES ('ohne Koordinate')")
        Dim k As karte = Karte_zeigen()
        Wert("UPDATE [1_Einsatz] SET Lat = '50,1', Lng = '8,6', Einsatzart = 'Einsatz', Priorität = 'hoch', Status = 'offen' WHERE ENR = 0")
        Dim n As Integer = 1
        For Each Art In {"Bereitstellungsraum", "Behandlungsplatz", "Betreuungsstelle", "Sucheinsatz", "Transportauftrag"}
            Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Lat, Lng, Einsatzart, Status, Fahrzeuge) VALUES (" & n & ", 'Weg " & n & "', 'Musterstadt', '50," & n & "', '8," & n & "', '" & Art & "', 'offen', 'HLF 1,RTW 2')")
            n += 1
        Next
        Wert("INSERT INTO [1_Patientendokumentation] (ENR, Sichtung, Ende) VALUES ('2', 'I   | akute, vitale Bedrohung   |  rot', '')")
        k.btnKarteNeuLaden.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal(1, Ebene(k, "overlayHydranten").Markers.Count)
        Assert.Equal({"Schule"}, Ebene(k, "overlayObjekte").Markers.Select(Function(m) m.ToolTipText))
        Dim Einsätze = Ebene(k, "overlayEinsätze").Markers
        Assert.Equal({"Marker", "Bereitstellungsraum", "Behandlungsplatz", "Betreuungsstelle", "Sucheinsatz"}, Einsätze.Select(Function(m) m.GetType().Name))
        Assert.Equal(New PointLatLng(50.1, 8.6), Einsätze(0).Position)
        Assert.Contains("HLF 1" & vbCrLf & "RTW 2", Einsätze(1).ToolTipText)
        Assert.Contains("Rot: 1", Einsätze(2).ToolTipText)
        Assert.Equal({"0", "1", "2", "3", "4"}, k.Schadenskonto_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
        Assert.Equal(5, Ebene(k, "overlaySchadenskonten").Markers.Count)
    End Sub

    ''' <summary>A click of this button on the control at x/y, as the mouse gives it (down, up, click).</summary>
    Private Shared Sub Maus(c As Control, Knopf As MouseButtons, x As Integer, y As Integer)
        For Each Ereignis In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            c.GetType().GetMethod(Ereignis, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(Knopf, 1, x, y, 0)})
        Next
    End Sub

    ''' <summary>MAP-02: the update button (no server connection) refreshes this station's map: a new incident appears.</summary>
    <Fact>
    Public Sub Lagekarte_Update_an_alle_lädt_die_Karte_neu()
        Dim k As karte = Karte_öffnen()
        Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Lat, Lng, Einsatzart, Status) VALUES (1, 'Weg 1', 'Musterstadt', '50,1', '8,6', 'Einsatz', 'offen')")
        Assert.DoesNotContain(Ebene(k, "overlayEinsätze").Markers, Function(m) m.Tag = "1")
        k.aktualisieren_BTN.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal(New PointLatLng(50.1, 8.6), Ebene(k, "overlayEinsätze").Markers.Single(Function(m) m.Tag = "1").Position)
    End Sub

    ''' <summary>MAP-03: home offline flies to the coordinates from Konfiguration (written as Kartelat/Kartelng); without them the code's hint.</summary>
    <Fact>
    Public Sub Startposition_anfliegen()
        Dim k As karte = Karte_öffnen()
        k.btn_home.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "Kein Startpunkt hinterlegt"))
        XML_Verarbeitung.XML_Speichern("Kartelat", "50,2")
        XML_Verarbeitung.XML_Speichern("Kartelng", "8,7")
        k.btn_home.PerformClick()
        Assert.Equal(New PointLatLng(50.2, 8.7), k.Lagekarte_map.Position)
        Assert.Equal(17.0, k.Lagekarte_map.Zoom)
    End Sub

    ''' <summary>MAP-04 (offline): the street and town boxes are read as latitude and longitude; a cross marks the place. Without a town, the code's hint.</summary>
    <Fact>
    Public Sub Adresse_anfliegen_offline()
        Dim k As karte = Karte_öffnen()
        k.txtStraße.Text = "50.3"
        k.btnGeheZu.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "Sie müssen einen Ort eingeben!"))
        k.txtOrt.Text = "8.4"
        k.btnGeheZu.PerformClick()
        Assert.Equal(New PointLatLng(50.3, 8.4), k.Lagekarte_map.Position)
        Assert.Equal(New PointLatLng(50.3, 8.4), Ebene(k, "overlayUTM").Markers.Single().Position)
        Assert.Equal("", k.txtOrt.Text)
    End Sub

    ''' <summary>MAP-05: a typed coordinate in each format reaches the same place (50° N, 9° E on the meridian of zone 32); an incomplete one gets the hint.</summary>
    <Fact>
    Public Sub Koordinate_in_jedem_Format_anfliegen()
        Dim k As karte = Karte_öffnen()
        k.Koordinaten_BTN.Checked = True
        Dim Ziel = Sub(Format As Integer, Eingaben As Dictionary(Of MaskedTextBox, String))
                       k.CB_Koordinaten.SelectedIndex = Format
                       For Each e In Eingaben
                           e.Key.Text = e.Value
                       Next
                       k.Lagekarte_map.Position = New PointLatLng(0, 0)
                       k.btnUTM2GPS.PerformClick()
                       Dim p As PointLatLng = k.Lagekarte_map.Position
                       Assert.True(Math.Abs(p.Lat - 50) < 0.00001 And Math.Abs(p.Lng - 9) < 0.00001, k.CB_Koordinaten.Text & ": " & p.Lat & " " & p.Lng)
                   End Sub
        Ziel(0, New Dictionary(Of MaskedTextBox, String) From {{k.MTB_DDD_DN, "5000000"}, {k.MTB_DDD_DE, "00900000"}})
        Ziel(1, New Dictionary(Of MaskedTextBox, String) From {{k.MTB_DMM_DN, "49"}, {k.MTB_DMM_MN, "60000"}, {k.MTB_DMM_DE, "008"}, {k.MTB_DMM_ME, "60000"}})
        Ziel(2, New Dictionary(Of MaskedTextBox, String) From {{k.MTB_DMS_DN, "49"}, {k.MTB_DMS_MN, "59"}, {k.MTB_DMS_SN, "6000"}, {k.MTB_DMS_DE, "008"}, {k.MTB_DMS_ME, "59"}, {k.MTB_DMS_SE, "6000"}})
        Ziel(3, New Dictionary(Of MaskedTextBox, String) From {{k.MTB_UTM_ZONE, "32U"}, {k.MTB_UTM_EAST, "500000"}, {k.MTB_UTM_NORTH, "5538631"}})
        k.txt_MGRS_Ostwert.Text = "00000"
        k.txt_MGRS_Nordwert.Text = "38631"
        Ziel(4, New Dictionary(Of MaskedTextBox, String) From {{k.txt_MGRS_Zone, "32UNA"}})
        Assert.Single(Ebene(k, "overlayUTM").Markers)
        k.CB_Koordinaten.SelectedIndex = 3
        k.MTB_UTM_EAST.Text = ""
        k.btnUTM2GPS.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "Eingaben überprüfen!"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAP-06: moving the mouse over the map shows the position under it in degrees, UTM and MGRS.</summary>
    <Fact>
    Public Sub Mausposition_in_der_Statuszeile()
        Dim k As karte = Karte_öffnen()
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        Dim m = k.Lagekarte_map
        m.GetType().GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {New MouseEventArgs(MouseButtons.None, 0, m.Width \ 2, m.Height \ 2, 0)})
        Assert.StartsWith("Latitude: 50,0000", k.stPos.Text)
        Assert.Contains("Longitude: 09,0000", k.stPos.Text)
        Assert.Contains("| UTM: 32U E: 5000", k.stPos.Text)
        Assert.Contains("| MGRS: 32U NA ", k.stPos.Text)
    End Sub

    ''' <summary>
    ''' MAP-07, MAP-23: the text-marker form waits for a coordinate; a right click on the map in
    ''' pick mode hands it over (X18); the new marker is stored and shown as a pin after a refresh.
    ''' </summary>
    <Fact>
    Public Sub Koordinate_aus_der_Karte_für_einen_Textmarker()
        Dim k As karte = Karte_öffnen()
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        k.BTN_Marker.PerformClick()
        Dim t As textmarker = Programm.Forms.textmarker
        t.AufKoordinateWartenToolStripMenuItem.PerformClick()
        Assert.Equal("warte auf Koordinate", t.txtlat.Text)
        k.Koordinate_BTN.Checked = True
        Maus(k.Lagekarte_map, MouseButtons.Right, k.Lagekarte_map.Width \ 2, k.Lagekarte_map.Height \ 2)
        Assert.False(k.Koordinate_BTN.Checked)
        Assert.Equal("50,00000", t.txtlat.Text)
        Assert.Equal("09,00000", t.txtlng.Text)
        t.Neu_BTN.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Marker"))
        t.Name_TXT.Text = "Sammelplatz"
        t.txtlat.Text = "50,1"
        t.txtlng.Text = "8,6"
        t.Neu_BTN.PerformClick()
        Assert.Equal("Sammelplatz", Wert("SELECT Name FROM Marker WHERE lat = '50,1'"))
        Assert.Equal(1, t.dgvMarker.Rows.Count)
        k.btnKarteNeuLaden.PerformClick()
        Assert.Equal(New PointLatLng(50.1, 8.6), Ebene(k, "overlayMarker").Markers.Single().Position)
        Assert.Empty(Ausnahmen)
    End Sub
End Class
