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
        Return Modul(Programm.Forms.Funkruf.get_lagekarte())
    End Function

    ''' <summary>A private layer of the map tab (karte.Konstruktor.vb), e.g. "overlayEinsätze".</summary>
    Private Shared Function Ebene(k As karte, Name As String) As GMapOverlay
        Return GetType(karte).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(k)
    End Function

    ''' <summary>
    ''' MAP-01, MAP-02: hydrants and objects at load; a refresh draws every incident of the list by
    ''' its kind at its stored coordinate (German decimals), each with its damage account; the
    ''' update to all stations (no server connection) refreshes this station's map.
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
        Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Lat, Lng, Einsatzart, Status) VALUES (7, 'Weg 7', 'Musterstadt', '50,7', '8,7', 'Einsatz', 'offen')")
        k.aktualisieren_BTN.PerformClick()
        Assert.Equal(New PointLatLng(50.7, 8.7), Ebene(k, "overlayEinsätze").Markers.Single(Function(m) m.Tag = "7").Position)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>A click of this button on the control at x/y, as the mouse gives it (down, up, click).</summary>
    Private Shared Sub Maus(c As Control, Knopf As MouseButtons, x As Integer, y As Integer)
        Klicken(c, New Rectangle(x, y, 0, 0), Knopf)
    End Sub

    ''' <summary>
    ''' MAP-03, MAP-04 offline: home flies to the coordinates from Konfiguration (written as
    ''' Kartelat/Kartelng), without them the code's hint; the street and town boxes are read as
    ''' latitude and longitude, a cross marks the place; without a town the code's hint.
    ''' </summary>
    <Fact>
    Public Sub Startposition_und_Koordinate_anfliegen_offline()
        Dim k As karte = Karte_öffnen()
        k.btn_home.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "Kein Startpunkt hinterlegt"))
        XML_Verarbeitung.XML_Speichern("Kartelat", "50,2")
        XML_Verarbeitung.XML_Speichern("Kartelng", "8,7")
        k.btn_home.PerformClick()
        Assert.Equal(New PointLatLng(50.2, 8.7), k.Lagekarte_map.Position)
        Assert.Equal(17.0, k.Lagekarte_map.Zoom)
        k.txtStraße.Text = "50.3"
        k.btnGeheZu.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "Sie müssen einen Ort eingeben!"))
        k.txtOrt.Text = "8.4"
        k.btnGeheZu.PerformClick()
        Assert.Equal(New PointLatLng(50.3, 8.4), k.Lagekarte_map.Position)
        Assert.Equal(New PointLatLng(50.3, 8.4), Ebene(k, "overlayUTM").Markers.Single().Position)
        Assert.Equal("", k.txtOrt.Text)
    End Sub

    ''' <summary>
    ''' MAP-05, MAP-06: a typed coordinate in each format reaches the same place (50° N, 9° E on the
    ''' meridian of zone 32), an incomplete one gets the hint; the mouse over that place shows it
    ''' in degrees, UTM and MGRS.
    ''' </summary>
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
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        Dim m = k.Lagekarte_map
        Auslösen(m, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, m.Width \ 2, m.Height \ 2, 0))
        Assert.StartsWith("Latitude: 50,0000", k.stPos.Text)
        Assert.Contains("Longitude: 09,0000", k.stPos.Text)
        Assert.Contains("| UTM: 32U E: 5000", k.stPos.Text)
        Assert.Contains("| MGRS: 32U NA ", k.stPos.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-07, MAP-23: the text-marker form waits for a coordinate; a right click on the map in
    ''' pick mode hands it over; the new marker is stored and shown as a pin after a refresh.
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
        ' Logged in: while the marker is edited delete is off, and save stores the change; after a
        ' delete no row is selected, so edit is off too.
        Programm.Forms.Funkruf.angemeldet = True
        Klicken(t.dgvMarker, t.dgvMarker.GetRowDisplayRectangle(0, False))
        t.bearbeiten_BTN.PerformClick()
        t.Löschen_BTN.PerformClick()
        t.Name_TXT.Text = "Treffpunkt"
        t.Speichern_BTN.PerformClick()
        Assert.Equal("Treffpunkt", Wert("SELECT Name FROM Marker"))
        Klicken(t.dgvMarker, t.dgvMarker.GetRowDisplayRectangle(0, False))
        t.Löschen_BTN.PerformClick()
        t.bearbeiten_BTN.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Marker"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' A right click on the box as Mono takes it: button down and up through the box's window
    ''' procedure, and Mono sends WM_CONTEXTMENU on the release. Should Mono open the text box's own
    ''' menu instead, that fails the test here rather than wait in the menu's loop.
    ''' </summary>
    Private Shared Sub Rechtsklick(Feld As TextBox)
        Dim Eigenes As ContextMenu = GetType(Control).GetField("context_menu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Feld)
        If Eigenes IsNot Nothing Then AddHandler Eigenes.Popup, Sub() Throw New InvalidOperationException("Monos eigenes Menü des Textfelds")
        For Each Nachricht In {&H204, &H205}
            Dim m As Message = Message.Create(Feld.Handle, Nachricht, New IntPtr(If(Nachricht = &H204, 2, 0)), New IntPtr(5 + (5 << 16)))
            GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {m})
        Next
    End Sub

    ''' <summary>Right click in the Lat box, "Auf Koordinate warten", then a coordinate read off the map (karte.Kartenklick.vb:224).</summary>
    Private Sub Koordinate_aus_der_Karte(Lat As TextBox, Lng As TextBox, Menü As ContextMenuStrip, Warten As ToolStripMenuItem)
        Rechtsklick(Lat)
        Assert.Empty(Ausnahmen)
        Assert.True(Menü.Visible)
        Warten.PerformClick()
        Menü.Close()
        Assert.Equal("warte auf Koordinate", Lat.Text)
        Programm.Forms.Funkruf.set_koordinate("50,12345", "8,67890")
        Assert.Equal({"50,12345", "8,67890"}, {Lat.Text, Lng.Text})
    End Sub

    ''' <summary>
    ''' MAP-23, MAP-31, INC-21, CFG-22: a right click in the Lat box of the text markers, the object
    ''' editor, the incident editor and the configuration's map start point offers "Auf Koordinate
    ''' warten", and the map's coordinate arrives.
    ''' </summary>
    <Fact>
    Public Sub Koordinate_per_Rechtsklick_anfordern()
        Einsatz_1()
        Dim t As textmarker = Programm.Forms.textmarker
        t.Show()
        Koordinate_aus_der_Karte(t.txtlat, t.txtlng, t.Koordinate_CMS, t.AufKoordinateWartenToolStripMenuItem)
        Dim o As Objektverzeichnis = Objekte_zeigen(False)
        o.NeuToolStripMenuItem.PerformClick()
        Koordinate_aus_der_Karte(o.Lat_TXT, o.Lng_TXT, o.Koordinate_CMS, o.AufKoordinateWartenToolStripMenuItem)
        Dim E As New Einsatzbearbeitung(0)
        E.Show()
        Koordinate_aus_der_Karte(E.Lat_TXT, E.Lng_TXT, E.Koordinate_CMS, E.AufKoordinateWartenToolStripMenuItem)
        ' The configuration reads the database's place from the settings, which Vorbereiten writes.
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        Koordinate_aus_der_Karte(K.Lagekarte_Lat_TXT, K.Lagekarte_Lng_TXT, K.Koordinate_Lagekarte_CMS, K.Lagekarte_Auf_Koordinate_warten_TSMI)
    End Sub

    ''' <summary>
    ''' MAP-08: a symbol picked from the tree (a folder of the library, and the incident's own
    ''' vehicles of a service) is placed by a left click where the click was, stored and drawn.
    ''' </summary>
    <Fact>
    Public Sub Taktisches_Zeichen_setzen()
        Using Zeichen_anlegen("Allgemein/Gefahr.png", "Feuerwehr/HLF.png")
            Einsatz_1()
            Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Status, BOS) VALUES ('Florian 1/46-1', 'HLF', '2', 'Feuerwehr')")
            Dim k As karte = Karte_zeigen()
            k.Zeichen_BTN.Checked = True
            Assert.Equal({"Allgemein", "Feuerwehr"}, k.TV_Takt_Zeichen.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(n) n))
            Dim Feuerwehr As TreeNode = k.TV_Takt_Zeichen.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Feuerwehr")
            k.TV_Takt_Zeichen.SelectedNode = Feuerwehr.Nodes(0)
            Assert.Equal("Florian 1/46-1", k.LV_Takt_Zeichen.Items.Cast(Of ListViewItem).Single().Text)
            k.TV_Takt_Zeichen.SelectedNode = k.TV_Takt_Zeichen.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Allgemein")
            k.LV_Takt_Zeichen.Items(0).Selected = True
            k.Lagekarte_map.Position = New PointLatLng(50, 9)
            Dim Ziel As PointLatLng = k.Lagekarte_map.FromLocalToLatLng(100, 120)
            Maus(k.Lagekarte_map, MouseButtons.Left, 100, 120)
            Assert.Empty(Ausnahmen)
            Assert.Equal("Allgemein|Gefahr|" & Ziel.Lat.ToString() & "|" & Ziel.Lng.ToString(), Wert("SELECT Typ || '|' || Name || '|' || lat || '|' || lng FROM [1_tblTaktZeichen] WHERE ID = 0"))
            Dim m As GMapMarker = Ebene(k, "overlayTaktZeichen").Markers.Single()
            Assert.Equal(Ziel.Lat, m.Position.Lat, 9)
            Assert.Equal(Ziel.Lng, m.Position.Lng, 9)
            Assert.True(File.Exists(DirectCast(m, EigeneMarker.Einheit).cBild))
        End Using
    End Sub

    ''' <summary>
    ''' MAP-09: units in status 3 and 4 without a symbol are offered with their image (a water-rescue
    ''' unit from the shared folder, one without image with the cross); placing one takes it off the list.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeugvorauswahl_Status_3_und_4()
        Using Zeichen_anlegen("Feuerwehr/HLF.png", "Wasserrettung/MZB.png")
            Einsatz_1()
            Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Status, BOS) VALUES ('Florian 1/46-1', 'HLF', '3', 'Feuerwehr'), ('Pelikan 1', 'MZB', '4', 'DLRG'), ('Florian 1/30-1', 'DLK', '4', 'Feuerwehr'), ('Florian 1/10-1', 'ELW', '2', 'Feuerwehr')")
            Dim k As karte = Karte_zeigen()
            Assert.Equal({"Florian 1/46-1"}, k.LV_FzgVorauswahl_Status3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal({"Florian 1/30-1", "Pelikan 1"}, k.LV_FzgVorauswahl_Status4.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("Florian 1/30-1", k.LV_FzgVorauswahl_Status4.Items(0).SubItems(1).Text)
            k.LV_FzgVorauswahl_Status3.Items(0).Selected = True
            Maus(k.Lagekarte_map, MouseButtons.Left, 200, 200)
            Assert.Empty(Ausnahmen)
            Assert.Equal("vorhandene Einheiten|Florian 1/46-1", Wert("SELECT Typ || '|' || Name FROM [1_tblTaktZeichen]"))
            Assert.True(File.Exists(Path.Combine(Application.StartupPath, "zeichen/einheiten", Wert("SELECT Bild FROM [1_tblTaktZeichen]").ToString().Replace("\", "/"))))
            Assert.Empty(k.LV_FzgVorauswahl_Status3.Items)
            Assert.False(k.labStatus_3.Visible)
        End Using
    End Sub

    ''' <summary>A right click on the marker, where the map draws it.</summary>
    Private Shared Sub Rechtsklick(k As karte, m As GMapMarker)
        Dim p As GPoint = k.Lagekarte_map.FromLatLngToLocal(m.Position)
        Maus(k.Lagekarte_map, MouseButtons.Right, CInt(p.X) + m.Offset.X + m.Size.Width \ 2, CInt(p.Y) + m.Offset.Y + m.Size.Height \ 2)
    End Sub

    ''' <summary>
    ''' MAP-10: the menu of a placed symbol: info, go to, move (the symbol follows the mouse, a
    ''' right click stores it), rename (the input box) and delete.
    ''' </summary>
    <Fact>
    Public Sub Markermenü_Info_GeheZu_Verschieben_Umbenennen_Löschen()
        Using Zeichen_anlegen("Allgemein/Gefahr.png")
            Einsatz_1()
            Wert("INSERT INTO [1_tblTaktZeichen] (ID, Typ, Name, Bild, lat, lng) VALUES (0, 'Allgemein', 'Gefahr', 'Allgemein\Gefahr.png', '50,001', '9,001')")
            Dim k As karte = Karte_zeigen()
            k.Lagekarte_map.Position = New PointLatLng(50, 9)
            Dim m As GMapMarker = Ebene(k, "overlayTaktZeichen").Markers.Single()
            Rechtsklick(k, m)
            Assert.True(k.CMS_Marker.Visible)
            Assert.True(k.TaktischesZeichenUmbenennenToolStripMenuItem.Available)
            Assert.False(k.EinsatzÖffnenToolStripMenuItem.Available)
            k.InfoToolStripMenuItem.PerformClick()
            k.GeheZuToolStripMenuItem.PerformClick()
            Assert.Equal(m.Position, k.Lagekarte_map.Position)
            Assert.Equal(17, k.Zoom_TB.Value)
            ' Move: the symbol follows the mouse; a right click on it stores the new place.
            k.VerschiebenToolStripMenuItem.PerformClick()
            Dim Bewegen As MethodInfo = k.Lagekarte_map.GetType().GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
            Bewegen.Invoke(k.Lagekarte_map, {New MouseEventArgs(MouseButtons.None, 0, 300, 200, 0)})
            Dim Neu As PointLatLng = k.Lagekarte_map.FromLocalToLatLng(300, 200)
            Assert.Equal(Neu, m.Position)
            Rechtsklick(k, m)
            Assert.Equal(Neu.Lat.ToString() & "|" & Neu.Lng.ToString(), Wert("SELECT lat || '|' || lng FROM [1_tblTaktZeichen]"))
            Antwort = Eingeben("Gefahrenbereich")
            k.TaktischesZeichenUmbenennenToolStripMenuItem.PerformClick()
            Assert.Equal("Gefahrenbereich", Wert("SELECT Name FROM [1_tblTaktZeichen]"))
            Assert.Equal("Gefahrenbereich", Ebene(k, "overlayTaktZeichen").Markers.Single().ToolTipText)
            k.TaktischesZeichenLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_tblTaktZeichen]"))
            Assert.Empty(Ebene(k, "overlayTaktZeichen").Markers)
            Assert.Empty(Ausnahmen)
        End Using
    End Sub

    ''' <summary>
    ''' MAP-11: from an object's marker its sheet and its tactical symbols; from the incident's
    ''' pin the incident; from its damage account the account (also by double click in the list).
    ''' </summary>
    <Fact>
    Public Sub Markermenü_öffnet_Objekt_Zeichen_Schadenskonto_und_Einsatz()
        ' The damage accounts read their symbols from the library's folder (here without images).
        Using Zeichen_anlegen("Allgemein/Gefahr.png", "Allgemein/Sonstige Zeichen/Schadensdarstellung/liesmich.txt")
            Einsatz_1()
            Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, lat, lng) VALUES ('Schule', 'Schule', '50,002', '9,002')")
            Wert("INSERT INTO Objektzeichen (Objektid, Name, Bild, lat, lng) VALUES ('1', 'Sammelstelle', 'Allgemein\Gefahr.png', '50,0021', '9,0021')")
            Wert("UPDATE [1_Einsatz] SET Lat = '50,001', Lng = '9,001', Einsatzart = 'Einsatz' WHERE ENR = 0")
            Dim k As karte = Karte_zeigen()
            k.Lagekarte_map.Position = New PointLatLng(50, 9)
            Rechtsklick(k, Ebene(k, "overlayObjekte").Markers.Single())
            Assert.True(k.ObjektÖffnenToolStripMenuItem.Available)
            k.TaktischeZeichenAnzeigenToolStripMenuItem.PerformClick()
            Assert.Equal("Sammelstelle", Ebene(k, "overlayTaktZeichenObjekt").Markers.Single().ToolTipText)
            Assert.Equal(18, k.Zoom_TB.Value)
            k.ObjektÖffnenToolStripMenuItem.PerformClick()
            Dim Blatt As Objektverzeichnis = Application.OpenForms("Objektverzeichnis").Controls.OfType(Of Objektverzeichnis).Single()
            Assert.Equal("Schule", Blatt.Objekt_LBL.Text)
            Rechtsklick(k, Ebene(k, "overlayEinsätze").Markers.Single())
            k.EinsatzÖffnenToolStripMenuItem.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of Einsatzbearbeitung))
            Rechtsklick(k, Ebene(k, "overlaySchadenskonten").Markers.Single())
            k.SchadenskontoÖffnenToolStripMenuItem.PerformClick()
            Assert.Equal("Schadenskonto 0", Application.OpenForms("Schaden0").Text)
            Assert.Empty(Ausnahmen)
        End Using
    End Sub

    ''' <summary>Answers the style dialog of the drawing tools: a name, a radius in metres where it asks, "übernehmen".</summary>
    Private Sub Werkzeug_antworten(Name As String, Optional Radius As String = "")
        Antwort = Sub(f As Form)
                      Dim w As Lagekarte_GEO_werkzeug = f
                      ' As the user sees it: drawn (the line preview's paint sets the pen).
                      Dim Uhr As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
                      Do While w.get_Linie Is Nothing And Uhr.ElapsedMilliseconds < 5000
                          Application.DoEvents()
                      Loop
                      w.CB_Name.Text = Name
                      w.TXT_Radius.Text = Radius
                      w.BTN_übernehmen.PerformClick()
                  End Sub
    End Sub

    ''' <summary>MAP-12, MAP-44: distance points by right click: segment lengths by the haversine formula (radius 6378.137 km), the running total, the red route; clearing.</summary>
    <Fact>
    Public Sub Strecke_messen()
        Dim k As karte = Karte_öffnen()
        k.Werkzeuge_BTN.Checked = True
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        k.Zoom_TB.Value = 14
        k.BTN_Abstand_Punkt_setzen.Checked = True
        Dim Punkte As New List(Of PointLatLng)
        For Each x In {100, 400, 400}
            Dim y As Integer = If(Punkte.Count = 2, 500, 100)
            Punkte.Add(k.Lagekarte_map.FromLocalToLatLng(x, y))
            Maus(k.Lagekarte_map, MouseButtons.Right, x, y)
        Next
        Dim Meter = Function(a As PointLatLng, b As PointLatLng) Math.Round(2 * 6378.137 * Math.Asin(Math.Sqrt(Math.Sin((b.Lat - a.Lat) * Math.PI / 360) ^ 2 + Math.Cos(a.Lat * Math.PI / 180) * Math.Cos(b.Lat * Math.PI / 180) * Math.Sin((b.Lng - a.Lng) * Math.PI / 360) ^ 2)), 3) * 1000
        Dim a1 As Double = Meter(Punkte(0), Punkte(1)), a2 As Double = Meter(Punkte(1), Punkte(2))
        Assert.Equal({a1 & " m", a2 & " m"}, k.LB_Abstand.Items.Cast(Of String))
        Assert.Equal(a1 + a2 & " m", k.LBL_Abstand_Abstand_TXT.Text)
        Assert.Equal(Punkte, GetType(karte).GetField("messroute", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(k).Points)
        Assert.Equal(3, Ebene(k, "overlayMessen").Markers.Count)
        Assert.Equal(111.319, Geocoding.HaversineInKM(50, 9, 51, 9), 3)
        k.BTN_Abstand_Löschen.PerformClick()
        Assert.Empty(k.LB_Abstand.Items)
        Assert.Equal("0 m", k.LBL_Abstand_Abstand_TXT.Text)
        Assert.Empty(Ebene(k, "overlayMessen").Markers)
    End Sub

    ''' <summary>
    ''' MAP-13, MAP-15: a polygon and a line: name and style from the dialog, points by right click,
    ''' each stored under its own shared ID and drawn; a point added to the selected polygon later;
    ''' a jump to it; deleting both.
    ''' </summary>
    <Fact>
    Public Sub Polygon_und_Linie_zeichnen()
        Dim k As karte = Karte_öffnen()
        k.Werkzeuge_BTN.Checked = True
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        Werkzeug_antworten("Absperrung")
        k.BTN_Polygon_Punkt_setzen.Checked = True
        For Each p In {New Point(100, 100), New Point(300, 100), New Point(300, 300)}
            Maus(k.Lagekarte_map, MouseButtons.Right, p.X, p.Y)
        Next
        k.BTN_Polygon_Punkt_setzen.Checked = False
        Werkzeug_antworten("Schlauchleitung")
        k.BTN_Linie.Checked = True
        For Each p In {New Point(500, 500), New Point(600, 550)}
            Maus(k.Lagekarte_map, MouseButtons.Right, p.X, p.Y)
        Next
        k.BTN_Linie.Checked = False
        Assert.Empty(Ausnahmen)
        Assert.Equal("Polygon|0|Absperrung|3$-16777216|3;Linie|1|Schlauchleitung|3$-16777216|2", Wert("SELECT group_concat(x, ';') FROM (SELECT Typ || '|' || Polygon_ID || '|' || Name || '|' || Forecolor || '|' || COUNT(*) AS x FROM [1_tblTaktZeichen] GROUP BY Typ, Polygon_ID ORDER BY Polygon_ID)"))
        Dim Polygon As GMapPolygon = Ebene(k, "overlayPolygon").Polygons.Single()
        Assert.Equal(k.Lagekarte_map.FromLocalToLatLng(300, 300).Lat, Polygon.Points(2).Lat, 9)
        Assert.Equal(2, Ebene(k, "overlayLinie").Routes.Single().Points.Count)
        Assert.Equal({"Absperrung"}, k.LV_Polygon.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal({"Schlauchleitung"}, k.LV_Linie.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Another point for the selected polygon, without the dialog.
        k.LV_Polygon.Items(0).Selected = True
        Antwort = Nothing
        k.BTN_Polygon_Punkt_setzen.Checked = True
        Maus(k.Lagekarte_map, MouseButtons.Right, 100, 300)
        k.BTN_Polygon_Punkt_setzen.Checked = False
        Assert.Equal(4, Ebene(k, "overlayPolygon").Polygons.Single().Points.Count)
        Dim m As New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)
        GetType(karte).GetMethod("LV_Polygon_MouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(k, {k.LV_Polygon, m})
        Assert.Equal(k.Lagekarte_map.Position, Ebene(k, "overlayUTM").Markers.Single().Position)
        k.BTN_Polygon_Löschen.PerformClick()
        k.LV_Linie.Items(0).Selected = True
        k.Linie_löschen_BTN.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_tblTaktZeichen]"))
        Assert.Empty(Ebene(k, "overlayPolygon").Polygons)
        Assert.Empty(Ebene(k, "overlayLinie").Routes)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAP-14: a circle: name and radius (m) from the dialog, its centre by right click, stored, listed and drawn; a radius missing gets the dialog's hint; deleting.</summary>
    <Fact>
    Public Sub Kreis_zeichnen()
        Dim k As karte = Karte_öffnen()
        k.Werkzeuge_BTN.Checked = True
        k.Lagekarte_map.Position = New PointLatLng(50, 9)
        Werkzeug_antworten("Sperrzone", "200")
        k.BTN_Radius.Checked = True
        Maus(k.Lagekarte_map, MouseButtons.Right, 300, 300)
        Assert.Empty(Ausnahmen)
        Assert.False(k.BTN_Radius.Checked)
        Assert.Equal("Kreis|Sperrzone|200", Wert("SELECT Typ || '|' || Name || '|' || Radius FROM [1_tblTaktZeichen]"))
        Assert.Equal({"Sperrzone: 200 m "}, k.LV_Kreis.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Dim Kreis As GMapMarker = Ebene(k, "overlayKreis").Markers.Single()
        Assert.Equal(k.Lagekarte_map.FromLocalToLatLng(300, 300).Lat, Kreis.Position.Lat, 9)
        k.LV_Kreis.Items(0).Selected = True
        k.BTN_Kreis_Löschen.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_tblTaktZeichen]"))
        Assert.Empty(Ebene(k, "overlayKreis").Markers)
    End Sub

    ''' <summary>
    ''' MAP-16: a GPX track of the tracker account set in the settings file becomes one line of
    ''' its points; without a tracker chosen the code's hint.
    ''' </summary>
    <Fact>
    Public Sub GPS_Track_als_Linie_einlesen()
        Einsatz_1()
        XML_Verarbeitung.XML_Speichern("GPSTracker", "1000")
        Dim k As karte = Karte_zeigen()
        k.Werkzeuge_BTN.Checked = True
        k.GPS_Tracker_Datei_wählen_BTN.PerformClick()
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = "GPS Tracker wählen"))
        Dim Gpx As String = Path.Combine(Path.GetTempPath(), "track.gpx")
        File.WriteAllText(Gpx, "<?xml version=""1.0""?><gpx version=""1.1"" xmlns=""http://www.topografix.com/GPX/1/1""><trk><name>Suche</name><trkseg>" &
                          "<trkpt lat=""50.1234"" lon=""8.6543""><ele>110</ele></trkpt><trkpt lat=""50.125"" lon=""8.656""/><trkpt lat=""50.1261"" lon=""8.6601""/></trkseg></trk></gpx>")
        k.GPS_Tracker_CB.SelectedIndex = 0
        Antwort = Dateiwahl(Gpx)
        k.GPS_Tracker_Datei_wählen_BTN.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal("50,1234|8,6543;50,125|8,656;50,1261|8,6601", Wert("SELECT group_concat(lat || '|' || lng, ';') FROM [1_tblTaktZeichen] WHERE Typ = 'Linie' AND Name = 'GPSTRACKER'"))
        Dim Linie As GMapRoute = Ebene(k, "overlayLinie").Routes.Single()
        Assert.Equal({50.1234, 50.125, 50.1261}, Linie.Points.Select(Function(p) p.Lat))
        Assert.Equal({"GPSTRACKER"}, k.LV_Linie.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    ''' <summary>MAP-17: the list of drawn items: a double click flies to one, deleting another removes its row and refreshes the map.</summary>
    <Fact>
    Public Sub Liste_der_Kartenzeichen()
        Einsatz_1()
        Wert("INSERT INTO [1_tblTaktZeichen] (ID, Typ, Name, lat, lng, Radius, Forecolor, Backcolor) VALUES (0, 'Kreis', 'Sperrzone', '50,001', '9,001', '100', '3$-16777216', '0'), (1, 'Kreis', 'Lager', '50,002', '9,002', '50', '3$-16777216', '0')")
        Dim k As karte = Karte_zeigen()
        Dim Zeilen As New List(Of String)
        Antwort = Sub(f As Form)
                      Dim t As karte_taktzeichen = f
                      Zeilen.AddRange(t.Taktische_Zeichen_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString() & "|" & r.Cells(3).Value.ToString()))
                      t.Taktische_Zeichen_DGV.Rows(1).Selected = True
                      Auslösen(t.Taktische_Zeichen_DGV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 30, 0))
                      Auslösen(t.Taktische_Zeichen_DGV, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 30, 0))
                      t.btnLöschen.PerformClick()
                      Zeilen.Add(t.lbAnzahl.Text)
                      t.Close()
                  End Sub
        k.Funktion_BTN.Checked = True
        k.btnKartenZeichen.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal({"Sperrzone|50,001", "Lager|50,002", "Anzahl: 1"}, Zeilen)
        Assert.Equal(New PointLatLng(50.002, 9.002), k.Lagekarte_map.Position)
        Assert.Equal("Sperrzone", Wert("SELECT group_concat(Name) FROM [1_tblTaktZeichen]"))
        Assert.Equal("Sperrzone: 100 m ", k.LV_Kreis.Items.Cast(Of ListViewItem).Single().Text)
    End Sub

    ''' <summary>
    ''' MAP-19: offline the server modes fall back to the cache and the address search is locked;
    ''' prefetch runs per zoom level over the marked area; the cache is exported and imported.
    ''' </summary>
    <Fact>
    Public Sub Kachelcache_Modus_Vorladen_Export_Import()
        Dim k As karte = Karte_öffnen()
        k.cboCacheMode.SelectedItem = "Server+Cache"
        Assert.Equal(AccessMode.CacheOnly, k.Lagekarte_map.Manager.Mode)
        Assert.Equal("Cache only", k.cboCacheMode.SelectedItem)
        Assert.False(k.Ort_Straße_PNL.Enabled)
        Assert.False(k.btnPrefetch.Enabled)
        ' The prefetch (per zoom level a window that closes when done) of an area marked with ALT.
        k.btnPrefetch.Enabled = True
        k.Lagekarte_map.SelectedArea = New RectLatLng(50.01, 8.99, 0.02, 0.02)
        k.btnPrefetch.PerformClick()
        Dim Export As String = Path.Combine(Path.GetTempPath(), "map_export.gmdb")
        File.Delete(Export)
        Antwort = Dateiwahl(Export)
        k.btnExport.PerformClick()
        Assert.True(File.Exists(Export))
        File.WriteAllText(Export, "Kacheln")
        k.btnImport.PerformClick()
        Assert.Equal("Kacheln", File.ReadAllText(Path.Combine(Application.StartupPath, "TileCache.gmdb")))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAP-20: the map saved as PNG shows what the map draws: the incident pin at its place on the plain background.</summary>
    <Fact>
    Public Sub Karte_als_Bild_speichern()
        Einsatz_1()
        Wert("UPDATE [1_Einsatz] SET Lat = '50,0', Lng = '9,0', Einsatzart = 'Einsatz', Priorität = 'hoch' WHERE ENR = 0")
        Dim k As karte = Karte_zeigen()
        Dim Bild As String = Path.Combine(Path.GetTempPath(), "Karte.png")
        File.Delete(Bild)
        Antwort = Dateiwahl(Bild)
        k.Bildspeichern_BTN.PerformClick()
        Assert.Empty(Ausnahmen)
        Using b As New Bitmap(Bild)
            ' Taken with the vehicle panels hidden, so the map was higher; it is centred on the incident.
            Assert.Equal(k.Lagekarte_map.Width, b.Width)
            Assert.True(b.Height > k.Lagekarte_map.Height)
            Assert.Equal(k.Lagekarte_map.BackColor.ToArgb(), b.GetPixel(5, 5).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), b.GetPixel(b.Width \ 2, b.Height \ 2 - 20).ToArgb())
        End Using
        Assert.True(k.FzgVorauswahl_Hilfs_PNL.Visible)
    End Sub

    ''' <summary>
    ''' MAP-18, MAP-21: the base map from the settings (written by Konfiguration) and as chosen;
    ''' layer boxes and the zoom limit hide layers; grid lines; zoom by the bar and the mouse wheel;
    ''' "leeren" takes the cross and the symbols off; the side menu folds away.
    ''' </summary>
    <Fact>
    Public Sub Kartenmaterial_Ebenen_Zoom_Gitter_Leeren_Seitenmenü()
        Einsatz_1()
        XML_Verarbeitung.XML_Speichern("Kartenmaterial", "BaseMap DE")
        Wert("INSERT INTO Hydranten (lat, lng, Typ) VALUES ('50,11', '8,68', 'Löschteich')")
        Dim k As karte = Karte_zeigen()
        Assert.IsType(Of CustomMapProviders.BaseMap_DE)(k.Lagekarte_map.MapProvider)
        k.Ansicht_BTN.Checked = True
        For Each Wahl In {"Bing (Hybrid)|BingHybridMap", "OpenTopoMap|OpenTopoMap", "OpenStreetMap|OpenStreetMap"}
            k.cboMapStyle.SelectedItem = Wahl.Split("|"c)(0)
            Assert.Equal(Wahl.Split("|"c)(1), k.Lagekarte_map.MapProvider.Name)
        Next
        k.chkHydranten.Checked = False
        Assert.False(Ebene(k, "overlayHydranten").IsVisibile)
        k.chkHydranten.Checked = True
        k.Zoom_TB.Value = 10
        k.CBX_Objekte_ausblenden.Checked = True
        Assert.False(Ebene(k, "overlayHydranten").IsVisibile)
        Assert.True(Ebene(k, "overlayEinsätze").IsVisibile)
        k.Zoom_TB.Value = 14
        Assert.True(Ebene(k, "overlayHydranten").IsVisibile)
        Assert.Equal(14.0, k.Lagekarte_map.Zoom)
        Auslösen(k, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 120))
        Assert.Equal(15.0, k.Lagekarte_map.Zoom)
        Assert.Equal("Zoom: 15", k.stZoom.Text)
        k.CBX_Gitter.Checked = True
        Assert.True(k.Lagekarte_map.ShowTileGridLines)
        k.Funktion_BTN.Checked = True
        k.txtStraße.Text = "50.3"
        k.txtOrt.Text = "8.4"
        k.btnGeheZu.PerformClick()
        k.btnLeeren.PerformClick()
        Assert.Empty(Ebene(k, "overlayUTM").Markers)
        Auslösen(k.MENU_Ein_Aus_PNL, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.False(k.Hintergrunds_PNL.Visible)
        Assert.True(k.Timer1.Enabled)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' One notch of the wheel as Mono's X11 driver gives it: WM_MOUSEWHEEL to the control that
    ''' has the focus (XplatUIX11's FocusWindow), whatever lies under the mouse.
    ''' </summary>
    Private Shared Sub Rad(Delta As Integer)
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim Fokus As IntPtr = XplatUI.GetMethod("GetFocus", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).Invoke(Nothing, Nothing)
        Dim Ziel As Control = Control.FromHandle(Fokus)
        Assert.NotNull(Ziel)
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {Message.Create(Fokus, &H20A, New IntPtr(Delta << 16), IntPtr.Zero)})
    End Sub

    ''' <summary>
    ''' MAP-21: the wheel over the map zooms, also while the focus is outside the map tab (as after
    ''' opening it from the main window): once the mouse is over the map, the wheel that Mono hands
    ''' to the focused control reaches the map tab's wheel handler.
    ''' </summary>
    <Fact>
    Public Sub Mausrad_über_der_Karte_zoomt()
        Dim k As karte = Karte_öffnen()
        Dim Außerhalb As New TextBox
        k.FindForm().Controls.Add(Außerhalb)
        Außerhalb.Focus()
        Dim Stufe As Integer = k.Zoom_TB.Value
        Auslösen(k.Lagekarte_map, "OnMouseEnter", EventArgs.Empty)
        Rad(120)
        Assert.Equal(Stufe + 1, k.Zoom_TB.Value)
        Assert.Equal(Stufe + 1.0, k.Lagekarte_map.Zoom)
    End Sub

    ''' <summary>MAP-22: the incident list of the map lists the located incidents (offline); taking one flies the map there.</summary>
    <Fact>
    Public Sub Einsatz_aus_der_Liste_anfliegen()
        Einsatz_1()
        Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Lat, Lng, Einsatzart, Status, Priorität, Alarmstichwort, Aufgabe, Fahrzeuge, EVT) VALUES (1, 'Weg 1', 'Musterstadt', '50,3', '8,4', 'Einsatz', 'offen', 'hoch', 'B1', '', '', ''), (2, 'Weg 2', 'Musterstadt', '', '', 'Einsatz', 'offen', 'hoch', 'B1', '', '', '')")
        Dim k As karte = Karte_zeigen()
        k.Einsatzübersicht_BTN.PerformClick()
        Dim w As Einsatz_wahl = Application.OpenForms.OfType(Of Einsatz_wahl).Single()
        Assert.Equal({"1"}, w.DGV_Einsatzliste.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString()))
        w.DGV_Einsatzliste.Rows(0).Selected = True
        Auslösen(w.DGV_Einsatzliste, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 30, 0))
        w.hinzufügenBTN.PerformClick()
        Assert.Equal(New PointLatLng(50.3, 8.4), k.Lagekarte_map.Position)
        Assert.Empty(Application.OpenForms.OfType(Of Einsatz_wahl))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>The object directory as set_fenster puts it on its tab (get_Usercontrol), in a window of its own; a logged-in user sees its menu.</summary>
    Private Function Objekte_zeigen(Optional Angemeldet As Boolean = True) As Objektverzeichnis
        Programm.Forms.Funkruf.angemeldet = Angemeldet
        Dim f As New Form With {.Size = New Size(1000, 700)}
        Dim o As Objektverzeichnis = Programm.Forms.Funkruf.get_Usercontrol("Objektverzeichnis")
        f.Controls.Add(o)
        f.Show()
        Programm.Forms.Funkruf.angemeldet = False
        Return o
    End Function

    Private Shared Function Hinweis(Text As String) As Boolean
        Return Application.OpenForms.OfType(Of Info_Dialog).Any(Function(f) f.Controls.OfType(Of Control).Any(Function(c) c.Text = Text))
    End Function

    ''' <summary>
    ''' MAP-24, MAP-25: the objects grouped by kind; selecting one shows its sheet and its files;
    ''' the filters by shelter, name and kind, and Esc back to all.
    ''' </summary>
    <Fact>
    Public Sub Objekte_anzeigen_und_filtern()
        Einsatz_1()
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Straße, Hausnummer, Ort, Personal, Bewohner, Patienten, Notunterkunft) VALUES ('Altenheim Linde', 'Pflegeheim', 'Lindenweg', '3', 'Musterstadt', '10', '50', '0', -1), ('Grundschule', 'Schule', 'Schulweg', '1', 'Musterstadt', '', '', '', 0), ('Realschule', 'Schule', 'Schulweg', '2', 'Musterstadt', '', '', '', 0)")
        Wert("INSERT INTO Verweise (Name, Objekt_ID, Pfad) VALUES ('Einsatzplan.pdf', '1', '/tmp/Einsatzplan.pdf')")
        Dim o As Objektverzeichnis = Objekte_zeigen(False)
        Assert.False(o.Objekt_MSP.Visible)
        Assert.Equal({"Pflegeheim", "Schule"}, o.Objekt_LV.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header))
        o.Objekt_LV.Items(0).Selected = True
        Assert.Equal("Altenheim Linde", o.Objekt_LBL.Text)
        Assert.Equal("Lindenweg 3", o.Straße_LBL.Text)
        Assert.Equal("60", o.Personalbestand_LBL.Text)
        Assert.Equal("ja", o.Notunterkunft_LBL.Text)
        Assert.Equal({"Einsatzplan.pdf"}, o.Dateien_LB.Items.Cast(Of String))
        Dim Liste = Function() o.Objekt_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
        o.Filter_Notunterkunft_CB.Checked = True
        Assert.Equal({"Altenheim Linde"}, Liste())
        o.Filter_Notunterkunft_CB.Checked = False
        o.Filter_Objekt_CB.Text = "schule"
        Taste(o.Filter_Objekt_CB, Keys.Enter)
        Assert.Equal({"Grundschule", "Realschule"}, Liste())
        Taste(o.Filter_Objekt_CB, Keys.Escape)
        Assert.Equal(3, Liste().Length)
        o.Filter_Art_CB.Text = "Pflege"
        Taste(o.Filter_Art_CB, Keys.Enter)
        Assert.Equal({"Altenheim Linde"}, Liste())
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-26, MAP-27, MAP-31: a new object (required fields checked first, "/" refused), its
    ''' coordinate taken from the map, stored with creator and date; then changed.
    ''' </summary>
    <Fact>
    Public Sub Objekt_anlegen_mit_Kartenkoordinate_und_ändern()
        Dim k As karte = Karte_öffnen()
        Funkruf.Dispo_Name = "Meier"
        Dim o As Objektverzeichnis = Objekte_zeigen()
        o.NeuToolStripMenuItem.PerformClick()
        o.Objekt_TXT.Text = "Halle 1/2"
        o.Objektvariabel_BTN.PerformClick()
        Assert.True(Hinweis("Eingaben überprüfen"))
        Assert.Equal(Programm.Forms.Funkruf.Pflichtfeldhinweisrot, o.Straße_TXT.BackColor)
        o.Objektart_CB.Text = "Sporthalle"
        o.Straße_TXT.Text = "Am Sportplatz"
        o.Hausnummer_TXT.Text = "4"
        o.Ort_TXT.Text = "Musterstadt"
        o.Objektvariabel_BTN.PerformClick()
        Assert.True(Hinweis("Das verwendete Zeichen "" / "" darf nicht verwendet werden"))
        o.Objekt_TXT.Text = "Sporthalle Nord"
        ' The coordinate from the map (MAP-31).
        o.AufKoordinateWartenToolStripMenuItem.PerformClick()
        k.Lagekarte_map.Position = New PointLatLng(50.5, 8.25)
        k.Koordinate_BTN.Checked = True
        Maus(k.Lagekarte_map, MouseButtons.Right, k.Lagekarte_map.Width \ 2, k.Lagekarte_map.Height \ 2)
        Assert.Equal("50,50000", o.Lat_TXT.Text)
        Assert.Equal("08,25000", o.Lng_TXT.Text)
        o.Objektvariabel_BTN.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal("Sporthalle Nord|Sporthalle|Meier|" & Date.Now.ToString("dd.MM.yyyy") & "|50,50000|08,25000", Wert("SELECT Objekt || '|' || Objektart || '|' || erstellt || '|' || Datum || '|' || lat || '|' || lng FROM Objektverzeichnis"))
        ' Change it.
        Programm.Forms.Funkruf.angemeldet = True
        o.Objekt_LV.Items(0).Selected = True
        o.ÄndernToolStripMenuItem.PerformClick()
        Assert.Equal("Am Sportplatz", o.Straße_TXT.Text)
        o.Hausnummer_TXT.Text = "6"
        o.Objektvariabel_BTN.PerformClick()
        Programm.Forms.Funkruf.angemeldet = False
        Assert.Equal("6|50,50000", Wert("SELECT Hausnummer || '|' || lat FROM Objektverzeichnis"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-28: deleting an object takes its files and symbols along; deleting all needs the
    ''' Konfigurator's login: a wrong password refuses, the right one empties the directory with
    ''' its files and symbols.
    ''' </summary>
    <Fact>
    Public Sub Objekt_löschen_und_alle_Objekte_löschen()
        Einsatz_1()
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart) VALUES ('Schule', 'Schule'), ('Halle', 'Halle'), ('Kirche', 'Kirche')")
        Wert("INSERT INTO Verweise (Name, Objekt_ID, Pfad) VALUES ('Plan.pdf', '2', '/tmp/Plan.pdf')")
        Wert("INSERT INTO Objektzeichen (Objektid, Name) VALUES ('2', 'Sammelstelle')")
        Programm.Forms.Funkruf.Konfigurator = True
        Dim o As Objektverzeichnis = Objekte_zeigen()
        Programm.Forms.Funkruf.Konfigurator = False
        o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Halle").Selected = True
        o.LöschenToolStripMenuItem.PerformClick()
        Assert.Equal("Kirche,Schule", Wert("SELECT group_concat(Objekt) FROM (SELECT Objekt FROM Objektverzeichnis ORDER BY Objekt)"))
        Assert.Equal(0L, Wert("SELECT (SELECT COUNT(*) FROM Verweise) + (SELECT COUNT(*) FROM Objektzeichen)"))
        Antwort = Anmeldung("falsch")
        o.AlleObjekteLöschenToolStripMenuItem.PerformClick()
        Assert.True(Hinweis(" Löschen aller Objekte ist nicht möglich"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM Objektverzeichnis"))
        Wert("INSERT INTO Verweise (Name, Objekt_ID, Pfad) VALUES ('Plan.pdf', '1', '/tmp/Plan.pdf')")
        Wert("INSERT INTO Objektzeichen (Objektid, Name) VALUES ('3', 'Sammelstelle')")
        Antwort = Anmeldung("Konfigurator")
        o.AlleObjekteLöschenToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Objektverzeichnis"))
        Assert.Equal(0L, Wert("SELECT (SELECT COUNT(*) FROM Verweise) + (SELECT COUNT(*) FROM Objektzeichen)"))
        Assert.Empty(o.Objekt_LV.Items)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-32: a file attached to an object (file dialog), listed under its name, removed again;
    ''' a missing file gets the code's hint instead of being handed to the system.
    ''' </summary>
    <Fact>
    Public Sub Dateien_zum_Objekt()
        Einsatz_1()
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart) VALUES ('Schule', 'Schule')")
        Dim o As Objektverzeichnis = Objekte_zeigen()
        o.Objekt_LV.Items(0).Selected = True
        Programm.Forms.Funkruf.angemeldet = True
        o.ÄndernToolStripMenuItem.PerformClick()
        Programm.Forms.Funkruf.angemeldet = False
        Dim Plan As String = Path.Combine(Path.GetTempPath(), "Alarmplan.txt")
        File.WriteAllText(Plan, "Plan")
        Antwort = Dateiwahl(Plan)
        o.Datei_hinzufügen_BTN.PerformClick()
        Assert.Equal("Alarmplan.txt|1|" & Plan, Wert("SELECT Name || '|' || Objekt_ID || '|' || Pfad FROM Verweise"))
        Assert.Equal({"Alarmplan.txt"}, o.Dateien_LB.Items.Cast(Of String))
        File.Delete(Plan)
        o.Dateien_LB.SelectedIndex = 0
        Auslösen(o.Dateien_LB, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.True(Hinweis("Datei konnte nicht gefunden werden"))
        o.Dateien_LB.SelectedIndex = 0
        o.Datei_löschen_BTN.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Verweise"))
        Assert.Empty(o.Dateien_LB.Items)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAP-33: the sheet of the selected object to the default printer.</summary>
    <Fact>
    Public Sub Objektblatt_drucken()
        Einsatz_1()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", "True")
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Straße, Hausnummer, Ort, Gefahrgut, Gefahrgüter) VALUES ('Chemiewerk Süd', 'Industrie', 'Werkstraße', '9', 'Musterstadt', -1, 'Chlorgas im Lager 4')")
        Dim o As Objektverzeichnis = Objekte_zeigen()
        o.Objekt_LV.Items(0).Selected = True
        Assert.Equal("Chlorgas im Lager 4", o.Gefahrstoff_RB.Text)
        Dim Text As String = Gedruckt(AddressOf o.Objektdrucken_BTN.PerformClick, "Objektdaten Chemiewerk", "")
        Assert.Contains("Straße: Werkstraße 9", Text)
        Assert.Contains("Gefahrgut: ja", Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAP-34: "&gt;" on an object with coordinates flies the open map tab there; without coordinates the code's hint.</summary>
    <Fact>
    Public Sub Objekt_auf_der_Karte_zeigen()
        Dim k As karte = Karte_öffnen()
        XML_Verarbeitung.XML_Speichern("lagekarte", True)
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, lat, lng) VALUES ('Schule', 'Schule', '50,25', '8,75'), ('Halle', 'Halle', '', '')")
        ' The main window's map tab is open (set_fenster names it "Lagekarte").
        Dim Reiter As New TabPage("Lagekarte") With {.Name = "Lagekarte"}
        Programm.Forms.Funkruf.Hauptform.TabPages.Add(Reiter)
        Try
            Dim o As Objektverzeichnis = Objekte_zeigen()
            o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Halle").Selected = True
            o.Karte_BTN.PerformClick()
            Assert.True(Hinweis("Keine Koordinaten hinterlegt"))
            o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Schule").Selected = True
            o.Karte_BTN.PerformClick()
            Assert.Equal(New PointLatLng(50.25, 8.75), k.Lagekarte_map.Position)
            Assert.Same(Reiter, Programm.Forms.Funkruf.Hauptform.SelectedTab)
        Finally
            Reiter.Dispose()
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-35, MAP-40: in the object form a unique start of street and town is completed from the
    ''' street directory at Enter; a double click opens the directory, where a street or, on its
    ''' second tab, an object's address is taken by double click.
    ''' </summary>
    <Fact>
    Public Sub Straßenverzeichnis_vervollständigt_und_wählt()
        Einsatz_1()
        Wert("INSERT INTO Straßenverzeichnis (Straße, Ortsteil, Stadt) VALUES ('Bahnhofstraße', 'Mitte', 'Musterstadt'), ('Bachweg', 'Nord', 'Musterstadt'), ('Bahnhofstraße', '', 'Beispieldorf')")
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Straße, Hausnummer, Ort) VALUES ('Rathaus', 'Behörde', 'Marktplatz', '1', 'Musterstadt')")
        Dim o As Objektverzeichnis = Objekte_zeigen()
        o.NeuToolStripMenuItem.PerformClick()
        o.Straße_TXT.Text = "Bahnh"
        o.Ort_TXT.Text = "Muster"
        Taste(o.Straße_TXT, Keys.Enter)
        Assert.Equal("Bahnhofstraße|Musterstadt", o.Straße_TXT.Text & "|" & o.Ort_TXT.Text)
        Dim Zeilen As Integer
        Antwort = Sub(f As Form)
                      Dim s As Straßenverzeichnis = f
                      Zeilen = s.Straßen_DGV.Rows.Count
                      s.Straßen_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString() = "Bachweg").Selected = True
                      Auslösen(s.Straßen_DGV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                  End Sub
        o.Straße_TXT.Text = "Ba"
        o.Ort_TXT.Text = ""
        Auslösen(o.Straße_TXT, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal(3, Zeilen)
        Assert.Equal("Bachweg|Musterstadt", o.Straße_TXT.Text & "|" & o.Ort_TXT.Text)
        Antwort = Sub(f As Form)
                      Dim s As Straßenverzeichnis = f
                      s.TabControl1.SelectedTab = s.Objektverzeichnis_TB
                      s.Objektverzeichnis_DGV.Rows(0).Selected = True
                      Auslösen(s.Objektverzeichnis_DGV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                  End Sub
        Auslösen(o.Ort_TXT, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal("Marktplatz 1|Musterstadt", o.Straße_TXT.Text & "|" & o.Ort_TXT.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAP-36: an object's own tactical symbols: a template from the library, the place picked on
    ''' the map (without it the code's hint), stored for the object, listed and deleted.
    ''' </summary>
    <Fact>
    Public Sub Objektzeichen_setzen_und_löschen()
        Using Zeichen_anlegen("Allgemein/Sammelplatz.png")
            Dim k As karte = Karte_öffnen()
            Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, lat, lng) VALUES ('Schule', 'Schule', '50,25', '8,75')")
            Dim o As Objektverzeichnis = Objekte_zeigen()
            o.Objekt_LV.Items(0).Selected = True
            Programm.Forms.Funkruf.angemeldet = True
            o.ÄndernToolStripMenuItem.PerformClick()
            Programm.Forms.Funkruf.angemeldet = False
            o.Taktische_Zeichen_BTN.PerformClick()
            Dim z As Taktische_Objektzeichen = Application.OpenForms.OfType(Of Taktische_Objektzeichen).Single()
            z.TV_Takt_Zeichen.SelectedNode = z.TV_Takt_Zeichen.Nodes(0)
            z.LV_Takt_Zeichen.Items(0).Selected = True
            Assert.Equal("Sammelplatz", z.Name_TXT.Text)
            z.speichern_BTN.PerformClick()
            Assert.True(Hinweis("Eingaben (Name, Koordinate) überprüfen"))
            z.Koordinate_BTN.PerformClick()
            k.Lagekarte_map.Position = New PointLatLng(50.5, 8.25)
            k.Koordinate_BTN.Checked = True
            Maus(k.Lagekarte_map, MouseButtons.Right, k.Lagekarte_map.Width \ 2, k.Lagekarte_map.Height \ 2)
            z.speichern_BTN.PerformClick()
            Assert.Equal("1|Sammelplatz|50,50000|08,25000", Wert("SELECT Objektid || '|' || Name || '|' || lat || '|' || lng FROM Objektzeichen"))
            Assert.True(File.Exists(Path.Combine(Application.StartupPath, "zeichen/einheiten", Wert("SELECT Bild FROM Objektzeichen").ToString().Replace("\", "/"))))
            Assert.Equal({"Sammelplatz"}, z.Zeichen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            z.Zeichen_LV.Items(0).Selected = True
            z.Löschen_BTN.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Objektzeichen"))
            Assert.Empty(Ausnahmen)
        End Using
    End Sub

    ''' <summary>
    ''' MAP-37, MAP-38, MAP-39: the rescue cards from the main menu: the folder tree, the PDFs of a
    ''' folder, the filter selects one for opening; reloading the folder; deleting all cards with
    ''' the Konfigurator's login.
    ''' </summary>
    <Fact>
    Public Sub Rettungskarten_finden_neu_laden_löschen()
        Dim Ordner As String = Path.Combine(Application.StartupPath, "Rettungskarten")
        If Directory.Exists(Ordner) Then Directory.Delete(Ordner, True)
        For Each Datei In {"VW/Golf.pdf", "VW/Passat.pdf", "VW/liesmich.txt", "Opel/Astra.pdf"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Ordner, Datei)))
            File.WriteAllText(Path.Combine(Ordner, Datei), "%PDF-1.4")
        Next
        Try
            Einsatz_1()
            Programm.Forms.Funkruf.angemeldet = True
            Programm.Forms.Funkruf.Konfigurator = True
            Programm.Forms.Funkruf.RettungskarteToolStripMenuItem.PerformClick()
            Programm.Forms.Funkruf.angemeldet = False
            Programm.Forms.Funkruf.Konfigurator = False
            Dim r As Rettungskarte = Programm.Forms.Rettungskarte
            Assert.Equal({"Opel", "VW"}, r.Rettungskarten_TV.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(n) n))
            r.Rettungskarten_TV.SelectedNode = r.Rettungskarten_TV.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "VW")
            Assert.Equal({"Golf", "Passat"}, r.Rettungskarten_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
            r.Filter_CB.Text = "Passat"
            Taste(r.Filter_CB, Keys.Enter)
            Assert.Equal("Passat", r.Rettungskarten_LV.SelectedItems.Cast(Of ListViewItem).Single().Text)
            Assert.True(r.öffnenBTN.Enabled)
            ' öffnenBTN hands this file to the PDF viewer (Process.Start).
            Assert.True(File.Exists(Application.StartupPath & "\Rettungskarten\" & r.Rettungskarten_TV.SelectedNode.FullPath & "\" & r.Rettungskarten_LV.SelectedItems(0).Text & ".pdf"))
            ' MAP-38: a card added in the folder appears after the reload.
            Directory.CreateDirectory(Path.Combine(Ordner, "BMW"))
            r.Übersicht_neu_laden_BTN.Visible = True
            r.Übersicht_neu_laden_BTN.PerformClick()
            Assert.Equal(3, r.Rettungskarten_TV.Nodes.Count)
            Antwort = Anmeldung("Konfigurator")
            r.AlleEinträgeLöschenToolStripMenuItem.PerformClick()
            Assert.Empty(Directory.GetFiles(Ordner, "*", SearchOption.AllDirectories))
            Assert.Empty(Ausnahmen)
        Finally
            Directory.Delete(Ordner, True)
        End Try
    End Sub

    ''' <summary>
    ''' The web stand-in (stubs/Webdienste) on a free port of this machine, and the settings that
    ''' point the client at it as README says: internet on, the pinged host and the geocoder
    ''' addresses (the map library's from GMAP_GEOCODER_URL). Ended on Dispose.
    ''' </summary>
    Private Shared Function Webdienst() As IDisposable
        Dim Port As Integer = Freier_Port()
        Dim p As Process = Standin_starten("Webdienste.exe", Port & " " & Standins.Schlüssel)
        Dim Adresse As String = "http://127.0.0.1:" & Port
        XML_Verarbeitung.XML_Speichern("internet", True)
        XML_Verarbeitung.XML_Speichern("Internet_Host", "127.0.0.1")
        XML_Verarbeitung.XML_Speichern("URL_Geocoding", Adresse & "/maps/api/geocode/xml?address=")
        Environment.SetEnvironmentVariable("GMAP_GEOCODER_URL", Adresse & "/maps/api/geocode/json")
        Return New Aufräumen(Sub()
                                 p.Kill()
                                 p.WaitForExit()
                                 Environment.SetEnvironmentVariable("GMAP_GEOCODER_URL", Nothing)
                             End Sub)
    End Function

    ''' <summary>
    ''' MAP-42, MAP-01, MAP-03, MAP-04 online: incidents without coordinates are geocoded from
    ''' street and town (an unknown address gets the code's message and no place); home flies to
    ''' the configured address (an English UI on German numbers geocodes it alike), an unknown one
    ''' leaves the map where it is; an address typed into the map is flown to.
    ''' </summary>
    <Fact>
    Public Sub Geocoding_der_Einsätze_Startposition_und_Adresse()
        Using Webdienst()
            Einsatz_1()
            Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Lat, Lng, Einsatzart, Status) VALUES (1, 'Schulstraße 8', 'Musterstadt', '', '', 'Einsatz', 'offen'), (2, 'Nirgendwo 9', 'Musterstadt', '', '', 'Einsatz', 'offen')")
            Dim k As karte = Karte_zeigen()
            Dim Einsätze = Ebene(k, "overlayEinsätze").Markers
            Assert.Equal(New PointLatLng(52.52, 13.405), Einsätze.Single(Function(m) m.Tag = "0").Position)
            Assert.Equal(New PointLatLng(52.5169, 13.4102), Einsätze.Single(Function(m) m.Tag = "1").Position)
            Assert.Equal({"0", "1"}, k.Schadenskonto_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
            XML_Verarbeitung.XML_Speichern("Karte", "Am Markt 1, Musterstadt")
            k.btn_home.PerformClick()
            Assert.Equal(New PointLatLng(52.5198, 13.4069), k.Lagekarte_map.Position)
            ' An English UI on German number settings: the geocoder's decimal point is read as the latter.
            Dim Oberfläche As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
            Try
                Assert.Equal(New PointLatLng(52.5198, 13.4069), Geocoding.Geocode("Am Markt 1, Musterstadt").Value)
            Finally
                Threading.Thread.CurrentThread.CurrentUICulture = Oberfläche
            End Try
            XML_Verarbeitung.XML_Speichern("Karte", "Nirgendwo 9, Musterstadt")
            k.btn_home.PerformClick()
            Assert.Equal(New PointLatLng(52.5198, 13.4069), k.Lagekarte_map.Position)
            k.txtStraße.Text = "Bahnhofstraße 5"
            k.txtOrt.Text = "Musterstadt"
            k.btnGeheZu.PerformClick()
            Assert.Equal(New PointLatLng(52.5183, 13.401), k.Lagekarte_map.Position)
            Assert.Equal(New PointLatLng(52.5183, 13.401), Ebene(k, "overlayUTM").Markers.Single().Position)
            Assert.Empty(Ausnahmen)
        End Using
    End Sub

    ''' <summary>
    ''' MAP-29, MAP-43, MAP-30: the postcode of an object's address; the coordinates of the current
    ''' object and of all objects from the map library's geocoder, stored with German decimals;
    ''' the check colours the objects found and not found.
    ''' </summary>
    <Fact>
    Public Sub Postleitzahl_und_Koordinaten_der_Objekte()
        Using Webdienst()
            Einsatz_1()
            Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Straße, Hausnummer, Ort) VALUES ('Wache', 'Feuerwehr', 'Feuerwehrweg', '2', 'Musterstadt'), ('Kirche', 'Kirche', 'Kirchweg', '', 'Beispieldorf'), ('Ruine', 'Sonstige', 'Nirgendwo', '9', 'Musterstadt')")
            Dim o As Objektverzeichnis = Objekte_zeigen()
            o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Kirche").Selected = True
            Programm.Forms.Funkruf.angemeldet = True
            o.ÄndernToolStripMenuItem.PerformClick()
            Programm.Forms.Funkruf.angemeldet = False
            o.PLZ_BTN.PerformClick()
            Assert.Equal("12346", o.PLZ_TXT.Text)
            o.ObjektabbruchBTN.PerformClick()
            Dim Wache As ListViewItem = o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Wache")
            Wache.Selected = True
            o.AktuellesObjektToolStripMenuItem.PerformClick()
            Assert.Equal(Color.LimeGreen, Wache.SubItems(0).BackColor)
            Assert.Equal("52,5242|13,4157", Wert("SELECT lat || '|' || lng FROM Objektverzeichnis WHERE Objekt = 'Wache'"))
            o.AlleObjekteToolStripMenuItem.PerformClick()
            Assert.Equal("52,5445|13,3689", Wert("SELECT lat || '|' || lng FROM Objektverzeichnis WHERE Objekt = 'Kirche'"))
            Assert.Equal({Color.LimeGreen, Color.LimeGreen, Color.Red}, {"Wache", "Kirche", "Ruine"}.Select(Function(n) o.Objekt_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = n).BackColor))
            Assert.Empty(Ausnahmen)
        End Using
    End Sub
End Class
