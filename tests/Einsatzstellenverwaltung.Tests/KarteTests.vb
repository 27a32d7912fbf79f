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

    ''' <summary>
    ''' A symbol library as Zeichen.zip installs it below the program (CFG-23): one image per
    ''' folder, named as the vehicle type it shows. Removed again after the test.
    ''' </summary>
    Private Shared Function Zeichen_anlegen(ParamArray Dateien As String()) As IDisposable
        Dim Ordner As String = Path.Combine(Application.StartupPath, "zeichen")
        For Each Datei In Dateien
            Dim Voll As String = Path.Combine(Ordner, "einheiten", Datei)
            Directory.CreateDirectory(Path.GetDirectoryName(Voll))
            Using b As New Bitmap(24, 16)
                b.Save(Voll, Imaging.ImageFormat.Png)
            End Using
        Next
        Return New Aufräumen(Sub() Directory.Delete(Ordner, True))
    End Function

    Private Class Aufräumen
        Implements IDisposable
        Private ReadOnly Tun As Action
        Public Sub New(Tun As Action)
            Me.Tun = Tun
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Tun()
        End Sub
    End Class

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
            Antwort = Sub(f As Form)
                          f.Controls.OfType(Of TextBox).Single().Text = "Gefahrenbereich"
                          CType(f.AcceptButton, Button).PerformClick()
                      End Sub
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

    ''' <summary>Answers Mono's file dialog (open or save): the path into its file-name box, then Open/Save.</summary>
    Private Sub Datei_antworten(Pfad As String)
        Antwort = Sub(f As Form)
                      f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Pfad
                      CType(f.AcceptButton, Button).PerformClick()
                  End Sub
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
        Datei_antworten(Gpx)
        k.GPS_Tracker_Datei_wählen_BTN.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal("50,1234|8,6543;50,125|8,656;50,1261|8,6601", Wert("SELECT group_concat(lat || '|' || lng, ';') FROM [1_tblTaktZeichen] WHERE Typ = 'Linie' AND Name = 'GPSTRACKER'"))
        Dim Linie As GMapRoute = Ebene(k, "overlayLinie").Routes.Single()
        Assert.Equal({50.1234, 50.125, 50.1261}, Linie.Points.Select(Function(p) p.Lat))
        Assert.Equal({"GPSTRACKER"}, k.LV_Linie.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    ''' <summary>Calls a protected handler of a control, as its event would (e.g. OnMouseDoubleClick).</summary>
    Private Shared Sub Auslösen(c As Control, Ereignis As String, e As EventArgs)
        c.GetType().GetMethod(Ereignis, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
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

    ''' <summary>MAP-18: the base map from the settings (written by Konfiguration) and as chosen in the list.</summary>
    <Fact>
    Public Sub Kartenmaterial_wählen()
        Einsatz_1()
        XML_Verarbeitung.XML_Speichern("Kartenmaterial", "BaseMap DE")
        Dim k As karte = Karte_zeigen()
        Assert.IsType(Of CustomMapProviders.BaseMap_DE)(k.Lagekarte_map.MapProvider)
        Dim Gewählt = Function(Text As String)
                          k.cboMapStyle.SelectedItem = Text
                          Return k.Lagekarte_map.MapProvider.Name
                      End Function
        Assert.Equal("BingHybridMap", Gewählt("Bing (Hybrid)"))
        Assert.Equal("OpenTopoMap", Gewählt("OpenTopoMap"))
        Assert.Equal("OpenStreetMap", Gewählt("OpenStreetMap"))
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
        Datei_antworten(Export)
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
        Datei_antworten(Bild)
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
    ''' MAP-21: layer boxes and the zoom limit hide layers; grid lines; zoom by the bar and the
    ''' mouse wheel; "leeren" takes the cross and the symbols off; the side menu folds away.
    ''' </summary>
    <Fact>
    Public Sub Ebenen_Zoom_Gitter_Leeren_Seitenmenü()
        Einsatz_1()
        Wert("INSERT INTO Hydranten (lat, lng, Typ) VALUES ('50,11', '8,68', 'Löschteich')")
        Dim k As karte = Karte_zeigen()
        k.Ansicht_BTN.Checked = True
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
End Class
