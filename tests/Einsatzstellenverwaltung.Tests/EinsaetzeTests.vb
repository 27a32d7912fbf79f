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

    ''' <summary>The database as the first test made it, copied for the next ones.</summary>
    Private Shared ReadOnly Vorlage As String = Path.Combine(Path.GetTempPath(), "EinsaetzeTests.mdb")
    Private Shared Vorlage_fertig As Boolean = False

    Public Sub New()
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

    ''' <summary>A module tab of the main window (get_Usercontrol) in a window of its own, shown.</summary>
    Private Shared Function Modul(Of T As Control)(Steuerelement As T) As T
        Dim f As New Form With {.Size = New Size(1200, 800)}
        Steuerelement.Dock = DockStyle.Fill
        f.Controls.Add(Steuerelement)
        f.Show()
        Application.DoEvents()
        Return Steuerelement
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does (its protected On… method).</summary>
    Private Shared Sub Auslösen(c As Object, Methode As String, e As EventArgs)
        c.GetType().GetMethod(Methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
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

    ''' <summary>The texts of the notices (Info_Dialog) open now.</summary>
    Private Shared Function Hinweise() As List(Of String)
        Return Application.OpenForms.OfType(Of Info_Dialog).Select(Function(i) i.Info_LBL.Text).ToList()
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
        Dialog.Einsatzliste_LV.GetType().GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.Einsatzliste_LV, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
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
        Antwort = Sub(f As Form)
                      Dim a As Anmelden = f
                      a.Kennwort_TXT.Text = "Einsatzleitung"
                      a.OK_BTN.PerformClick()
                  End Sub
        Dialog.Show()
        Application.DoEvents()
        Assert.True(Dialog.Löschen.Visible)
        For Each Reihe In {({"Hauptstraße 1", "Bahnhofstraße 5"}), ({"Bahnhofstraße 5", "Hauptstraße 1"})}
            Dialog.Einsatzliste.GetType().GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.Einsatzliste, {New ColumnClickEventArgs(0)})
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
        Auslösen(Ü.Fahrzeugfilter_CB, "OnKeyDown", New KeyEventArgs(Keys.Return))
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

    ''' <summary>Lets the message loop run until the condition holds (at most 20 s), for work that the program hands to a thread of its own.</summary>
    Private Shared Sub Warten(Bis As Func(Of Boolean))
        Dim Ende As Date = Date.Now.AddSeconds(20)
        Do Until Bis() OrElse Date.Now > Ende
            Application.DoEvents()
        Loop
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
        Auslösen(Ü.Einsatz_StandortändernTSTB, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Contains("Bitte Standort eintragen", Hinweise())
        Ü.Einsatz_StandortändernTSTB.Text = "Gerätehaus Nord"
        Auslösen(Ü.Einsatz_StandortändernTSTB, "OnKeyDown", New KeyEventArgs(Keys.Return))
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

    ''' <summary>The text of the next PDF from the printer (CUPS-PDF into ~/PDF) that holds Merkmal and was not read before, runs of blanks as one; "" after 30 s.</summary>
    Private Shared ReadOnly Gelesen As New HashSet(Of String)
    Private Shared Function Gedruckt(Merkmal As String) As String
        Dim Ordner As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim Beginn As Date = Date.Now.AddSeconds(-2)
        Dim Ende As Date = Date.Now.AddSeconds(30)
        Using Wächter As New FileSystemWatcher(Ordner, "*.pdf")
            Do
                For Each Datei In Directory.GetFiles(Ordner, "*.pdf").Where(Function(d) File.GetLastWriteTime(d) >= Beginn)
                    Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-enc UTF-8 -layout """ & Datei & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
                    Dim Text As String = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    ' Runs of blanks (the layout's columns) as one.
                    Text = System.Text.RegularExpressions.Regex.Replace(Text, " {2,}", " ")
                    If Text.Contains(Merkmal) AndAlso Gelesen.Add(Datei) Then Return Text
                Next
                Wächter.WaitForChanged(WatcherChangeTypes.All, 100)
            Loop Until Date.Now > Ende
        End Using
        Return ""
    End Function

    ''' <summary>INC-13: a logged-in user deletes a closed sub-incident with the role password; it is logged and leaves the list.</summary>
    <Fact>
    Public Sub Abgeschlossenen_Untereinsatz_löschen()
        Untereinsatz(3, "abgeschlossen", "", "Am Markt 3", "01.03.2024 09:00")
        Programm.Forms.Funkruf.angemeldet = True
        Dim Ü = Modul(New Einsatzübersicht)
        Ü.DGV_Einsatzabgeschlossenlst.Rows(0).Selected = True
        Auslösen(Ü.DGV_Einsatzabgeschlossenlst, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(Ü.EinsatzLöschenToolStripMenuItem.Enabled)
        Antwort = Sub(f As Form)
                      Dim a As Anmelden = f
                      a.Kennwort_TXT.Text = "Einsatzleitung"
                      a.OK_BTN.PerformClick()
                  End Sub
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
        Ü.Drucken_BTN.PerformClick()
        Dim Text As String = Gedruckt("Druckerweg 14")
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
        Dim Zeichen As String = Path.Combine(Application.StartupPath, "zeichen")
        Try
            ' The symbol folder as the program's symbol download installs it.
            For Each Datei In {"einheiten/allgemein/B_Gefahr Schaden/Brand.png", "einheiten/Feuerwehr/LF.png"}
                Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Zeichen, Datei)))
                Using b As New Bitmap(16, 16)
                    b.Save(Path.Combine(Zeichen, Datei), Imaging.ImageFormat.Png)
                End Using
            Next
            Untereinsatz(2, "offen", "", "Am Markt 2")
            Wert("UPDATE [1_Fahrzeuge] SET Bereitschaft = 'Zug 1' WHERE Funkruf LIKE 'Florian%'")
            Wert("INSERT INTO [1_Patientendokumentation] (PatID, Nachname, Vorname, Geschlecht, Sichtung, Ende) VALUES (17, 'Meier', 'Anna', 'weiblich', '', '')")
            Dim E As New Einsatzbearbeitung(2)
            E.Show()
            E.Koordinaten_ermitteln_CB.Checked = False
            For i = 1 To 2
                E.Pat_Nr_CB.Text = "17"
                Auslösen(E.Pat_Nr_CB, "OnKeyDown", New KeyEventArgs(Keys.Enter))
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
        Finally
            Directory.Delete(Zeichen, True)
        End Try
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

    ''' <summary>INC-22: the editor saves the incident and prints its record with vehicles and remarks.</summary>
    <Fact>
    Public Sub Einsatzbericht_drucken()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Untereinsatz(2, "läuft", "Florian 1/44-1", "Druckerweg 22")
        Dim E As New Einsatzbearbeitung(2)
        E.Show()
        E.Koordinaten_ermitteln_CB.Checked = False
        E.Bemerkungen_RTB.Text = "Zufahrt über den Hof"
        E.Einsatzdrucken_BTN.PerformClick()
        Dim Text As String = Gedruckt("Druckerweg 22")
        Assert.Contains("Einsatznummer: 2", Text)
        Assert.Contains("Florian 1/44-1", Text)
        Assert.Contains("Zufahrt über den Hof", Text)
        Assert.Equal("Zufahrt über den Hof", Wert("SELECT Bemerkungen FROM [1_Einsatz] WHERE ENR = 2"))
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

    ''' <summary>Answers a text input (InputBox) with the text.</summary>
    Private Shared Sub Eingeben(f As Form, Text As String)
        f.Controls.OfType(Of TextBox).Single().Text = Text
        CType(f.AcceptButton, Button).PerformClick()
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
        Antwort = Sub(f As Form) Eingeben(f, "Absperrung B7")
        Auslösen(L.Polizei_CB, "OnClick", EventArgs.Empty)
        L.Patdoku1_CB.Checked = True
        Assert.Equal({"1", "1"}, {L.rot1_TXT.Text, L.gelb1_TXT.Text})
        L.Pat_Doku_CB.Checked = True
        L.Betr_Doku_CB.Checked = True
        Assert.Equal({"2", "2"}, {L.verletzt_TXT.Text, L.Betroffene_TXT.Text})
        Assert.Equal("Weitere Einsatzkräfte Feuerwehr erforderlich:" & vbLf & "2 LF" & vbLf & vbLf & "Weitere Einsatzkräfte Polizei erforderlich:" & vbLf & "Absperrung B7", L.Nachforderung_TXT.Text.Replace(vbCr, ""))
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
                          Eingeben(f, "Brand")
                      Else
                          Eingeben(f, "4")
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
        F.AlleLagemeldungenToolStripMenuItem.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal(3L, Wert("SELECT COUNT(*) FROM [1_Lagemeldung]"))
        Dim Seiten As String() = Gedruckt("Lage C Druckprobe 30").Split(vbFormFeed)
        Assert.Contains("Gesamtstärke : 0", Seiten.Single(Function(s) s.Contains("Lage A")))
        Assert.Contains("Gesamtstärke : 9", Seiten.Single(Function(s) s.Contains("Lage B")))
        F.MeldungenToolStripMenuItem.PerformClick()
        F.UntereinsätzeToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Tag.Equals("1")).PerformClick()
        Dim Untereinsatz1 As String = Gedruckt("Lage C Druckprobe 30")
        Assert.Contains("Lage C", Untereinsatz1)
        Assert.DoesNotContain("Lage A", Untereinsatz1)
    End Sub

    ''' <summary>
    ''' INC-31/32/33: the radio log tab shows a message entered with Enter (sender and receiver alike are refused);
    ''' the message is corrected (a new row in its time, the old one marked) and deleted (marked), its details shown;
    ''' the filter panel counts the rows by type.
    ''' </summary>
    <Fact>
    Public Sub Funkprotokoll_eintragen_ändern_löschen()
        Meldung_Funkptrotokoll_eintragen("Florian 1/11-1", "Leitstelle", "Florian 1/11-1 sendet Status 3", "01.03.2024 08:00:00", "MM", "Status", "", False)
        Dim P = Modul(New Funkprotokoll)
        P.rufvon_CB.Text = "Florian 1/44-1"
        P.rufan_CB.Text = "Florian 1/44-1"
        P.Funkspruch.Text = "Lage erkundet"
        Auslösen(P.Funkspruch, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Contains("""Von"" und ""An"" identisch", Hinweise())
        P.rufan_CB.Text = "Leitstelle"
        Auslösen(P.Funkspruch, "OnKeyDown", New KeyEventArgs(Keys.Return))
        ' The tab loads the log in the background and shows it a second later; the rows that mark a change of day have no ID.
        Dim Lädt As Reflection.FieldInfo = GetType(Funkprotokoll).GetField("EtbLoadQueed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Warten(Function() Not CBool(Lädt.GetValue(P)) AndAlso P.Meldungen_DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(4).Value IsNot Nothing) = 2)
        Dim Zeile As DataGridViewRow = P.Meldungen_DGV.Rows(P.Meldungen_DGV.RowCount - 1)
        Assert.Equal("Lage erkundet", Zeile.Cells(2).Value)
        P.Meldungen_DGV.ClearSelection()
        Zeile.Selected = True
        P.MeldungÄndernToolStripMenuItem.PerformClick()
        Assert.Equal("Florian 1/44-1", P.rufvon_CB.Text)
        P.Funkspruch.Text = "Lage erkundet, keine Verletzten"
        Auslösen(P.Funkspruch, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Lage erkundet' AND edit LIKE 'MM@%'"))
        Assert.Equal(Wert("SELECT Zeit FROM [1] WHERE Meldung = 'Lage erkundet'"), Wert("SELECT order_zeit FROM [1] WHERE Meldung = 'Lage erkundet, keine Verletzten'"))
        Zeile.Selected = True
        P.DetailsToolStripMenuItem.PerformClick()
        P.MeldungLöschenToolStripMenuItem.PerformClick()
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Lage erkundet' AND del LIKE 'MM@%'"))
        Assert.Contains("Meldung erfolgreich gelöscht", Hinweise())
        P.BTN_Meldungen_ausblenden.PerformClick()
        Assert.Equal("Status ( 1 )", P.Status_CB.Text)
    End Sub
End Class
