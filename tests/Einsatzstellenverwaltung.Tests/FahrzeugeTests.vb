Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Vehicles, vehicle tiles, containers, breathing apparatus, dog teams and divers (issue 14, RES-01…RES-60).</summary>
Public Class FahrzeugeTests
    Inherits Umgebung

    Private Shared Vorlage As String

    ''' <summary>
    ''' An incident with three vehicles in the master list (copied into 1_Fahrzeuge by Create_Einsatz),
    ''' as the vehicle dialogs of the program make them.
    ''' </summary>
    Private Sub Einsatz_mit_Fahrzeugen()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Verbinden()
        ' The upgrade chain runs once; later tests start from a copy of its result.
        If Vorlage Is Nothing Then
            Call New Datenbank().DB_Update()
            Vorlage = Path.GetTempFileName()
            File.Copy(Datenbankdatei, Vorlage, True)
        Else
            File.Copy(Vorlage, Datenbankdatei, True)
        End If
        For Each z In {"'Florian 46-1','HLF 20','Musterstadt','Mitte','MS-FW 1','Feuerwehr','ja'",
                       "'Florian 62-1','WLF','Musterstadt','Nord','MS-FW 2','Feuerwehr','nein'",
                       "'Rotkreuz 83-1','RTW','Beispielort','Süd','BO-RK 3','Rettungsdienst','Fragen'"}
            Wert("INSERT INTO Funkruf (Funkruf, Typ, Stadt, Ortswehr, Kennzeichen, BOS, FMSAuswertung, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES (" & z & ",'2','Wache',0,0)")
        Next
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
    End Sub

    Private Function Übersicht() As Fahrzeugübersicht
        Dim f As New Form With {.Size = New Size(1000, 700)}
        Dim ü As New Fahrzeugübersicht With {.Dock = DockStyle.Fill}
        f.Controls.Add(ü)
        f.Show()
        Application.DoEvents()
        Return ü
    End Function

    ''' <summary>Raises a key as the keyboard gives it to the control.</summary>
    Private Shared Sub Taste(c As Object, k As Keys)
        c.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>A mouse button released over the middle of an area of the control.</summary>
    Private Shared Sub Maus(c As Control, Knopf As MouseButtons, Fläche As Rectangle, Optional Ereignis As String = "OnMouseUp", Optional Klicks As Integer = 1)
        c.GetType().GetMethod(Ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(Knopf, Klicks, Fläche.X + Fläche.Width \ 2, Fläche.Y + Fläche.Height \ 2, 0)})
    End Sub

    ''' <summary>Runs the message loop until the condition holds (a worker thread's result), at most 20 s.</summary>
    Private Shared Sub Warten(Bedingung As Func(Of Boolean))
        Dim Ende As Date = Date.Now.AddSeconds(20)
        While Not Bedingung() And Date.Now < Ende
            Application.DoEvents()
            Threading.Thread.Yield()
        End While
        Assert.True(Bedingung())
    End Sub

    ''' <summary>The messages of the program's info windows now open.</summary>
    Private Shared Function Infos() As List(Of String)
        Return Application.OpenForms.OfType(Of Info_Dialog).Select(Function(i) i.Info_LBL.Text).ToList()
    End Function

    Private Shared Function Zeile(ü As Fahrzeugübersicht, Funkruf As String) As ListViewItem
        Return ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = Funkruf)
    End Function

    ''' <summary>RES-01: the list loads the incident's vehicles with status colours and follows the NET refresh lines; a closed list no longer listens.</summary>
    <Fact>
    Public Sub Fahrzeugliste_lädt_färbt_und_aktualisiert()
        Einsatz_mit_Fahrzeugen()
        XML_Verarbeitung.XML_Speichern("Status2", Color.LimeGreen.ToArgb())
        XML_Verarbeitung.XML_Speichern("Status3", Color.Orange.ToArgb())
        Dim ü = Übersicht()
        Assert.Equal({"Florian 46-1", "Florian 62-1", "Rotkreuz 83-1"}, ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
        Assert.Equal(Color.LimeGreen.ToArgb(), Zeile(ü, "Florian 46-1").SubItems(5).BackColor.ToArgb())
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt, Status) VALUES ('Florian 11-1', 'ELW 1', 'Musterstadt', '3')")
        Programm.Forms.Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
        Assert.Equal(4, ü.LV_Fahrzeugliste.Items.Count)
        Wert("UPDATE [1_Fahrzeuge] SET Status = '3', Standort = 'Markt' WHERE Funkruf = 'Florian 46-1'")
        Programm.Forms.Funkruf.DB_Update_Senden("Fahrzeug$Florian 46-1;")
        Assert.Equal({"3", "Markt"}, {Zeile(ü, "Florian 46-1").SubItems(5).Text, Zeile(ü, "Florian 46-1").SubItems(7).Text})
        Assert.Equal(Color.Orange.ToArgb(), Zeile(ü, "Florian 46-1").SubItems(5).BackColor.ToArgb())
        ü.FindForm().Close()
        Assert.True(ü.IsDisposed)
        Dim Zuhörer As [Delegate] = GetType(Funkruf).GetField("Update_FahrzeugeEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Programm.Forms.Funkruf)
        Assert.True(Zuhörer Is Nothing OrElse Zuhörer.GetInvocationList().All(Function(d) d.Target IsNot ü))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-02: Enter in a filter field searches (type, organisation, call sign parts); an organisation
    ''' not in the list is refused and searched over all; no match says so and lists all again.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeugsuche_mit_Enter()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        ü.typ_CB.Text = "HLF"
        Taste(ü.typ_CB, Keys.Enter)
        Assert.Equal({"Florian 46-1"}, ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ü.typ_CB.Text = ""
        ü.Funkruf_CB.Text = "kreuz 3"
        ü.Organisationlist_CB.Text = "Rettungsdienst"
        Taste(ü.Funkruf_CB, Keys.Enter)
        Assert.Equal({"Rotkreuz 83-1"}, ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' A typed organisation that is not in the list: the message box, then all organisations.
        ü.Funkruf_CB.Text = ""
        ü.Organisationlist_CB.Text = "Feuerwehrr"
        Taste(ü.Organisationlist_CB, Keys.Enter)
        Assert.Equal(3, ü.LV_Fahrzeugliste.Items.Count)
        Assert.Equal("", ü.Organisationlist_CB.Text)
        ü.Kennzeichen_txt.Text = "XX"
        Taste(ü.Kennzeichen_txt, Keys.Enter)
        Assert.Contains("Kein passendes Fahrzeug gefunden", Infos())
        Assert.Equal(3, ü.LV_Fahrzeugliste.Items.Count)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-03: a left click shows the vehicle's details; a right click gives the context menu with
    ''' its FMS mode and, for the ambulance with the setting on, the pre-notification.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeugdaten_und_Kontextmenü()
        Einsatz_mit_Fahrzeugen()
        XML_Verarbeitung.XML_Speichern("voranmeldungrd", True)
        Dim ü = Übersicht()
        Dim RTW = Zeile(ü, "Rotkreuz 83-1")
        RTW.Selected = True
        Maus(ü.LV_Fahrzeugliste, MouseButtons.Left, RTW.Bounds)
        Assert.Equal({"Rotkreuz 83-1", "RTW", "Beispielort", "Süd", "BO-RK 3", "2", "Wache", "Fragen"},
                     {ü.Funkruf_CB.Text, ü.typ_CB.Text, ü.stadt_CB.Text, ü.ortswehr_CB.Text, ü.Kennzeichen_txt.Text, ü.status_CB.Text, ü.standort_CB.Text, ü.FMS_Auswerten_CB.Text})
        Assert.True(ü.status_CB.Enabled)
        Maus(ü.LV_Fahrzeugliste, MouseButtons.Right, RTW.Bounds)
        Assert.Same(ü.FahrzeugStrip, ü.LV_Fahrzeugliste.ContextMenuStrip)
        Assert.Equal("FMS Auswertung: Fragen", ü.FMSToolStripMenuItem.Text)
        Assert.True(ü.VoranmeldungAufnehmenToolStripMenuItem.Available)
        Dim HLF = Zeile(ü, "Florian 46-1")
        RTW.Selected = False
        HLF.Selected = True
        Maus(ü.LV_Fahrzeugliste, MouseButtons.Right, HLF.Bounds)
        Assert.False(ü.VoranmeldungAufnehmenToolStripMenuItem.Available)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-04, RES-05: grouping by type and sorting by a column, a second click on it reverses.</summary>
    <Fact>
    Public Sub Fahrzeugliste_gruppieren_und_sortieren()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        ü.CB_Gruppierung.Text = "Typ"
        ü.BTN_Gruppieren.PerformClick()
        Assert.Equal({"HLF 20", "RTW", "WLF"}, ü.LV_Fahrzeugliste.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header))
        Assert.Equal("RTW", Zeile(ü, "Rotkreuz 83-1").Group.Header)
        Dim Spalte = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Spalte.Invoke(ü.LV_Fahrzeugliste, {New ColumnClickEventArgs(4)})
        Assert.Equal("BO-RK 3", ü.LV_Fahrzeugliste.Items(0).SubItems(4).Text)
        Spalte.Invoke(ü.LV_Fahrzeugliste, {New ColumnClickEventArgs(4)})
        Assert.Equal("MS-FW 2", ü.LV_Fahrzeugliste.Items(0).SubItems(4).Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-06 (list), X25: the status worker writes status, location, the status log and the radio
    ''' log for the selected vehicles; the windows it opens (the carrier's container dialog at
    ''' status 3, the emergency call at status 0) open on the UI thread.
    ''' </summary>
    <Fact>
    Public Sub Status_aus_der_Liste_über_den_Statusworker()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        Dim Fenster As New List(Of Form)
        Antwort = Sub(f As Form)
                      Fenster.Add(f)
                      f.Close()
                  End Sub
        Zeile(ü, "Rotkreuz 83-1").Selected = True
        Zeile(ü, "Florian 62-1").Selected = True
        ü.Status4TSMI.PerformClick()
        Warten(Function() Zeile(ü, "Florian 62-1").SubItems(5).Text = "4" And Zeile(ü, "Rotkreuz 83-1").SubItems(5).Text = "4")
        Assert.Equal("EST 0", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Rotkreuz 83-1'"))
        Assert.Equal("Florian 62-1,Rotkreuz 83-1", String.Join(",", CStr(Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 0")).Split(","c).OrderBy(Function(f) f)))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Status] WHERE Status = '4'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Rotkreuz 83-1 sendet Status 4' AND Typ = 'Status'"))
        Assert.Equal({"WLF"}, Fenster.Select(Function(f) f.GetType().Name))
        ü.LV_Fahrzeugliste.SelectedItems.Clear()
        Zeile(ü, "Florian 46-1").Selected = True
        ü.Status0TSMI.PerformClick()
        Warten(Function() Zeile(ü, "Florian 46-1").SubItems(5).Text = "0")
        Dim Notruf As Notruf = Application.OpenForms.OfType(Of Notruf).Single()
        Assert.False(Notruf.InvokeRequired)
        Assert.Equal("Florian 46-1", Notruf.Meldungvontxt.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-07 (list): a location typed into the context menu goes to every selected vehicle with a log row; an empty one is refused.</summary>
    <Fact>
    Public Sub Standort_aus_der_Liste()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        Zeile(ü, "Florian 46-1").Selected = True
        Zeile(ü, "Florian 62-1").Selected = True
        Taste(ü.StandortändernTSTB, Keys.Enter)
        Assert.Contains("Standort eintragen", Infos())
        ü.StandortändernTSTB.Text = "Marktplatz"
        Taste(ü.StandortändernTSTB, Keys.Enter)
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Standort = 'Marktplatz'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 62-1 sendet Standort Marktplatz' AND Typ = 'Standort'"))
        Assert.Equal("Marktplatz", Zeile(ü, "Florian 62-1").SubItems(7).Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-08: the crew dialog from the list shows the type's presets; a half-filled crew is refused,
    ''' a preset saved with Enter sets crew and total strength and writes the log row.
    ''' </summary>
    <Fact>
    Public Sub Besatzung_aus_der_Liste()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO BesatzungTyp (Typ, Staerke1, Staerke2) VALUES ('HLF 20', '1 / 1 / 7', '0 / 1 / 5')")
        Dim ü = Übersicht()
        Zeile(ü, "Florian 46-1").Selected = True
        Dim Offen As Boolean, b As Besatzung = Nothing
        Antwort = Sub(f As Form)
                      b = f
                      Assert.False(b.Besatzung3_BTN.Visible)
                      b.besatzung_txt.Text = "1 /   / 7"
                      Taste(b.besatzung_txt, Keys.Enter)
                      Offen = b.Visible
                      b.Besatzung2_BTN.PerformClick()
                      Taste(b.besatzung_txt, Keys.Enter)
                  End Sub
        ü.BesatzungToolStripMenuItem.PerformClick()
        b.Dispose()
        Assert.True(Offen)
        Assert.Equal("0 / 1 / 5 / [ 6 ]", Wert("SELECT Besatzung FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        Assert.Equal("6", Wert("SELECT Gesamtstärke FROM Einsatz WHERE Einsatznummer = 1"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 46-1 sendet Besatzung 0 / 1 / 5 / [ 6 ]' AND Typ = 'Stärke'"))
        Assert.Equal("0 / 1 / 5 / [ 6 ]", Zeile(ü, "Florian 46-1").SubItems(6).Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The panel's own fields (Fahrzeugübersicht's unhandled events): Enter in status, location and
    ''' crew changes the vehicle shown, the status takes digits only, a half crew is refused, a double
    ''' click empties a field and the bar beside the panel hides and shows it.
    ''' </summary>
    <Fact>
    Public Sub Felder_des_gezeigten_Fahrzeugs()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        Dim HLF = Zeile(ü, "Florian 46-1")
        HLF.Selected = True
        Maus(ü.LV_Fahrzeugliste, MouseButtons.Left, HLF.Bounds)
        Dim Zeichen As New KeyPressEventArgs("x"c)
        ü.GetType().GetMethod("besatzungtxt_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ü, {ü.status_CB, Zeichen})
        Assert.True(Zeichen.Handled)
        ü.status_CB.Text = "6"
        Taste(ü.status_CB, Keys.Enter)
        Warten(Function() HLF.SubItems(5).Text = "6")
        ü.standort_CB.Text = "Gerätehaus"
        Taste(ü.standort_CB, Keys.Enter)
        Assert.Equal("Gerätehaus", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        ü.besatzung_txt.Text = "1 /   / 3"
        Taste(ü.besatzung_txt, Keys.Enter)
        Assert.Equal("", Wert("SELECT Besatzung FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        ü.besatzung_txt.Text = "1 / 5 / 3"
        Taste(ü.besatzung_txt, Keys.Enter)
        Assert.Equal("1 / 5 / 3 / [ 9 ]", Wert("SELECT Besatzung FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 46-1 sendet Besatzung 1 / 5 / 3 / [ 9 ]'"))
        Assert.Equal("1 / 5 / 3 / [ 9 ]", HLF.SubItems(6).Text)
        Maus(ü.Kennzeichen_txt, MouseButtons.Left, ü.Kennzeichen_txt.ClientRectangle, "OnMouseDoubleClick", 2)
        Assert.Equal("", ü.Kennzeichen_txt.Text)
        Maus(ü.Panel_info_LBL, MouseButtons.Left, ü.Panel_info_LBL.ClientRectangle, "OnMouseClick")
        Assert.False(ü.FZ_bearbeitung_PNL.Visible)
        Maus(ü.FZ_EIN_AUS_PNL, MouseButtons.Left, ü.FZ_EIN_AUS_PNL.ClientRectangle, "OnMouseClick")
        Assert.True(ü.FZ_bearbeitung_PNL.Visible)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-09 (list): the FMS mode ja / nein / Fragen from the context menu, shown in the menu next time.</summary>
    <Fact>
    Public Sub FMS_Auswertung_aus_der_Liste()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        Dim RTW = Zeile(ü, "Rotkreuz 83-1")
        RTW.Selected = True
        For Each Modus In {ü.FMS_NeinToolStripMenuItem, ü.FMS_JaToolStripMenuItem, ü.FMS_FragenToolStripMenuItem}
            Modus.PerformClick()
            Assert.Equal(Modus.Text, Wert("SELECT FMSAuswertung FROM [1_Fahrzeuge] WHERE Funkruf = 'Rotkreuz 83-1'"))
            Maus(ü.LV_Fahrzeugliste, MouseButtons.Right, RTW.Bounds)
            Assert.Equal("FMS Auswertung: " & Modus.Text, ü.FMSToolStripMenuItem.Text)
        Next
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-10, RES-11: the context menu opens radio messages, feedback, situation report (refused
    ''' for a vehicle in no incident) and reminder for the vehicle; a double click on a roll-off
    ''' carrier opens its container dialog. (The pre-notification window, INC-41, recurses in
    ''' Mono's TextChanged when it opens with a vehicle: left to its area.)
    ''' </summary>
    <Fact>
    Public Sub Dialoge_zum_Fahrzeug()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        Dim RTW = Zeile(ü, "Rotkreuz 83-1")
        RTW.Selected = True
        ü.LagemeldungendungAufnehmenToolStripMenuItem.PerformClick()
        Assert.Contains("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Infos())
        Wert("UPDATE [1_Einsatz] SET Fahrzeuge = 'Rotkreuz 83-1' WHERE ENR = 0")
        For Each Eintrag In {ü.FunksprücheMarkierenToolStripMenuItem, ü.RückmeldungToolStripMenuItem, ü.LagemeldungendungAufnehmenToolStripMenuItem, ü.WeckerToolStripMenuItem}
            Eintrag.PerformClick()
        Next
        Application.DoEvents()
        Dim Offen = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name).ToList()
        Assert.Equal({"Funkmeldungen", "Lagemeldung", "Rückmeldung", "Wecker_anlegen"}, {"Funkmeldungen", "Rückmeldung", "Lagemeldung", "Wecker_anlegen"}.Where(Function(n) Offen.Contains(n)).OrderBy(Function(n) n))
        Dim WLF = Zeile(ü, "Florian 62-1")
        RTW.Selected = False
        WLF.Selected = True
        Maus(ü.LV_Fahrzeugliste, MouseButtons.Left, WLF.Bounds, "OnMouseDoubleClick", 2)
        Assert.Equal("Florian 62-1 | WLF", Application.OpenForms.OfType(Of WLF).Single().FZCB.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-12: a new vehicle from the menu (empty fields refused and marked, marks cleared as they
    ''' are filled, Enter saves) goes into the master list and the incident with its alarm address;
    ''' a second one of the same name is refused; a change keeps the alarm address.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeug_anlegen_und_ändern()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO Alarmweg (Anbieter, Bezeichnung) VALUES ('GroupAlarm', 'Nord')")
        Wert("INSERT INTO Alarmadresse (Alarmweg, Bezeichnung) VALUES (1, 'Zug 1'), (1, 'Zug 2')")
        Dim ü = Übersicht()
        Dim Ausfüllen = Sub()
                            ü.NeuToolStripMenuItem.PerformClick()
                            ü.Organisationlist_CB.SelectedItem = "THW"
                            ü.Funkruf_CB.Text = "Heros 52-1"
                            ü.typ_CB.Text = "GKW"
                            ü.ortswehr_CB.Text = "OV Mitte"
                            ü.stadt_CB.Text = "Musterstadt"
                        End Sub
        ü.NeuToolStripMenuItem.PerformClick()
        Assert.Equal({"Zug 1", "Zug 2"}, ü.Alarmadressen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Infos())
        Assert.Equal(Color.Red, ü.typ_CB.BackColor)
        Ausfüllen()
        Assert.Equal(Color.Gold, ü.typ_CB.BackColor)
        ü.Trägerfahrzeug_CB.Checked = True
        ü.Alarmadressen_LV.Items(1).Checked = True
        Taste(ü.Kennzeichen_txt, Keys.Enter)
        Assert.Contains("Fahrzeug erfolgreich angelegt", Infos())
        Assert.Equal("$2", Wert("SELECT Alarmadresse FROM Funkruf WHERE Funkruf = 'Heros 52-1'"))
        Assert.Equal({"GKW", "2", "Wache", "-1"}, {Wert("SELECT Typ FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Status FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Trägerfahrzeug FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'").ToString()})
        Assert.Equal(4, ü.LV_Fahrzeugliste.Items.Count)
        Ausfüllen()
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Contains("Funkrufname bereits vorhanden", Infos())
        ü.Fahrzeugabbruch_BTN.PerformClick()
        Zeile(ü, "Heros 52-1").Selected = True
        ü.ÄndernToolStripMenuItem.PerformClick()
        Assert.Equal({False, True}, ü.Alarmadressen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked))
        ü.typ_CB.Text = "GKW 1"
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Equal("GKW 1", Wert("SELECT Typ FROM Funkruf WHERE Funkruf = 'Heros 52-1'"))
        Assert.Equal("$2", Wert("SELECT Alarmadresse FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"))
        Assert.Equal("GKW 1", Zeile(ü, "Heros 52-1").SubItems(1).Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-13: the menu appears when logged in; it clears all crews, sets every vehicle to status 2,
    ''' deletes the selected vehicle, and, for the Konfigurator only, all vehicles.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeugmenü()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Fahrzeuge] SET Besatzung = '1 / 2 / 3 / [ 6 ]', Status = '3', Standort = 'Markt'")
        Dim ü = Übersicht()
        Dim Hauptfenster = Programm.Forms.Funkruf
        Try
            Assert.False(ü.FZ_TSM.Visible)
            Hauptfenster.angemeldet = True
            Hauptfenster.angemeldet_sub()
            Assert.True(ü.FZ_TSM.Visible)
            Assert.False(ü.AlleEintägeLöschenToolStripMenuItem.Enabled)
            ü.AlleBesatzungenLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Besatzung <> ''"))
            ü.AlleStatus2ToolStripMenuItem.PerformClick()
            Warten(Function() ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(5).Text = "2"))
            Assert.Equal(3L, Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Standort = 'Wache'"))
            ü.LV_Fahrzeugliste.SelectedItems.Clear()
            Zeile(ü, "Florian 62-1").Selected = True
            ü.LöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Funkruf WHERE Funkruf = 'Florian 62-1'") + Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 62-1'"))
            Assert.Equal(2, ü.LV_Fahrzeugliste.Items.Count)
            Hauptfenster.Konfigurator = True
            Hauptfenster.angemeldet_sub()
            ü.AlleEintägeLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Funkruf") + Wert("SELECT COUNT(*) FROM [1_Fahrzeuge]"))
            Assert.Contains("Keine Fahrzeuge vorhanden", Infos())
        Finally
            Hauptfenster.angemeldet = False
            Hauptfenster.Konfigurator = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-14: "mehrere anlegen" opens the bulk entry; a row with an empty field is refused, a name
    ''' already in the incident too; two rows are taken over, one only for this incident.
    ''' </summary>
    <Fact>
    Public Sub Mehrere_Fahrzeuge_anlegen()
        Einsatz_mit_Fahrzeugen()
        Dim ü = Übersicht()
        ü.mehrereAnlegenToolStripMenuItem.PerformClick()
        Dim b As Fahrzeugbearbeitung = Application.OpenForms.OfType(Of Fahrzeugbearbeitung).Single()
        Dim Zeile_eingeben = Sub(Name As String, Typ As String, NurEinsatz As Boolean)
                                 b.Funkruf_txt.Text = Name
                                 b.Typ_TXT.Text = Typ
                                 b.Stadt_TXT.Text = "Musterstadt"
                                 b.Ortswehr_txt.Text = "Süd"
                                 b.Organisationlist_CB.SelectedItem = "Feuerwehr"
                                 b.Nur_für_Einsatz_anlegen_CB.Checked = NurEinsatz
                                 b.hinzufügen_BTN.PerformClick()
                             End Sub
        b.hinzufügen_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Infos())
        Zeile_eingeben("Florian 46-1", "HLF 20", False)
        Assert.Contains("Fahrzeug in Datenbank bereits vorhanden", Infos())
        Zeile_eingeben("Florian 23-1", "TLF", False)
        Zeile_eingeben("Florian 24-1", "MTW", True)
        Assert.Equal("2", b.Fahrzeuge_Zahl_LBL.Text)
        b.BTN_Übernehmen.PerformClick()
        Assert.Contains("2 Fahrzeuge erfolgreich gespeichert", Infos())
        Assert.Equal(4L, Wert("SELECT COUNT(*) FROM Funkruf"))
        Assert.Equal("Wache", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 24-1'"))
        Assert.Equal(5, ü.LV_Fahrzeugliste.Items.Count)
        Assert.Empty(Ausnahmen)
    End Sub

    Private Function Kachelansicht() As Fahrzeugpanel_Tabcontrol
        Dim f As New Form With {.Size = New Size(1000, 700)}
        Dim k As New Fahrzeugpanel_Tabcontrol With {.Dock = DockStyle.Fill}
        f.Controls.Add(k)
        f.Show()
        Application.DoEvents()
        Return k
    End Function

    Private Shared Function Kacheln(k As Fahrzeugpanel_Tabcontrol) As List(Of Fahrzeugpanel_Fahrzeug)
        Return k.TabControl1.SelectedTab.Controls.OfType(Of Fahrzeugpanel).Single().Fahrzeug_PNL.Controls.OfType(Of Fahrzeugpanel_Fahrzeug).ToList()
    End Function

    Private Shared Function Namen(k As Fahrzeugpanel_Tabcontrol) As String()
        Return Kacheln(k).Select(Function(t) t.Funkrufname).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>
    ''' RES-15: a tile view by type (free text) saved as favourite, one by town and unit, one of an
    ''' incident; a view without a value is refused; the tiles follow a changed vehicle.
    ''' </summary>
    <Fact>
    Public Sub Kachelansichten_anlegen()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Einsatz] SET Fahrzeuge = 'Florian 62-1,Rotkreuz 83-1' WHERE ENR = 0")
        Dim k = Kachelansicht()
        Dim Ansicht = Sub(Typ As String, Wert As String)
                          k.BTN_Neu.Checked = True
                          k.Typ1_CB.SelectedItem = Typ
                          Taste(k.Typ1_CB, Keys.Enter)
                          k.Bezeichnung1_CB.Text = Wert
                      End Sub
        Ansicht("Typ", "")
        Assert.Equal({"HLF 20", "RTW", "WLF"}, k.Bezeichnung1_CB.Items.Cast(Of String))
        k.übernehmen_normal_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Infos())
        k.Bezeichnung1_CB.Text = "HLF"
        k.Filter_als_Favorit_CB.Checked = True
        k.übernehmen_normal_BTN.PerformClick()
        Assert.Equal("Typ HLF", k.TabControl1.SelectedTab.Text)
        Assert.Equal({"Florian 46-1"}, Namen(k))
        Assert.Equal("Typ like '%HLF%'", Wert("SELECT Daten FROM KachelnFavoriten WHERE Typ = 'W' AND Bezeichnung = 'Typ HLF'"))
        Ansicht("Stadt", "Musterstadt")
        k.weiterer_FIlter_CB.Checked = True
        k.Typ2_CB.SelectedItem = "Wehr / OV"
        Taste(k.Typ2_CB, Keys.Enter)
        k.Bezeichnung2_CB.Text = "Nord"
        k.übernehmen_erweitert_BTN.PerformClick()
        Assert.Equal({"Florian 62-1"}, Namen(k))
        Ansicht("Einsatz", "0")
        k.übernehmen_normal_BTN.PerformClick()
        Assert.Equal({"Florian 62-1", "Rotkreuz 83-1"}, Namen(k))
        Wert("UPDATE [1_Fahrzeuge] SET Status = '6', Standort = 'Werkstatt' WHERE Funkruf = 'Rotkreuz 83-1'")
        Programm.Forms.Funkruf.DB_Update_Senden("Fahrzeug$Rotkreuz 83-1")
        Dim RTW = Kacheln(k).Single(Function(t) t.Funkrufname = "Rotkreuz 83-1")
        Assert.Equal({"6", "Werkstatt"}, {RTW.Status, RTW.Standort})
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-06, RES-07, RES-08, RES-09, RES-10 (tiles): a tile's context menu sets status and
    ''' location (refusing an empty one), opens the crew dialog and a radio-message view, and sets
    ''' the FMS mode, each for that vehicle.
    ''' </summary>
    <Fact>
    Public Sub Kachelmenü()
        Einsatz_mit_Fahrzeugen()
        Dim k = Kachelansicht()
        k.Tabpage_öffnen("Alle", Fahrzeugpanel.e_parameter.where, "Typ like '%'")
        Dim p As Fahrzeugpanel = k.TabControl1.SelectedTab.Controls.OfType(Of Fahrzeugpanel).Single()
        Dim HLF = Kacheln(k).Single(Function(t) t.Funkrufname = "Florian 46-1")
        p.FahrzeugStrip.Tag = HLF
        p.Status3TSMI.PerformClick()
        Assert.Equal("3", Wert("SELECT Status FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        Assert.Equal("Florian 46-1", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 0"))
        Assert.Equal("3", HLF.Status)
        Dim Meldung As String = Nothing
        Antwort = Sub(f As Form)
                      Meldung = f.Controls.OfType(Of Label).Select(Function(l) l.Text).FirstOrDefault()
                      f.Close()
                  End Sub
        Taste(p.StandortändernTSTB, Keys.Enter)
        p.StandortändernTSTB.Text = "Bahnhof"
        Taste(p.StandortändernTSTB, Keys.Enter)
        Assert.Equal("Bahnhof", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 46-1 sendet Standort Bahnhof'"))
        Assert.Equal("Bahnhof", HLF.Standort)
        Dim Dialog As Form = Nothing
        Antwort = Sub(f As Form)
                      Dialog = f
                      f.Close()
                  End Sub
        p.BesatzungToolStripMenuItem.PerformClick()
        Assert.Equal("Besatzung", Dialog.GetType().Name)
        Assert.EndsWith("Florian 46-1", Dialog.Text)
        Dialog.Dispose()
        p.FunksprücheMarkierenToolStripMenuItem.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of Funkmeldungen))
        p.FMS_NeinToolStripMenuItem.PerformClick()
        Assert.Equal("nein", Wert("SELECT FMSAuswertung FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 46-1'"))
        Assert.Equal(Fahrzeugpanel_Fahrzeug.fms_status.nein, HLF.fms)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-16: a saved view opens from the favourites by double click; only pages can be renamed; a favourite is deleted.</summary>
    <Fact>
    Public Sub Kachelfavoriten()
        Einsatz_mit_Fahrzeugen()
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Dim k = Kachelansicht()
            k.Favorit_speichern("Typ HLF", "W", "Typ like '%HLF%'")
            k.Favoriten_CB.Checked = True
            k.Favoriten_DGV.Rows(0).Selected = True
            Maus(k.Favoriten_DGV, MouseButtons.Left, k.Favoriten_DGV.GetRowDisplayRectangle(0, False), "OnMouseDoubleClick", 2)
            Assert.Equal("Typ HLF", k.TabControl1.SelectedTab.Text)
            Assert.Equal({"Florian 46-1"}, Namen(k))
            Assert.False(k.Favoriten_DGV.Visible)
            k.Favoriten_CB.Checked = True
            k.Favoriten_DGV.Rows(0).Selected = True
            k.umbennen_BTN.PerformClick()
            Assert.Contains("Es können nur dynamische Seiten umbenannt werden", Infos())
            k.Löschen_BTN.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM KachelnFavoriten"))
            Assert.Equal(0, k.Favoriten_DGV.Rows.Count)
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Info = 'Favorit Typ HLF gelöscht'"))
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-17: a new page (named through the input box; a cancelled name writes nothing) takes a
    ''' vehicle dropped from its selection (another page has a tile in the same cell) and keeps its
    ''' tile ID; the tile moves, the saved page shows it again, and it is deleted.
    ''' </summary>
    <Fact>
    Public Sub Dynamische_Kachelseite()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO FahrzeugKacheln (SiteID, Typ, Bezeichnung, x, y) VALUES (9, 'FZ', 'Rotkreuz 83-1', 1, 1)")
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Dim k = Kachelansicht()
            Dim Name As String = ""
            Antwort = Sub(f As Form)
                          f.Controls.OfType(Of TextBox).Single().Text = Name
                          CType(f.AcceptButton, Button).PerformClick()
                      End Sub
            k.BTN_Neu.Checked = True
            k.neue_dynamische_Seite_BTN.PerformClick()
            Assert.Contains("Abbruch gedrückt", Infos())
            Name = "Lage Nord"
            k.neue_dynamische_Seite_BTN.PerformClick()
            Assert.Equal("10", Wert("SELECT Daten FROM KachelnFavoriten WHERE Typ = 'P' AND Bezeichnung = 'Lage Nord'"))
            Dim p As Fahrzeugpanel = k.TabControl1.SelectedTab.Controls.OfType(Of Fahrzeugpanel).Single()
            p.Bearbeiten_CB.Checked = True
            Assert.True(p.PNL_FZ_ADD.Visible)
            p.TV_Fahrzeugauswahl.SelectedNode = p.TV_Fahrzeugauswahl.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Musterstadt")
            Assert.Equal({"Florian 46-1", "Florian 62-1"}, p.DGV_Fahrzeugauswahl.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
            p.DGV_Fahrzeugauswahl.Rows(0).Selected = True
            Dim Felder = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(Fahrzeugpanel).GetField("dragtype", Felder).SetValue(p, GetType(Fahrzeugpanel_Fahrzeug))
            Dim Ablegen = Sub(Gezogen As Fahrzeugpanel_Fahrzeug, Spalte As Integer)
                              Dim Breite As Integer = GetType(Fahrzeugpanel).GetField("PNL_Breite", Felder).GetValue(p)
                              Dim Ziel As Point = p.Fahrzeug_PNL.PointToScreen(New Point(5 + (Spalte - 1) * (Breite + 5) + Gezogen.Width \ 2, 5 + Gezogen.Height \ 2))
                              GetType(Fahrzeugpanel).GetMethod("Panel1_DragDrop", Felder).Invoke(p, {p.Fahrzeug_PNL, New DragEventArgs(New DataObject(Gezogen), 0, Ziel.X, Ziel.Y, DragDropEffects.Move, DragDropEffects.Move)})
                          End Sub
            Dim Neu As New Fahrzeugpanel_Fahrzeug With {.Tag = "NEW", .Funkrufname = "Florian 46-1", .Typ = "HLF 20"}
            Ablegen(Neu, 1)
            Dim ID = Wert("SELECT ID FROM FahrzeugKacheln WHERE SiteID = 10 AND Typ = 'FZ' AND Bezeichnung = 'Florian 46-1' AND x = 1 AND y = 1")
            Assert.Equal(ID.ToString(), Neu.Tag.ToString())
            Ablegen(Neu, 2)
            Assert.Equal(2L, Wert("SELECT x FROM FahrzeugKacheln WHERE ID = " & ID.ToString()))
            k.Favoriten_CB.Checked = True
            k.Favoriten_DGV.Rows(0).Selected = True
            Maus(k.Favoriten_DGV, MouseButtons.Left, k.Favoriten_DGV.GetRowDisplayRectangle(0, False), "OnMouseDoubleClick", 2)
            Dim Kachel = Kacheln(k).Single()
            Assert.Equal({"Florian 46-1", "HLF 20", "2", ID.ToString()}, {Kachel.Funkrufname, Kachel.Typ, Kachel.Status, Kachel.Tag.ToString()})
            p = k.TabControl1.SelectedTab.Controls.OfType(Of Fahrzeugpanel).Single()
            p.EDIT_Strip.Tag = Kachel
            p.LBLLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM FahrzeugKacheln WHERE ID = " & ID.ToString()))
            Assert.Empty(Kacheln(k))
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-18, RES-20: containers and trailers from the main menu: added (an empty name and a
    ''' second one of the same name refused), renamed, deleted; a double click loads a container
    ''' onto a roll-off carrier and takes it off again, and hitches a trailer to a towing vehicle,
    ''' each with its log row.
    ''' </summary>
    <Fact>
    Public Sub Abrollbehälter_und_Anhänger()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE Funkruf SET Trägerfahrzeug = -1 WHERE Funkruf = 'Florian 46-1'")
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Hauptfenster.AbrollbehälterToolStripMenuItem.PerformClick()
            Dim a As AB = Application.OpenForms.OfType(Of AB).Single()
            Dim Laden As Action(Of WLF) = Nothing
            Dim Gemeldet As New List(Of String)
            Antwort = Sub(f As Form)
                          If TypeOf f Is WLF Then
                              Laden(f)
                          Else
                              Gemeldet.Add(CType(f, Info_Dialog).Info_LBL.Text)
                              f.Close()
                          End If
                      End Sub
            Dim Neu = Sub(Name As String)
                          a.NeuToolStripMenuItem.PerformClick()
                          a.Bezeichnung_txt.Text = Name
                          a.Standort_CB.Text = "Wache Nord"
                          a.variabel.PerformClick()
                      End Sub
            Neu("")
            Assert.Equal({"Namen eintragen"}, Gemeldet)
            Neu("AB-Atemschutz")
            Neu("Anhänger Boot")
            Neu("Anhänger Boot")
            Assert.Contains("Abrollbehälter bereits Vorhanden", Infos())
            Neu("Anhänger Licht")
            Assert.Equal({3L, 3L}, {Wert("SELECT COUNT(*) FROM AB"), Wert("SELECT COUNT(*) FROM [1_AB]")})
            Dim Zeile_AB = Function(Name As String) a.Abrollbehälter_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString() = Name)
            Zeile_AB("Anhänger Licht").Selected = True
            a.ÄndernToolStripMenuItem.PerformClick()
            a.Bezeichnung_txt.Text = "Anhänger Lichtmast"
            a.variabel.PerformClick()
            Assert.Equal("Wache Nord", Wert("SELECT Home FROM [1_AB] WHERE AB = 'Anhänger Lichtmast'"))
            Zeile_AB("Anhänger Lichtmast").Selected = True
            a.LöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM AB WHERE AB LIKE 'Anhänger L%'") + Wert("SELECT COUNT(*) FROM [1_AB] WHERE AB LIKE 'Anhänger L%'"))
            Dim Doppelklick = Sub(Name As String)
                                  Zeile_AB(Name).Selected = True
                                  Maus(a.Abrollbehälter_DGV, MouseButtons.Left, a.Abrollbehälter_DGV.GetRowDisplayRectangle(Zeile_AB(Name).Index, False), "OnMouseDoubleClick", 2)
                              End Sub
            Laden = Sub(w As WLF)
                        w.FZCB.SelectedItem = "Florian 62-1 | WLF"
                        Assert.Equal("Aufsatteln", w.varriableBTN.Text)
                        w.standorttxt.Text = "Einsatzstelle"
                        w.varriableBTN.PerformClick()
                    End Sub
            Doppelklick("AB-Atemschutz")
            Assert.Equal({"Florian 62-1 | WLF", "Einsatzstelle"}, {Wert("SELECT WLF FROM [1_AB] WHERE AB = 'AB-Atemschutz'"), Wert("SELECT Standort FROM [1_AB] WHERE AB = 'AB-Atemschutz'")})
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 62-1 hat AB-Atemschutz aufgesattelt'"))
            Laden = Sub(w As WLF)
                        Assert.Equal("Absatteln", w.varriableBTN.Text)
                        w.standorttxt.Text = "Wache Nord"
                        w.varriableBTN.PerformClick()
                    End Sub
            Doppelklick("AB-Atemschutz")
            Assert.Equal("", Wert("SELECT WLF FROM [1_AB] WHERE AB = 'AB-Atemschutz'"))
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 62-1 hat AB-Atemschutz abgesattelt'"))
            Laden = Sub(w As WLF)
                        Assert.Equal({"Florian 46-1 | HLF 20"}, w.FZCB.Items.Cast(Of String))
                        w.FZCB.SelectedIndex = 0
                        Assert.Equal("Anhängen", w.varriableBTN.Text)
                        w.varriableBTN.PerformClick()
                    End Sub
            Doppelklick("Anhänger Boot")
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 46-1 hat Anhänger Boot angehängt'"))
            Assert.Equal("Florian 46-1 | HLF 20", Zeile_AB("Anhänger Boot").Cells(2).Value)
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-19: deleting all containers asks for the Konfigurator's password; a wrong one deletes nothing.</summary>
    <Fact>
    Public Sub Alle_Abrollbehälter_löschen()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO AB (AB, Home) VALUES ('AB-Mulde', 'Wache')")
        Wert("INSERT INTO [1_AB] (AB, Home) VALUES ('AB-Mulde', 'Wache')")
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.Konfigurator = True
        Try
            Programm.Forms.AB.Show()
            Dim Kennwort As String = "falsch"
            Antwort = Sub(f As Form)
                          Dim k As Anmelden = f
                          k.Kennwort_TXT.Text = Kennwort
                          k.OK_BTN.PerformClick()
                          If k.Visible Then k.Abbrechen_BTN.PerformClick()
                      End Sub
            Programm.Forms.AB.AlleLöschenToolStripMenuItem.PerformClick()
            Assert.Contains("Das Löschen aller  Abrollbehälter / Anhänge ist nicht möglich !", Infos())
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_AB]"))
            Kennwort = "Konfigurator"
            Programm.Forms.AB.AlleLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM AB") + Wert("SELECT COUNT(*) FROM [1_AB]"))
            Assert.Equal(0, Programm.Forms.AB.Abrollbehälter_DGV.Rows.Count)
        Finally
            Hauptfenster.Konfigurator = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub
End Class
