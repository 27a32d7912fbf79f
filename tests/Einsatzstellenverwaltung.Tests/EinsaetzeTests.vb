Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Incidents, situation reports, the radio log and messages, pre-hospital notifications, the
''' medical-standby board, reminders, announcements, the telephone and the phone book (INC-01 to
''' INC-58). Each test begins with the database brought to the program's version, incident 1 made
''' through Create_Einsatz and chosen, and a dispatcher "Max Muster" (MM, Leiter) at the desk.
''' </summary>
Public Class EinsaetzeTests
    Inherits Umgebung
    Implements IDisposable

    ''' <summary>The database as the first test made it, copied for the next ones.</summary>
    Private Shared ReadOnly Vorlage As String = Path.Combine(Path.GetTempPath(), "EinsaetzeTests.mdb")
    Private Shared Vorlage_fertig As Boolean = False

    Public Sub New()
        Neues_Hauptfenster()
        Verbinden()
        If Vorlage_fertig Then
            File.Copy(Vorlage, Datenbankdatei, True)
        Else
            Call New Datenbank().DB_Update()
            ' Three vehicles of the station, copied into the incident's own list when it is made.
            Wert("INSERT INTO Funkruf (Funkruf, Typ, BOS, Status, Stadt) VALUES ('Florian 1/44-1', 'LF', 'Feuerwehr', '2', 'Musterstadt'), ('Rotkreuz 1/83-1', 'RTW', 'Rettungsdienst', '2', 'Musterstadt'), ('Florian 1/11-1', 'ELW', 'Feuerwehr', '2', 'Musterstadt')")
            Wert("INSERT INTO Alarmstichworte (Alarmstichwort) VALUES ('B2'), ('TH1')")
            Einsatz_anlegen()
            File.Copy(Datenbankdatei, Vorlage, True)
            Vorlage_fertig = True
        End If
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Name = "Max Muster"
        Funkruf.Dispo_Kürzel = "MM"
        Funkruf.Dispo_Funktion = "Leiter"
    End Sub

    ''' <summary>
    ''' The main window that a test used gives way to a new one, before and after each test: no tabs, menu checks,
    ''' login or status-bar info (Voranmeldung sets it to Nothing) reach the next test.
    ''' </summary>
    Private Shared Sub Neues_Hauptfenster()
        Programm.Forms.Funkruf = Nothing
    End Sub

    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Neues_Hauptfenster()
    End Sub

    ''' <summary>A further incident as the incident dialog makes it.</summary>
    Private Shared Sub Anlegen(Nummer As String, Straße As String, Ort As String, Beginn As String)
        Call New Create_Einsatz With {._Con = Funkruf.con_text, .ENR = Nummer, .Straße = Straße, .Ort = Ort, .Anfangzeit = Beginn,
            .Einsatzleiter = "unbekannt", .Wetter = "Regen", .Alarmstichwort = "undefinierties Alarmstichwort", .Disponent = "MM", .Lat = "", .Lng = "", .koord_abfrage = False}.create()
    End Sub

    ''' <summary>A sub-incident of incident 1 with its lock row, as the incident editor stores them.</summary>
    Private Shared Sub Untereinsatz(ENR As Integer, Status As String, Fahrzeuge As String, Straße As String, Optional Ende As String = "")
        Wert("INSERT INTO [1_Einsatz] (ENR, Straße, Ort, Priorität, Aufgabe, Alarmstichwort, Fahrzeuge, Anfang, Ende, Status, Einsatzart, EVT) VALUES (" & ENR & ", '" & Straße & "', 'Musterstadt', 'mittel', 'Brand', 'B2', '" & Fahrzeuge & "', '01.03.2024 08:00', '" & Ende & "', '" & Status & "', 'Einsatz', '')")
        Wert("INSERT INTO [1_Gesperrt] (ID, Status) VALUES ('Einsatzbearbeitung" & ENR & "', 0)")
    End Sub

    ''' <summary>Drops text (the drag payload) onto a row of a grid, or below its rows (Zeile -1).</summary>
    Private Shared Sub Ablegen(Liste As DataGridView, Zeile As Integer, Text As String)
        Dim Punkt As Point = Liste.PointToScreen(New Point(5, Liste.Height - 5))
        If Zeile >= 0 Then Punkt = Liste.PointToScreen(Liste.GetCellDisplayRectangle(1, Zeile, False).Location + New Size(5, 5))
        Auslösen(Liste, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.StringFormat, Text), 0, Punkt.X, Punkt.Y, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>The column 0 values of the rows of a grid.</summary>
    Private Shared Function Spalte0(Liste As DataGridView) As String()
        Return Liste.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value.ToString()).ToArray()
    End Function

    ''' <summary>INC-01: the incident dialog lists every incident; choosing none is refused, a double-click chooses; the server's incident alone is offered.</summary>
    <Fact>
    Public Sub Einsatz_wählen()
        Anlegen("2", "Bahnhofstraße 5", "Neustadt", "02.03.2024 10:15")
        Dim Dialog As New Einsatz("", False)
        Dialog.Show()
        Dialog.Einsatzwählen_RB.Checked = True
        Assert.Equal(2, Dialog.Einsatzliste_LV.Items.Count)
        Dialog.Einsatzliste_LV.SelectedItems.Clear()
        Dialog.erstellenWählen_BTN.PerformClick()
        Assert.Contains("Einsatz wählen", Hinweise())
        Dim Zeile As ListViewItem = Dialog.Einsatzliste_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Bahnhofstraße 5")
        Zeile.Selected = True
        Auslösen(Dialog.Einsatzliste_LV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal("2", Dialog.Result())
        Dim Server As New Einsatz("2", False)
        Server.Show()
        Assert.Equal({"2"}, Server.Einsatzliste_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text))
    End Sub

    ''' <summary>INC-03: the header of the incident is changed in both tables, logged and shown in the main window; a wrong end time is refused.</summary>
    <Fact>
    Public Sub Einsatzdaten_ändern()
        Dim Dialog As New aendern(1)
        Dialog.Show()
        Application.DoEvents()
        Assert.Equal("Hauptstraße 1", Dialog.StraßeTXT.Text)
        Dialog.StraßeTXT.Text = "Lindenweg 7"
        Dialog.ort.Text = "Altdorf"
        Dialog.EL.Text = "Schmidt"
        Dialog.ebeginn.Text = "01.03.2024 08:30"
        Dialog.eende.Text = "01.03.2024 25:00"
        Dialog.übernehmen.PerformClick()
        Assert.Contains("Bitte eine vollständige Zeitangabe (Datum/Uhrzeit) Eingeben!", Hinweise())
        Assert.Equal("Hauptstraße 1", Wert("SELECT Straße FROM Einsatz"))
        Dialog.eende.Text = "01.03.2024 12:00"
        Dialog.Koordinaten_ermitteln_CB.Checked = False
        Dialog.übernehmen.PerformClick()
        Assert.Equal(0L, Wert("SELECT koord_abfrage FROM Einsatz"))
        Assert.Equal("Lindenweg 7", Wert("SELECT Straße FROM Einsatz"))
        Assert.Equal("Schmidt", Wert("SELECT Einsatzleiter FROM Einsatz"))
        Assert.Equal("01.03.2024 12:00", Wert("SELECT Einsatzende FROM Einsatz"))
        Assert.Equal("Altdorf", Wert("SELECT Ort FROM [1_Einsatz] WHERE ENR = 0"))
        Assert.Equal("Einsatzdaten geändert", Wert("SELECT Meldung FROM [1]"))
        Assert.Equal("EST: Lindenweg 7 Altdorf", Programm.Forms.Funkruf.EST_LBL.Text)
    End Sub

    ''' <summary>INC-04: a logged-in user sees every incident, sorts them by a column and deletes another one with the role password; its tables and rows are gone.</summary>
    <Fact>
    Public Sub Einsatz_löschen()
        Anlegen("2", "Bahnhofstraße 5", "Neustadt", "02.03.2024 10:15")
        Programm.Forms.Funkruf.angemeldet = True
        Dim Dialog As New aendern(1)
        Antwort = Anmeldung("Einsatzleitung")
        Dialog.Show()
        Application.DoEvents()
        Assert.True(Dialog.Löschen.Visible)
        For Each Reihe In {({"Hauptstraße 1", "Bahnhofstraße 5"}), ({"Bahnhofstraße 5", "Hauptstraße 1"})}
            Auslösen(Dialog.Einsatzliste, "OnColumnClick", New ColumnClickEventArgs(0))
            Assert.Equal(Reihe, Dialog.Einsatzliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Next
        Dialog.Einsatzliste.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(3).Text = "2").Selected = True
        Dialog.Löschen.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Contains("Einsatz gelöscht", Hinweise())
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Einsatz WHERE Einsatznummer = 2"))
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM sqlite_master WHERE name LIKE '2%'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Info LIKE '%Bahnhofstraße 5 Neustadt gelöscht'"))
    End Sub

    ''' <summary>INC-05: the overview lists the main incident and the sub-incidents by status, the vehicles with their filters; the search box selects a vehicle, its double-click selects its incident.</summary>
    <Fact>
    Public Sub Einsatzübersicht_Listen()
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Untereinsatz(2, "läuft", "Florian 1/44-1", "Am Markt 2")
        Untereinsatz(3, "abgeschlossen", "", "Am Markt 3", "01.03.2024 09:00")
        Wert("UPDATE [1_Fahrzeuge] SET Status = '3' WHERE Funkruf = 'Florian 1/44-1'")
        Dim Ü = Modul(New Einsatzübersicht)
        Assert.Equal({"0"}, Spalte0(Ü.DGV_Haupteinsatzlst))
        Assert.Equal({"1"}, Spalte0(Ü.DGV_Einsatzoffenlst))
        Assert.Equal({"2"}, Spalte0(Ü.DGV_Einsatzlaeuftlst))
        Assert.Equal({"3"}, Spalte0(Ü.DGV_Einsatzabgeschlossenlst))
        Assert.Equal(Color.Yellow, Ü.DGV_Einsatzlaeuftlst.Rows(0).Cells(0).Style.BackColor)
        Assert.Equal({"Florian 1/11-1", "Florian 1/44-1", "Rotkreuz 1/83-1"}, Spalte0(Ü.DGV_Fahrzeuge))
        Ü.Nur_FZ_über2_CB.Checked = True
        Assert.Equal({"Florian 1/44-1"}, Spalte0(Ü.DGV_Fahrzeuge))
        Ü.Nur_FZ_über2_CB.Checked = False
        Ü.Fahrzeugfilter_CB.Text = "Florian 1/44-1"
        Taste(Ü.Fahrzeugfilter_CB, Keys.Return)
        Assert.Equal("Florian 1/44-1", Ü.DGV_Fahrzeuge.SelectedRows(0).Cells(0).Value)
        Auslösen(Ü.DGV_Fahrzeuge, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal("2", Ü.DGV_Einsatzlaeuftlst.SelectedRows(0).Cells(0).Value)
    End Sub

    ''' <summary>INC-06: the overview's timer warns of a running incident without units.</summary>
    <Fact>
    Public Sub Einsatz_ohne_Fahrzeug_Warnung()
        Untereinsatz(1, "läuft", "", "Am Markt 1")
        Dim Ü = Modul(New Einsatzübersicht)
        Assert.Empty(Ausnahmen)
        Assert.True(Ü.Einsatztimer.Enabled)
        Ü.GetType().GetMethod("Einsatztimer_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ü, {Ü.Einsatztimer, EventArgs.Empty})
        Assert.Contains("Laufender Einsatz ohne Fahrzeug.", Hinweise())
    End Sub

    ''' <summary>INC-07: an incident dragged into another list gets that status; running needs units; closing asks the end time.</summary>
    <Fact>
    Public Sub Einsatzstatus_durch_Ziehen()
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Untereinsatz(2, "offen", "Florian 1/44-1", "Am Markt 2")
        Dim Ü = Modul(New Einsatzübersicht)
        Ablegen(Ü.DGV_Einsatzlaeuftlst, -1, "%1")
        Assert.Equal("offen", Wert("SELECT Status FROM [1_Einsatz] WHERE ENR = 1"))
        Ablegen(Ü.DGV_Einsatzlaeuftlst, -1, "%2")
        Assert.Equal({"2"}, Spalte0(Ü.DGV_Einsatzlaeuftlst))
        Antwort = Sub(f As Form)
                      Dim u As Uhrzeit = f
                      u.ZeitTXT.Text = "10:45"
                      u.DatumTXT.Text = "01.03.2024"
                      u.übernhemenBTN.PerformClick()
                  End Sub
        Ablegen(Ü.DGV_Einsatzabgeschlossenlst, -1, "%2")
        Assert.Equal("abgeschlossen", Wert("SELECT Status FROM [1_Einsatz] WHERE ENR = 2"))
        Assert.Equal("01.03.2024 10:45", Wert("SELECT Ende FROM [1_Einsatz] WHERE ENR = 2"))
        Assert.Equal({"2"}, Spalte0(Ü.DGV_Einsatzabgeschlossenlst))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Einsatzmeldung' AND Verweis = 'Einsatzbearbeitung2'"))
    End Sub

    ''' <summary>INC-08: vehicles dragged onto an incident are assigned to it and to the main incident; not to a closed one.</summary>
    <Fact>
    Public Sub Fahrzeuge_durch_Ziehen_zuordnen()
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Untereinsatz(2, "abgeschlossen", "", "Am Markt 2", "01.03.2024 09:00")
        Dim Ü = Modul(New Einsatzübersicht)
        Ablegen(Ü.DGV_Einsatzoffenlst, 0, "$Florian 1/44-1$Rotkreuz 1/83-1$")
        Assert.Equal("Florian 1/44-1,Rotkreuz 1/83-1", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Contains("Florian 1/44-1", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 0").ToString())
        Ablegen(Ü.DGV_Einsatzabgeschlossenlst, 0, "$Florian 1/11-1$")
        Assert.Equal("", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 2"))
        Assert.Equal("Florian 1/44-1,Rotkreuz 1/83-1", Ü.DGV_Einsatzoffenlst.Rows(0).Cells(5).Value)
    End Sub

    ''' <summary>INC-09: status 2 chosen from the vehicle menu for two vehicles takes them out of their incident, logs and stores their status.</summary>
    <Fact>
    Public Sub Fahrzeugstatus_aus_der_Übersicht()
        Untereinsatz(1, "läuft", "Florian 1/44-1", "Am Markt 1")
        Wert("UPDATE [1_Fahrzeuge] SET Status = '4', Standort = 'EST 1' WHERE Funkruf = 'Florian 1/44-1'")
        Dim Ü = Modul(New Einsatzübersicht)
        For Each r As DataGridViewRow In Ü.DGV_Fahrzeuge.Rows
            r.Selected = r.Index < 2
        Next
        Ü.Einsatz_Status2TSMI.PerformClick()
        Warten(Function() Wert("SELECT COUNT(*) FROM [1_Status]").Equals(2L) AndAlso Ü.DGV_Fahrzeuge.Rows(1).Cells(2).Value.Equals("2"))
        Assert.Equal("", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal("Wache", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Status' AND Meldung = 'Florian 1/44-1 sendet Status 2' AND ENR = '1'"))
        Assert.Equal("2", Ü.DGV_Fahrzeuge.Rows(1).Cells(2).Value)
    End Sub

    ''' <summary>INC-10: a location typed into the vehicle menu is logged and stored for each selected vehicle; an empty one is refused.</summary>
    <Fact>
    Public Sub Fahrzeugstandort_aus_der_Übersicht()
        Dim Ü = Modul(New Einsatzübersicht)
        For Each r As DataGridViewRow In Ü.DGV_Fahrzeuge.Rows
            r.Selected = r.Index < 2
        Next
        Taste(Ü.Einsatz_StandortändernTSTB, Keys.Return)
        Assert.Contains("Bitte Standort eintragen", Hinweise())
        Ü.Einsatz_StandortändernTSTB.Text = "Gerätehaus Nord"
        Taste(Ü.Einsatz_StandortändernTSTB, Keys.Return)
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Standort = 'Gerätehaus Nord'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Standort' AND Meldung = 'Florian 1/44-1 sendet Standort Gerätehaus Nord'"))
    End Sub

    ''' <summary>
    ''' INC-12: status 3 for two vehicles without incident asks for the incident once (the box "for all" ticked);
    ''' both are assigned and the open incident starts. In the FMS question mode the countdown can be stopped, and
    ''' "ask again" keeps the question mode.
    ''' </summary>
    <Fact>
    Public Sub Einsatz_wählen_für_Fahrzeuge()
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Untereinsatz(2, "offen", "", "Am Markt 2")
        Dim Ü = Modul(New Einsatzübersicht)
        For Each r As DataGridViewRow In Ü.DGV_Fahrzeuge.Rows
            r.Selected = r.Index < 2
        Next
        Dim Gefragt As Integer = 0
        Antwort = Sub(f As Form)
                      Dim w As Einsatz_wahl = f
                      Gefragt += 1
                      w.CBX_Alle_FZ_dieser_Einsatz.Checked = True
                      Klicken(w.DGV_Einsatzliste, w.DGV_Einsatzliste.GetCellDisplayRectangle(1, 1, False))
                      w.hinzufügenBTN.PerformClick()
                  End Sub
        Ü.Einsatz_Status3TSMI.PerformClick()
        Warten(Function() Wert("SELECT COUNT(*) FROM [1_Status]").Equals(2L))
        Assert.Equal(1, Gefragt)
        Assert.Equal("Florian 1/44-1,Florian 1/11-1", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal("läuft", Wert("SELECT Status FROM [1_Einsatz] WHERE ENR = 1"))
        Dim Frage As New Einsatz_wahl("Rotkreuz 1/83-1", True, "Fragen", "", "")
        Frage.Show()
        Assert.True(Frage.Uhrzeittimer.Enabled)
        Auslösen(Frage.Timer_abbrechen_LBL, "OnClick", EventArgs.Empty)
        Assert.False(Frage.Uhrzeittimer.Enabled)
        Frage.erneut_fragen_BTN.PerformClick()
        Assert.Equal("Fragen", Wert("SELECT FMSAuswertung FROM [1_Fahrzeuge] WHERE Funkruf = 'Rotkreuz 1/83-1'"))
        Assert.False(Frage.Visible)
    End Sub

    ''' <summary>INC-11: the vehicle menu of the overview offers the notification for ambulances, sets the FMS evaluation and opens the forms for feedback, messages, reminder and pre-notification; a situation report needs an assigned vehicle.</summary>
    <Fact>
    Public Sub Fahrzeugmenü_der_Übersicht()
        XML_Verarbeitung.XML_Speichern("voranmeldungRD", True)
        XML_Verarbeitung.XML_Speichern("lagemeldung", True)
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.DGV_Fahrzeuge.Rows(2).Selected = True
        Ü.Einsatz_FahrzeugStrip.Show(Ü, Point.Empty)
        Assert.True(Ü.Einsatz_VoranmeldungAufnehmenTSMI.Available)
        Assert.True(Ü.Einsatz_LagemeldungendungAufnehmenTSMI.Available)
        Ü.FMS_NeinToolStripMenuItem.PerformClick()
        Assert.Equal("nein", Wert("SELECT FMSAuswertung FROM [1_Fahrzeuge] WHERE Funkruf = 'Rotkreuz 1/83-1'"))
        Ü.Einsatz_FahrzeugStrip.Close()
        Ü.Einsatz_FahrzeugStrip.Show(Ü, Point.Empty)
        Assert.Equal("FMS Auswertung: nein", Ü.FMSToolStripMenuItem.Text)
        Ü.Einsatz_LagemeldungendungAufnehmenTSMI.PerformClick()
        Assert.Contains("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Hinweise())
        For Each Eintrag In {Ü.Einsatz_VoranmeldungAufnehmenTSMI, Ü.RückmeldungToolStripMenuItem, Ü.Einsatz_FunksprücheMarkierenTSMI, Ü.WeckerToolStripMenuItem}
            Eintrag.PerformClick()
        Next
        Dim Offen = Application.OpenForms.Cast(Of Form).Select(Function(x) x.GetType().Name).ToList()
        Assert.Empty(Ausnahmen)
        Assert.Subset(Offen.ToHashSet(), {"Voranmeldung", "Rückmeldung", "Funkmeldungen", "Wecker_anlegen"}.ToHashSet())
    End Sub

    ''' <summary>INC-13: a logged-in user deletes a closed sub-incident with the role password; it is logged and leaves the list.</summary>
    <Fact>
    Public Sub Abgeschlossenen_Untereinsatz_löschen()
        Untereinsatz(3, "abgeschlossen", "", "Am Markt 3", "01.03.2024 09:00")
        Programm.Forms.Funkruf.angemeldet = True
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.DGV_Einsatzabgeschlossenlst.Rows(0).Selected = True
        Auslösen(Ü.DGV_Einsatzabgeschlossenlst, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(Ü.EinsatzLöschenToolStripMenuItem.Enabled)
        Antwort = Anmeldung("Einsatzleitung")
        Ü.EinsatzLöschenToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Einsatz] WHERE ENR = 3"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Einsatz: 3 Am Markt 3 Musterstadt gelöscht'"))
        Assert.Empty(Spalte0(Ü.DGV_Einsatzabgeschlossenlst))
    End Sub

    ''' <summary>INC-14: the overview prints every incident on the standard printer.</summary>
    <Fact>
    Public Sub Einsatzübersicht_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Untereinsatz(1, "offen", "Florian 1/44-1", "Druckerweg 14")
        Dim Ü = Modul(New Einsatzübersicht)
        Dim Text As String = Gedruckt(AddressOf Ü.Drucken_BTN.PerformClick, "Druckerweg 14", Einfach:=True)
        Assert.Empty(Ausnahmen)
        Assert.Contains("Einsatzort: Hauptstraße 1", Text)
        Assert.Contains("Haupteinsatz", Text)
        ' Both rows on one page.
        Assert.DoesNotContain(vbFormFeed, Text.TrimEnd(vbFormFeed))
    End Sub

    ''' <summary>The open window of a type (the last one opened).</summary>
    Private Shared Function Fenster(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    ''' <summary>
    ''' INC-15/16/17: a double-click into the open list opens the editor on that incident, loaded and locked; the
    ''' changed incident is saved, its new status logged and the lock taken away.
    ''' </summary>
    <Fact>
    Public Sub Einsatz_bearbeiten_und_speichern()
        Untereinsatz(2, "offen", "Florian 1/44-1", "Am Markt 2")
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.DGV_Einsatzoffenlst.Rows(0).Selected = True
        Dim Zelle As Rectangle = Ü.DGV_Einsatzoffenlst.GetCellDisplayRectangle(2, 0, False)
        Auslösen(Ü.DGV_Einsatzoffenlst, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 2, Zelle.X + 5, Zelle.Y + 5, 0))
        Dim E As Einsatzbearbeitung = Fenster(Of Einsatzbearbeitung)()
        Assert.Equal("Am Markt 2", E.Straße_TXT.Text)
        Assert.Equal({"Florian 1/44-1"}, Spalte0(E.Fahrzeuge_zugeteilt_DGV))
        Assert.DoesNotContain("Florian 1/44-1", Spalte0(E.Fahrzeugliste_DGV))
        Assert.Equal(-1L, Wert("SELECT Status FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung2'"))
        E.Koordinaten_ermitteln_CB.Checked = False
        E.Aufgabe_txt.Text = "Wasser im Keller"
        E.Einsatzstatus_CB.Text = "läuft"
        E.BTNübernehmen.PerformClick()
        Assert.Equal("Wasser im Keller", Wert("SELECT Aufgabe FROM [1_Einsatz] WHERE ENR = 2"))
        Assert.Equal("läuft", Wert("SELECT Status FROM [1_Einsatz] WHERE ENR = 2"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Einsatz: 2 Einsatzstatus auf läuft gesetzt'"))
        Assert.Equal(0L, Wert("SELECT Status FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung2'"))
        Assert.False(E.Visible)
        Assert.Equal({"2"}, Spalte0(Ü.DGV_Einsatzlaeuftlst))
    End Sub

    ''' <summary>INC-15: the editor's cancel answered No keeps the editor open; closed then by its window, it asks again and, confirmed, gives up its lock.</summary>
    <Fact>
    Public Sub Einsatzbearbeitung_Abbrechen_verneint_dann_schließen()
        Untereinsatz(2, "offen", "", "Am Markt 2")
        Dim E As New Einsatzbearbeitung(2)
        E.Show()
        Assert.Equal(-1L, Wert("SELECT Status FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung2'"))
        ' No to "Abbrechen?": posted before the click, it runs first in the message box's own loop, before the fixture answers Yes.
        Dim Verneint As Boolean = False
        E.BeginInvoke(New Action(Sub()
                                     Dim Box As Form = Application.OpenForms.Cast(Of Form).First(Function(x) x.GetType().Name = "MessageBoxForm")
                                     Box.Controls.OfType(Of Button).First(Function(b) b.Text = "No").PerformClick()
                                     Verneint = True
                                 End Sub))
        E.abbrechen_BTN.PerformClick()
        Assert.True(Verneint)
        Assert.True(E.Visible)
        E.Close()
        Assert.False(E.Visible)
        Assert.Equal(0L, Wert("SELECT Status FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung2'"))
    End Sub

    ''' <summary>INC-17: a new incident from the overview needs its address; then it is stored with its vehicle, logged and locked.</summary>
    <Fact>
    Public Sub Neuen_Untereinsatz_anlegen()
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.neuerEinsatz_BTN.PerformClick()
        Dim E As Einsatzbearbeitung = Fenster(Of Einsatzbearbeitung)()
        Assert.Equal("1", E.Einsatznummer_TXT.Text)
        E.Koordinaten_ermitteln_CB.Checked = False
        E.Prio_CB.Text = "hoch"
        E.Alarmstichwort_CB.Text = "TH1"
        E.BTNübernehmen.PerformClick()
        Assert.Contains("Bitte Eingaben überprüfen", Hinweise())
        E.Straße_TXT.Text = "Bachgasse 3"
        E.Einsatzort_txt.Text = "Musterstadt"
        E.Fahrzeugliste_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.Equals("Rotkreuz 1/83-1")).Selected = True
        E.verschiebenrechts.PerformClick()
        E.BTNübernehmen.PerformClick()
        Assert.Equal("Bachgasse 3", Wert("SELECT Straße FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal("Rotkreuz 1/83-1", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung LIKE 'Einsatz: 1, Musterstadt Bachgasse 3 ( TH1), Status: offen%angelegt'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung1'"))
    End Sub

    ''' <summary>
    ''' INC-18/19/20/23: in the editor a patient is linked by number (twice is refused), a standby unit's vehicles are
    ''' taken over and one is released again, a damage is entered with its symbol and deleted, and the reminder
    ''' opens for this incident; the save stores vehicles and patient.
    ''' </summary>
    <Fact>
    Public Sub Einsatzbearbeitung_Patient_Einheiten_Schaden_Wecker()
        Using Zeichen_anlegen("allgemein/B_Gefahr Schaden/Brand.png", "Feuerwehr/LF.png")
            Untereinsatz(2, "offen", "", "Am Markt 2")
            Wert("UPDATE [1_Fahrzeuge] SET Bereitschaft = 'Zug 1' WHERE Funkruf LIKE 'Florian%'")
            Wert("INSERT INTO [1_Patientendokumentation] (PatID, Nachname, Vorname, Geschlecht, Sichtung, Ende) VALUES (17, 'Meier', 'Anna', 'weiblich', '', '')")
            Dim E As New Einsatzbearbeitung(2)
            E.Show()
            E.Koordinaten_ermitteln_CB.Checked = False
            For i = 1 To 2
                E.Pat_Nr_CB.Text = "17"
                Taste(E.Pat_Nr_CB, Keys.Enter)
            Next
            Assert.Contains("Patientin Meier , Anna bereits registriert.", Hinweise())
            Assert.Equal(1, E.Patienten_DGV.RowCount)
            E.TabControl1.SelectedTab = E.Bereitschaften_TP
            E.Bereitschaften_CB.SelectedItem = "Zug 1"
            Assert.Equal(2, E.Fahrzeugliste_Bereitschaft_DGV.RowCount)
            E.Fahrzeugliste_Bereitschaft_DGV.SelectAll()
            E.hinzufügen_Bereitschaft_BTN.PerformClick()
            E.Bereitschaft_übernehmen_BTN.PerformClick()
            Assert.Equal({"Florian 1/11-1", "Florian 1/44-1"}, Spalte0(E.Fahrzeuge_zugeteilt_DGV).OrderBy(Function(x) x))
            E.TabControl1.SelectedIndex = 0
            E.Fahrzeuge_zugeteilt_DGV.Rows(0).Selected = True
            Dim Zurück As String = Spalte0(E.Fahrzeuge_zugeteilt_DGV)(0)
            E.verschiebenlinks.PerformClick()
            Assert.Contains(Zurück, Spalte0(E.Fahrzeugliste_DGV))
            E.TabControl2.SelectedTab = E.Schadenskonto_TP
            Assert.Equal({"Brand"}, E.Vorlage_Schäden_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            E.Vorlage_Schäden_LV.Items(0).Selected = True
            E.Schaden_Name_TXT.Text = "Dachstuhl"
            E.Schaden_eintragen_BTN.PerformClick()
            Assert.Equal("Brand", Wert("SELECT Schaden FROM [1_Schäden] WHERE Schadenskonto = '2' AND Bemerkung = 'Dachstuhl'"))
            E.Schäden_LV.Items(0).Selected = True
            E.Schaden_Löschen_BTN.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Schäden]"))
            E.Wecker_BTN.PerformClick()
            Assert.NotNull(Fenster(Of Wecker_anlegen)())
            Dim Bleibt As String = Spalte0(E.Fahrzeuge_zugeteilt_DGV).Single()
            E.BTNübernehmen.PerformClick()
            Assert.Equal(Bleibt, Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 2"))
            Assert.Equal(Wert("SELECT ID FROM [1_Patientendokumentation]").ToString(), Wert("SELECT Patienten FROM [1_Einsatz] WHERE ENR = 2"))
        End Using
    End Sub

    ''' <summary>
    ''' INC-21: the editor's map button opens the map tab on the incident's coordinate; a coordinate clicked on the
    ''' map is taken while the editor waits for it; the address of another incident is taken as a template.
    ''' </summary>
    <Fact>
    Public Sub Einsatz_auf_der_Karte_und_Vorlage()
        XML_Verarbeitung.XML_Speichern("lagekarte", True)
        Untereinsatz(2, "offen", "", "Am Markt 2")
        Wert("UPDATE [1_Einsatz] SET Lat = '50,5', Lng = '8,25' WHERE ENR = 2")
        Dim E As New Einsatzbearbeitung(2)
        E.Show()
        E.Karte_BTN.PerformClick()
        ' The main window is not shown here: its new map tab is shown in a window of its own, and the button used again.
        Dim Karte As karte = Modul(Programm.Forms.Funkruf.Hauptform.TabPages("Lagekarte").Controls.OfType(Of karte).Single())
        E.Karte_BTN.PerformClick()
        Assert.Equal(50.5, Karte.Lagekarte_map.Position.Lat, 3)
        Assert.Equal(8.25, Karte.Lagekarte_map.Position.Lng, 3)
        E.AufKoordinateWartenToolStripMenuItem.PerformClick()
        Assert.Equal("warte auf Koordinate", E.Lat_TXT.Text)
        Programm.Forms.Funkruf.set_koordinate("50,60000", "8,10000")
        Assert.Equal("50,60000", E.Lat_TXT.Text)
        Assert.False(E.AufKoordinateWartenToolStripMenuItem.Checked)
        E.Einsatz_Vorlage_BTN.PerformClick()
        Dim Wahl As Einsatz_wahl = Fenster(Of Einsatz_wahl)()
        Klicken(Wahl.DGV_Einsatzliste, Wahl.DGV_Einsatzliste.GetCellDisplayRectangle(2, 0, False))
        Wahl.hinzufügenBTN.PerformClick()
        Assert.Equal("Hauptstraße 1", E.Straße_TXT.Text)
        Assert.Equal("Musterstadt", E.Einsatzort_txt.Text)
    End Sub

    ''' <summary>A new running incident for a vehicle (Funkruf.test) gets the next free number, also when the main window's shared connection was left open by an earlier failed call.</summary>
    <Fact>
    Public Sub Neuer_Einsatz_für_Fahrzeug_bei_offener_Verbindung()
        Untereinsatz(5, "offen", "", "Am Markt 5")
        Dim F As Funkruf = Programm.Forms.Funkruf
        Dim Verbindung As Object = GetType(Funkruf).GetField("con", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
        Verbindung.Open()
        Dim Nummer As String = Nothing
        Antwort = Sub(w As Form)
                      Nummer = DirectCast(w, Einsatzbearbeitung).Einsatznummer_TXT.Text
                      w.Close()
                  End Sub
        F.test("Florian 1/44-1")
        Assert.Equal("6", Nummer)
    End Sub

    ''' <summary>The editor of the running sub-incident 2 at Straße, printing to the default printer without a dialog.</summary>
    Private Shared Function Bericht_im_Editor(Straße As String, Optional Fahrzeuge As String = "Florian 1/44-1") As Einsatzbearbeitung
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Untereinsatz(2, "läuft", Fahrzeuge, Straße)
        Dim E As New Einsatzbearbeitung(2)
        E.Show()
        E.Koordinaten_ermitteln_CB.Checked = False
        Return E
    End Function

    ''' <summary>INC-22: the editor saves the incident and prints its record with vehicles and remarks.</summary>
    <Fact>
    Public Sub Einsatzbericht_drucken()
        Dim E As Einsatzbearbeitung = Bericht_im_Editor("Druckerweg 22")
        E.Bemerkungen_RTB.Text = "Zufahrt über den Hof"
        Dim Text As String = Gedruckt(AddressOf E.Einsatzdrucken_BTN.PerformClick, "Druckerweg 22", Einfach:=True)
        Assert.Contains("Einsatznummer: 2", Text)
        Assert.Contains("Florian 1/44-1", Text)
        Assert.Contains("Zufahrt über den Hof", Text)
        Assert.Equal("Zufahrt über den Hof", Wert("SELECT Bemerkungen FROM [1_Einsatz] WHERE ENR = 2"))
    End Sub

    ''' <summary>INC-22: remarks that run on past the page of the finished vehicle table go on without the table again.</summary>
    <Fact>
    Public Sub Einsatzbericht_Bemerkungen_über_mehrere_Seiten()
        Dim E As Einsatzbearbeitung = Bericht_im_Editor("Druckerweg 23")
        E.Bemerkungen_RTB.Text = String.Join(vbLf, Enumerable.Range(1, 50).Select(Function(i) "Bemerkung " & i))
        Dim Seiten As String() = Gedruckt(AddressOf E.Einsatzdrucken_BTN.PerformClick, "Druckerweg 23", Einfach:=True).Split(CChar(vbFormFeed))
        Assert.Contains("Bemerkung 50", Seiten(1))
        Assert.Equal(1, Seiten.Count(Function(s) s.Contains("Florian 1/44-1")))
    End Sub

    ''' <summary>INC-22: a vehicle table whose last row fills the first page is printed in full again the second time, with the remarks.</summary>
    <Fact>
    Public Sub Einsatzbericht_zweimal_mit_voller_Fahrzeugseite()
        Dim Fahrzeuge As String() = Enumerable.Range(10, 14).Select(Function(i) "Florian 2/" & i).ToArray()
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Status) VALUES " & String.Join(", ", Fahrzeuge.Select(Function(f) "('" & f & "', 'LF', '3')")))
        Dim E As Einsatzbearbeitung = Bericht_im_Editor("Druckerweg 24", String.Join(",", Fahrzeuge))
        E.Bemerkungen_RTB.Text = "Zufahrt über den Hof"
        Gedruckt(AddressOf E.Einsatzdrucken_BTN.PerformClick, "Druckerweg 24", Einfach:=True)
        Dim Text As String = Gedruckt(AddressOf E.Einsatzdrucken_BTN.PerformClick, "Druckerweg 24", Einfach:=True)
        Assert.Contains("Florian 2/10", Text)
        Assert.Contains("Zufahrt über den Hof", Text)
    End Sub

    ''' <summary>INC-22: printing an incident whose save is refused (its place emptied) prints nothing and keeps the edits in the editor.</summary>
    <Fact>
    Public Sub Einsatzbericht_drucken_ohne_Pflichtfeld()
        Dim E As Einsatzbearbeitung = Bericht_im_Editor("Druckerweg 25")
        E.Straße_TXT.Text = "Neue Gasse 7"
        E.Einsatzort_txt.Text = ""
        E.Einsatzdrucken_BTN.PerformClick()
        Assert.Contains("Bitte Eingaben überprüfen", Hinweise())
        Assert.DoesNotContain("Druckauftrag gestartet", Hinweise())
        Assert.Equal("Neue Gasse 7", E.Straße_TXT.Text)
        Assert.Equal("Druckerweg 25", Wert("SELECT Straße FROM [1_Einsatz] WHERE ENR = 2"))
    End Sub

    ''' <summary>INC-24: the main incident's editor offers the closing report; it counts incidents, patients and responders and asks the open overview to print.</summary>
    <Fact>
    Public Sub Abschlussbericht()
        Untereinsatz(2, "abgeschlossen", "", "Am Markt 2", "01.03.2024 09:00")
        Wert("INSERT INTO [1_Patientendokumentation] (PatID, Nachname, Sichtung, Ende) VALUES (1, 'Meier', 'I   | akute, vitale Bedrohung   |  rot', ''), (2, 'Kurz', 'II  | schwer verletzt/erkrankt  | gelb', '')")
        Dim Druckaufträge As New List(Of String)
        AddHandler Programm.Forms.Funkruf.Druckanforderung, AddressOf Druckaufträge.Add
        Programm.Forms.Funkruf.Einsatzübersicht_TSMI.Checked = True
        Dim E As New Einsatzbearbeitung(0)
        E.Show()
        Assert.True(E.Abschluss_bericht_BTN.Visible)
        E.Abschluss_bericht_BTN.PerformClick()
        Dim B As Einsatzbericht = Fenster(Of Einsatzbericht)()
        B.Patienten_CB.Checked = True
        B.Helfer_CB.Checked = True
        B.Druck_Einsatzübersicht_CB.Checked = True
        B.Drucken_BTN.PerformClick()
        RemoveHandler Programm.Forms.Funkruf.Druckanforderung, AddressOf Druckaufträge.Add
        Assert.Contains("Einsätze gesamt: 2", B.Einsatzbericht_TXT.Text)
        Assert.Contains("Pat gesamt: 2" & vbCrLf & "Rot: 1" & vbCrLf & "Gelb: 1", B.Einsatzbericht_TXT.Text)
        Assert.Contains("Einsatzkräfte gesamt: 0", B.Einsatzbericht_TXT.Text)
        Assert.Equal({"Einsätze"}, Druckaufträge)
    End Sub

    ''' <summary>
    ''' INC-25/26: a situation report from the top menu needs its reporter; saved, it is logged with its reference
    ''' and sets the keyword of the incident; of two reports the version list loads the earlier one.
    ''' </summary>
    <Fact>
    Public Sub Lagemeldung_aufnehmen_und_Versionen()
        Dim L As New Lagemeldung(0, "")
        L.Show()
        Dim Melder As String() = {"", "Florian 1/44-1", "Florian 1/11-1"}
        For i = 0 To 2
            Dim Von As String = Melder(i)
            L.Neu_BTN.PerformClick()
            L.Meldungvon_CB.Text = Von
            L.Meldungzeit_MB.Text = "10:0" & i & ":00"
            L.Stichwort_CB.SelectedItem = "TH1"
            L.verletzt_TXT.Text = "3"
            L.Lagetext_TXT.Text = "Lage von " & Von
            L.übernehmen_BTN.PerformClick()
        Next
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Assert.Contains("Lagemeldung erfolgreich gespeichert", Hinweise())
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Lagemeldung] WHERE ENR = 0 AND Verletzte = '3'"))
        Assert.Equal("TH1", Wert("SELECT Alarmstichwort FROM Einsatz"))
        Dim Erste As Object = Wert("SELECT MIN(ID) FROM [1_Lagemeldung]")
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Info' AND Meldung = 'Lagemeldung von Florian 1/44-1 gespeichert' AND Verweis = 'Lagemeldung" & Erste.ToString() & "'"))
        Assert.Equal(2, L.Lagemeldung_Version_DGV.RowCount)
        Klicken(L.Lagemeldung_Version_DGV, L.Lagemeldung_Version_DGV.GetCellDisplayRectangle(1, 0, False))
        Assert.Equal("Florian 1/44-1", L.Meldungvon_CB.Text)
        Assert.Equal("Lage von Florian 1/44-1", L.Lagetext_TXT.Text)
    End Sub

    ''' <summary>INC-25: a situation report saved with Ctrl+S while the incident's keyword is not in the list (the keyword box stays empty) is stored and logged, and the incident keeps its keyword.</summary>
    <Fact>
    Public Sub Lagemeldung_mit_Stichwort_außerhalb_der_Liste()
        Wert("UPDATE [1_Einsatz] SET Alarmstichwort = 'Sturm' WHERE ENR = 0")
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Neu_BTN.PerformClick()
        L.Meldungvon_CB.Text = "Florian 1/44-1"
        Taste(L, Keys.Control Or Keys.S)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Lagemeldung von Florian 1/44-1 gespeichert'"))
        Assert.Equal("Sturm", Wert("SELECT Alarmstichwort FROM [1_Einsatz] WHERE ENR = 0"))
    End Sub

    ''' <summary>
    ''' INC-27/29: further forces for the situation report: the fire brigade's vehicle types from the incident's list
    ''' (a missing count is refused), and the police by a text asked for; the counts of patients still on site by
    ''' triage, of injured and of affected persons taken from their documentation.
    ''' </summary>
    <Fact>
    Public Sub Lagemeldung_Nachforderung_und_Zählungen()
        Wert("INSERT INTO [1_Patientendokumentation] (ENR, PatID, Sichtung, Ende) VALUES ('0', 1, 'I   | akute, vitale Bedrohung   |  rot', ''), ('0', 2, 'I   | akute, vitale Bedrohung   |  rot', '10:00'), ('0', 3, 'II  | schwer verletzt/erkrankt  | gelb', '')")
        Wert("INSERT INTO [1_Betroffenendokumentation] (ENR, Nachname, Ende) VALUES ('0', 'A', ''), ('0', 'B', ''), ('0', 'C', '11:00')")
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Neu_BTN.PerformClick()
        Auslösen(L.Feuerwehr_CB, "OnClick", EventArgs.Empty)
        Dim W As weitere_benötigte_Kräfte = Fenster(Of weitere_benötigte_Kräfte)()
        Assert.Equal({"ELW", "LF"}, W.Typ_TXT.Items.Cast(Of String).OrderBy(Function(x) x))
        W.Typ_TXT.Text = "LF"
        W.Typ_Eintragen_BTN.PerformClick()
        W.Anzahl_Typ_Txt.Text = "2"
        W.Typ_TXT.Text = "LF"
        W.Typ_Eintragen_BTN.PerformClick()
        W.Text_an_Lagemeldung_BTN.PerformClick()
        Antwort = Eingeben("Absperrung B7")
        Auslösen(L.Polizei_CB, "OnClick", EventArgs.Empty)
        L.Patdoku1_CB.Checked = True
        Assert.Equal({"1", "1"}, {L.rot1_TXT.Text, L.gelb1_TXT.Text})
        L.Pat_Doku_CB.Checked = True
        L.Betr_Doku_CB.Checked = True
        Assert.Equal({"2", "2"}, {L.verletzt_TXT.Text, L.Betroffene_TXT.Text})
        Assert.Equal("Weitere Einsatzkräfte Feuerwehr erforderlich:" & vbLf & "2 LF" & vbLf & vbLf & "Weitere Einsatzkräfte Polizei erforderlich:" & vbLf & "Absperrung B7", L.Nachforderung_TXT.Text.Replace(vbCr, ""))
    End Sub

    ''' <summary>INC-28: a category dragged onto its own sub-category stays where it is, so neither leaves the catalogue.</summary>
    <Fact>
    Public Sub Stichwortkategorie_auf_eigene_Unterkategorie()
        Wert("INSERT INTO Stichworte (Parent, Bezeichnung, Kategorie) VALUES ('0', 'Brand', -1)")
        Wert("INSERT INTO Stichworte (Parent, Bezeichnung, Kategorie) VALUES ('" & Wert("SELECT ID FROM Stichworte WHERE Bezeichnung = 'Brand'").ToString() & "', 'Wohnung', -1)")
        Dim S As New Lagemeldung_Stichworte
        S.Show()
        S.TV_Übersicht.ExpandAll()
        Dim Punkt As Point = S.TV_Übersicht.PointToScreen(S.TV_Übersicht.Nodes(0).Nodes(0).Bounds.Location + New Size(2, 2))
        Auslösen(S.TV_Übersicht, "OnDragDrop", New DragEventArgs(New DataObject(S.TV_Übersicht.Nodes(0)), 0, Punkt.X, Punkt.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal("0", Wert("SELECT Parent FROM Stichworte WHERE Bezeichnung = 'Brand'"))
    End Sub

    ''' <summary>
    ''' INC-28: a logged-in user adds a category and a text block with a question to the keyword catalogue; the
    ''' block chosen asks its question and goes into the situation text, its answer into the injured count.
    ''' </summary>
    <Fact>
    Public Sub Stichworte_für_die_Lagemeldung()
        Programm.Forms.Funkruf.angemeldet = True
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Neu_BTN.PerformClick()
        Antwort = Sub(f As Form)
                      If TypeOf f Is Lagemeldung_Stichworte Then
                          Dim S As Lagemeldung_Stichworte = f
                          S.NeuToolStripMenuItem_TV.PerformClick()
                          S.TV_Übersicht.SelectedNode = S.TV_Übersicht.Nodes(0)
                          S.NeuToolStripMenuItem_LV.PerformClick()
                          S.Stichworte_LV.Items(0).Selected = True
                          Auslösen(S.Stichworte_LV, "OnItemActivate", EventArgs.Empty)
                          S.Stichwörter_übertragen_BTN.PerformClick()
                      ElseIf TypeOf f Is Lagemeldung_Stichwortbearbeitung Then
                          Dim B As Lagemeldung_Stichwortbearbeitung = f
                          B.Stichwort_bezeichnung_TXT.Text = "Verletzte"
                          B.Auswahl_CB.Text = "Verletzte"
                          B.Einfügen_BTN.PerformClick()
                          B.Stichwort_TXT.AppendText(" Verletzte.")
                          B.übernehmen_BTN.PerformClick()
                      ElseIf f.Text = "" OrElse f.Controls.OfType(Of Label).Any(Function(x) x.Text.StartsWith("Name")) Then
                          Eingeben("Brand")(f)
                      Else
                          Eingeben("4")(f)
                      End If
                  End Sub
        L.Stichworte_BTN.PerformClick()
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Stichworte WHERE Bezeichnung = 'Brand' AND Kategorie = -1 AND Parent = '0'"))
        Assert.Equal("{Wie viele Verletzte gibt es?} Verletzte.", Wert("SELECT Freitext FROM Stichworte WHERE Bezeichnung = 'Verletzte'"))
        Assert.Equal("4 Verletzte. ", L.Lagetext_TXT.Text)
        Assert.Equal("4", L.verletzt_TXT.Text)
    End Sub

    ''' <summary>
    ''' INC-30: the main menu prints all situation reports, each with the strength of its own time, and the reports of
    ''' one sub-incident.
    ''' </summary>
    <Fact>
    Public Sub Lagemeldungen_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Dim L As New Lagemeldung(0, "")
        L.Show()
        For i = 1 To 3
            Dim Bericht As String = "Lage " & "ABC"(i - 1)
            If Bericht = "Lage B" Then Wert("UPDATE Einsatz SET Gesamtstärke = '9'")
            If Bericht = "Lage C" Then L.Einsatz_CB.SelectedIndex = 1
            L.Neu_BTN.PerformClick()
            L.Meldungvon_CB.Text = "Florian 1/44-1"
            L.Meldungzeit_MB.Text = "10:0" & i & ":00"
            L.Stichwort_CB.SelectedItem = "B2"
            L.Lagetext_TXT.Text = Bericht & " Druckprobe 30"
            L.übernehmen_BTN.PerformClick()
        Next
        Dim F As Funkruf = Programm.Forms.Funkruf
        Dim Seiten As String() = Gedruckt(AddressOf F.AlleLagemeldungenToolStripMenuItem.PerformClick, "Lage C Druckprobe 30", Einfach:=True).Split(vbFormFeed)
        Assert.Empty(Ausnahmen)
        Assert.Equal(3L, Wert("SELECT COUNT(*) FROM [1_Lagemeldung]"))
        Assert.Contains("Gesamtstärke : 0", Seiten.Single(Function(s) s.Contains("Lage A")))
        Assert.Contains("Gesamtstärke : 9", Seiten.Single(Function(s) s.Contains("Lage B")))
        Dim Untereinsatz1 As String = Gedruckt(Sub()
                                                   F.MeldungenToolStripMenuItem.PerformClick()
                                                   F.UntereinsätzeToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Tag.Equals("1")).PerformClick()
                                               End Sub, "Lage C Druckprobe 30", Einfach:=True)
        Assert.Contains("Lage C", Untereinsatz1)
        Assert.DoesNotContain("Lage A", Untereinsatz1)
    End Sub

    ''' <summary>
    ''' INC-25/30: with the MANV stages never saved, a situation report with 2 injured raises no
    ''' MANV, as the main window's own check (Funkruf.Programmstart.vb manvAuslesen) skips unset stages, and
    ''' its print shows none.
    ''' </summary>
    <Fact>
    Public Sub Lagemeldung_ohne_MANV_Stufen_ohne_MANV()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Neu_BTN.PerformClick()
        L.Meldungvon_CB.Text = "Florian 1"
        L.Meldungzeit_MB.Text = "10:00:00"
        L.Stichwort_CB.SelectedItem = "B2"
        L.verletzt_TXT.Text = "2"
        Taste(L.verletzt_TXT, Keys.D2, Loslassen:=True)
        Assert.Equal("", Programm.Forms.Funkruf.Infofeld.Text)
        Assert.False(L.Manvbox.Visible)
        L.übernehmen_BTN.PerformClick()
        Dim Druck As String = Gedruckt(AddressOf L.Lagemeldungdrucken_BTN.PerformClick, "Florian 1")
        Assert.Contains("Verletzte: 2", Druck)
        Assert.DoesNotContain("MANV", Druck)
    End Sub

    ''' <summary>INC-30: printed together, a sub-incident's report after a main-incident report with a MANV stage shows no MANV.</summary>
    <Fact>
    Public Sub Lagemeldungen_drucken_MANV_nur_beim_Haupteinsatz()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Eingerichtet()
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Dim L As New Lagemeldung(0, "")
        L.Show()
        For i = 0 To 1
            If i = 1 Then L.Einsatz_CB.SelectedIndex = 1
            L.Neu_BTN.PerformClick()
            L.Meldungvon_CB.Text = "Florian 1/44-1"
            L.Meldungzeit_MB.Text = "10:0" & i & ":00"
            L.Stichwort_CB.SelectedItem = "B2"
            L.verletzt_TXT.Text = "3"
            L.Lagetext_TXT.Text = "Manvprobe " & i
            L.übernehmen_BTN.PerformClick()
        Next
        Dim Seiten As String() = Gedruckt(AddressOf Programm.Forms.Funkruf.AlleLagemeldungenToolStripMenuItem.PerformClick, "Manvprobe 1", Einfach:=True).Split(vbFormFeed)
        Assert.Contains("MANV 1", Seiten.Single(Function(s) s.Contains("Manvprobe 0")))
        Assert.DoesNotContain("MANV", Seiten.Single(Function(s) s.Contains("Manvprobe 1")))
    End Sub

    ''' <summary>
    ''' INC-31/32/33: the radio log tab shows a message entered with Enter (sender and receiver alike are refused);
    ''' the message is corrected (a new row in its time, the old one shown as changed) and deleted (marked), its details shown;
    ''' the filter panel counts the rows by type.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_eintragen_ändern_löschen()
        Meldung_Funkptrotokoll_eintragen("Florian 1/11-1", "Leitstelle", "Florian 1/11-1 sendet Status 3", "01.03.2024 08:00:00", "MM", "Status", "", False)
        Dim P = Modul(New Funkprotokoll)
        ' The tab loads the log in the background and shows it a second later; the rows that mark a change of day have no ID.
        Dim Lädt As Reflection.FieldInfo = GetType(Funkprotokoll).GetField("EtbLoadQueed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' As a user, who sees the log before typing: a message entered while the first load still runs arms a
        ' second reload timer, and the two timers fill the grid at the same time from two threads (rows twice).
        Warten(Function() Not CBool(Lädt.GetValue(P)))
        P.rufvon_CB.Text = "Florian 1/44-1"
        P.rufan_CB.Text = "Florian 1/44-1"
        P.Funkspruch.Text = "Lage erkundet"
        Taste(P.Funkspruch, Keys.Return)
        Assert.Contains("""Von"" und ""An"" identisch", Hinweise())
        P.rufan_CB.Text = "Leitstelle"
        Taste(P.Funkspruch, Keys.Return)
        Warten(Function() Not CBool(Lädt.GetValue(P)) AndAlso P.Meldungen_DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(4).Value IsNot Nothing) = 2)
        Dim Zeile As DataGridViewRow = P.Meldungen_DGV.Rows(P.Meldungen_DGV.RowCount - 1)
        Assert.Equal("Lage erkundet", Zeile.Cells(2).Value)
        P.Meldungen_DGV.ClearSelection()
        Zeile.Selected = True
        P.MeldungÄndernToolStripMenuItem.PerformClick()
        Assert.Equal("Florian 1/44-1", P.rufvon_CB.Text)
        P.Funkspruch.Text = "Lage erkundet, keine Verletzten"
        Taste(P.Funkspruch, Keys.Return)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Lage erkundet' AND edit LIKE 'MM@%'"))
        Assert.Equal(Wert("SELECT Zeit FROM [1] WHERE Meldung = 'Lage erkundet'"), Wert("SELECT order_zeit FROM [1] WHERE Meldung = 'Lage erkundet, keine Verletzten'"))
        Warten(Function() Not CBool(Lädt.GetValue(P)) AndAlso P.Meldungen_DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(4).Value IsNot Nothing) = 3)
        Zeile = P.Meldungen_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) Equals(r.Cells(2).Value, "Lage erkundet"))
        Assert.Equal(Color.Red, Zeile.DefaultCellStyle.ForeColor)
        P.Meldungen_DGV.ClearSelection()
        Zeile.Selected = True
        P.DetailsToolStripMenuItem.PerformClick()
        P.MeldungLöschenToolStripMenuItem.PerformClick()
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Lage erkundet' AND del LIKE 'MM@%'"))
        Assert.Contains("Meldung erfolgreich gelöscht", Hinweise())
        P.BTN_Meldungen_ausblenden.PerformClick()
        Assert.Equal("Status ( 1 )", P.Status_CB.Text)
    End Sub

    ''' <summary>
    ''' INC-34/35: two speech requests (status 5) come in over the relay; the top menu's window lists them; one is
    ''' acknowledged (logged, taken off at every station), the other answered with a feedback message, which must
    ''' not be empty.
    ''' </summary>
    <Fact>
    Public Sub Sprechwunsch_und_Rückmeldung()
        XML_Verarbeitung.XML_Speichern("Status5", Color.Yellow.ToArgb())
        Dim F As Funkruf = Programm.Forms.Funkruf
        F.DB_Update_Senden("Status5$Florian 1/44-1$False$10:15")
        F.DB_Update_Senden("Status5$Rotkreuz 1/83-1$False$10:16")
        F.SprechwunschToolStripMenuItem.PerformClick()
        Dim S As Sprechwunsch_Form = Programm.Forms.Sprechwunsch_Form
        Assert.Equal({"Florian 1/44-1", "Rotkreuz 1/83-1"}, S.Sprechwunsch_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        S.Sprechwunsch_LV.Items(0).Selected = True
        S.Sprechwunsch_quittiern_TSMI.PerformClick()
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Status' AND Meldung = 'Sprechwunsch von Florian 1/44-1 quittiert'"))
        Assert.Equal({"Rotkreuz 1/83-1"}, S.Sprechwunsch_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        S.Sprechwunsch_LV.Items(0).Selected = True
        S.RückmeldungToolStripMenuItem.PerformClick()
        Assert.Empty(Funkruf.status_5)
        Dim R As Rückmeldung = Fenster(Of Rückmeldung)()
        R.Einsatzmeldung_Eintragen_BTN.PerformClick()
        Assert.Contains("Keine Rückmeldung eingegeben", Hinweise())
        R.rufan_CB.Text = "Leitstelle"
        R.Funkspruch.Text = "Patient übergeben, frei"
        R.Einsatzmeldung_Eintragen_BTN.PerformClick()
        Assert.Equal("Rotkreuz 1/83-1", Wert("SELECT Von FROM [1] WHERE Meldung = 'Patient übergeben, frei' AND An = 'Leitstelle' AND Typ = 'Meldung'"))
        Assert.False(R.Visible)
    End Sub

    ''' <summary>The log rows the radio-log tests start with: two days, two vehicles, a status and a location row.</summary>
    Private Shared Sub Funksprüche()
        Dim Gestern As String = Date.Today.AddDays(-1).ToString("dd.MM.yyyy") & " 22:00:00"
        Meldung_Funkptrotokoll_eintragen("Leitstelle", "Florian 1/44-1", "Anfahrt über Nordring", Gestern, "MM", "Meldung", "", True)
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Eintreffen Einsatzstelle", Date.Now.ToString(), "MM", "Meldung", "", True)
        Meldung_Funkptrotokoll_eintragen("Florian 1/11-1", "Leitstelle", "Florian 1/11-1 sendet Status 4", Date.Now.ToString(), "MM", "Status", "", False)
        Meldung_Funkptrotokoll_eintragen("Florian 1/11-1", "Leitstelle", "Florian 1/11-1 sendet Standort Hof", Date.Now.ToString(), "MM", "Standort", "", False)
    End Sub

    ''' <summary>INC-36: the messages of one vehicle from the overview's vehicle menu, over two days; previewed, and printed alone.</summary>
    <Fact>
    Public Sub Funksprüche_eines_Fahrzeugs()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Funksprüche()
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.DGV_Fahrzeuge.Rows(1).Selected = True
        Ü.Einsatz_FunksprücheMarkierenTSMI.PerformClick()
        Dim M As Funkmeldungen = Fenster(Of Funkmeldungen)()
        Assert.Equal({"Leitstelle", "", "", "", "Florian 1/44-1"}, Spalte0(M.Meldungen_DGV))
        Assert.StartsWith("Tageswechsel", M.Meldungen_DGV.Rows(2).Cells(2).Value.ToString())
        Assert.True(TypeOf Dialog_bei(AddressOf M.VorschauToolStripMenuItem.PerformClick) Is PrintPreviewDialog)
        Dim Text As String = Gedruckt(AddressOf M.DruckenToolStripMenuItem1.PerformClick, "Eintreffen Einsatzstelle", Einfach:=True)
        Assert.Contains("Anfahrt über Nordring", Text)
        Assert.DoesNotContain("Florian 1/11-1", Text)
    End Sub

    ''' <summary>
    ''' INC-38: the main menu previews and prints the whole radio log with the message types chosen in the settings
    ''' and the dispatchers' signature boxes.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        XML_Verarbeitung.XML_Speichern("Statusdruck", True)
        Wert("INSERT INTO Disponent (Name, Kürzel) VALUES ('Max Muster', 'MM')")
        Funksprüche()
        Dim F As Funkruf = Programm.Forms.Funkruf
        Assert.True(TypeOf Dialog_bei(AddressOf F.MeldungenVorschauTSMI.PerformClick) Is PrintPreviewDialog)
        Dim Text As String = Gedruckt(AddressOf F.DruckenToolStripMenuItem.PerformClick, "Eintreffen Einsatzstelle", Einfach:=True)
        Assert.Contains("Florian 1/11-1 sendet Status 4", Text)
        Assert.DoesNotContain("Standort Hof", Text)
        Assert.Contains("Max Muster", Text)
    End Sub

    ''' <summary>
    ''' INC-38: the last message of the log ends at the foot of a page: the page that follows holds the dispatchers'
    ''' signature boxes alone, the message is printed once.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_letzte_Meldung_am_Seitenende()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Wert("INSERT INTO Disponent (Name, Kürzel) VALUES ('Max Muster', 'MM')")
        For i = 1 To 5
            Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Lagepunkt " & i, "01.03.2024 08:0" & i & ":00", "MM", "Meldung", "", True)
        Next
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Schlussmeldung am Seitenende" & String.Concat(Enumerable.Repeat(vbNewLine & "Abschnitt", 8)), "01.03.2024 08:09:00", "MM", "Meldung", "", True)
        Dim Seiten As String() = Gedruckt(AddressOf Programm.Forms.Funkruf.DruckenToolStripMenuItem.PerformClick, "Schlussmeldung am Seitenende", Einfach:=True).Split(vbFormFeed)
        Assert.Single(Seiten.Where(Function(s) s.Contains("Schlussmeldung am Seitenende")))
        Assert.Contains("Max Muster", Seiten(1))
    End Sub

    ''' <summary>
    ''' INC-38: a message whose last line falls at the foot of a page keeps that line: it begins the next page.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_letzte_Zeile_am_Seitenfuß()
        Bis_zum_Seitenfuß()
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Lagepunkt 14", "01.03.2024 08:14:00", "MM", "Meldung", "", True)
        Dim Text As String = Gedruckt(AddressOf Programm.Forms.Funkruf.DruckenToolStripMenuItem.PerformClick, "Lagebericht Seitenfuß", Einfach:=True)
        Assert.Contains("Schlusszeile Seitenfuß", Text)
    End Sub

    ''' <summary>
    ''' INC-38: the last message of a log without signature boxes ends with its last line at the foot of a page: that
    ''' line begins the next page.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_letzte_Meldung_letzte_Zeile_am_Seitenfuß()
        Bis_zum_Seitenfuß()
        Dim Text As String = Gedruckt(AddressOf Programm.Forms.Funkruf.DruckenToolStripMenuItem.PerformClick, "Lagebericht Seitenfuß", Einfach:=True)
        Assert.Contains("Schlusszeile Seitenfuß", Text)
    End Sub

    ''' <summary>Twelve short messages, then one whose last line falls at the foot of the first page.</summary>
    Private Shared Sub Bis_zum_Seitenfuß()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        For i = 1 To 12
            Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Lagepunkt " & i, "01.03.2024 08:" & i.ToString("00") & ":00", "MM", "Meldung", "", True)
        Next
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Lagebericht Seitenfuß" & String.Concat(Enumerable.Repeat(vbNewLine & "Abschnitt", 9)) & vbNewLine & "Schlusszeile Seitenfuß", "01.03.2024 08:13:00", "MM", "Meldung", "", True)
    End Sub

    ''' <summary>INC-38: the preview from the main menu lays the radio log out on a landscape page, as the print does.</summary>
    <Fact>
    Public Sub Funkprotokoll_Vorschau_quer()
        Funksprüche()
        Dim Vorschau As PrintPreviewDialog = Dialog_bei(AddressOf Programm.Forms.Funkruf.MeldungenVorschauTSMI.PerformClick)
        Dim Seite As Rectangle = Vorschau.Document.DefaultPageSettings.Bounds
        Assert.True(Seite.Width > Seite.Height, Seite.ToString())
    End Sub

    ''' <summary>
    ''' INC-38: a message too long for two pages goes on over three, every line of it printed once.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_Meldung_über_drei_Seiten()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", String.Join(vbNewLine, Enumerable.Range(1, 74).Select(Function(i) "Langbericht Zeile " & i)), "01.03.2024 08:01:00", "MM", "Meldung", "", True)
        Meldung_Funkptrotokoll_eintragen("Florian 1/44-1", "Leitstelle", "Lagepunkt danach", "01.03.2024 08:02:00", "MM", "Meldung", "", True)
        Dim Druck As String = Gedruckt(AddressOf Programm.Forms.Funkruf.DruckenToolStripMenuItem.PerformClick, "Langbericht Zeile 1", Einfach:=True)
        Assert.Equal(Enumerable.Range(1, 74), Text.RegularExpressions.Regex.Matches(Druck, "Langbericht Zeile (\d+)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) CInt(m.Groups(1).Value)))
    End Sub

    ''' <summary>INC-39: all radio-log entries are deleted with a role password; the deletion is the only entry left.</summary>
    <Fact>
    Public Sub Alle_Funksprüche_löschen()
        Funksprüche()
        Antwort = Anmeldung("Konfigurator")
        Programm.Forms.Funkruf.LöschenToolStripMenuItem1.PerformClick()
        Assert.Equal("Alle Meldungen gelöscht!", Wert("SELECT group_concat(Meldung) FROM [1]"))
        Assert.Contains("4 Meldungen gelöscht", Hinweise())
    End Sub

    ''' <summary>INC-37: status 0 of a vehicle (from its tile) opens the emergency-call form for it; printing the call logs it.</summary>
    <Fact>
    Public Sub Notruf_aufnehmen()
        Fahrzeuge.statusändern("Florian 1/44-1", 0, False, False)
        Dim N As Notruf = Programm.Forms.Notruf
        Assert.True(N.Visible)
        Assert.Equal("Florian 1/44-1", N.Meldungvontxt.Text)
        N.wotxt.Text = "Bahnhof"
        N.Notrufdrucken.PerformClick()
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Notruf von Florian 1/44-1 ausgedruckt' AND Disponent = 'MM'"))
        Assert.Equal("0", Wert("SELECT Status FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
    End Sub

    ''' <summary>
    ''' INC-40: the message pad: a new incoming message with its number, note, counterpart, routing to S2 and
    ''' content (sending waits for the content) is stored and logged; chosen in the list it is loaded again, marked
    ''' as read by the dispatcher's function and printed as the four-part form.
    ''' </summary>
    <Fact>
    Public Sub Meldungsvordruck()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim M = Modul(New Meldung)
        M.neu_BTN.PerformClick()
        Assert.False(M.senden_btn.Enabled)
        M.Eingang_NR_TXT.Text = "17"
        Assert.True(M.Eingang_RB.Checked)
        M.Auf_Funker_RB.Checked = True
        M.Funkruf_txt.Text = "Florian 1/44-1"
        Assert.Equal("Florian 1/44-1", M.Funkruf_txt.SelectedItem)
        M.Absender_TXT.Text = "Abschnitt Nord"
        M.Anschrift_TXT.Text = "Einsatzleitung"
        Assert.False(M.senden_btn.Enabled)
        M.Inhalt_RTB.Text = "Wasserversorgung Nord steht"
        M.verfügbar_LV.Items("S2").Selected = True
        M.verschiebenrechts_BTN.PerformClick()
        M.senden_btn.PerformClick()
        Assert.Equal("Funker|-1|17|Florian 1/44-1|S2", Wert("SELECT Aufnahmevermerk || '|' || Eingang_RB || '|' || Eingang_NR || '|' || Funkruf || '|' || Meldung_an FROM [1_Meldung]"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Von = 'Abschnitt Nord' AND Meldung = 'Wasserversorgung Nord steht'"))
        M.Meldungen_LV.Items(0).Selected = True
        Auslösen(M.Meldungen_LV, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("Wasserversorgung Nord steht", M.Inhalt_RTB.Text)
        Assert.Equal("17", M.Eingang_NR_TXT.Text)
        M.gelesen_CB.Checked = True
        Assert.Equal("Leiter", Wert("SELECT gelesen FROM [1_Meldung]"))
        Dim Text As String = Gedruckt(AddressOf M.Meldung_Drucken_BTN.PerformClick, "Wasserversorgung", Einfach:=True)
        Assert.Contains("Einsatzleitung", Text)
        Assert.Matches("E +17", Text)
    End Sub

    ''' <summary>
    ''' INC-40: a message whose counterpart is typed in, not one of the listed call signs, prints with that counterpart.
    ''' </summary>
    <Fact>
    Public Sub Meldungsvordruck_mit_eingetippter_Gegenstelle()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim M = Modul(New Meldung)
        M.neu_BTN.PerformClick()
        M.Funkruf_txt.Text = "Pumpe Nord"
        M.Inhalt_RTB.Text = "Löschwasserförderung Nord steht"
        Dim Druck As String = Gedruckt(AddressOf M.Meldung_Drucken_BTN.PerformClick, "Löschwasserförderung Nord", Einfach:=True)
        Assert.Contains("Pumpe Nord", Druck)
    End Sub

    ''' <summary>
    ''' INC-40: a stored message loaded and marked as read, then "Felder leeren": the message stays
    ''' as it is, and the next Senden stores a new message with its radio-log row.
    ''' </summary>
    <Fact>
    Public Sub Meldung_Felder_leeren()
        Dim M = Modul(New Meldung)
        M.Inhalt_RTB.Text = "Erste Meldung"
        M.senden_btn.PerformClick()
        M.Meldungen_LV.Items(0).Selected = True
        Auslösen(M.Meldungen_LV, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        M.gelesen_CB.Checked = True
        M.Felder_leeren_BTN.PerformClick()
        M.Inhalt_RTB.Text = "Zweite Meldung"
        M.senden_btn.PerformClick()
        Assert.Equal("1 Erste Meldung Leiter|2 Zweite Meldung ", Wert("SELECT group_concat(ID || ' ' || Inhalt || ' ' || gelesen, '|') FROM [1_Meldung]"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Meldung'"))
    End Sub

    ''' <summary>
    ''' INC-41/42: a pre-hospital notification from an ambulance's menu is refused while incomplete, then stored and
    ''' logged twice; picked from the history it is loaded again and printed.
    ''' </summary>
    <Fact>
    Public Sub Voranmeldung_aufnehmen_und_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Wert("INSERT INTO Telefon (Organisation, Name, Ort, Telefon) VALUES ('Krankenhäuser', 'Klinikum Mitte', 'Musterstadt', '0123 4567')")
        Fahrzeuge.Voranmeldung("Rotkreuz 1/83-1")
        Dim V As Voranmeldung = Fenster(Of Voranmeldung)()
        Assert.Equal("Rotkreuz 1/83-1", V.Rufname_TXT.Text)
        V.speichern_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Voranmeldung]"))
        V.KH_CB.Text = "Klinikum Mitte / Musterstadt"
        V.internistisch_RB.Checked = True
        V.Diagnose_CB.Text = "Verdacht auf Herzinfarkt"
        V.Name_CB.Text = "Meier"
        V.männlich_RB.Checked = True
        V.Alter_TXT.Text = "67"
        V.Krankenhausbenachrichtigt_CB.Checked = True
        V.nimmtauf_RB.Checked = True
        V.RDMittelinfo_CB.Checked = True
        V.speichern_BTN.PerformClick()
        Assert.Equal("Klinikum Mitte|0123 4567|Verdacht auf Herzinfarkt|67", Wert("SELECT Krankenhaus || '|' || Telefonnummer1 || '|' || Diagnose || '|' || PatAlter FROM [1_Voranmeldung] WHERE Funkrufname = 'Rotkreuz 1/83-1'"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Info'"))
        V.Neu_BTN.PerformClick()
        Assert.Equal("", V.Diagnose_CB.Text)
        V.Voranmeldungen_CB.SelectedIndex = 0
        Assert.Equal("Verdacht auf Herzinfarkt", V.Diagnose_CB.Text)
        Assert.Contains("Klinikum Mitte", Gedruckt(AddressOf V.voranmeldungdrucken.PerformClick, "Verdacht auf Herzinfarkt", Einfach:=True))
    End Sub

    ''' <summary>The tiles (UHS_Modul) of an EVT or UHS panel of the medical-standby board.</summary>
    Private Shared Function Kacheln(Panel As UHS_EVT_Panel) As List(Of UHS_Modul)
        Return Panel.UHS_EVT_PNL.Controls.OfType(Of UHS_Modul).ToList()
    End Function

    ''' <summary>
    ''' INC-43/44/47: on the medical-standby board a new EVT team needs its name, then is stored with its lock and
    ''' shown as a tile; a new UHS station likewise; the board's vehicles take only known vehicles and are stored.
    ''' </summary>
    <Fact>
    Public Sub Sanitätswachdienst_EVT_UHS_und_Fahrzeuge()
        XML_Verarbeitung.XML_Speichern("Status2", Color.LightGreen.ToArgb())
        Dim S = Modul(New Sanitätswachdienst)
        S.Neu_EVT__BTN.PerformClick()
        Dim E As UHS_EVT = Fenster(Of UHS_EVT)()
        E.speichern_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Hinweise())
        E.Teamname_TXT.Text = "EVT Süd"
        E.speichern_BTN.PerformClick()
        Dim ID As Object = Wert("SELECT ID FROM San_UHS_EVT WHERE Rufname = 'EVT Süd' AND Typ = 'EVT' AND Status = '2' AND Einsatz_ID = '1'")
        Assert.NotNull(ID)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_Gesperrt] WHERE ID = 'EVT/UHS" & ID.ToString() & "'"))
        Assert.Equal({"EVT Süd"}, Kacheln(S.EVT_Panel).Select(Function(k) k.Rufname))
        S.Neu_UHS_BTN.PerformClick()
        Dim U As UHS_EVT = Fenster(Of UHS_EVT)()
        U.UHS_Name_TXT.Text = "UHS Stadion"
        U.UHS_Standort_TXT.Text = "Stadion Nord"
        U.UHS_Abschnittsleiter_TXT.Text = "Schulz"
        U.UHS_Art_CB.Text = "Zelt"
        U.UHS_Max_Pat_TXT.Text = "10"
        U.speichern_BTN.PerformClick()
        Assert.Equal({"UHS Stadion"}, Kacheln(S.UhS_Panel).Select(Function(k) k.Rufname))
        S.Fahrzeuge_anpassen_BTN.PerformClick()
        S.Funkrufname_CB.Text = "Florian 9"
        S.FZ_Eintragen_BTN.PerformClick()
        Assert.Contains("Fahrzeug in Datenbank nicht vorhanden", Hinweise())
        S.Funkrufname_CB.Text = "Rotkreuz 1/83-1"
        S.FZ_Eintragen_BTN.PerformClick()
        S.FZ_speichern_BTN.PerformClick()
        Assert.Equal("Rotkreuz 1/83-1", Wert("SELECT FZ_ID FROM San_Fahrzeuge WHERE Einsatz_ID = '1'"))
        Assert.Equal({"Rotkreuz 1/83-1"}, Spalte0(S.Fahrzeuge_zugeteilt_DGV))
    End Sub

    ''' <summary>
    ''' INC-45/46/48: an EVT tile's status 3 asks for the incident and assigns the team to it (status, log row); its
    ''' location is reported (an empty one refused); the tile opens its incident; the board starts a new incident.
    ''' </summary>
    <Fact>
    Public Sub Sanitätswachdienst_Status_Standort_Einsatz()
        XML_Verarbeitung.XML_Speichern("Status2", Color.LightGreen.ToArgb())
        XML_Verarbeitung.XML_Speichern("Status3", Color.Yellow.ToArgb())
        Untereinsatz(1, "offen", "", "Am Markt 1")
        Wert("INSERT INTO San_UHS_EVT (Einsatz_ID, Typ, Rufname, Anfang, Ende, Status, Standort) VALUES ('1', 'EVT', 'EVT Süd', '01.03.2024 08:00', '  .  .       :', '2', 'Wache')")
        Dim S = Modul(New Sanitätswachdienst)
        Dim Kachel As UHS_Modul = Kacheln(S.EVT_Panel).Single()
        Auslösen(Kachel, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(S.EVT_Panel.Statusblock_PNL.Visible)
        Antwort = Sub(f As Form)
                      Dim w As Einsatz_wahl = f
                      Klicken(w.DGV_Einsatzliste, w.DGV_Einsatzliste.GetCellDisplayRectangle(2, 1, False))
                      w.hinzufügenBTN.PerformClick()
                  End Sub
        S.EVT_Panel.Status_3_BTN.PerformClick()
        Assert.Equal("EVT Süd", Wert("SELECT EVT FROM [1_Einsatz] WHERE ENR = 1"))
        Assert.Equal("3", Wert("SELECT Status FROM San_UHS_EVT"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_Status] WHERE Funkrufname = 'EVT Süd' AND Status = '3'"))
        Kachel = Kacheln(S.EVT_Panel).Single()
        Auslösen(Kachel, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Taste(S.EVT_Panel.Standort_TXT, Keys.Enter)
        Assert.Contains("Standort eingeben", Hinweise())
        S.EVT_Panel.Standort_TXT.Text = "Tribüne West"
        Taste(S.EVT_Panel.Standort_TXT, Keys.Enter)
        Assert.Equal("Tribüne West", Wert("SELECT Standort FROM San_UHS_EVT"))
        Kachel = Kacheln(S.EVT_Panel).Single()
        Auslösen(Kachel, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        S.EVT_Panel.Einsatz_öffnen.PerformClick()
        Assert.Equal("Am Markt 1", Fenster(Of Einsatzbearbeitung)().Straße_TXT.Text)
        S.neuerEinsatz_BTN.PerformClick()
        Assert.Equal("2", Fenster(Of Einsatzbearbeitung)().Einsatznummer_TXT.Text)
    End Sub

    ''' <summary>
    ''' INC-49: a reminder for an incident needs its time, is set 10 minutes ahead and stored; the dispatcher's own
    ''' reminder, chosen again, is deactivated; handed in by its caller, it is changed.
    ''' </summary>
    <Fact>
    Public Sub Wecker_anlegen_ändern_deaktivieren()
        Dim W As New Wecker_anlegen("Einsatzbearbeitung0", "")
        W.Show()
        W.Weckerzeit_TXT.Text = ""
        W.speichern_BTN.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Wecker]"))
        W.Minuten_10_BTN.PerformClick()
        W.Bemerkungen_RTB.Text = "Lagemeldung einholen"
        W.speichern_BTN.PerformClick()
        Assert.Equal("1|Max Muster|Lagemeldung einholen", Wert("SELECT Status || '|' || Dispo || '|' || Bemerkung FROM [1_Wecker] WHERE WeckerID = 'Einsatzbearbeitung0'"))
        W = New Wecker_anlegen("Einsatzbearbeitung0", "")
        W.Show()
        Assert.Equal(1, W.Wecker_DGV.RowCount)
        W.Wecker_DGV.Rows(0).Selected = True
        Auslösen(W.Wecker_DGV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal("Lagemeldung einholen", W.Bemerkungen_RTB.Text)
        W.Wecker_deaktivieren_BTN.PerformClick()
        Assert.Equal("0", Wert("SELECT Status FROM [1_Wecker]"))
        ' Handed in by its caller, the reminder is changed, not made anew.
        W = New Wecker_anlegen("Einsatzbearbeitung0", Wert("SELECT ID FROM [1_Wecker]").ToString())
        W.Show()
        W.Minuten_5_BTN.PerformClick()
        W.Bemerkungen_RTB.Text = "Lagemeldung einholen (Nord)"
        W.speichern_BTN.PerformClick()
        Assert.Equal("1|Lagemeldung einholen (Nord)", Wert("SELECT COUNT(*) || '|' || Bemerkung FROM [1_Wecker]"))
    End Sub

    ''' <summary>
    ''' INC-50/51/52: the main window's reminder timer raises the dispatcher's own due reminder; the alarm window
    ''' shows it; acknowledged, the reminder tab lists it as done.
    ''' </summary>
    <Fact>
    Public Sub Wecker_Alarm_und_Liste()
        Wecker_code.Wecker_eintragen("Einsatzbearbeitung0", Date.Now.AddMinutes(-1).ToString("dd.MM.yyyy HH:mm"), "Lage prüfen")
        Dim F As Funkruf = Programm.Forms.Funkruf
        F.GetType().GetMethod("Wecker_timer_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Wecker_timer, EventArgs.Empty})
        Dim A As Wecker_alarm = Fenster(Of Wecker_alarm)()
        Assert.Equal("Lage prüfen", A.Bemerkungen_RTB.Text)
        A.Wecker_quittieren_BTN.PerformClick()
        Assert.Equal("0|Max Muster", Wert("SELECT Status || '|' || bearbeitet_von FROM [1_Wecker]"))
        Dim L = Modul(New Wecker)
        Assert.Equal({"Einsatzbearbeitung0"}, L.Wecker_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString()))
        Assert.Equal(Color.Lime, L.Wecker_DGV.Rows(0).DefaultCellStyle.BackColor)
    End Sub

    ''' <summary>INC-53: the main menu prints the strength of the manned vehicles with the crews summed per organisation.</summary>
    <Fact>
    Public Sub Stärke_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Wert("UPDATE [1_Fahrzeuge] SET Besatzung = '1 / 2 / 6' WHERE Funkruf = 'Florian 1/44-1'")
        Wert("UPDATE [1_Fahrzeuge] SET Besatzung = '0 / 1 / 2' WHERE Funkruf = 'Rotkreuz 1/83-1'")
        Dim Text As String = Gedruckt(AddressOf Programm.Forms.Funkruf.DruckenToolStripMenuItem1.PerformClick, "Rotkreuz 1/83-1", Einfach:=True)
        Assert.Contains("Florian 1/44-1", Text)
        Assert.DoesNotContain("Florian 1/11-1", Text)
        Assert.Contains("Feuerwehr 1/2/6/[9]", Text)
        Assert.Contains("Rettungsdienst 0/1/2/[3]", Text)
    End Sub

    ''' <summary>INC-54: the map opens the damage account of an incident: its damages with their symbols, its task and its vehicles.</summary>
    <Fact>
    Public Sub Schadenskonto_aus_der_Karte()
        Using Zeichen_anlegen("allgemein/B_Gefahr Schaden/Brand.png", "Feuerwehr/LF.png")
            Untereinsatz(2, "läuft", "Florian 1/44-1", "Am Markt 2")
            Wert("INSERT INTO [1_Schäden] (Schadenskonto, Schaden, Bemerkung, erstellt_von) VALUES ('2', 'Brand', 'Dachstuhl', 'MM')")
            Dim K As New karte
            K.GetType().GetMethod("schadenkonto_öffnen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(K, {"2"})
            Dim S As Schadenskonten = Application.OpenForms("Schaden2").Controls.OfType(Of Schadenskonten).Single()
            Assert.Equal({"Dachstuhl"}, S.Schäden_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("Brand", S.Aufgabe_TXT.Text)
            Assert.Contains("Florian 1/44-1", S.Einheiten_LV.Items(0).Text)
            K.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' INC-55: the announcements tab lists the sound files of its folder; one is played and stopped, the other put on
    ''' the playlist and played from there.
    ''' </summary>
    <Fact>
    Public Sub Durchsagen_abspielen()
        Dim Ordner As String = Path.Combine(Application.StartupPath, "Durchsagen")
        Directory.CreateDirectory(Ordner)
        Try
            ' Two announcements of a second of silence each (8 kHz, 8 bit, mono).
            For Each Name In {"Räumung.wav", "Sammelplatz.wav"}
                Using w As New BinaryWriter(File.Create(Path.Combine(Ordner, Name)))
                    w.Write(System.Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 8000) : w.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                    w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
                    w.Write(System.Text.Encoding.ASCII.GetBytes("data")) : w.Write(8000) : w.Write(Enumerable.Repeat(CByte(128), 8000).ToArray())
                End Using
            Next
            Dim D = Modul(New Durchsagen)
            Assert.Equal({"Räumung", "Sammelplatz"}, D.Dateiübersicht.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(x) x))
            D.Dateiübersicht.Items(0).Selected = True
            D.Playbtn.PerformClick()
            Assert.Equal("playing", D.player.currentStatus)
            Assert.Equal(1000, D.Track.Maximum)
            D.stopbtn.PerformClick()
            Assert.Equal("stopped", D.player.currentStatus)
            D.Dateiübersicht.Items(1).Selected = True
            D.VariabelBTN.PerformClick()
            Assert.Equal(1, D.playlistbox.Items.Count)
            D.PlaylistabspielenBTN.PerformClick()
            Assert.Equal("playing", D.player.currentStatus)
            Assert.Equal("Aktuelle Wiedergabe: " & D.playlistbox.Items(0).Text, D.DateiLBL.Text)
            D.stopbtn.PerformClick()
        Finally
            Directory.Delete(Ordner, True)
        End Try
    End Sub

    ''' <summary>
    ''' INC-56: on the telephone tab (the softphone stand-in) a contact's number is taken from the phone book, called
    ''' with the caller named from the book, and hung up; the keypad types a number; dialling nothing is refused.
    ''' </summary>
    <Fact>
    Public Sub Telefonieren()
        Wert("INSERT INTO Telefon (Organisation, Name, Ort, Telefon) VALUES ('Krankenhäuser', 'Klinikum Mitte', 'Musterstadt', '04511234')")
        Dim T = Modul(New Telefon)
        T.btn_Verbinden.PerformClick()
        Assert.Null(T.myPhoner)
        T.btn_1.PerformClick()
        T.btn_2.PerformClick()
        Assert.Equal("12", T.txt_rufnummer.Text)
        T.btn_löschen.PerformClick()
        T.Nummern_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "Klinikum Mitte").Selected = True
        Auslösen(T.Nummer1_LBL, "OnClick", EventArgs.Empty)
        Assert.Equal("04511234", T.txt_rufnummer.Text)
        T.btn_Verbinden.PerformClick()
        T.btn_Trennen.PerformClick()
        Dim Liste As String = String.Join(vbLf, T.ListBox1.Items.Cast(Of Object))
        Assert.Contains("Ausgehender Anruf: 04511234", Liste)
        Assert.Contains("Verbunden mit: 04511234", Liste)
        Assert.Contains("Klinikum Mitte", Liste)
        Assert.Contains("Aufgelegt", Liste)
    End Sub

    ''' <summary>
    ''' INC-57/58: the phone book (F9) of a logged-in user: a new entry needs a number, then is stored and listed; it
    ''' is shown, changed, found with the name filter, printed, and deleted.
    ''' </summary>
    <Fact>
    Public Sub Telefonbuch()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Programm.Forms.Funkruf.angemeldet = True
        Dim B As Telefonnummern = Programm.Forms.Telefonnummern
        B.Show()
        B.NeuToolStripMenuItem.PerformClick()
        B.organisation_CB.Text = "Behörden"
        B.Name_TXT.Text = "Ordnungsamt"
        B.variabel.PerformClick()
        Assert.Contains("Eingaben überprüfen", Hinweise())
        B.Tel1_TXT.Text = "0451 9988"
        B.Ort_TXT.Text = "Musterstadt"
        B.variabel.PerformClick()
        Assert.Equal("Behörden|0451 9988|Musterstadt", Wert("SELECT Organisation || '|' || Telefon || '|' || Ort FROM Telefon WHERE Name = 'Ordnungsamt'"))
        Dim Eintrag = Function() B.Nummern_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "Ordnungsamt")
        Eintrag().Selected = True
        Assert.Equal("0451 9988", B.Nummer1_LBL.Text)
        B.ÄndernToolStripMenuItem.PerformClick()
        B.Tel2_TXT.Text = "0451 9989"
        B.variabel.PerformClick()
        Assert.Equal("0451 9989", Wert("SELECT Telefon2 FROM Telefon WHERE Name = 'Ordnungsamt'"))
        B.Filter_Name_CB.Text = "Ordnungsamt"
        Taste(B.Filter_Name_CB, Keys.Enter)
        Assert.True(Eintrag().Selected)
        Assert.Contains("0451 9989", Gedruckt(AddressOf B.drucken_BTN.PerformClick, "Ordnungsamt", Einfach:=True))
        B.LöschenToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Telefon"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Info = 'Telefonnummer Ordnungsamt gelöscht'"))
    End Sub
End Class
