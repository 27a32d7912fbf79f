Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Alarm routes and addresses, alerting units through Divera 24/7 and PowerAlarm, taking an
''' incident over from the interface and closing its alarms, downloads, the update check and the
''' automatic backup (IFC).
''' </summary>
Public Class SchnittstellenTests
    Inherits Umgebung
    Implements IDisposable
    Implements IClassFixture(Of Standins)

    Private ReadOnly Dienst As Standins

    ''' <summary>The settings that point the client at the stand-in (README).</summary>
    Public Sub New(d As Standins)
        Dienst = d
        For Each e In New Dictionary(Of String, String) From {
                {"internet", "True"}, {"Server_Host", "127.0.0.1"}, {"Internet_Host", "127.0.0.1"},
                {"URL_GroupAlarm", d.Adresse}, {"URL_Divera", d.Adresse}, {"URL_PowerAlarm", d.Adresse & "/api/custom/"},
                {"GeocodingURL", d.Adresse & "/"}, {"URL_Download_common", d.Adresse & "/V1/common"},
                {"URL_Download_x86", d.Adresse & "/V1/x86/dll"}, {"URL_Download_x64", d.Adresse & "/V1/x64/dll"},
                {"URL_Update_x86", d.Adresse & "/V1/x86/update-data"}, {"URL_Update_x64", d.Adresse & "/V1/x64/update-data"},
                {"URL_Versionsabfrage", d.Adresse & "/abfrage.php?id="}, {"URL_Mitgliedschaft", d.Adresse & "/mitglieder.php?action=abfrage&id="},
                {"URL_Kontakt_lesen", d.Adresse & "/intern/kontaktdaten_bearbeiten.php?id="}, {"URL_Nutzermeinung_lesen", d.Adresse & "/intern/Nutzermeinung.php?id="}}
            XML_Verarbeitung.XML_Speichern(e.Key, e.Value)
        Next
    End Sub

    ''' <summary>A role login or a loaded main window reaches no later test.</summary>
    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
        Funkruf.ErsterAbrufErfolgt = False
    End Sub

    ''' <summary>
    ''' IFC-01: Konfiguration›Alarmwege: a GroupAlarm route with its organisation ID and a Divera
    ''' route are added (a second one of the same name refused), the text editor's preview fills
    ''' the schema, a change is stored; a route still used by an address is not deleted, an unused
    ''' one is.
    ''' </summary>
    <Fact>
    Public Sub Alarmwege_anlegen_ändern_löschen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Schnittstellen_RTB
        For Each Weg In {({"GroupAlarm", "Kreis", "12"}), ({"Divera24/7", "Wache", ""}), ({"Divera24/7", "Wache", ""})}
            K.Alarmwege_TSM_Neu.PerformClick()
            K.Alarmweg_Drittanbieter_CB.SelectedItem = Weg(0)
            K.Alarmweg_Bezeichnung_TXT.Text = Weg(1)
            K.Alarmweg_API_Schlüssel_TXT.Text = Standins.Schlüssel
            If Weg(2) <> "" Then K.Alarmweg_OrganisationsID_TXT.Text = Weg(2)
            K.Alarmweg_speichern_BTN.PerformClick()
        Next
        Assert.Equal({"Alarmweg eingefügt", "Alarmweg eingefügt", "Alarmweg bereits vorhanden"}, Hinweise_schließen())
        Assert.Equal("GroupAlarm|Kreis|12,Divera24/7|Wache|0", Wert("SELECT group_concat(Anbieter || '|' || Bezeichnung || '|' || LizenzID) FROM Alarmweg"))

        K.Alarmweg_abbruch_BTN.PerformClick()
        Zeile_wählen(K.Alarmweg_DGV, 1)
        Assert.Equal("Wache", K.Alarmweg_Bezeichnung_TXT.Text)
        K.Alarmwege_TSM_aendern.PerformClick()
        K.Alarmweg_Alarmtexteditor_BTN.PerformClick()
        Dim E As AlarmtextEditorDialog = Application.OpenForms.OfType(Of AlarmtextEditorDialog).Single()
        E.Schema_TextBox.Text = "Alarm "
        E.Schema_TextBox.SelectionStart = 6
        E.StichwortBTN.PerformClick()
        Assert.Equal("Alarm Feuer 3", E.Preview_TextBox.Text)
        E.SaveSchemaBTN.PerformClick()
        K.Alarmweg_speichern_BTN.PerformClick()
        Assert.Equal("Alarm $STICHWORT", Wert("SELECT Alarmtext FROM Alarmweg WHERE Bezeichnung = 'Wache'"))

        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel) VALUES (1, 'Zug 1', '7')")
        For Each Zeile In {0, 1}
            Zeile_wählen(K.Alarmweg_DGV, Zeile)
            K.Alarmwege_TSM_loeschen.PerformClick()
        Next
        Assert.Equal("Kreis", Wert("SELECT group_concat(Bezeichnung) FROM Alarmweg"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-02: Verwaltung›"Alarmadressen - Verwaltung", offered after the Einsatzleitung's login:
    ''' two addresses added on their routes (the label's hint follows the route; one without a name
    ''' refused), one changed, and one deleted, which also takes it from the vehicles that used it
    ''' and leaves their other addresses (12 beside 1) as they were.
    ''' </summary>
    <Fact>
    Public Sub Alarmadressen_der_Einsatzleitung()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('Divera24/7', 'Wache', 'k', 0, '$FZ'), ('PowerAlarm', 'Landkreis', 'k', 0, '$FZ')")
        Wert("INSERT INTO Funkruf (Funkruf, Alarmadresse) VALUES ('Florian 1', '$1$2'), ('Florian 2', '$12$1')")
        XML_Verarbeitung.XML_Speichern("ELAlarmadressen", True)
        ' The role login of the menu, which the demo does not offer: a main window not yet loaded.
        Hauptfenster_verwerfen()
        Antwort = Anmeldung("Einsatzleitung")
        Dim H As Funkruf = Programm.Forms.Funkruf
        H.AnmeldenToolStripMenuItem.PerformClick()
        Antwort = Nothing
        Assert.True(H.AlarmadressenVerwaltungToolStripMenuItem.Available)
        H.AlarmadressenVerwaltungToolStripMenuItem.PerformClick()
        Dim A As Alarmadressen_EL = Programm.Forms.Alarmadressen_EL
        For Each Adresse In {({"Wache", "Zug 1", "1001"}), ({"Landkreis", "", "LK"}), ({"Landkreis", "Zug 2", "LK"})}
            A.Alarmadressen_TSM_NEU.PerformClick()
            A.Alarmadresse_Alarmweg_CB.SelectedItem = Adresse(0)
            A.Alarmadresse_Bezeichnung_TXT.Text = Adresse(1)
            A.Alarmadresse_Ausloesung_TXT.Text = Adresse(2)
            A.Alarmadressen_speichern_BTN.PerformClick()
        Next
        Assert.Equal("Kürzel der Gruppe eintragen.", A.Alarmadresse_Ausloesen_LBL.Text)
        Assert.Equal({"Alarmadresse eingefügt", "Bezeichnung eintragen", "Alarmadresse eingefügt"}, Hinweise_schließen())
        Zeile_wählen(A.Alarmadresse_DGV, 1)
        Assert.Equal("Landkreis", A.Alarmadresse_Alarmweg_CB.Text)
        A.Alarmadressen_TSM_AENDERN.PerformClick()
        A.Alarmadresse_Ausloesung_TXT.Text = "LK-Z2"
        A.Alarmadressen_speichern_BTN.PerformClick()
        Zeile_wählen(A.Alarmadresse_DGV, 0)
        A.Alarmadressen_TSM_LOESCHEN.PerformClick()
        Assert.Equal("2|Zug 2|LK-Z2", Wert("SELECT group_concat(Alarmweg || '|' || Bezeichnung || '|' || Alarmlabel) FROM Alarmadresse"))
        Assert.Equal("$2", Wert("SELECT Alarmadresse FROM Funkruf"))
        Assert.Equal("$12", Wert("SELECT Alarmadresse FROM Funkruf WHERE Funkruf = 'Florian 2'"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-03: Konfiguration›Alarmadressen: a GroupAlarm address taken in by the poll
    ''' (ExterneAlarmierung) and a Divera one are added (a second of the same name refused), the
    ''' first changed; deleting the second
    ''' takes it from the vehicle and the medical post that used it.
    ''' </summary>
    <Fact>
    Public Sub Alarmadressen_der_Konfiguration()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', 'k', 12, '$FZ'), ('Divera24/7', 'Wache', 'k', 0, '$FZ')")
        Wert("INSERT INTO Funkruf (Funkruf, Alarmadresse) VALUES ('Florian 1', '$1$2')")
        Wert("INSERT INTO San_UHS_EVT (Rufname, Typ, Alarmadresse) VALUES ('EVT Markt', 'EVT', '$2')")
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Schnittstellen_RTB
        For Each Adresse In {({"Kreis", "Zug 1", "7"}), ({"Wache", "Zug 1", "1002"}), ({"Wache", "Zug 2", "1002"})}
            K.Alarmadressen_TSM_NEU.PerformClick()
            K.Alarmadresse_Alarmweg_CB.SelectedItem = Adresse(0)
            K.Alarmadresse_Bezeichnung_TXT.Text = Adresse(1)
            K.Alarmadresse_Ausloesung_TXT.Text = Adresse(2)
            K.AlarmAbfrage_CB.Checked = Adresse(0) = "Kreis"
            K.Alarmadressen_speichern_BTN.PerformClick()
        Next
        Assert.False(K.AlarmAbfrage_CB.Visible)
        Zeile_wählen(K.Alarmadresse_DGV, 0)
        Assert.True(K.AlarmAbfrage_CB.Checked)
        K.Alarmadressen_TSM_AENDERN.PerformClick()
        K.Alarmadresse_Bezeichnung_TXT.Text = "Zug 1 Nord"
        K.Alarmadressen_speichern_BTN.PerformClick()
        Zeile_wählen(K.Alarmadresse_DGV, 1)
        K.Alarmadressen_TSM_LOESCHEN.PerformClick()
        Assert.Equal({"Alarmadresse eingefügt", "Alarmadresse bereits vorhanden", "Alarmadresse eingefügt", "Alarmadresse geändert", "Alarmadresse gelöscht"}, Hinweise_schließen())
        Assert.Equal("1|Zug 1 Nord|7|-1", Wert("SELECT group_concat(Alarmweg || '|' || Bezeichnung || '|' || Alarmlabel || '|' || ExterneAlarmierung) FROM Alarmadresse"))
        Assert.Equal("$1", Wert("SELECT Alarmadresse FROM Funkruf"))
        Assert.Equal("", Wert("SELECT Alarmadresse FROM San_UHS_EVT"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-03: two alarm addresses deleted one after the other in Konfiguration›Alarmadressen: the
    ''' second deletion writes back only its own vehicles' lists, not a list changed since the first.
    ''' </summary>
    <Fact>
    Public Sub Alarmadressen_nacheinander_löschen()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('Divera24/7', 'Wache', 'k', 0, '$FZ')")
        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel) VALUES (1, 'Zug 1', '1'), (1, 'Zug 2', '2'), (1, 'Zug 3', '3')")
        Wert("INSERT INTO Funkruf (Funkruf, Alarmadresse) VALUES ('Florian 1', '$1'), ('Florian 2', '$2')")
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Schnittstellen_RTB
        For Each Adresse In {"Zug 1", "Zug 2"}
            Zeile_wählen(K.Alarmadresse_DGV, K.Alarmadresse_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(1).Value.ToString = Adresse).Index)
            K.Alarmadressen_TSM_LOESCHEN.PerformClick()
            ' Between the two, Florian 1 gets Zug 3, as the vehicle overview assigns it.
            If Adresse = "Zug 1" Then Wert("UPDATE Funkruf SET Alarmadresse = '$3' WHERE Funkruf = 'Florian 1'")
        Next
        Assert.Equal("Florian 1=$3,Florian 2=", Wert("SELECT group_concat(Funkruf || '=' || Alarmadresse) FROM (SELECT * FROM Funkruf ORDER BY Funkruf)"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-04/06/07: Einsatzübersicht›"Einheiten alarmieren" (with the membership, set here): the
    ''' incident chosen, both its units moved over and alarmed; the login that the setting asks for
    ''' refuses a wrong password, then the alarm goes to Divera (one alarm for both units' RIC, kept
    ''' for closing) and to PowerAlarm (its group), each unit logged; without membership only the
    ''' missing-membership dialog opens.
    ''' </summary>
    <Fact>
    Public Sub Einheiten_über_Divera_und_PowerAlarm_alarmieren()
        Einsatz_mit_Alarmwegen()
        XML_Verarbeitung.XML_Speichern("alarmberechtigung", "EL / Konfi")
        Dim Ü As New Einsatzübersicht
        Dim Gesehen As New List(Of String)
        Dim Kennwort As New Queue(Of String)({"falsch", "Einsatzleitung"})
        Antwort = Sub(f As Form)
                      Gesehen.Add(f.GetType().Name)
                      If TypeOf f Is Einsatz_wahl Then
                          Dim w As Einsatz_wahl = f
                          Klicken(w.DGV_Einsatzliste, w.DGV_Einsatzliste.GetCellDisplayRectangle(1, 1, False))
                          w.hinzufügenBTN.PerformClick()
                      ElseIf TypeOf f Is AlarmierungDialog Then
                          Dim a As AlarmierungDialog = f
                          a.MoveAllRightButton.PerformClick()
                          a.AlarmButton.PerformClick()
                          a.AlarmButton.PerformClick()
                      ElseIf TypeOf f Is Anmelden Then
                          Anmeldung(Kennwort.Dequeue())(f)
                      Else
                          f.Close()
                      End If
                  End Sub
        Ü.AlarmUnitsButton.PerformClick()
        Assert.Equal({"FehlendeMitgliedschaftDialog"}, Gesehen)
        Programm.Forms.Funkruf.gültige_Mitgliedschaft = True
        Ü.AlarmUnitsButton.PerformClick()
        Assert.Equal({"FehlendeMitgliedschaftDialog", "Einsatz_wahl", "AlarmierungDialog", "Anmelden", "Anmelden"}, Gesehen)
        Assert.Empty(Kennwort)
        Using w As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            Assert.Contains("""title"":""B2 / ESV-ENR: 1-1"",""text"":""B2 Florian 1, Florian 2""", w.DownloadString(Dienst.Adresse & "/api/v2/alarms?accesskey=" & Standins.Schlüssel))
        End Using
        Assert.Equal("1|1|1|-1", Wert("SELECT AlarmwegID || '|' || ESV_ENR || '|' || HaupteinsatzID || '|' || Offen FROM Alarmierungen WHERE EventID IS NULL AND AlarmID > 0"))
        Assert.Equal({"Florian 1: Landkreis - Alarmierung erfolgreich! Gruppenkürzel: LK", "Florian 1: Wache - Alarmierung erfolgreich! Gruppen-RICs: 1001",
                      "Florian 2: Wache - Alarmierung erfolgreich! Gruppen-RICs: 1001"},
                     Wert("SELECT group_concat(An || ': ' || Meldung, '#') FROM (SELECT * FROM [1] WHERE Typ = 'Alarmierung' ORDER BY An, Meldung)").ToString.Split("#"c))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-09: after the main window's poll has taken in two GroupAlarm alarms of another station on
    ''' an address marked for it, Einsatzübersicht›"Alarm aus Schnittstelle" (shown and blinking;
    ''' with the membership) lists them; one is hidden with its reason and shown again; the other is
    ''' taken over (sent without coordinates; taken and saved under an English UI on German number
    ''' settings): its address and coordinates found by the geocoder fill a new incident, whose
    ''' saving hides the alarm and closes the list.
    ''' </summary>
    <Fact>
    Public Sub Alarm_aus_der_Schnittstelle_übernehmen()
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Name = "Max Muster"
        Funkruf.Dispo_Kürzel = "MM"
        XML_Verarbeitung.XML_Speichern("AlarmUebernahme", True)
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', '" & Standins.Schlüssel & "', 21, '$FZ')")
        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel, ExterneAlarmierung) VALUES (1, 'Zug 1', '7', -1)")
        Wert("INSERT INTO Alarmstichworte (Alarmstichwort) VALUES ('B3')")
        For Each Alarm In {({"Brand Wohnhaus", "Hauptstraße 1, Musterstadt", "null"}), ({"Ölspur", "Am Markt 1, Musterstadt", "52.5198"})}
            Senden("/api/v1/alarm", "{""organizationID"":21,""eventName"":""" & Alarm(0) & """,""message"":""" & Alarm(0) & """,""alarmResources"":{""labels"":[{""labelID"":7,""amount"":-1}]}," &
                          """optionalContent"":{""address"":""" & Alarm(1) & """,""latitude"":" & Alarm(2) & ",""longitude"":" & Alarm(2) & "}}")
        Next
        Dim Timer As Windows.Forms.Timer = Programm.Forms.Funkruf.SchnittstelleAbrufen_Timer
        Auslösen(Timer, "OnTick", EventArgs.Empty)
        Assert.True(Threading.SpinWait.SpinUntil(Function() Funkruf.ErsterAbrufErfolgt, 20000))
        Assert.True(Funkruf.CheckOpenAlarmsHandle.AsyncWaitHandle.WaitOne(20000))
        Dim Ü As New Einsatzübersicht
        Dim Fenster As New Form
        Fenster.Controls.Add(Ü)
        Fenster.Show()
        Auslösen(Ü.Schnittstelle_Timer, "OnTick", EventArgs.Empty)
        Assert.True(Ü.AlarmAusSchnittstelle_BTN.Visible)
        Assert.Equal(Color.Red, Ü.AlarmAusSchnittstelle_BTN.BackColor)
        Ü.AlarmAusSchnittstelle_BTN.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of AlarmAusSchnittstelleDialog))
        Programm.Forms.Funkruf.gültige_Mitgliedschaft = True
        Ü.AlarmAusSchnittstelle_BTN.PerformClick()
        Dim D As AlarmAusSchnittstelleDialog = Programm.Forms.AlarmAusSchnittstelleDialog
        Dim Liste = Function(l As ListView) String.Join(",", l.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & i.SubItems(4).Text))
        Assert.Equal("Zug 1, Brand Wohnhaus,Zug 1, Ölspur", Liste(D.offene_Alarmierungen_LV))
        D.offene_Alarmierungen_LV.Items(1).Selected = True
        D.Alarm_ausblenden_BTN.PerformClick()
        Assert.Equal("Zug 1, Brand Wohnhaus", Liste(D.offene_Alarmierungen_LV))
        Assert.Equal("Ölspur|manuelle Ausblendung|Max Muster", String.Join("|", D.bearbeitete_Alarmierungen_LV.Items(0).SubItems(4).Text, D.bearbeitete_Alarmierungen_LV.Items(0).SubItems(6).Text, D.bearbeitete_Alarmierungen_LV.Items(0).SubItems(5).Text))
        D.Alarmdialog_TP.SelectedTab = D.TabPage2
        D.bearbeitete_Alarmierungen_LV.Items(0).Selected = True
        D.Alarm_einblenden_BTN.PerformClick()
        Assert.Equal(0, D.bearbeitete_Alarmierungen_LV.Items.Count)
        D.Alarmdialog_TP.SelectedTab = D.TabPage1

        D.offene_Alarmierungen_LV.Items(0).Selected = True
        Dim Oberfläche As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
        Try
            D.Einsatz_uebernahme_BTN.PerformClick()
            Dim E As Einsatzbearbeitung = Application.OpenForms.OfType(Of Einsatzbearbeitung).Single()
            Assert.Equal({"1", "Hauptstraße 1", "Musterstadt", "Brand Wohnhaus", "52,52"}, {E.Einsatznummer_TXT.Text, E.Straße_TXT.Text, E.Einsatzort_txt.Text, E.Alarmmeldung_lbl.Text, E.Lat_TXT.Text})
            E.BTNübernehmen.PerformClick()
            Assert.Equal({"Bitte Eingaben überprüfen"}, Hinweise_schließen())
            E.Prio_CB.Text = "hoch"
            E.Alarmstichwort_CB.Text = "B3"
            E.BTNübernehmen.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = Oberfläche
        End Try
        Assert.Equal("Hauptstraße 1|Musterstadt|B3|52,52", Wert("SELECT Straße || '|' || Ort || '|' || Alarmstichwort || '|' || Lat FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal("Erstellung Einsatz Nr. 1 - 1", Wert("SELECT Grund FROM ExterneAlarmierungen WHERE Alarmmeldung = 'Brand Wohnhaus' AND Ignored"))
        Assert.True(D.IsDisposed)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The list rule behind IFC-09: alarms of two services that carry the same alarm ID are both
    ''' listed, the open ones and the hidden ones.
    ''' </summary>
    <Fact>
    Public Sub Gleiche_AlarmID_zweier_Dienste()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', 'A', 21, '$FZ'), ('Divera24/7', 'Wache', 'B', 0, '$FZ')")
        For Each Zeile In {"1, 5, 0, '2026-01-01T10:01", "2, 5, 0, '2026-01-01T10:02", "1, 8, 0, '2026-01-01T10:03", "1, 7, -1, '2026-01-01T10:04", "2, 7, -1, '2026-01-01T10:05"}
            Wert("INSERT INTO ExterneAlarmierungen (AlarmwegID, AlarmID, Ignored, StartDate, EventID, ESV_ENR, Offen, HaupteinsatzID, AbrufDate, Alarmmeldung) VALUES (" & Zeile & ":00Z', 6, -1, -1, -1, '2026-01-01T10:10:00Z', 'Brand')")
        Next
        Dim D As AlarmAusSchnittstelleDialog = Programm.Forms.AlarmAusSchnittstelleDialog
        D.Show()
        Assert.Equal({"5", "5", "8"}, D.offene_Alarmierungen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal({"7", "7"}, D.bearbeitete_Alarmierungen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Empty(Meldungen)
    End Sub

    ''' <summary>
    ''' The takeover behind IFC-09: of two alarms with the same alarm ID from two services, the one
    ''' chosen fills the new incident.
    ''' </summary>
    <Fact>
    Public Sub Gleiche_AlarmID_zweier_Dienste_übernehmen()
        Dim Editoren = Beide_Alarme_übernehmen("('GroupAlarm', 'Kreis', 'A', 21, '$FZ'), ('Divera24/7', 'Wache', 'B', 0, '$FZ')",
            "(1, 5, 0, '2026-01-01T10:01:00Z', 6, -1, -1, -1, '2026-01-01T10:10:00Z', 'Brand', 'Hauptstraße 1, Musterstadt'), (2, 5, 0, '2026-01-01T10:02:00Z', 6, -1, -1, -1, '2026-01-01T10:10:00Z', 'Ölspur', 'Am Markt 1, Musterstadt')")
        Assert.Equal({"Hauptstraße 1 Brand", "Am Markt 1 Ölspur"}, Editoren.Select(Function(E) E.Straße_TXT.Text & " " & E.Alarmmeldung_lbl.Text))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The fallback behind IFC-09: an alarm place that the geocoder does not find and that holds
    ''' no comma (or nothing) is taken over as the street, without a town, after the warning.
    ''' </summary>
    <Fact>
    Public Sub Ungefundener_Ort_ohne_Komma_wird_übernommen()
        Dim Editoren = Beide_Alarme_übernehmen("('GroupAlarm', 'Kreis', 'A', 21, '$FZ')",
            "(1, 5, 0, '2026-01-01T10:01:00Z', 6, -1, -1, -1, '2026-01-01T10:10:00Z', 'Brand', 'Waldweg 7'), (1, 8, 0, '2026-01-01T10:02:00Z', 6, -1, -1, -1, '2026-01-01T10:10:00Z', 'Brand', '')")
        Assert.Equal({"Waldweg 7|", "|"}, Editoren.Select(Function(E) E.Straße_TXT.Text & "|" & E.Einsatzort_txt.Text))
        Assert.Equal(2, Meldungen.Where(Function(m) m.StartsWith("ACHTUNG")).Count)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-08: a poll that the service refuses on every try (a GroupAlarm route with a wrong key)
    ''' keeps the alarms taken in before; none is deleted as vanished.
    ''' </summary>
    <Fact>
    Public Sub Abgewiesener_Abruf_behält_die_übernommenen_Alarme()
        Vorbereiten()
        XML_Verarbeitung.XML_Speichern("AlarmUebernahme", True)
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', 'falsch', 21, '$FZ')")
        Wert("INSERT INTO ExterneAlarmierungen (AlarmwegID, AlarmID, EventID, ESV_ENR, Offen, HaupteinsatzID, StartDate, AbrufDate, Alarmmeldung) VALUES (1, 5, 6, -1, -1, -1, '2026-01-01T10:00:00Z', '2026-01-01T10:00:05Z', 'Brand Wohnhaus')")
        Assert.True(New AlarmSchnittstelle().LoadOpenAlarmsToDB().AsyncWaitHandle.WaitOne(20000))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM ExterneAlarmierungen"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-10: a sub-incident alarmed through GroupAlarm and Divera is saved as closed (first
    ''' stopped for its end time); asked, the dispatcher closes its interface alarms: the GroupAlarm event and the Divera alarm are closed
    ''' at the services, the alarms stored as closed, and the success shown.
    ''' </summary>
    <Fact>
    Public Sub Schnittstellenalarme_mit_dem_Einsatz_schließen()
        Einsatz_mit_Alarmwegen()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', '" & Standins.Schlüssel & "', 12, '$FZ')")
        Dim Einheit As New List(Of Vehicle) From {New Vehicle With {.Funkruf = "Florian 1"}}
        Assert.True(New GroupAlarmSchnittstelle().CreateGroupAlarmAlarm("B2", "1", "B2", "Hauptstraße 1, Musterstadt", "52,52", "13,405",
            New Alarmierungen.GroupAlarmAlarmierung(Standins.Schlüssel, "12", "Kreis", New List(Of String) From {"7"}, New List(Of String) From {"Florian 1"}, Einheit, "1", "3", "")))
        Assert.True(New DiveraSchnittstelle().CreateDiveraAlarm("B2", "1", "B2", "Hauptstraße 1, Musterstadt", True, "Florian 1", "52,52", "13,405",
            New Alarmierungen.DiveraAlarmierung(Standins.Schlüssel, "Wache", New List(Of String) From {"1001"}, New List(Of String) From {"Florian 1"}, Einheit, "1", "1", "")))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM Alarmierungen WHERE Offen"))
        Hinweise_schließen()
        Dim E As New Einsatzbearbeitung(1)
        E.Show()
        E.Koordinaten_ermitteln_CB.Checked = False
        E.Einsatzstatus_CB.Text = "abgeschlossen"
        ' Asked for the missing end time, the dispatcher chooses to type it.
        E.BTNübernehmen.PerformClick()
        Assert.Equal(Programm.Forms.Funkruf.Pflichtfeldhinweisrot, E.Ende_MB.BackColor)
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM Alarmierungen WHERE Offen"))
        E.Ende_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        E.BTNübernehmen.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Alarmierungen WHERE Offen"))
        Assert.Contains("Schnittstellen-Alarmierungen abgeschlossen", Hinweise_schließen())
        Using w As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            w.Headers("API-TOKEN") = Standins.Schlüssel
            Assert.Contains("""totalAlarms"":0", w.DownloadString(Dienst.Adresse & "/api/v1/alarms?organization=12"))
            Assert.DoesNotContain("""id"":" & Wert("SELECT AlarmID FROM Alarmierungen WHERE EventID IS NULL").ToString & ",", w.DownloadString(Dienst.Adresse & "/api/v2/alarms?accesskey=" & Standins.Schlüssel))
        End Using
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The rule behind IFC-10: an incident alarmed through GroupAlarm, closed, and alarmed again
    ''' has a second event; closing its alarms again closes that event too.
    ''' </summary>
    <Fact>
    Public Sub Wieder_alarmierter_Einsatz_schließt_sein_neues_Event()
        Einsatz_mit_Alarmwegen()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('GroupAlarm', 'Kreis', '" & Standins.Schlüssel & "', 12, '$FZ')")
        Dim Einheit As New List(Of Vehicle) From {New Vehicle With {.Funkruf = "Florian 1"}}
        For Each Runde In {1, 2}
            Assert.True(New GroupAlarmSchnittstelle().CreateGroupAlarmAlarm("B2", "1", "B2", "Hauptstraße 1, Musterstadt", "52,52", "13,405",
                New Alarmierungen.GroupAlarmAlarmierung(Standins.Schlüssel, "12", "Kreis", New List(Of String) From {"7"}, New List(Of String) From {"Florian 1"}, Einheit, "1", "3", "")))
            Assert.True(New AlarmSchnittstelle().closeAlarms("1"))
        Next
        Assert.Equal(2L, Wert("SELECT COUNT(DISTINCT EventID) FROM Alarmierungen WHERE NOT Offen"))
    End Sub

    ''' <summary>
    ''' IFC-13/14: Menü›"Nach Update suchen" without the updater library offers its download; the
    ''' download window fetches it from the update server into the program folder, and the update
    ''' check it then runs reads the update information: the demo looks at alpha releases only,
    ''' where there is none.
    ''' </summary>
    <Fact>
    Public Sub Update_suchen_lädt_erst_den_Updater()
        Verbinden()
        Seriennummer.Prog_Sperren("")
        Dim Updater As String = Path.Combine(Application.StartupPath, "updateSystemDotNet.Controller.dll")
        Dim Angebot As String = Path.Combine(Application.StartupPath, "Webdienste.Daten", "V1", GetArchitecture.GetAssemblyArchitecture, "dll", "updateSystemDotNet.Controller.dll")
        Directory.CreateDirectory(Path.GetDirectoryName(Angebot))
        File.Move(Updater, Angebot)
        Try
            ' The download window closes itself when done.
            Antwort = Sub(f As Form)
                          If Not TypeOf f Is downloader Then f.Close()
                      End Sub
            Dim H As Funkruf = Programm.Forms.Funkruf
            H.Demo = True
            H.NachUpdateSiucToolStripMenuItem.PerformClick()
            Assert.Equal(File.ReadAllBytes(Angebot), File.ReadAllBytes(Updater))
            Assert.Contains("Download erfolgreich", Hinweise_schließen())
            Assert.Equal({"DLL nicht gefunden, möchten Sie diese herunterladen?", "Keine neuere Version gefunden"}, Meldungen.Select(Function(m) m.Split("("c)(0).TrimEnd()))
        Finally
            If Not File.Exists(Updater) Then File.Copy(Angebot, Updater)
            File.Delete(Angebot)
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' IFC-16: Konfiguration›Backup: the automatic backup into a chosen folder is refused with an
    ''' interval of 0 minutes and saved with 5; its timer copies the database into the day's folder
    ''' of the backup folder at each tick and logs it.
    ''' </summary>
    <Fact>
    Public Sub Automatische_Sicherung()
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Eingerichtet()
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "Sicherung-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Ordner)
        Dim Protokoll As String = Path.Combine(Application.StartupPath, "Backuplog.log")
        File.Delete(Protokoll)
        Try
            Dim K As Konfiguration = Konfiguration_öffnen()
            K.TabControlKonfig.SelectedTab = K.Backup
            K.Backup_verwenden_CB.Checked = True
            K.Computer_RB.Checked = True
            K.Computerpfad_TXT.Text = Ordner
            K.Backup_interval_TXT.Text = "0"
            K.speichern_BTN.PerformClick()
            Assert.Equal(Color.Yellow, K.Backup_interval_TXT.BackColor)
            Assert.Empty(Sicherungsuhren())
            K.Backup_interval_TXT.Text = "5"
            K.speichern_BTN.PerformClick()
            Dim Uhr As Windows.Forms.Timer = Sicherungsuhren().Single()
            Assert.True(Uhr.Enabled)
            Auslösen(Uhr, "OnTick", EventArgs.Empty)
            Dim Sicherung As String = Directory.GetFiles(Path.Combine(Ordner, Date.Now.ToString("dd.MM.yyyy")), "Backup*.backup").Single()
            Assert.Equal(File.ReadAllBytes(Datenbankdatei), File.ReadAllBytes(Sicherung))
            Assert.Contains("Backup erfolgreich." & vbNewLine & vbTab & "Von: " & Datenbankdatei, File.ReadAllText(Protokoll))
            Uhr.Enabled = False
        Finally
            Directory.Delete(Ordner, True)
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The alarm text rule behind IFC-01/04: the longer placeholders win over those they start
    ''' with ($SR_WAHR over $SR, $TZIELORT over $TZIEL), coordinates go out with a decimal point, and
    ''' an incident without special rights gets no "SR".
    ''' </summary>
    <Fact>
    Public Sub Alarmtext_ersetzt_die_Platzhalter()
        Dim Schema As String = "$SR_WAHR|$SR|$TZIELORT|$TZIEL|$LAT|$FZ"
        Assert.Equal("JA|SR|Musterstadt|Zentralkrankenhaus Musterstadt|53.12345|LF 1, RW 1", AlarmLib.Alarmtext_Generieren(Schema, "LF 1, RW 1", New AlarmLib.Einsatzdaten()))
        Einsatz_mit_Alarmwegen()
        Wert("UPDATE [1_Einsatz] SET SoSi = 0, Zielort = 'Nebenort', Transportziel = 'Klinikum' WHERE ENR = 1")
        Assert.Equal("NEIN||Nebenort|Klinikum|52.52|", AlarmLib.Alarmtext_Generieren(Schema, "", New AlarmLib.Einsatzdaten("1")))
    End Sub

    ''' <summary>The timers of the running message loops (Mono keeps them per thread) that tick every 5 minutes.</summary>
    Private Shared Function Sicherungsuhren() As List(Of Windows.Forms.Timer)
        Dim X11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim Schlangen As Hashtable = X11.GetField("MessageQueues", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim Uhren As New List(Of Windows.Forms.Timer)
        For Each Schlange In Schlangen.Values
            Uhren.AddRange(CType(Schlange.GetType().GetField("timer_list", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Schlange), ArrayList).Cast(Of Windows.Forms.Timer))
        Next
        Return Uhren.Where(Function(u) u.Interval = 5 * 60000).ToList()
    End Function

    ''' <summary>
    ''' The routes and the two open alarms given (SQL value lists) stored in incident 1; the alarm
    ''' dialog's two rows taken over one after the other, as the user picks each; the editors opened.
    ''' </summary>
    Private Shared Function Beide_Alarme_übernehmen(Alarmwege As String, Alarme As String) As IEnumerable(Of Einsatzbearbeitung)
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES " & Alarmwege)
        Wert("INSERT INTO ExterneAlarmierungen (AlarmwegID, AlarmID, Ignored, StartDate, EventID, ESV_ENR, Offen, HaupteinsatzID, AbrufDate, Alarmmeldung, EO) VALUES " & Alarme)
        Dim D As AlarmAusSchnittstelleDialog = Programm.Forms.AlarmAusSchnittstelleDialog
        D.Show()
        For Each Zeile In {0, 1}
            D.offene_Alarmierungen_LV.Items(Zeile).Selected = True
            D.Einsatz_uebernahme_BTN.PerformClick()
            D.offene_Alarmierungen_LV.Items(Zeile).Selected = False
        Next
        Return Application.OpenForms.OfType(Of Einsatzbearbeitung)
    End Function

    ''' <summary>
    ''' Incident 1 with sub-incident 1 (B2 from the keywords, Hauptstraße 1, two units), the units on a Divera route
    ''' (RIC 1001, both) and a PowerAlarm route (group LK, the first only); a dispatcher at the desk.
    ''' </summary>
    Private Shared Sub Einsatz_mit_Alarmwegen()
        Vorbereiten()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) VALUES ('Divera24/7', 'Wache', '" & Standins.Schlüssel & "', 0, '$STICHWORT $FZ'), ('PowerAlarm', 'Landkreis', '" & Standins.Schlüssel & "', 0, '$STICHWORT $FZ')")
        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel) VALUES (1, 'Zug 1', '1001'), (2, 'Kreis', 'LK')")
        Wert("INSERT INTO Funkruf (Funkruf, Typ, Status, Alarmadresse) VALUES ('Florian 1', 'LF', '2', '$1$2'), ('Florian 2', 'RW', '2', '$1')")
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Kürzel = "MM"
        Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Priorität, Alarmstichwort, Fahrzeuge, EVT, Status, Einsatzart, SoSi, Lat, Lng) VALUES (1, 'Hauptstraße 1', 'Musterstadt', 'hoch', 'B2', 'Florian 1,Florian 2', '', 'offen', 'Einsatz', -1, '52,52', '13,405')")
        Wert("INSERT INTO [1_Gesperrt] (ID, Status) VALUES ('Einsatzbearbeitung1', 0)")
        Wert("INSERT INTO Alarmstichworte (Alarmstichwort) VALUES ('B2')")
    End Sub

    ''' <summary>A POST to GroupAlarm, as another station's client sends it.</summary>
    Private Sub Senden(Pfad As String, Json As String)
        Using w As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            w.Headers("API-TOKEN") = Standins.Schlüssel
            w.Headers("Content-Type") = "application/json"
            w.UploadString(Dienst.Adresse & Pfad, Json)
        End Using
    End Sub

    ''' <summary>The texts of the info toasts shown so far, oldest first; they are closed.</summary>
    Private Shared Function Hinweise_schließen() As String()
        Dim Offen = Application.OpenForms.OfType(Of Info_Dialog).ToList()
        Dim Texte As String() = Offen.Select(Function(d) d.Info_LBL.Text).ToArray()
        For Each d In Offen
            d.Close()
        Next
        Return Texte
    End Function

    ''' <summary>A grid row clicked by the user.</summary>
    Private Shared Sub Zeile_wählen(g As DataGridView, Zeile As Integer)
        Klicken(g, g.GetCellDisplayRectangle(1, Zeile, False))
        Auslösen(g, "OnClick", EventArgs.Empty)
    End Sub
End Class
