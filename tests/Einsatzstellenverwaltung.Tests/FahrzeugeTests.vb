Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.ApplicationServices
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Vehicles, vehicle tiles, containers, breathing apparatus, dog teams and divers (RES-01…RES-60).</summary>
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
        ' The dispatcher chosen at the program's start (Dispowechsel).
        Funkruf.Dispo_Kürzel = "ext"
    End Sub

    Private Function Übersicht() As Fahrzeugübersicht
        Return Modul(New Fahrzeugübersicht, 1000, 700)
    End Function

    ''' <summary>A mouse button released over the middle of an area of the control.</summary>
    Private Shared Sub Maus(c As Control, Knopf As MouseButtons, Fläche As Rectangle, Optional Ereignis As String = "OnMouseUp", Optional Klicks As Integer = 1)
        Auslösen(c, Ereignis, New MouseEventArgs(Knopf, Klicks, Fläche.X + Fläche.Width \ 2, Fläche.Y + Fläche.Height \ 2, 0))
    End Sub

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

    ''' <summary>RES-01: a refresh line updates the vehicle's own row, also where a longer call sign beginning with it stands above it.</summary>
    <Fact>
    Public Sub Fahrzeug_aktualisieren_trifft_die_eigene_Zeile()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt, Status) VALUES ('Florian 46-11', 'MTW', 'Musterstadt', '2')")
        Dim ü = Übersicht()
        ' The call sign column clicked once more: descending, Florian 46-11 above Florian 46-1.
        Auslösen(ü.LV_Fahrzeugliste, "OnColumnClick", New ColumnClickEventArgs(0))
        Wert("UPDATE [1_Fahrzeuge] SET Status = '3' WHERE Funkruf = 'Florian 46-1'")
        Programm.Forms.Funkruf.DB_Update_Senden("Fahrzeug$Florian 46-1;")
        Assert.Equal({"HLF 20", "3"}, {Zeile(ü, "Florian 46-1").SubItems(1).Text, Zeile(ü, "Florian 46-1").SubItems(5).Text})
        Assert.Equal({"MTW", "2"}, {Zeile(ü, "Florian 46-11").SubItems(1).Text, Zeile(ü, "Florian 46-11").SubItems(5).Text})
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
        Assert.Contains("Kein passendes Fahrzeug gefunden", Hinweise())
        Assert.Equal(3, ü.LV_Fahrzeugliste.Items.Count)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' Letters and then Enter typed into a control as Mono's message loop (Application.RunLoop)
    ''' hands on the X server's key presses: each key's down, character and up message first to
    ''' PreProcessControlMessage (PreviewKeyDown), then to the control's WndProc.
    ''' </summary>
    Private Shared Sub Tippen(c As Control, Text As String)
        Dim WndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        c.Focus()
        For Each Zeichen In Text & vbCr
            ' WM_KEYDOWN and WM_KEYUP carry the key (a letter's is the capital), WM_CHAR the character.
            For Each Art In {&H100, &H102, &H101}
                Dim m As Message = Message.Create(c.Handle, Art, New IntPtr(AscW(If(Art = &H102, Zeichen, Char.ToUpper(Zeichen)))), IntPtr.Zero)
                If c.PreProcessControlMessage(m) <> PreProcessControlState.MessageProcessed Then WndProc.Invoke(c, {m})
            Next
        Next
    End Sub

    ''' <summary>
    ''' RES-01: "R" typed into the type filter (auto-complete from its list) and Enter
    ''' search, although Mono's ComboBox hands the keys of a text with matches to its auto-complete.
    ''' </summary>
    <Fact>
    Public Sub Enter_in_einer_Auswahl_mit_AutoComplete_sucht()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt) VALUES ('RTW 1', 'RTW', 'Musterstadt'), ('RTW 2', 'RTW', 'Musterstadt'), ('LF 10', 'LF', 'Beispielheim')")
        Dim ü = Übersicht()
        Tippen(ü.typ_CB, "R")
        Assert.Equal("RTW", ü.typ_CB.Text)
        Assert.Equal({"RTW 1", "RTW 2"}, ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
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

    ''' <summary>The start as My.Application runs it: OnInitialize first, which turns visual styles on.</summary>
    Private Shared Sub Wie_beim_Start()
        GetType(WindowsFormsApplicationBase).GetMethod("OnInitialize", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Programm.Application, {New ReadOnlyCollection(Of String)({})})
    End Sub

    ''' <summary>
    ''' RES-04: after the program's start as My.Application runs it (OnInitialize first) the
    ''' vehicle list grouped by type shows each group under its header (Mono lays out and draws
    ''' ListView groups only with visual styles on): the second group's vehicle sits below a
    ''' header, not right under the first group's.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeuggruppen_mit_Überschrift()
        Wie_beim_Start()
        XML_Verarbeitung.XML_prüfen(Nothing)
        Verbinden()
        Call New Datenbank().DB_Update()
        For Each z In {"'Florian 46-1','HLF 20'", "'Rotkreuz 83-1','RTW'"}
            Wert("INSERT INTO Funkruf (Funkruf, Typ, Stadt, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES (" & z & ",'Musterstadt','2','Wache',0,0)")
        Next
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim ü = Übersicht()
        ü.CB_Gruppierung.Text = "Typ"
        ü.BTN_Gruppieren.PerformClick()
        Dim Erste As Rectangle = Zeile(ü, "Florian 46-1").Bounds
        Dim Zweite As Rectangle = Zeile(ü, "Rotkreuz 83-1").Bounds
        Assert.True(Zweite.Top > Erste.Bottom, "keine Gruppenüberschrift: " & Erste.ToString() & " " & Zweite.ToString())
    End Sub

    ''' <summary>
    ''' RES-04: grouping again while the rows are in groups (Typ, then Stadt, Wehr / OV
    ''' and Typ again) puts every vehicle under the header of its own value; Mono's Groups.Clear
    ''' left the rows in the removed groups, and the next grouping threw IndexOutOfRange.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeuge_mehrmals_umgruppieren()
        Wie_beim_Start()
        Einsatz_mit_Fahrzeugen()
        ' Five vehicles in three towns and types; with the fixture's three the fault does not show.
        For Each z In {"'Rotkreuz 83-2','RTW','Anderdorf','West'", "'Florian 10-1','HLF 20','Anderdorf','West'"}
            Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt, Ortswehr, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES (" & z & ",'2','Wache',0,0)")
        Next
        Dim ü = Übersicht()
        For Each Gruppierung In {"Typ", "Stadt", "Wehr / OV", "Typ"}
            ü.CB_Gruppierung.Text = Gruppierung
            ü.BTN_Gruppieren.PerformClick()
            Dim Spalte As Integer = ü.get_spalte()
            For Each Reihe As ListViewItem In ü.LV_Fahrzeugliste.Items
                Assert.Equal(Reihe.SubItems(Spalte).Text, Reihe.Group.Header)
            Next
        Next
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-06 (list): the status worker writes status, location, the status log and the radio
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
        Assert.True(Warten(Function() Zeile(ü, "Florian 62-1").SubItems(5).Text = "4" And Zeile(ü, "Rotkreuz 83-1").SubItems(5).Text = "4"))
        Assert.Equal("EST 0", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Rotkreuz 83-1'"))
        Assert.Equal("Florian 62-1,Rotkreuz 83-1", String.Join(",", CStr(Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 0")).Split(","c).OrderBy(Function(f) f)))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Status] WHERE Status = '4'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Rotkreuz 83-1 sendet Status 4' AND Typ = 'Status'"))
        Assert.Equal({"WLF"}, Fenster.Select(Function(f) f.GetType().Name))
        ü.LV_Fahrzeugliste.SelectedItems.Clear()
        Zeile(ü, "Florian 46-1").Selected = True
        ü.Status0TSMI.PerformClick()
        Assert.True(Warten(Function() Zeile(ü, "Florian 46-1").SubItems(5).Text = "0"))
        Dim Notruf As Notruf = Application.OpenForms.OfType(Of Notruf).Single()
        Assert.False(Notruf.InvokeRequired)
        Assert.Equal("Florian 46-1", Notruf.Meldungvontxt.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-06 (list): status 1 takes the vehicle out of the main incident's list as a whole entry; a vehicle whose name contains it stays listed.</summary>
    <Fact>
    Public Sub Status_1_lässt_ähnliche_Namen_im_Einsatz()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Einsatz] SET Fahrzeuge = 'Florian 46-11,Florian 46-1' WHERE ENR = 0")
        Dim ü = Übersicht()
        Zeile(ü, "Florian 46-1").Selected = True
        ü.Status1TSMI.PerformClick()
        Assert.True(Warten(Function() Zeile(ü, "Florian 46-1").SubItems(5).Text = "1"))
        Assert.Equal("Florian 46-11", Wert("SELECT Fahrzeuge FROM [1_Einsatz] WHERE ENR = 0"))
    End Sub

    ''' <summary>RES-06 (list): in one status change of several vehicles, each status row carries that vehicle's own incident, none where it has none.</summary>
    <Fact>
    Public Sub Status_mehrerer_Fahrzeuge_mit_eigenem_Einsatz()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Einsatz] SET Fahrzeuge = 'Florian 46-1' WHERE ENR = 0")
        Dim ü = Übersicht()
        Zeile(ü, "Florian 46-1").Selected = True
        Zeile(ü, "Rotkreuz 83-1").Selected = True
        ü.Status6TSMI.PerformClick()
        Assert.True(Warten(Function() Zeile(ü, "Florian 46-1").SubItems(5).Text = "6" And Zeile(ü, "Rotkreuz 83-1").SubItems(5).Text = "6"))
        Assert.Equal("0", Wert("SELECT ENR FROM [1_Status] WHERE Funkrufname = 'Florian 46-1'"))
        Assert.Equal("", Wert("SELECT ENR FROM [1_Status] WHERE Funkrufname = 'Rotkreuz 83-1'"))
    End Sub

    ''' <summary>RES-06: in one status change, a manually set vehicle after an FMS vehicle is logged with the change's dispatcher, not filtered and logged as an FMS report.</summary>
    <Fact>
    Public Sub Status_nach_einem_FMS_Fahrzeug_mit_dem_Disponenten()
        Einsatz_mit_Fahrzeugen()
        Dim Statuswechsel As New Status_ändern_Neu With {._Con = Funkruf.con_text, .Disponent = Funkruf.Dispo_Kürzel, .Einsatznummer = Variable.Einsatz_aktuell}
        Statuswechsel.items.Add(New Status_ändern_Neu.cls_Fahrzeuge With {.Funkrufname = "Florian 46-1", .Status = "6", .FMS = True})
        Statuswechsel.items.Add(New Status_ändern_Neu.cls_Fahrzeuge With {.Funkrufname = "Florian 62-1", .Status = "6", .FMS = False})
        Statuswechsel.status_ändern()
        Assert.Equal({"FMS", "ext"}, {Wert("SELECT Disponent FROM [1] WHERE Meldung = 'Florian 46-1 sendet Status 6'"), Wert("SELECT Disponent FROM [1] WHERE Meldung = 'Florian 62-1 sendet Status 6'")})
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
        Assert.Contains("Standort eintragen", Hinweise())
        ü.StandortändernTSTB.Text = "Marktplatz"
        Taste(ü.StandortändernTSTB, Keys.Enter)
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Fahrzeuge] WHERE Standort = 'Marktplatz'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Florian 62-1 sendet Standort Marktplatz' AND Typ = 'Standort'"))
        Assert.Equal("Marktplatz", Zeile(ü, "Florian 62-1").SubItems(7).Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' Enter in the menu's box with the mouse over the box, as Mono hands it on: the open menu takes
    ''' the key first (PreProcessControlMessage, Application's keyboard capture), clicks the box item
    ''' and closes; no KeyDown comes, only the KeyUp reaches the box.
    ''' </summary>
    Private Shared Sub Enter_im_Feld(Menü As ContextMenuStrip, Standort As ToolStripMenuItem, Feld As ToolStripTextBox, Text As String)
        Menü.Show(Point.Empty)
        Standort.ShowDropDown()
        Feld.Text = Text
        Feld.Select()
        Dim Taste As Message = Message.Create(Standort.DropDown.Handle, &H100, New IntPtr(Keys.Return), IntPtr.Zero)
        Assert.Equal(PreProcessControlState.MessageProcessed, Standort.DropDown.PreProcessControlMessage(Taste))
        Assert.False(Menü.Visible)
        Auslösen(Feld, "OnKeyUp", New KeyEventArgs(Keys.Return))
        ' Mono disposes a menu item without its drop-down and the box in it: left to the finalizer at
        ' the end of the run, after the box's own font, the box's layout fails in GDI+ and ends the process.
        Standort.DropDown.Dispose()
    End Sub

    ''' <summary>RES-07, INC-10: Enter in the location box of the vehicle menu (vehicle list, incident overview) stores the location.</summary>
    <Fact>
    Public Sub Standort_mit_Enter_im_Fahrzeugmenü()
        Einsatz_mit_Fahrzeugen()
        ' Both lists sort by call sign: this vehicle comes first in each.
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, BOS, Status, Stadt) VALUES ('Florian 1/44-1', 'LF', 'Feuerwehr', '2', 'Musterstadt')")
        Dim ü = Übersicht()
        ü.LV_Fahrzeugliste.Items(0).Selected = True
        Enter_im_Feld(ü.FahrzeugStrip, ü.StandortToolStripMenuItem, ü.StandortändernTSTB, "Bahnhof")
        Assert.Equal("Bahnhof", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
        Assert.Equal("Bahnhof", ü.LV_Fahrzeugliste.Items(0).SubItems(7).Text)
        Dim Ü2 = Modul(New Einsatzübersicht)
        Ü2.DGV_Fahrzeuge.Rows(0).Selected = True
        Enter_im_Feld(Ü2.Einsatz_FahrzeugStrip, Ü2.Einsatz_StandortTSMI, Ü2.Einsatz_StandortändernTSTB, "Nordtor")
        Assert.Equal("Nordtor", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 1/44-1'"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Standort'"))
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
        Assert.True(Warten(Function() HLF.SubItems(5).Text = "6"))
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
        Assert.Contains("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Hinweise())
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
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Assert.Equal(Color.Red, ü.typ_CB.BackColor)
        Ausfüllen()
        Assert.Equal(Color.Gold, ü.typ_CB.BackColor)
        ü.Trägerfahrzeug_CB.Checked = True
        ü.Alarmadressen_LV.Items(1).Checked = True
        Taste(ü.Kennzeichen_txt, Keys.Enter)
        Assert.Contains("Fahrzeug erfolgreich angelegt", Hinweise())
        Assert.Equal("$2", Wert("SELECT Alarmadresse FROM Funkruf WHERE Funkruf = 'Heros 52-1'"))
        Assert.Equal({"GKW", "2", "Wache", "-1"}, {Wert("SELECT Typ FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Status FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'"), Wert("SELECT Trägerfahrzeug FROM [1_Fahrzeuge] WHERE Funkruf = 'Heros 52-1'").ToString()})
        Assert.Equal(4, ü.LV_Fahrzeugliste.Items.Count)
        Ausfüllen()
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Contains("Funkrufname bereits vorhanden", Hinweise())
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
    ''' RES-12/13: after a vehicle with FMS code and evaluation "ja" was shown, Neu starts with empty
    ''' FMS fields, and a vehicle without evaluation shows and stores its own (none) on Ändern.
    ''' </summary>
    <Fact>
    Public Sub Fahrzeug_FMS_bei_Neu_und_Ändern()
        Vorbereiten()
        Wert("INSERT INTO Funkruf (Funkruf, Typ, Stadt, Ortswehr, BOS, FMSKennung, FMSAuswertung, Status, Standort, Trägerfahrzeug, TrägerfahrzeugAnhänger) VALUES " &
             "('Florian 1','HLF','Musterstadt','Mitte','Feuerwehr','61234567','ja','2','Wache',0,0), ('Florian 3','TLF','Musterstadt','Süd','Feuerwehr','','','2','Wache',0,0)")
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim ü = Übersicht()
        Dim Wählen = Sub(Name As String)
                         For Each i As ListViewItem In ü.LV_Fahrzeugliste.Items
                             i.Selected = i.Text = Name
                         Next
                         Klicken(ü.LV_Fahrzeugliste, ü.LV_Fahrzeugliste.SelectedItems(0).Bounds)
                     End Sub
        Wählen("Florian 1")
        ü.NeuToolStripMenuItem.PerformClick()
        ü.Organisationlist_CB.SelectedItem = "Feuerwehr"
        ü.Funkruf_CB.Text = "Florian 2"
        ü.typ_CB.Text = "LF"
        ü.stadt_CB.Text = "Musterstadt"
        ü.ortswehr_CB.Text = "Nord"
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Wählen("Florian 1")
        Wählen("Florian 3")
        ü.ÄndernToolStripMenuItem.PerformClick()
        ü.Fahrzeug_variabel_BTN.PerformClick()
        Assert.Equal("Florian 2 /|Florian 3 /", Wert("SELECT group_concat(f, '|') FROM (SELECT Funkruf || ' ' || FMSKennung || '/' || FMSAuswertung AS f FROM Funkruf WHERE Funkruf <> 'Florian 1' ORDER BY Funkruf)"))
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
            Assert.True(Warten(Function() ü.LV_Fahrzeugliste.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(5).Text = "2")))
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
            Assert.Contains("Keine Fahrzeuge vorhanden", Hinweise())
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
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Zeile_eingeben("Florian 46-1", "HLF 20", False)
        Assert.Contains("Fahrzeug in Datenbank bereits vorhanden", Hinweise())
        Zeile_eingeben("Florian 23-1", "TLF", False)
        Zeile_eingeben("Florian 24-1", "MTW", True)
        Assert.Equal("2", b.Fahrzeuge_Zahl_LBL.Text)
        b.BTN_Übernehmen.PerformClick()
        Assert.Contains("2 Fahrzeuge erfolgreich gespeichert", Hinweise())
        Assert.Equal(4L, Wert("SELECT COUNT(*) FROM Funkruf"))
        Assert.Equal("Wache", Wert("SELECT Standort FROM [1_Fahrzeuge] WHERE Funkruf = 'Florian 24-1'"))
        Assert.Equal(5, ü.LV_Fahrzeugliste.Items.Count)
        Assert.Empty(Ausnahmen)
    End Sub

    Private Function Kachelansicht() As Fahrzeugpanel_Tabcontrol
        Return Modul(New Fahrzeugpanel_Tabcontrol, 1000, 700)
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
        Assert.Contains("Eingaben überprüfen", Hinweise())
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
        Dim Dialog As Form = Dialog_bei(AddressOf p.BesatzungToolStripMenuItem.PerformClick)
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
            Assert.Contains("Es können nur dynamische Seiten umbenannt werden", Hinweise())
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
            Antwort = Eingeben("")
            k.BTN_Neu.Checked = True
            k.neue_dynamische_Seite_BTN.PerformClick()
            Assert.Contains("Abbruch gedrückt", Hinweise())
            Antwort = Eingeben("Lage Nord")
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
                              GetType(Fahrzeugpanel).GetMethod("Fahrzeug_PNL_DragDrop", Felder).Invoke(p, {p.Fahrzeug_PNL, New DragEventArgs(New DataObject(Gezogen), 0, Ziel.X, Ziel.Y, DragDropEffects.Move, DragDropEffects.Move)})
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
            Assert.Contains("Abrollbehälter bereits Vorhanden", Hinweise())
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
            Antwort = Anmeldung("falsch")
            Programm.Forms.AB.AlleLöschenToolStripMenuItem.PerformClick()
            Assert.Contains("Das Löschen aller  Abrollbehälter / Anhänge ist nicht möglich !", Hinweise())
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_AB]"))
            Antwort = Anmeldung("Konfigurator")
            Programm.Forms.AB.AlleLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM AB") + Wert("SELECT COUNT(*) FROM [1_AB]"))
            Assert.Equal(0, Programm.Forms.AB.Abrollbehälter_DGV.Rows.Count)
        Finally
            Hauptfenster.Konfigurator = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    Private Function Atemschutz() As Atemschutzüberwachung
        Return Modul(New Atemschutzüberwachung)
    End Function

    ''' <summary>The overview with team Nord (Angriffstrupp) entered and finished, then right-clicked, which attaches its menu.</summary>
    Private Function Beendeter_Trupp_Nord() As Atemschutzüberwachung
        Dim a = Atemschutz()
        Trupp_anlegen(a, "Team Nord", "Angriffstrupp")
        Trupp_öffnen(a, "Team Nord")
        a.Einsatzende_RB.Checked = True
        a.TF_Ende_Txt.Text = "60"
        a.TM1_Ende_Txt.Text = "50"
        a.speichern_BTN.PerformClick()
        Trupp_öffnen(a, "Team Nord", MouseButtons.Right)
        Return a
    End Function

    ''' <summary>A new team as the dispatcher enters it: Neu, incident, vehicle, names, pressures, stage, save.</summary>
    Private Shared Sub Trupp_anlegen(a As Atemschutzüberwachung, Teamname As String, Trupp As String)
        a.Neu_BTN.PerformClick()
        a.Einsatz_CB.SelectedIndex = 0
        a.Funkruftxt.Text = "Florian 46-1"
        a.Trupp_txt.Text = Trupp
        a.Teamname_TXT.Text = Teamname
        a.einsatzziel_TXT.Text = "1. OG"
        a.Name_TF_CB.Text = "Meier"
        a.Name_TM1_CB.Text = "Schulz"
        a.Bar_CB.SelectedItem = "300"
        a.TF_Anfang_TXT.Text = "300"
        a.TM1_Anfang_TXT.Text = "290"
        a.In_Bereitstellung_RB.Checked = True
        a.speichern_BTN.PerformClick()
    End Sub

    Private Shared Function Trupp_öffnen(a As Atemschutzüberwachung, Teamname As String, Optional Knopf As MouseButtons = MouseButtons.Left) As ListViewItem
        Dim t = a.AGT_Übersicht_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text.StartsWith(Teamname))
        a.AGT_Übersicht_LV.SelectedItems.Clear()
        t.Selected = True
        t.Focused = True
        Maus(a.AGT_Übersicht_LV, Knopf, t.Bounds)
        Return t
    End Function

    ''' <summary>
    ''' RES-21, RES-22, RES-23, RES-24: a new team is refused while fields are missing, then saved
    ''' with its first log row and lock; the overview groups and colours it and counts it; opened
    ''' again it moves to "Anfang" with one more log row, and a save without a new stage writes none.
    ''' </summary>
    <Fact>
    Public Sub Atemschutztrupp_anlegen_und_fortschreiben()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Fahrzeuge] SET Status = '4' WHERE Funkruf = 'Florian 46-1'")
        Wert("INSERT INTO Helfer (Name, Funktion) VALUES ('Meier', 'AGT'), ('Schulz', 'AGT')")
        Dim a = Atemschutz()
        a.Neu_BTN.PerformClick()
        Assert.Equal({"Florian 46-1"}, a.Funkruftxt.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Assert.Equal({"Meier", "Schulz"}, a.Name_TF_CB.Items.Cast(Of String))
        a.speichern_BTN.PerformClick()
        Assert.Contains("Bitte Eingaben überprüfen!", Hinweise())
        Assert.Equal(Color.Red, a.Teamname_TXT.BackColor)
        Trupp_anlegen(a, "Team Nord", "Angriffstrupp")
        Assert.Equal({"Bereitstellung", "290", "0"}, {Wert("SELECT Richtung FROM [1_Atemschutz]"), Wert("SELECT niedrigsterWert FROM [1_Atemschutz]"), Wert("SELECT Einsatz FROM [1_Atemschutz]").ToString()})
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Atemschutzüberwachung' AND Meldung = 'Atemschutztrupp  Angriffstrupp Team Nord Bereitstellung' AND Verweis = 'Atemschutzüberwachung0'"))
        Dim t = a.AGT_Übersicht_LV.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({"Bereitstellung", "Team Nord  ( Angriffstrupp )", "0"}, {t.Group.Header, t.SubItems(1).Text, t.SubItems(5).Text})
        Assert.Equal(Color.Green, t.SubItems(3).BackColor)
        Assert.Equal({"1", "1", "1"}, {a.gesamt_LBL.Text, a.Angriffstrupp_LBL.Text, a.Bereitstellung_LBL.Text})
        Trupp_öffnen(a, "Team Nord")
        Assert.Equal({"Team Nord", "Meier", "300"}, {a.Teamname_TXT.Text, a.Name_TF_CB.Text, a.TF_Anfang_TXT.Text})
        Assert.True(a.In_Bereitstellung_RB.Checked)
        Assert.NotEqual(0L, Wert("SELECT Status FROM [1_gesperrt] WHERE ID = 'Atemschutzüberwachung0'"))
        a.Anfang_RB.Checked = True
        a.TF_Anfang_TXT.Text = "280"
        a.speichern_BTN.PerformClick()
        Assert.Equal({"Anfang", "280"}, {Wert("SELECT Richtung FROM [1_Atemschutz]"), Wert("SELECT niedrigsterWert FROM [1_Atemschutz]")})
        Assert.NotEqual("", Wert("SELECT AnfangZeit FROM [1_Atemschutz]"))
        Trupp_öffnen(a, "Team Nord")
        a.speichern_BTN.PerformClick()
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Atemschutzüberwachung'"))
        Assert.Equal("Anfang", a.AGT_Übersicht_LV.Items(0).Group.Header)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-27, RES-28, RES-33, RES-31, RES-32: an emergency needs a selected team, then marks it,
    ''' logs it and, once the open team is saved, shows the alarm; the acknowledgement clears it; a radio-log reference selects the
    ''' team; the reminder opens for the team's lock; the clock shows the time since "Anfang".
    ''' </summary>
    <Fact>
    Public Sub Atemschutznotfall_Verweis_Wecker_Uhr()
        Einsatz_mit_Fahrzeugen()
        Dim a = Atemschutz()
        Trupp_anlegen(a, "Team Nord", "Angriffstrupp")
        Trupp_anlegen(a, "Team Süd", "Sicherungstrupp")
        a.Atemschutz_notfall_BTN.Enabled = True
        a.Atemschutz_notfall_BTN.PerformClick()
        Assert.Contains("Erst Atemschutztrupp auswählen!", Hinweise())
        Trupp_öffnen(a, "Team Nord")
        a.Atemschutz_notfall_BTN.PerformClick()
        Assert.NotEqual(0L, Wert("SELECT Atemschutznotfall FROM [1_Atemschutz] WHERE Teamname = 'Team Nord'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Atemschutztrupp Angriffstrupp Team Nord meldet Atemschutznotfall'"))
        ' The overview of the open team reloads once it is saved.
        a.speichern_BTN.PerformClick()
        Assert.StartsWith("Atemschutznotfall ", Wert("SELECT Bemerkung FROM [1_Atemschutz] WHERE Teamname = 'Team Nord'"))
        Dim Nord = a.AGT_Übersicht_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text.StartsWith("Team Nord"))
        Assert.Equal(Color.Red, Nord.SubItems(1).BackColor)
        Assert.Equal("! Atemschutznotfall !", Programm.Forms.Funkruf.Infofeld.Text)
        Trupp_öffnen(a, "Team Nord", MouseButtons.Right)
        Assert.Same(a.AGT_Strip, a.AGT_Übersicht_LV.ContextMenuStrip)
        a.AtemschnotfallToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT Atemschutznotfall FROM [1_Atemschutz] WHERE Teamname = 'Team Nord'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Atemschutznotfall von Angriffstrupp Team Nord quittiert'"))
        a.AGT_Übersicht_LV.SelectedItems.Clear()
        Programm.Forms.Funkruf.set_Verweis_Abfrage("Atemschutzüberwachung1", "1")
        Assert.Equal("Team Süd  ( Sicherungstrupp )", a.AGT_Übersicht_LV.SelectedItems(0).SubItems(1).Text)
        Trupp_öffnen(a, "Team Süd")
        a.Wecker_BTN.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of Wecker_anlegen))
        a.Anfangzeit_TXt.Text = "15.12.2026 10:05"
        a.Ende_Zeit_TXT.Text = "15.12.2026 10:47"
        a.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, {a.Timer1, EventArgs.Empty})
        Assert.Equal("00:42:00", a.Timer_LBL.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-29, RES-30: a finished team serves as template for a new one; a logged-in dispatcher deletes a team with its lock.</summary>
    <Fact>
    Public Sub Atemschutztrupp_Vorlage_und_löschen()
        Einsatz_mit_Fahrzeugen()
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Dim a = Beendeter_Trupp_Nord()
            Assert.True(a.TruppdatenAlsVorlageToolStripMenuItem.Available)
            a.TruppdatenAlsVorlageToolStripMenuItem.PerformClick()
            Assert.Equal({"Team Nord", "Meier", "Schulz", "Florian 46-1", "1"}, {a.Teamname_TXT.Text, a.Name_TF_CB.Text, a.Name_TM1_CB.Text, a.Funkruftxt.Text, a.speichern_BTN.Tag.ToString()})
            a.Trupp_txt.Text = "Wassertrupp"
            a.Bar_CB.Text = "300"
            a.TF_Anfang_TXT.Text = "300"
            a.TM1_Anfang_TXT.Text = "300"
            a.In_Bereitstellung_RB.Checked = True
            a.speichern_BTN.PerformClick()
            Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_Atemschutz] WHERE Teamname = 'Team Nord'"))
            Trupp_öffnen(a, "Team Nord  ( Angriffstrupp")
            Assert.True(a.Löschen_BTN.Enabled)
            a.Löschen_BTN.PerformClick()
            Assert.Equal({"Wassertrupp"}, {Wert("SELECT Trupp FROM [1_Atemschutz]")})
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_gesperrt] WHERE ID = 'Atemschutzüberwachung0'"))
            Assert.Single(a.AGT_Übersicht_LV.Items)
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-21: a right click into the empty part of the overview, after the menu was attached to a
    ''' finished team, leaves the menu closed instead of failing on the empty selection.
    ''' </summary>
    <Fact>
    Public Sub Atemschutzmenü_ohne_gewählten_Trupp()
        Einsatz_mit_Fahrzeugen()
        Dim a = Beendeter_Trupp_Nord()
        ' As Mono gives the right click below the rows: the selection cleared, then WM_CONTEXTMENU.
        a.AGT_Übersicht_LV.SelectedItems.Clear()
        Dim Punkt = a.AGT_Übersicht_LV.PointToScreen(New Point(50, a.AGT_Übersicht_LV.Height - 20))
        Dim m As Message = Message.Create(a.AGT_Übersicht_LV.Handle, &H7B, a.AGT_Übersicht_LV.Handle, New IntPtr(Punkt.Y << 16 Or Punkt.X))
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a.AGT_Übersicht_LV, {m})
        Assert.False(a.AGT_Strip.Visible)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-25, RES-26: with the default printer set, the team sheet and the overview go to the printer (CUPS-PDF) with their data.</summary>
    <Fact>
    Public Sub Atemschutz_drucken()
        Einsatz_mit_Fahrzeugen()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim a = Atemschutz()
        Dim Name As String = "Team " & Date.Now.Ticks Mod 100000000
        Trupp_anlegen(a, Name, "Angriffstrupp")
        Trupp_öffnen(a, Name)
        Dim Blatt As String = Gedruckt(AddressOf a.Atemschutzüberwachung_drucken_BTN.PerformClick, "Atemschutztrupp " & Name)
        Assert.Contains("Truppführer", Blatt)
        Assert.Contains("Name: Meier", Blatt)
        Assert.Contains("Fahrzeug: Florian 46-1", Blatt)
        Dim Übersicht As String = Gedruckt(AddressOf a.ASÜ_Übersicht_drucken_BTN.PerformClick, Name & " ")
        Assert.Contains("Hauptstraße 1", Übersicht)
        Assert.Empty(Ausnahmen)
    End Sub

    Private Function Hunde() As Hundeübersicht
        Return Modul(New Hundeübersicht)
    End Function

    ''' <summary>A new dog team as the dispatcher enters it: Neu, team from the master list (Enter), the rest of the fields, save.</summary>
    Private Shared Sub Hundeteam_anlegen(h As Hundeübersicht, Teamname As String, Status As String)
        h.Neu_BTN.PerformClick()
        h.Teamname_CB.Text = Teamname
        Taste(h.Teamname_CB, Keys.Enter)
        h.Einsatz_CB.SelectedIndex = 0
        h.Kanal_TXt.Text = "DMO 1"
        h.Einsatzhelfer_CB.Text = "Schmidt"
        h.HundeArt_CB.SelectedItem = "Fläche"
        h.Suchzone_TXT.Text = "2A"
        h.Funkruftxt.Text = "Rotkreuz 83-1"
        h.Einsatzstatus_CB.SelectedItem = Status
        h.speichern_BTN.PerformClick()
    End Sub

    ''' <summary>A team (dog or dive team, its name in column 2) selected alone in its list, which opens it.</summary>
    Private Shared Function Team_öffnen(Liste As ListView, Name As String) As ListViewItem
        Dim t = Liste.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = Name)
        Liste.SelectedItems.Clear()
        t.Selected = True
        Return t
    End Function

    ''' <summary>
    ''' RES-34, RES-35, RES-36, RES-37, RES-40, RES-41, RES-42, RES-48: a new dog team takes handler
    ''' and dog from the master list, is refused while fields are missing, then saved with its log
    ''' row and lock and listed in its group; opened again it gets "Suche läuft" with its time and
    ''' a break (an empty one refused), which are stored and come back; a break is removed; the
    ''' clock shows the search time less the breaks.
    ''' </summary>
    <Fact>
    Public Sub Hundeteam_anlegen_und_fortschreiben()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO Hunde (Teamname, Hund, Hundeführer) VALUES ('Staffel Nord', 'Rex', 'Müller')")
        Wert("INSERT INTO Helfer (Name) VALUES ('Müller'), ('Schmidt')")
        Dim h = Hunde()
        h.Neu_BTN.PerformClick()
        Assert.Equal({"Müller", "Schmidt"}, h.Einsatzhelfer_CB.Items.Cast(Of String))
        h.speichern_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Assert.Equal(Color.Red, h.Kanal_TXt.BackColor)
        Hundeteam_anlegen(h, "Staffel Nord", "Bereitstellung")
        Assert.Equal({"Müller", "Rex", "0", "DMO 1"}, {Wert("SELECT Hundeführer FROM [1_Hunde]"), Wert("SELECT Hund FROM [1_Hunde]"), Wert("SELECT ENR FROM [1_Hunde]"), Wert("SELECT Kanal FROM [1_Hunde]")})
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Hunde' AND Meldung = 'Hundeteam  Staffel Nord  meldet sich in Bereitstellung für Suchzone 2A' AND Verweis = 'Hundeübersicht1'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_gesperrt] WHERE ID = 'Hundeübersicht1'"))
        Dim t = h.Hundeübersicht_LV.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({"Bereitstellung", "1", "Staffel Nord", "2A"}, {t.Group.Header, t.SubItems(1).Text, t.SubItems(2).Text, t.SubItems(4).Text})
        Team_öffnen(h.Hundeübersicht_LV, "Staffel Nord")
        Assert.Equal({"Staffel Nord", "Müller", "Rex", "Fläche"}, {h.Teamname_CB.Text, h.Hundeführer_CB.Text, h.Hund_CB.Text, h.HundeArt_CB.Text})
        h.Einsatzstatus_CB.SelectedItem = "Suche läuft"
        Assert.True(h.Läuft_MB.MaskCompleted)
        h.Pause_übernehmen_BTN.PerformClick()
        Assert.Contains("Pausenzeit überprüfen", Hinweise())
        h.Pause_TXT.Text = "15"
        h.Pause_übernehmen_BTN.PerformClick()
        h.Pause_TXT.Text = "10"
        h.Pause_übernehmen_BTN.PerformClick()
        h.speichern_BTN.PerformClick()
        Assert.Equal({"Suche läuft", "15", "10"}, {Wert("SELECT Einsatzstatus FROM [1_Hunde]"), CStr(Wert("SELECT Pausen FROM [1_Hunde]")).Split("$"c)(0).Split("§"c)(1), CStr(Wert("SELECT Pausen FROM [1_Hunde]")).Split("$"c)(1).Split("§"c)(1)})
        Assert.NotEqual("", Wert("SELECT Läuft FROM [1_Hunde]"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Hundeteam  Staffel Nord  meldet Suche in Suchzone 2Aläuft'"))
        Assert.Equal("Suche läuft", h.Hundeübersicht_LV.Items(0).Group.Header)
        Team_öffnen(h.Hundeübersicht_LV, "Staffel Nord")
        Assert.Equal(2, h.Pausenzeit_DGV.Rows.Count)
        h.Läuft_MB.Text = "15.12.2026 10:00"
        h.Sucheabgeschlossen_MB.Text = "15.12.2026 12:30"
        h.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h, {h.Timer1, EventArgs.Empty})
        Assert.Equal("002:05:00", h.Timer_LBL.Text)
        h.Pausenzeit_DGV.Rows(1).Selected = True
        h.Pausenzeit_DGV.CurrentCell = h.Pausenzeit_DGV.Rows(1).Cells(0)
        h.Pause_löschen_BTN.Enabled = True
        h.Pause_löschen_BTN.PerformClick()
        Assert.Equal("15", h.Pausenzeit_DGV.Rows.Cast(Of DataGridViewRow).Single().Cells(1).Value)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-38, RES-39, RES-47, RES-49, RES-46, RES-45: "dog indicates" and "person found" (with the
    ''' details asked for) are logged; a radio-log reference opens the team; the reminder opens for
    ''' it; a finished team serves as template; a logged-in dispatcher deletes a team with its lock.
    ''' </summary>
    <Fact>
    Public Sub Hundeteam_Meldungen_Verweis_Vorlage_löschen()
        Einsatz_mit_Fahrzeugen()
        Wert("INSERT INTO Hunde (Teamname, Hund, Hundeführer) VALUES ('Staffel Nord', 'Rex', 'Müller'), ('Staffel Süd', 'Bella', 'Schmidt')")
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Dim h = Hunde()
            Hundeteam_anlegen(h, "Staffel Nord", "Bereitstellung")
            Hundeteam_anlegen(h, "Staffel Süd", "Ende")
            Team_öffnen(h.Hundeübersicht_LV, "Staffel Nord")
            h.Hund_zeigt_an_BTN.PerformClick()
            Assert.True(h.Hund_zeigt_an_MB.MaskCompleted)
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Hundeteam  Staffel Nord  meldet Hund zeigt an in Suchzone 2A' AND Verweis = 'Hundeübersicht1'"))
            Antwort = Eingeben("Frau Beispiel")
            h.Person_gefunden_BTN.PerformClick()
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Hundeteam  Staffel Nord  meldet Person gefunden Frau Beispiel  in Suchzone 2A'"))
            h.speichern_BTN.PerformClick()
            Assert.Equal("Frau Beispiel", Wert("SELECT Persongefunden FROM [1_Hunde] WHERE ID = 1"))
            Assert.NotEqual("", Wert("SELECT zeigtan FROM [1_Hunde] WHERE ID = 1"))
            Programm.Forms.Funkruf.set_Verweis_Abfrage("Hundeübersicht2", "2")
            Assert.Equal("Staffel Süd", h.Teamname_CB.Text)
            h.Wecker_BTN.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of Wecker_anlegen))
            Dim Süd = Team_öffnen(h.Hundeübersicht_LV, "Staffel Süd")
            Maus(h.Hundeübersicht_LV, MouseButtons.Right, Süd.Bounds)
            Assert.Same(h.Hunde_Strip, h.Hundeübersicht_LV.ContextMenuStrip)
            h.TruppdatenAlsVorlageToolStripMenuItem.PerformClick()
            Assert.Equal({"Staffel Süd", "Schmidt", "Bella", "DMO 1", ""}, {h.Teamname_CB.Text, h.Hundeführer_CB.Text, h.Hund_CB.Text, h.Kanal_TXt.Text, h.Einsatzstatus_CB.Text})
            Assert.True(h.speichern_BTN.Enabled)
            Team_öffnen(h.Hundeübersicht_LV, "Staffel Süd")
            h.Löschen_BTN.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Hunde] WHERE ID = 2") + Wert("SELECT COUNT(*) FROM [1_gesperrt] WHERE ID = 'Hundeübersicht2'"))
            ' The list of this station follows once the open team is cleared.
            h.Felder_leeren_BTN.PerformClick()
            Assert.Equal({"Staffel Nord"}, h.Hundeübersicht_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' RES-43, RES-44: without the default-printer setting a dog team's sheet asks for the printer;
    ''' with it the sheet and the overview go to the printer (CUPS-PDF).
    ''' </summary>
    <Fact>
    Public Sub Hundeteams_drucken()
        Einsatz_mit_Fahrzeugen()
        Dim h = Hunde()
        Dim Name As String = "Rudel " & Date.Now.Ticks Mod 100000000
        Wert("INSERT INTO Hunde (Teamname, Hund, Hundeführer) VALUES ('" & Name & "', 'Rex', 'Müller')")
        Hundeteam_anlegen(h, Name, "Bereitstellung")
        Team_öffnen(h.Hundeübersicht_LV, Name)
        ' Mono's print dialog is a common dialog's form.
        Assert.True(Dialog_bei(AddressOf h.Drucken_BTN.PerformClick)?.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm")
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim Blatt As String = Gedruckt(AddressOf h.Drucken_BTN.PerformClick, "Hundeteam " & Name)
        Assert.Contains("Suchzone: 2A", Blatt)
        Assert.Contains("Kanal: DMO 1", Blatt)
        ' The sheet's title line holds the name too: the overview is known by its column header.
        Dim Übersicht As String = Gedruckt(AddressOf h.Hundelistedrucken_BTN.PerformClick, "Zum Suchgebiet")
        Assert.Matches(Name & " +Bereitstellung", Übersicht)
        Assert.Empty(Ausnahmen)
    End Sub

    Private Function Taucher() As Taucherübersicht
        Return Modul(New Taucherübersicht, 1300, 900)
    End Function

    ''' <summary>A new dive team as the dispatcher enters it: Neu, incident, vehicle, channel, names, cylinder, status, save.</summary>
    Private Shared Sub Tauchtrupp_anlegen(t As Taucherübersicht, Truppname As String, Status As String)
        t.Neu_BTN.PerformClick()
        t.Einsatz_CB.SelectedIndex = 0
        t.Funkruf_CB.Text = "Florian 46-1"
        t.Sicherrungsboot_CB.Text = "Wasserwacht 1"
        t.Kanal_Txt.Text = "DMO 2"
        t.Teamname_TXT.Text = Truppname
        t.Taucheinsatzführer_CB.Text = "Führer"
        t.Einsatztaucher1_CB.Text = "Taucher Anna"
        t.Bar1_CB.Text = "200"
        t.Tauchgerätegröße1_TXT.Text = "10"
        t.Einsatzstatus_CB.SelectedItem = Status
        t.speichern_BTN.PerformClick()
    End Sub

    ''' <summary>
    ''' RES-50, RES-51, RES-52, RES-53, RES-56, RES-57: the dive-team tab opens with its teams; a new
    ''' team lists vehicles in status 4 and the boats, is refused while fields are missing, then
    ''' saved with its log row and lock; opened again, "Anfang" and the first diver's entry stamp
    ''' their times and are stored with one more log row; the clocks show the dive time.
    ''' </summary>
    <Fact>
    Public Sub Tauchtrupp_anlegen_und_fortschreiben()
        Einsatz_mit_Fahrzeugen()
        Wert("UPDATE [1_Fahrzeuge] SET Status = '4' WHERE Funkruf = 'Florian 46-1'")
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, Stadt, Status) VALUES ('Wasserwacht 1', 'RTB', 'Musterstadt', '2')")
        Dim t = Taucher()
        t.Neu_BTN.PerformClick()
        Assert.Equal({"Florian 46-1"}, t.Funkruf_CB.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Assert.Equal({"Wasserwacht 1"}, t.Sicherrungsboot_CB.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        t.speichern_BTN.PerformClick()
        Assert.Contains("Eingaben überprüfen", Hinweise())
        Assert.Equal(Color.Red, t.Teamname_TXT.BackColor)
        Tauchtrupp_anlegen(t, "Tauchtrupp Nord", "Bereitstellung")
        Assert.Equal({"Tauchtrupp Nord", "Wasserwacht 1", "Taucher Anna", "0"}, {Wert("SELECT Truppname FROM [1_Taucher]"), Wert("SELECT Boot FROM [1_Taucher]"), Wert("SELECT ET1Name FROM [1_Taucher]"), Wert("SELECT ENR FROM [1_Taucher]")})
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Typ = 'Taucher' AND Meldung = 'Trauchtrupp  Tauchtrupp Nord meldet sich in Bereitstellung' AND Verweis = 'Taucherübersicht1'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_gesperrt] WHERE ID = 'Taucherübersicht1'"))
        Assert.Equal("Bereitstellung", t.Taucher_Übersicht_LV.Items.Cast(Of ListViewItem).Single().Group.Header)
        Team_öffnen(t.Taucher_Übersicht_LV, "Tauchtrupp Nord")
        Assert.Equal({"Tauchtrupp Nord", "Taucher Anna", "200"}, {t.Teamname_TXT.Text, t.Einsatztaucher1_CB.Text, t.Bar1_CB.Text})
        t.Einsatzstatus_CB.SelectedItem = "Anfang"
        Assert.True(t.Anfangzeit_TXt.MaskCompleted)
        t.E1_einstieg_RB.Checked = True
        Assert.True(t.E1_einstiegZeit_MB.MaskCompleted)
        t.speichern_BTN.PerformClick()
        Assert.Equal({"Anfang", "einstieg"}, {Wert("SELECT Einsatzstatus FROM [1_Taucher]"), Wert("SELECT ET1STatus FROM [1_Taucher]")})
        Assert.NotEqual("", Wert("SELECT ET1Einstiegszeit FROM [1_Taucher]"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Meldung = 'Trauchtrupp  Tauchtrupp Nord meldet Einsatz Anfang'"))
        Assert.Equal("Anfang", t.Taucher_Übersicht_LV.Items(0).Group.Header)
        Team_öffnen(t.Taucher_Übersicht_LV, "Tauchtrupp Nord")
        t.E1_einstiegZeit_MB.Text = "15.12.2026 10:00"
        t.E1_AussteigZeit_MB.Text = "15.12.2026 10:35"
        t.GetType().GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {t.Timer1, EventArgs.Empty})
        Assert.Equal({"00:35:00", "00:00:00"}, {t.Timer1_LBL.Text, t.Timer2_LBL.Text})
        Assert.Equal({"Tauchtrupp Nord"}, Taucher().Taucher_Übersicht_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-51: a new team whose first diver has neither entry nor exit checked is stored without a status, not with the status of the team saved before.</summary>
    <Fact>
    Public Sub Tauchtrupp_ohne_Taucherstatus_nach_einem_mit()
        Einsatz_mit_Fahrzeugen()
        Dim t = Taucher()
        Tauchtrupp_anlegen(t, "Tauchtrupp Nord", "Bereitstellung")
        Team_öffnen(t.Taucher_Übersicht_LV, "Tauchtrupp Nord")
        t.E1_einstieg_RB.Checked = True
        t.speichern_BTN.PerformClick()
        Tauchtrupp_anlegen(t, "Tauchtrupp Süd", "Bereitstellung")
        Assert.Equal({"einstieg", ""}, {Wert("SELECT ET1STatus FROM [1_Taucher] WHERE Truppname = 'Tauchtrupp Nord'"), Wert("SELECT ET1STatus FROM [1_Taucher] WHERE Truppname = 'Tauchtrupp Süd'")})
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-59, RES-58, RES-55: a radio-log reference opens the team; the reminder opens for it; a logged-in dispatcher deletes it with its lock.</summary>
    <Fact>
    Public Sub Tauchtrupp_Verweis_Wecker_löschen()
        Einsatz_mit_Fahrzeugen()
        Dim Hauptfenster = Programm.Forms.Funkruf
        Hauptfenster.angemeldet = True
        Try
            Dim t = Taucher()
            Tauchtrupp_anlegen(t, "2. Tauchtrupp", "Bereitstellung")
            Tauchtrupp_anlegen(t, "Tauchtrupp Süd", "Einsatz Ende")
            Programm.Forms.Funkruf.set_Verweis_Abfrage("Taucherübersicht2", "2")
            Assert.Equal("Tauchtrupp Süd", t.Teamname_TXT.Text)
            t.Wecker_BTN.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of Wecker_anlegen))
            Assert.True(t.Löschen_BTN.Enabled)
            t.Löschen_BTN.PerformClick()
            Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Taucher] WHERE ID = 2") + Wert("SELECT COUNT(*) FROM [1_gesperrt] WHERE ID = 'Taucherübersicht2'"))
            Assert.Equal({"2. Tauchtrupp"}, t.Taucher_Übersicht_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Finally
            Hauptfenster.angemeldet = False
        End Try
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>RES-54, RES-60: with the default printer set, a dive team's sheet and, on the incident report's request, the overview go to the printer (CUPS-PDF).</summary>
    <Fact>
    Public Sub Tauchtrupps_drucken()
        Einsatz_mit_Fahrzeugen()
        XML_Verarbeitung.XML_Speichern("Standarddrucker", True)
        Dim t = Taucher()
        Dim Name As String = "Trupp " & Date.Now.Ticks Mod 100000000
        Tauchtrupp_anlegen(t, Name, "Bereitstellung")
        Team_öffnen(t.Taucher_Übersicht_LV, Name)
        Dim Blatt As String = Gedruckt(AddressOf t.drucken_BTN.PerformClick, Name)
        Assert.Contains("Taucher Anna", Blatt)
        Dim Übersicht As String = Gedruckt(Sub() Programm.Forms.Funkruf.set_Druckanforderung("Taucher"), Name & " ")
        Assert.Contains("Bereitstellung", Übersicht)
        Assert.Contains("Hauptstraße 1", Übersicht)
        Assert.Empty(Ausnahmen)
    End Sub
End Class
