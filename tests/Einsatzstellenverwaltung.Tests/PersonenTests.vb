Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>Personnel, consumption, barcodes, patients, affected persons and hazardous goods (PPL).</summary>
Public Class PersonenTests
    Inherits Umgebung

    Private ReadOnly Hauptfenster As Funkruf = Programm.Forms.Funkruf

    ''' <summary>
    ''' The database brought up to date by the program's upgrade chain; incident 1 (made through
    ''' Create_Einsatz) with a fire engine and an ambulance; two helpers in the master list; prints go
    ''' to the default printer (CUPS-PDF).
    ''' </summary>
    Public Sub New()
        Verbinden()
        If Vorlage Is Nothing Then
            Schema = Path.GetTempFileName()
            File.Copy(Datenbankdatei, Schema, True)
            Call New Datenbank().DB_Update()
            Einsatz_anlegen()
            Wert("insert into [1_Fahrzeuge] (Funkruf, Stadt, Ortswehr, BOS, BOSTyp, Status, Besatzung) values ('HLF 1', 'Musterstadt', 'Mitte', 'Feuerwehr', 'FF', '3', '1 / 2 / 3 / [ 6 ]'), ('RTW 1', 'Musterstadt', '', 'Rettungsdienst', 'DRK', '4', '')")
            Wert("insert into Helfer (Name, Funktion, Organisation, BOSTyp) values ('Meier', 'GF', 'Feuerwehr', 'FF'), ('Ahrens', 'NotSan', 'Rettungsdienst', 'DRK')")
            Vorlage = Path.GetTempFileName()
            File.Copy(Datenbankdatei, Vorlage, True)
        Else
            File.Copy(Vorlage, Datenbankdatei, True)
        End If
        Variable.Einsatz_aktuell = "1"
        Funkruf.Dispo_Name = "Disponent"
        Funkruf.Dispo_Kürzel = "ext"
        XML_Verarbeitung.XML_Speichern("Standarddrucker", "True")
    End Sub

    ''' <summary>The database above, made once per run: each test starts on a copy; and the fresh one from the schema.</summary>
    Private Shared Vorlage, Schema As String

    ''' <summary>Helpers registered through the form on the fire engine (PPL-02): name and vehicle, each with Enter, then "eintragen".</summary>
    Friend Shared Sub Registrieren(R As Einsatzkräfte_Registrierung, ParamArray Namen As String())
        For Each Name In Namen
            R.Name_CB.Text = Name
            Taste(R, "Name_CB_KeyDown", R.Name_CB)
            R.Fahrzeug_CB.Text = "HLF 1"
            Taste(R, "Fahrzeug_CB_KeyDown", R.Fahrzeug_CB)
            R.eintragen_BTN.PerformClick()
        Next
    End Sub

    ''' <summary>A key pressed in a control, to the handler that the control's KeyDown runs.</summary>
    Private Overloads Shared Sub Taste(Modul As Control, Handler As String, Sender As Control, Optional Key As Keys = Keys.Enter)
        Modul.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Modul, {Sender, New KeyEventArgs(Key)})
    End Sub

    ''' <summary>The message of the newest info box.</summary>
    Private Shared Function Hinweis() As String
        Return Hinweise().Last()
    End Function

    ''' <summary>
    ''' A barcode on the first page of the last print, read by the scanner of ClientTests along the
    ''' line at height y from x1 to x2 (inches), and typed into the program's barcode prompt.
    ''' </summary>
    Private Sub Gedruckten_Barcode_scannen(x1 As Single, x2 As Single, y As Single)
        Const dpi As Integer = 300
        Dim Bild As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim Umwandlung As Process = Process.Start("pdftoppm", "-r " & dpi & " -f 1 -l 1 -png -singlefile """ & PDF & """ """ & Bild & """")
        Umwandlung.WaitForExit()
        Assert.Equal(0, Umwandlung.ExitCode)
        Using Seite As New Bitmap(Bild & ".png")
            Dim Streifen As Bitmap = Seite.Clone(New Rectangle(CInt(x1 * dpi), CInt(y * dpi) - 2, CInt((x2 - x1) * dpi), 5), Seite.PixelFormat)
            Antwort = Eingeben(GetType(ClientTests).GetMethod("Scannen", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Streifen}))
        End Using
        File.Delete(Bild & ".png")
    End Sub

    ''' <summary>
    ''' PPL-01/02/03/04: the lists load; a helper taken from the master list and one found by name
    ''' are registered on the fire engine, whose crew label and registered count follow; an empty
    ''' name, and a helper still registered, are refused.
    ''' </summary>
    <Fact>
    Public Sub Einsatzkräfte_registrieren()
        Dim R = Modul(New Einsatzkräfte_Registrierung)
        Assert.Equal(2, R.Helfer_DGV.RowCount)
        Assert.Equal({"HLF 1", "RTW 1"}, R.Fahrzeug_CB.Items.Cast(Of String))
        R.Helfer_DGV.Rows(1).Selected = True
        R.hinzufügen_BTN.PerformClick()
        Assert.Equal("Meier/GF/Feuerwehr/FF", String.Join("/", R.Name_CB.Text, R.Funktion_CB.Text, R.Organisation_CB.Text, R.Organisation_Typ_CB.Text))
        R.Fahrzeug_CB.Text = "HLF 1"
        Taste(R, "Fahrzeug_CB_KeyDown", R.Fahrzeug_CB)
        Assert.Equal("Mitte", R.Wehr_OV_CB.Text)
        R.eintragen_BTN.PerformClick()
        R.Name_CB.Text = "Ahrens"
        Taste(R, "Name_CB_KeyDown", R.Name_CB)
        Assert.Equal("NotSan", R.Funktion_CB.Text)
        R.Fahrzeug_CB.Text = "HLF 1"
        Taste(R, "Fahrzeug_CB_KeyDown", R.Fahrzeug_CB)
        Assert.Equal("1 / 2 / 3 / [ 6 ]", R.Besatzung_LBL.Text)
        Assert.Equal("1", R.FZ_Eingetragene_Helfer.Text)
        R.eintragen_BTN.PerformClick()
        Assert.Equal("2", R.Registriere_Einsatzkräfte_Zahl_LBL.Text)
        Assert.Equal("2", R.Zahl_nochimEinsatz_LBL.Text)
        Assert.Equal("Meier|GF|HLF 1|FF|ext|1;Ahrens|NotSan|HLF 1|FF|ext|2", Wert("select group_concat(Name||'|'||Funktion||'|'||Fahrzeug||'|'||Organisation||'|'||Disponent||'|'||Helfer_ID, ';') from [1_Einsatzkräfte]"))
        R.Name_CB.Text = "Meier" : R.Funktion_CB.Text = "GF" : R.Fahrzeug_CB.Text = "HLF 1" : R.Organisation_CB.Text = "Feuerwehr"
        R.eintragen_BTN.PerformClick()
        Assert.Equal("Helfer wurde schon registriert", Hinweis())
        R.Name_CB.Text = ""
        R.eintragen_BTN.PerformClick()
        Assert.Equal("Eingaben überprüfen", Hinweis())
        Assert.Equal(Color.Red, R.Name_CB.BackColor)
        Assert.Equal(2L, Wert("select count(*) from [1_Einsatzkräfte]"))
    End Sub

    ''' <summary>Two registrations made through the form (PPL-02), the form open on them.</summary>
    Private Function Zwei_registriert() As Einsatzkräfte_Registrierung
        Dim R = Modul(New Einsatzkräfte_Registrierung)
        Registrieren(R, "Meier", "Ahrens")
        Return R
    End Function

    ''' <summary>
    ''' PPL-07/05: a name found in the list is signed out, then all others at once; an incomplete
    ''' end time is refused.
    ''' </summary>
    <Fact>
    Public Sub Einsatzkraft_suchen_und_abmelden()
        Dim R = Zwei_registriert()
        R.Suche_Name_Einsatzkräfte_CB.Text = "Ahrens"
        Taste(R, "Suche_Name_DGV_CB_KeyDown", R.Suche_Name_Einsatzkräfte_CB)
        Assert.Equal("Ahrens", R.Einsatzkräfte_DGV.SelectedRows(0).Cells(2).Value)
        R.Ende_txt.Text = "15.12.2026 18:30"
        R.Endzeit_übernehmen_BTN.PerformClick()
        Assert.Equal("1", R.Zahl_nochimEinsatz_LBL.Text)
        Assert.Equal("15.12.2026 18:30:00", CDate(Wert("select Endzeit from [1_Einsatzkräfte] where Name = 'Ahrens'")).ToString())
        R.Einsatzkräfte_DGV.Rows(0).Selected = True
        R.Endzeit_allen_zuweisen_CB.Checked = True
        R.Ende_txt.Text = "15.12.2026 1"
        R.Endzeit_übernehmen_BTN.PerformClick()
        Assert.Equal("Bitte Endzeit kontrollieren", Hinweis())
        R.Ende_txt.Text = "15.12.2026 19:00"
        R.Endzeit_übernehmen_BTN.PerformClick()
        Assert.Equal("0", R.Zahl_nochimEinsatz_LBL.Text)
        Assert.Equal(0L, Wert("select count(*) from [1_Einsatzkräfte] where Endzeit is null"))
    End Sub

    ''' <summary>
    ''' PPL-10/06: a reminder on a registration is saved and, once the main window asks for it,
    ''' raises its alarm; the logged-in user deletes the registration and with it the reminder.
    ''' </summary>
    <Fact>
    Public Sub Einsatzkraft_Wecker_und_löschen()
        Dim R = Zwei_registriert()
        R.Einsatzkräfte_DGV.Rows(0).Selected = True
        R.Wecker_BTN.PerformClick()
        Dim W = Application.OpenForms.OfType(Of Wecker_anlegen).Single()
        Assert.Equal("Wecker Einsatzkraft Meier", W.Text)
        W.Weckerzeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        W.speichern_BTN.PerformClick()
        Hauptfenster.set_Wecker_Abfrage("Einsatzkräfte_Registrierung1", "1")
        Assert.Equal("Wecker Einsatzkraft Meier", Application.OpenForms.OfType(Of Wecker_alarm).Single().Text)
        Hauptfenster.angemeldet = True
        R.Einsatzkräfte_DGV.Rows(0).Selected = True
        Assert.True(R.Löschen_BTN.Enabled)
        R.Löschen_BTN.PerformClick()
        Assert.Equal("Ahrens", Wert("select group_concat(Name) from [1_Einsatzkräfte]"))
        Assert.Equal("deleteEinsatzkraft Meier [gelöscht]", Wert("select WeckerID from [1_Wecker]"))
        Assert.Equal(1, R.Einsatzkräfte_DGV.RowCount)
    End Sub

    ''' <summary>PPL-08: the registration list printed on one landscape page, with the incident header.</summary>
    <Fact>
    Public Sub Einsatzkräfte_drucken()
        Dim R = Zwei_registriert()
        Dim Text As String = Gedruckt(AddressOf R.drucken_BTN.PerformClick, "Ahrens")
        Assert.Contains("Einsatzort: Hauptstraße 1", Text)
        Assert.Matches("Meier +GF +HLF 1 +Mitte +FF +ext", Text)
        Assert.Matches("Ahrens +NotSan +HLF 1 +Mitte +FF +ext", Text)
        Assert.Equal(1, Text.Count(Function(Zeichen) Zeichen = vbFormFeed))
    End Sub

    ''' <summary>PPL-09: a scanned helper code selects the helper in both lists; a code of another kind is refused.</summary>
    <Fact>
    Public Sub Einsatzkraft_per_Barcode_finden()
        Dim R = Zwei_registriert()
        Antwort = Eingeben("hel.0.2")
        R.Barcode_BTN.PerformClick()
        Assert.Equal("Ahrens", R.Einsatzkräfte_DGV.SelectedRows(0).Cells(2).Value)
        Assert.Equal("Ahrens", R.Helfer_DGV.SelectedRows(0).Cells(1).Value)
        R.Einsatzkräfte_DGV.ClearSelection()
        Antwort = Eingeben("ver.0.2")
        R.Barcode_BTN.PerformClick()
        Assert.Empty(R.Einsatzkräfte_DGV.SelectedRows)
    End Sub

    ''' <summary>The consumption module with two materials recorded through it (PPL-12): 3 and 2 sacks of binder by the fire engine.</summary>
    Private Function Verbrauch_erfasst() As Verbrauch
        Wert("update [1_Einsatz] set Fahrzeuge = 'HLF 1' where ENR = 0")
        Wert("insert into Verbrauch (Name, Einheit) values ('Bindemittel', 'Sack')")
        Dim V = Modul(New Verbrauch)
        For Each Anzahl In {"3", "2"}
            V.Verbrauch_CB.Text = "Bindemittel"
            Taste(V, "Verbrauch_CB_KeyDown", V.Verbrauch_CB)
            V.Funkruf_txt.Text = "HLF 1"
            Taste(V, "Funkruftxt_KeyDown", V.Funkruf_txt)
            V.anzahl_Verbrauch_TXT.Text = Anzahl
            V.Bemerkungen_RTB.Text = "Ölspur " & Anzahl
            V.Neu_BTN.PerformClick()
        Next
        Return V
    End Function

    ''' <summary>
    ''' PPL-11/12: material and vehicle filled in by Enter (unit; organisation and incident of the
    ''' vehicle); a new material goes into the master list; the totals add up per material and
    ''' vehicle; an entry without amount is refused.
    ''' </summary>
    <Fact>
    Public Sub Verbrauch_erfassen()
        Dim V = Verbrauch_erfasst()
        Assert.Equal({"HLF 1", "RTW 1"}, V.Funkruf_txt.Items.Cast(Of String))
        V.Verbrauch_CB.Text = "Wasser" : V.Mengeneinheit_CB.Text = "Liter" : V.Funkruf_txt.Text = "RTW 1"
        Taste(V, "Funkruftxt_KeyDown", V.Funkruf_txt)
        Assert.Equal("Rettungsdienst", V.Organisationlist_CB.Text)
        V.Einsatz_CB.SelectedIndex = 0
        V.Neu_BTN.PerformClick()
        Assert.Equal("Eingaben überprüfen", Hinweis())
        V.anzahl_Verbrauch_TXT.Text = "20"
        V.Neu_BTN.PerformClick()
        Assert.Equal("0|3|Sack|Bindemittel|HLF 1|Feuerwehr|ext;0|2|Sack|Bindemittel|HLF 1|Feuerwehr|ext;0|20|Liter|Wasser|RTW 1|Rettungsdienst|ext",
                     Wert("select group_concat(ENR||'|'||Anzahl||'|'||Mengeneinheit||'|'||Material||'|'||FZ||'|'||Organisation||'|'||Dispo, ';') from [1_Verbrauch]"))
        Assert.Equal("Liter", Wert("select Einheit from Verbrauch where Name = 'Wasser'"))
        Assert.Equal(3, V.Verbrauch_DGV.RowCount)
        Assert.Equal({"5 Sack Bindemittel HLF 1", "20 Liter Wasser RTW 1"}, V.Verbrauch_berechnet_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", Enumerable.Range(2, 4).Select(Function(i) r.Cells(i).Value))))
    End Sub

    ''' <summary>PPL-13/14/15: filters by vehicle, incident and organisation, Esc shows all; a clicked entry shows its remark; the logged-in user deletes it.</summary>
    <Fact>
    Public Sub Verbrauch_filtern_anzeigen_löschen()
        Dim V = Verbrauch_erfasst()
        Wert("insert into [1_Verbrauch] (ENR, Anzahl, Mengeneinheit, Material, FZ, Organisation) values ('1', '20', 'Liter', 'Wasser', 'RTW 1', 'Rettungsdienst')")
        Hauptfenster.DB_Update_Senden("Verbrauch")
        V.Funkruf_filter_CB.Text = "RTW 1"
        Taste(V, "Funkruf_filter_CB_KeyDown", V.Funkruf_filter_CB)
        Assert.Equal(1, V.Verbrauch_DGV.RowCount)
        Taste(V, "Funkruf_filter_CB_KeyDown", V.Funkruf_filter_CB, Keys.Escape)
        Assert.Equal(3, V.Verbrauch_DGV.RowCount)
        V.Einsatz_Filter_CB.SelectedIndex = 0
        Taste(V, "Einsatz_Filter_CB_KeyDown", V.Einsatz_Filter_CB)
        Assert.Equal("Einsatz: 0", V.aktueller_Filter_LBL.Text)
        Assert.Equal(2, V.Verbrauch_DGV.RowCount)
        V.Organisation_Filter_CB.Text = "Rettungsdienst"
        Taste(V, "Organisation_Filter_CB_KeyDown", V.Organisation_Filter_CB)
        Assert.Equal("Wasser", V.Verbrauch_DGV.Rows.Cast(Of DataGridViewRow).Single().Cells(4).Value)
        Taste(V, "Organisation_Filter_CB_KeyDown", V.Organisation_Filter_CB, Keys.Escape)
        Hauptfenster.angemeldet = True
        V.Verbrauch_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(2).Value = "2").Selected = True
        V.GetType().GetMethod("Verbrauch_DGV_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(V, {V.Verbrauch_DGV, EventArgs.Empty})
        Assert.Equal("Ölspur 2", V.Bemerkungen_Anzeige_RTB.Text)
        V.Löschen_BTN.PerformClick()
        Assert.Equal("3,20", Wert("select group_concat(Anzahl) from [1_Verbrauch]"))
        Assert.Equal(2, V.Verbrauch_DGV.RowCount)
    End Sub

    ''' <summary>PPL-16/17: the list and the totals printed, each on one landscape page.</summary>
    <Fact>
    Public Sub Verbrauch_drucken()
        Dim V = Verbrauch_erfasst()
        Dim Liste As String = Gedruckt(AddressOf V.Drucken_BTN.PerformClick, "Datum / Zeit")
        Assert.Matches("0 +3 +Sack +Bindemittel +HLF 1 .* Feuerwehr +ext", Liste)
        Assert.Matches("0 +2 +Sack +Bindemittel", Liste)
        Assert.Equal(1, Liste.Count(Function(Zeichen) Zeichen = vbFormFeed))
        Dim Summen As String = Gedruckt(AddressOf V.Verbrauch_zusammengerechnet_BTN.PerformClick, "Bindemittel")
        Assert.Matches("0 +5 +Sack +Bindemittel +HLF 1", Summen)
        Assert.Equal(1, Summen.Count(Function(Zeichen) Zeichen = vbFormFeed))
    End Sub

    ''' <summary>PPL-18: a scanned material code fills in material and unit; another kind of code is refused.</summary>
    <Fact>
    Public Sub Verbrauch_per_Barcode()
        Wert("insert into Verbrauch (Name, Einheit) values ('Bindemittel', 'Sack'), ('Wasser', 'Liter')")
        Dim V = Modul(New Verbrauch)
        Antwort = Eingeben("hel.0.2")
        V.Barcode_BTN.PerformClick()
        Assert.Equal("", V.Verbrauch_CB.Text)
        Antwort = Eingeben("ver.0.2")
        V.Barcode_BTN.PerformClick()
        Assert.Equal("Wasser Liter", V.Verbrauch_CB.Text & " " & V.Mengeneinheit_CB.Text)
    End Sub

    ''' <summary>A click on a button, also on one that the window's design hides.</summary>
    Private Shared Sub Verborgen_klicken(Knopf As Button)
        Auslösen(Knopf, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' PPL-19: the label configuration makes Code128.xml with its default template; a second
    ''' template added and chosen for consumables is saved (encrypted) and read again. Without
    ''' membership the templates can't be edited.
    ''' </summary>
    <Fact>
    Public Sub Barcode_konfigurieren()
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Dim K As BarcodeKonfig = Programm.Forms.BarcodeKonfig
        Assert.False(K.btn_vorlage_hinzufügen.Enabled)
        K.Dispose()
        Hauptfenster.gültige_Mitgliedschaft = True
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        K = Programm.Forms.BarcodeKonfig
        Assert.Equal("Siegel LA210", K.cb_helfer.Text)
        K.btn_vorlage_hinzufügen.PerformClick()
        Dim Zeile As DataGridViewRow = K.DataGridView1.Rows(1)
        Zeile.Cells("Etikettenbezeichnung").Value = "Zweckform 3475"
        Zeile.Cells("Anzahl Reihe").Value = 3
        Zeile.Cells("Etiketten Höhe").Value = 36
        K.btn_Speichern.PerformClick()
        K.cb_verbrauch.SelectedIndex = 2
        K.btn_Speichern.PerformClick()
        K.Dispose()
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        K = Programm.Forms.BarcodeKonfig
        Assert.Equal("Zweckform 3475", K.cb_verbrauch.Text)
        Assert.Equal("36", K.DataGridView1.Rows(1).Cells("Etiketten Höhe").Value.ToString())
        Assert.Equal("2", BarcodeKonfig.XML_DECode(XML_Verarbeitung.XML_Lesen(Path.Combine(Application.StartupPath, "Code128.xml"), "/doc/body/Vorwahlen/Verbrauch")))
    End Sub

    ''' <summary>The helper label window of the logged-in user with group "Zug 1" holding both helpers (PPL-20).</summary>
    Private Function Helfergruppe() As Barcode128HelferDrucken
        Hauptfenster.angemeldet = True
        Hauptfenster.HelferToolStripMenuItem.PerformClick()
        Dim H As Barcode128HelferDrucken = Programm.Forms.Barcode128HelferDrucken
        Antwort = Eingeben("Zug 1")
        H.btn_gruppe_hinzufügen.PerformClick()
        H.cmb_gruppierung.SelectedIndex = 0
        For i = 0 To 1
            H.cmb_helfer.SelectedIndex = i
            H.btn_helfer_hinzufügen.PerformClick()
        Next
        Return H
    End Function

    ''' <summary>
    ''' PPL-20: groups are added (an empty name is refused) and renamed; helpers are added to a
    ''' group, once only, and removed; a group is deleted with its members.
    ''' </summary>
    <Fact>
    Public Sub Helfergruppen()
        Dim H = Helfergruppe()
        Assert.Equal({"Ahrens", "Meier"}, H.DGV_Helfer.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value))
        H.btn_helfer_hinzufügen.PerformClick()
        Assert.Equal("Helfer ist schon in der Liste!", Hinweis())
        Antwort = Eingeben("")
        H.btn_gruppe_hinzufügen.PerformClick()
        Assert.Equal("Keine Eingabe gemacht!", Hinweis())
        Antwort = Eingeben("Zug 2")
        H.btn_gruppe_hinzufügen.PerformClick()
        H.cmb_gruppierung.SelectedIndex = 0
        Antwort = Eingeben("Zug 1 Nord")
        H.btn_gruppe_bearbeiten.PerformClick()
        Assert.Equal("1 Zug 1 Nord Helfer;2 Zug 2 Helfer", Wert("select group_concat(GruppenID||' '||GruppenName||' '||Gruppenfreigabe, ';') from BarcodeGruppen"))
        H.cmb_gruppierung.SelectedIndex = 0
        H.DGV_Helfer.CurrentCell = H.DGV_Helfer.Rows(1).Cells(2)
        Auslösen(H.DGV_Helfer, "OnClick", EventArgs.Empty)
        H.btn_helfer_löschen.PerformClick()
        Assert.Equal("1-2", Wert("select group_concat(Gruppen_ID||'-'||Helfer_ID) from BarcodeHelfer"))
        H.btn_gruppe_löschen.PerformClick()
        Assert.Equal(0L, Wert("select count(*) from BarcodeHelfer"))
        Assert.Equal("Zug 2", Wert("select group_concat(GruppenName) from BarcodeGruppen"))
    End Sub

    ''' <summary>
    ''' PPL-21: without Code128.xml the label print is refused; with the configured template the
    ''' sheet is printed with name and function, and its first label scans back to the helper.
    ''' </summary>
    <Fact>
    Public Sub Helferetiketten_drucken()
        Dim H = Helfergruppe()
        H.ckb_drucken_name.Checked = True
        H.ckb_drucken_funktion.Checked = True
        H.btn_Drucken_barcode.PerformClick()
        Assert.False(Programm.Forms.BarcodeDrucken.Visible)
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        H.btn_Drucken_barcode.PerformClick()
        Antwort = Sub(f As Form) CType(f.AcceptButton, Button).PerformClick()
        Dim Text As String = Gedruckt(AddressOf Programm.Forms.BarcodeDrucken.btn_Drucken.PerformClick, "Meier, GF")
        Assert.Contains("Ahrens, NotSan", Text)
        ' Siegel LA210: the first barcode 16 to 75 mm from the left, 22 to 39 mm from the top.
        Gedruckten_Barcode_scannen(14 / 25.4F, 77 / 25.4F, 30.5F / 25.4F)
        Assert.Equal("hel.0.2", Code128Logic.BarcodeLesen(True, False, "hel"))
    End Sub

    ''' <summary>PPL-22: the group's barcode list (its button is hidden in the window's design) printed with group name and helpers; its first barcode scans back to the helper.</summary>
    <Fact>
    Public Sub Helferliste_drucken()
        Dim H = Helfergruppe()
        Dim Text As String = Gedruckt(Sub() Verborgen_klicken(H.btn_Drucken_liste), "Barcode Helfer Liste")
        Assert.Contains("Zug 1", Text)
        Assert.Matches("Meier +GF +Feuerwehr +FF", Text)
        ' The first barcode, 300 × 60 pixels at 96 dpi, from 0.7 inch left and 2.25 inch top.
        Gedruckten_Barcode_scannen(0.6F, 3.9F, 2.55F)
        Assert.Equal("hel.0.2", Code128Logic.BarcodeLesen(True, False, "hel"))
    End Sub

    ''' <summary>
    ''' PPL-23/24/25: a consumables group gets two materials (once each); their label sheet is
    ''' printed with the template chosen for consumables and its first label scans back to the
    ''' material; the group's barcode list (its button is hidden in the window's design) is printed.
    ''' </summary>
    <Fact>
    Public Sub Verbrauchsetiketten()
        Wert("insert into Verbrauch (Name, Einheit) values ('Bindemittel', 'Sack'), ('Wasser', 'Liter')")
        Hauptfenster.angemeldet = True
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        Hauptfenster.VerbrauchToolStripMenuItem.PerformClick()
        Dim V As Barcode128VerbrauchDrucken = Programm.Forms.Barcode128VerbrauchDrucken
        Antwort = Eingeben("Löschzug")
        V.btn_gruppe_hinzufügen.PerformClick()
        V.cmb_gruppierung.SelectedIndex = 0
        For Each i In {0, 1, 1}
            V.cmb_helfer.SelectedIndex = i
            V.btn_verbrauch_hinzufügen.PerformClick()
        Next
        Assert.Equal("Verbrauch ist schon in der Liste!", Hinweis())
        Assert.Equal("1 Löschzug Verbrauch: 1-1,1-2", Wert("select GruppenID||' '||GruppenName||' '||Gruppenfreigabe from BarcodeGruppen") & ": " & Wert("select group_concat(Gruppen_ID||'-'||Verbrauch_ID) from BarcodeVerbrauch"))
        V.ckb_drucken_name.Checked = True
        V.ckb_drucken_funktion.Checked = True
        V.btn_Drucken_barcode.PerformClick()
        Antwort = Sub(f As Form) CType(f.AcceptButton, Button).PerformClick()
        Dim Text As String = Gedruckt(AddressOf Programm.Forms.BarcodeDrucken.btn_Drucken.PerformClick, "Wasser, Liter")
        Assert.Contains("Bindemittel, Sack", Text)
        Gedruckten_Barcode_scannen(14 / 25.4F, 77 / 25.4F, 30.5F / 25.4F)
        Assert.Equal("ver.0.1", Code128Logic.BarcodeLesen(True, False, "ver"))
        Text = Gedruckt(Sub() Verborgen_klicken(V.btn_Drucken_liste), "Barcode Verbrauchs Liste")
        Assert.Contains("Löschzug", Text)
        Assert.Matches("Wasser +Liter", Text)
    End Sub

    ''' <summary>
    ''' PPL-21/24: the label window left open from the helper labels (with organisation) and
    ''' reused for consumables, whose grid has no such column: the job ends after one page.
    ''' </summary>
    <Fact>
    Public Sub Etikettendruck_endet_nach_fehlerhaftem_Etikett()
        Dim H = Helfergruppe()
        H.ckb_drucken_organisation.Checked = True
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        H.btn_Drucken_barcode.PerformClick()
        Wert("insert into Verbrauch (Name, Einheit) values ('Wasser', 'Liter')")
        Hauptfenster.VerbrauchToolStripMenuItem.PerformClick()
        Dim V As Barcode128VerbrauchDrucken = Programm.Forms.Barcode128VerbrauchDrucken
        Antwort = Eingeben("Löschzug")
        V.btn_gruppe_hinzufügen.PerformClick()
        V.cmb_gruppierung.SelectedIndex = 0
        V.cmb_helfer.SelectedIndex = 0
        V.btn_verbrauch_hinzufügen.PerformClick()
        V.btn_Drucken_barcode.PerformClick()
        Dim B As BarcodeDrucken = Programm.Forms.BarcodeDrucken
        Dim Dokument As Printing.PrintDocument = GetType(BarcodeDrucken).GetField("_printDoc", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(B)
        Dokument.PrintController = New Printing.PreviewPrintController()
        ' Counted after the form's own handler; more than 5 pages are cut off so that no run hangs.
        Dim Seiten As Integer = 0
        AddHandler Dokument.PrintPage, Sub(s, e)
                                           Seiten += 1
                                           If Seiten = 5 Then e.HasMorePages = False
                                       End Sub
        Antwort = Sub(f As Form) CType(f.AcceptButton, Button).PerformClick()
        B.btn_Drucken.PerformClick()
        Assert.Equal(1, Seiten)
    End Sub

    ''' <summary>PPL-21: a cleared number of labels gets the window's answer to 0 labels (a message): no preview, no crash.</summary>
    <Fact>
    Public Sub Etiketten_ohne_Anzahl()
        Dim H = Helfergruppe()
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        H.btn_Drucken_barcode.PerformClick()
        Programm.Forms.BarcodeDrucken.txt_DruckAnzahl.Text = ""
        Assert.Null(Dialog_bei(AddressOf Programm.Forms.BarcodeDrucken.btn_Druckvorschau.PerformClick))
    End Sub

    ''' <summary>PPL-21: the second label chosen as start and the preview looked at, the print starts at the second label.</summary>
    <Fact>
    Public Sub Etiketten_ab_gewähltem_Etikett_nach_Vorschau()
        Dim H = Helfergruppe()
        H.ckb_drucken_name.Checked = True
        H.ckb_drucken_funktion.Checked = True
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        H.btn_Drucken_barcode.PerformClick()
        Dim B As BarcodeDrucken = Programm.Forms.BarcodeDrucken
        B.Controls.OfType(Of Button).Single(Function(k) k.Text = "2").PerformClick()
        ' The preview drawn (its pages are made as it paints), then closed.
        Antwort = Sub(f As Form)
                      CType(f, PrintPreviewDialog).PrintPreviewControl.Refresh()
                      f.Close()
                  End Sub
        B.btn_Druckvorschau.PerformClick()
        Antwort = Sub(f As Form) CType(f.AcceptButton, Button).PerformClick()
        Gedruckt(AddressOf B.btn_Drucken.PerformClick, "Meier, GF")
        ' Siegel LA210: the second barcode 81 to 140 mm from the left, 22 to 39 mm from the top.
        Gedruckten_Barcode_scannen(79 / 25.4F, 142 / 25.4F, 30.5F / 25.4F)
        Assert.Equal("hel.0.2", Code128Logic.BarcodeLesen(True, False, "hel"))
    End Sub

    ''' <summary>Master data of the patient module: a hospital, a working diagnosis, a material for patients, a treatment station (UHS).</summary>
    Private Shared Sub Patientenstammdaten()
        Wert("insert into Telefon (Organisation, Name, Telefon, Ort) values ('Krankenhäuser', 'Klinikum Mitte', '112', 'Musterstadt')")
        Wert("insert into Arbeitsdiagnosen (Diagnose) values ('Fraktur')")
        Wert("insert into Verbrauch (Name, Einheit, Patienten, Betroffene) values ('Verband', 'Stück', -1, -1)")
        Wert("insert into San_UHS_EVT (Typ, Rufname, max_pat, Einsatz_ID, Status) values ('UHS', 'UHS Nord', '10', '1', '4')")
    End Sub

    ''' <summary>The patient module with Anna Schmidt (PatID 1, yellow) and an unknown patient (PatID 2, red) saved through it (PPL-28/30).</summary>
    Private Function Zwei_Patienten() As Patientendokumentation
        Patientenstammdaten()
        Dim P = Modul(New Patientendokumentation)
        P.Neu_BTN.PerformClick()
        P.Einsatz_CB.SelectedIndex = 0
        P.Nummer_automatisch_RB.Checked = True
        P.PatNameTB.Text = "Schmidt" : P.PatVornameTB.Text = "Anna" : P.GeschlWRB.Checked = True
        P.Geb_TXT.Text = "01.02.1980"
        P.Sichtungskategorie_CB.SelectedIndex = 1
        P.speichern_BTN.PerformClick()
        P.Neu_BTN.PerformClick()
        P.Einsatz_CB.SelectedIndex = 0
        P.Nummer_automatisch_RB.Checked = True
        P.unbekannt_BTN.PerformClick()
        P.Sichtungskategorie_CB.SelectedIndex = 0
        P.speichern_BTN.PerformClick()
        Return P
    End Function

    ''' <summary>
    ''' A row of a module's list opened as a click opens it (the module's handler [list's name]_Click):
    ''' a patient (PPL-29), an affected person (PPL-48), a substance of the sheet (PPL-67).
    ''' </summary>
    Private Shared Sub Zeile_öffnen(Modul As Control, Liste As DataGridView, Zeile As Integer)
        Liste.ClearSelection()
        Liste.Rows(Zeile).Selected = True
        Modul.GetType().GetMethod(Liste.Name & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Modul, {Liste, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' PPL-27/28/30: hospitals, rescue helpers and diagnoses are offered; a new patient gets the
    ''' ambulance, the incident, the next number (or 00000 when unknown) and is saved; the list shows
    ''' triage colours and counts; a patient without name is refused.
    ''' </summary>
    <Fact>
    Public Sub Patienten_anlegen()
        Dim P = Zwei_Patienten()
        Assert.Equal({"Klinikum Mitte / Musterstadt"}, P.Transportziel_CB.Items.Cast(Of String))
        Assert.Equal({"Ahrens (NotSan)"}, P.HelferTB.Items.Cast(Of String))
        Assert.Equal({"Fraktur"}, P.DiagnoseTB.Items.Cast(Of String))
        Assert.Equal("1|0|Schmidt|Anna|01.02.1980|weiblich|II  | schwer verletzt/erkrankt  | gelb|Disponent;2|0|unbekannt|unbekannt||unbekannt|I   | akute, vitale Bedrohung   |  rot|Disponent",
                     Wert("select group_concat(PatID||'|'||ENR||'|'||nachname||'|'||vorname||'|'||geb||'|'||geschlecht||'|'||Sichtung||'|'||erstelltvon, ';') from [1_Patientendokumentation]"))
        Assert.Equal("2 2 1 1", String.Join(" ", P.gesamt_LBL.Text, P.vor_ort_Zahl_LBK.Text, P.rot_LBL.Text, P.gelb_LBL.Text))
        Assert.Equal({Color.Yellow, Color.Red}, P.Patienten_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Style.BackColor))
        P.Neu_BTN.PerformClick()
        Assert.Equal({"RTW 1", "UHS Nord"}, P.Fzg_CB.Items.Cast(Of String))
        P.Nummer_unbekannt_RB.Checked = True
        Assert.Equal("00000", P.Pat_Nummer_TXT.Text)
        P.GeschlMRB.Checked = True
        P.speichern_BTN.PerformClick()
        Assert.Equal("Eingaben überprüfen", Hinweis())
        Assert.Equal(Color.Red, P.PatNameTB.BackColor)
        Assert.Equal(2L, Wert("select count(*) from [1_Patientendokumentation]"))
    End Sub

    ''' <summary>
    ''' PPL-38/39/40: crew members are listed (an empty one refused) and removed; material used is
    ''' booked as consumption (a new one also into the master list) and removed from the sheet; a
    ''' treatment station is assigned; all is saved with the patient and shown again when opened.
    ''' </summary>
    <Fact>
    Public Sub Patient_Besatzung_Material_UHS()
        Dim P = Zwei_Patienten()
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        P.HelferTB.Text = "Ahrens (NotSan)" : P.HelferHinzuButton.PerformClick()
        P.HelferTB.Text = "Meier (GF)" : P.HelferHinzuButton.PerformClick()
        P.HelferHinzuButton.PerformClick()
        Assert.Equal("Kein Helfer eingetragen", Hinweis())
        P.HelferLB.SelectedIndex = 1
        P.HelferLöschenButton.PerformClick()
        P.Verbrauch_CB.Text = "Verband"
        Taste(P, "verbrauch_CB_KeyDown", P.Verbrauch_CB)
        P.anzahl_Verbrauch_TXT.Text = "2"
        P.verbrauch_hinzufügen_BTN.PerformClick()
        For Each Material In {"Kühlpack", "Decke"}
            P.Verbrauch_CB.Text = Material : P.Mengeneinheit_CB.Text = "Stück" : P.anzahl_Verbrauch_TXT.Text = "1"
            P.verbrauch_hinzufügen_BTN.PerformClick()
        Next
        P.Verbrauch_DGV.Rows(2).Selected = True
        P.Verbrauch_DGV.CurrentCell = P.Verbrauch_DGV.Rows(2).Cells(0)
        P.Verbrauch_entf_BTN.PerformClick()
        P.Transportziel_TC.SelectTab("UHS_col")
        P.UHS_DGV.Rows(0).Selected = True
        P.GetType().GetMethod("UHS_DGV_MouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(P, {P.UHS_DGV, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        P.speichern_BTN.PerformClick()
        Assert.Equal("Ahrens (NotSan)|1", Wert("select Helfer||'|'||UHS from [1_Patientendokumentation] where PatID = 1"))
        Assert.Matches("^2§Stück§Verband§[0-9. :]+§ext\$1§Stück§Kühlpack§[0-9. :]+§ext$", Wert("select verbrauch from [1_Patientendokumentation] where PatID = 1"))
        Assert.Equal("2 Verband Pat. Doku;1 Kühlpack Pat. Doku;1 Decke Pat. Doku", Wert("select group_concat(Anzahl||' '||Material||' '||FZ, ';') from [1_Verbrauch]"))
        Assert.Equal("Verband,Kühlpack,Decke", Wert("select group_concat(Name) from Verbrauch"))
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        Assert.Equal(2, P.Verbrauch_DGV.RowCount)
        Assert.Equal(Color.LightCoral, P.UHS_DGV.Rows(0).Cells(1).Style.BackColor)
        Assert.Equal("1 / 10", P.UHS_DGV.Rows(0).Cells(2).Value)
    End Sub

    ''' <summary>
    ''' PPL-29/44/31: an opened patient is locked for the dispatcher; one locked by another
    ''' dispatcher opens read-only; a reminder on the patient raises its alarm; the logged-in user
    ''' deletes the patient with its reminder and lock.
    ''' </summary>
    <Fact>
    Public Sub Patient_öffnen_Wecker_löschen()
        Dim P = Zwei_Patienten()
        Wert("update [1_gesperrt] set Name = 'Kollege', Status = -1 where ID = 'Patientendokumentation1'")
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        Assert.False(P.speichern_BTN.Enabled)
        Zeile_öffnen(P, P.Patienten_DGV, 1)
        Assert.Equal("unbekannt", P.PatNameTB.Text)
        Assert.Equal("Disponent", Wert("select Name from [1_gesperrt] where ID = 'Patientendokumentation2'"))
        P.Wecker_BTN.PerformClick()
        Dim W = Application.OpenForms.OfType(Of Wecker_anlegen).Single()
        W.Weckerzeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        W.speichern_BTN.PerformClick()
        Hauptfenster.set_Wecker_Abfrage("Patientendokumentation2", "1")
        Assert.Equal("Wecker Patient unbekannt , unbekannt  ( 2 )", Application.OpenForms.OfType(Of Wecker_alarm).Single().Text)
        Hauptfenster.angemeldet = True
        Zeile_öffnen(P, P.Patienten_DGV, 1)
        P.Löschen_BTN.PerformClick()
        Assert.Equal("Schmidt", Wert("select group_concat(nachname) from [1_Patientendokumentation]"))
        Assert.Equal("0", Wert("select Status from [1_Wecker]").ToString())
        Assert.Equal(0L, Wert("select count(*) from [1_gesperrt] where ID = 'Patientendokumentation2'"))
        Assert.Equal(1, P.Patienten_DGV.RowCount)
    End Sub

    ''' <summary>
    ''' PPL-32/33/34: an opened patient's sheet is saved and printed with its data, remark, material
    ''' and barcode, which scans back to the patient; all sheets and the overview are printed.
    ''' </summary>
    <Fact>
    Public Sub Patienten_drucken()
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        Dim P = Zwei_Patienten()
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        P.Bemerkung_RTB.Text = "Sturz vom Rad"
        P.Verbrauch_CB.Text = "Verband" : P.Mengeneinheit_CB.Text = "Stück" : P.anzahl_Verbrauch_TXT.Text = "2"
        P.verbrauch_hinzufügen_BTN.PerformClick()
        Dim Text As String = Gedruckt(AddressOf P.Patientendokumentation_Drucken_BTN.PerformClick, "Sturz vom Rad")
        Assert.Contains("Patientennummer: 1", Text)
        Assert.Contains("Geburtsdatum: 01.02.1980", Text)
        Assert.Matches("2 +Stück +Verband", Text)
        Assert.Equal("Sturz vom Rad", Wert("select Bemerkung from [1_Patientendokumentation] where PatID = 1"))
        ' The barcode, 300 × 60 pixels at 96 dpi, at the left margin 1.5 inch above the page's end.
        Gedruckten_Barcode_scannen(0.9F, 4.3F, 11.69F - 1.5F + 0.3F)
        Assert.Equal("pat.1.1", Code128Logic.BarcodeLesen(True, True, "pat"))
        Assert.Contains("Patientennummer: 2", Gedruckt(AddressOf P.alle_Patienten_drucken_BTN.PerformClick, "Patientennummer: 2"))
        Text = Gedruckt(AddressOf P.Übersicht_Drucken_BTN.PerformClick, "Sichtung")
        Assert.Matches("1 +II \| gelb +Schmidt +Anna", Text)
        Assert.Matches("2 +I \| rot +unbekannt +unbekannt", Text)
    End Sub

    ''' <summary>PPL-33: of a patient's 30 material rows, those that don't fit on the first page are printed on the second.</summary>
    <Fact>
    Public Sub Patient_mit_langer_Materialliste_drucken()
        Dim P = Zwei_Patienten()
        Wert("update [1_Patientendokumentation] set verbrauch = '" & String.Join("$", Enumerable.Range(1, 30).Select(Function(i) i & "§Stück§Verband " & i & "§01.01.2026 10:00§ext")) & "' where PatID = 1")
        Dim Seiten As String() = Gedruckt(AddressOf P.alle_Patienten_drucken_BTN.PerformClick, "Verband 1 ").Split(ChrW(12))
        Assert.Matches("Verband 30\s", Seiten(1))
    End Sub

    ''' <summary>
    ''' PPL-35: the refusal declaration is printed in German and English; the patient's remark and
    ''' destination record the refusal and the radio log gets a message.
    ''' </summary>
    <Fact>
    Public Sub Transportverweigerung()
        Dim P = Zwei_Patienten()
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        Dim Text As String = Gedruckt(AddressOf P.Transportverweigerung_BTN.PerformClick, "Refusal of transportation")
        Assert.Contains("Transportverweigerung Schmidt, Anna", Text)
        Assert.Contains("Hiermit erkläre ich: Schmidt, Anna geb. am 01.02.1980", Text)
        Assert.Equal("Patientin lehnt Transport ab !|Transportverweigerung", Wert("select Bemerkung||'|'||Transportziel from [1_Patientendokumentation] where PatID = 1"))
        Assert.Equal("Patientendokumentation|Patientin Schmidt , Anna lehnt Transport / Behandlung ab|Meldung", Wert("select Von||'|'||Meldung||'|'||Typ from [1]"))
    End Sub

    ''' <summary>
    ''' PPL-36/37: the incident's address is taken over as the patient's; a transport order opens
    ''' the incident editor with the next incident number, ambulance, destination and patient; without
    ''' vehicle it is refused.
    ''' </summary>
    <Fact>
    Public Sub Transportauftrag_und_Adresse()
        Dim P = Zwei_Patienten()
        Zeile_öffnen(P, P.Patienten_DGV, 0)
        P.Adresse_Einsatzort_Vorlage_BTN.PerformClick()
        Assert.Equal("Hauptstraße 1 Musterstadt", P.PatStrTB.Text & " " & P.PatOrtTB.Text)
        P.Transportziel_TC.SelectTab("Krankenhaus")
        P.Transportziel_CB.Text = "Klinikum Mitte / Musterstadt"
        P.Transportauftrag_BTN.PerformClick()
        Assert.Equal("Transport FZ / Ziel überprüfen", Hinweis())
        P.Transportfz_CB.Text = "RTW 1"
        P.Transportauftrag_BTN.PerformClick()
        Dim E = Application.OpenForms.OfType(Of Einsatzbearbeitung).Single()
        Assert.Equal("1|Transportauftrag|Klinikum Mitte |Hauptstraße 1|Musterstadt", String.Join("|", E.Einsatznummer_TXT.Text, E.Einsatzart_CB.Text, E.Transportziel_CB.Text, E.Straße_TXT.Text, E.Einsatzort_txt.Text))
    End Sub

    ''' <summary>PPL-41: the patient list is exported as quoted, ";"-separated lines to the chosen file.</summary>
    <Fact>
    Public Sub Patienten_exportieren()
        Dim P = Zwei_Patienten()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), "AHK_Verletzte.xml")
        File.Delete(Datei)
        Antwort = Sub(f As Form)
                      If f.Text <> "Save As" Then f.Close() : Return
                      Dateiwahl(Datei)(f)
                  End Sub
        P.Xenios_BTN.PerformClick()
        Dim Zeilen As String() = File.ReadAllLines(Datei)
        Assert.Equal("""Meldekarten für Verletzte und Kranke""", Zeilen(0))
        Assert.StartsWith("""Schmidt"";""Anna"";""01.02.1980"";""", Zeilen(4))
        Assert.StartsWith("""unbekannt"";""unbekannt"";", Zeilen(6))
    End Sub

    ''' <summary>PPL-45: a "Neu" reference from another module (the medical standby board) opens the patient tab on a new patient.</summary>
    <Fact>
    Public Sub Patient_aus_Verweis()
        XML_Verarbeitung.XML_Speichern("patientendokumentation", "True")
        ' The program's buttons answer only in the shown main window: the program started on a fresh database.
        File.Copy(Schema, Datenbankdatei, True)
        Starten()
        Modulverweis.Verweis_ausführen("patientendokumentation", "Patientendokumentation", Hauptfenster.Patientendokumentation_TSMI, "Neu", "Patientendokumentation")
        Dim P As Patientendokumentation = Hauptfenster.Hauptform.SelectedTab.Controls(0)
        Assert.True(P.speichern_BTN.Enabled)
        Assert.Equal("externer Disponent", P.Erstellt_von_LBL.Text)
    End Sub

    ''' <summary>The affected-person module with Lena Berg (no. 1, found at the station, Polish, 10 years) and Paul Weber (no. 2) saved through it (PPL-47/49).</summary>
    Private Function Zwei_Betroffene() As Betroffenendokumentation
        Patientenstammdaten()
        Dim B = Modul(New Betroffenendokumentation)
        For Each Person In {"Berg Lena w 01.03.2016 polnisch", "Weber Paul m 05.06.1970 deutsch"}
            Dim Teile As String() = Person.Split(" "c)
            B.Neu_BTN.PerformClick()
            B.Einsatz_CB.SelectedIndex = 0
            B.Nummer_automatisch_RB.Checked = True
            B.PatNameTB.Text = Teile(0) : B.PatVornameTB.Text = Teile(1)
            If Teile(2) = "w" Then B.GeschlWRB.Checked = True Else B.GeschlMRB.Checked = True
            B.Geb_TXT.Text = Teile(3)
            B.Natioanlität_CB.Text = Teile(4)
            B.Sammelstelle_CB.Text = "Turnhalle"
            B.Fundort_TXT.Text = "Bahnhof"
            B.speichern_BTN.PerformClick()
        Next
        Return B
    End Function

    ''' <summary>
    ''' PPL-46/47/49/58/54: new affected persons get the next number and are saved with assembly
    ''' point, place found and nationality; a minor shows the guardian panel; the list, the
    ''' assembly points and the counts by gender and nationality follow; a person without name is
    ''' refused.
    ''' </summary>
    <Fact>
    Public Sub Betroffene_anlegen()
        Dim B = Zwei_Betroffene()
        Assert.Equal("1|0|Berg|Lena|weiblich|01.03.2016|polnisch|Turnhalle|Bahnhof|Disponent;2|0|Weber|Paul|männlich|05.06.1970|deutsch|Turnhalle|Bahnhof|Disponent",
                     Wert("select group_concat(PatID||'|'||ENR||'|'||nachname||'|'||vorname||'|'||geschlecht||'|'||geb||'|'||nat||'|'||Sammelstelle||'|'||Fundort||'|'||erstelltvon, ';') from [1_Betroffenendokumentation]"))
        Assert.Equal(2, B.Betroffenen_DGV.RowCount)
        Assert.Equal({"Turnhalle"}, B.Sammelstelle_CB.Items.Cast(Of String))
        Assert.Equal("2 1 1", String.Join(" ", B.gesamt_LBL.Text, B.männlich_Zahl_LBL.Text, B.weiblich_Zahl_LBL.Text))
        B.Neu_BTN.PerformClick()
        B.Geb_TXT.Text = Date.Now.AddYears(-17).ToString("dd.MM.yyyy")
        Assert.True(B.u18_PNL.Visible)
        B.Geb_TXT.Text = "01.01.1990"
        Assert.False(B.u18_PNL.Visible)
        B.speichern_BTN.PerformClick()
        Assert.Equal("Bitte Eingaben überprüfen!", Hinweis())
        B.Nationalität_Statistik_BTN.PerformClick()
        Assert.Equal({"deutsch 1", "polnisch 1"}, B.Statistik_Nationalität_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value))
    End Sub

    ''' <summary>
    ''' PPL-48/55/61/60/50: an opened person is locked; material used is booked and saved with
    ''' the person by Ctrl+S; a reminder raises its alarm; the logged-in user deletes the person.
    ''' </summary>
    <Fact>
    Public Sub Betroffene_öffnen_Material_Wecker_löschen()
        Dim B = Zwei_Betroffene()
        Zeile_öffnen(B, B.Betroffenen_DGV, 0)
        Assert.Equal("Berg", B.PatNameTB.Text)
        Assert.Equal("Disponent", Wert("select Name from [1_gesperrt] where ID = 'Betroffenendokumentation1'"))
        B.Verbrauch_CB.Text = "Wolldecke" : B.Mengeneinheit_CB.Text = "Stück" : B.anzahl_Verbrauch_TXT.Text = "1"
        B.verbrauch_hinzufügen_BTN.PerformClick()
        B.verbrauch_hinzufügen_BTN.PerformClick()
        Assert.Equal("Kein Verbrauch / keine Anzahl eingegeben", Hinweis())
        Taste(B, Keys.Control Or Keys.S)
        Assert.Matches("^1§Stück§Wolldecke§[0-9. :]+§ext$", Wert("select verbrauch from [1_Betroffenendokumentation] where PatID = 1"))
        Assert.Equal("1 Wolldecke Betr. Doku Turnhalle", Wert("select Anzahl||' '||Material||' '||FZ from [1_Verbrauch]"))
        Zeile_öffnen(B, B.Betroffenen_DGV, 1)
        B.Wecker_BTN.PerformClick()
        Dim W = Application.OpenForms.OfType(Of Wecker_anlegen).Single()
        W.Weckerzeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        W.speichern_BTN.PerformClick()
        Hauptfenster.set_Wecker_Abfrage("Betroffenendokumentation2", "1")
        Assert.Equal("Wecker Betroffener Weber , Paul  ( 2 )", Application.OpenForms.OfType(Of Wecker_alarm).Single().Text)
        Hauptfenster.angemeldet = True
        Zeile_öffnen(B, B.Betroffenen_DGV, 1)
        B.Löschen_BTN.PerformClick()
        Assert.Equal("Berg", Wert("select group_concat(nachname) from [1_Betroffenendokumentation]"))
        Assert.Equal("0", Wert("select Status from [1_Wecker]").ToString())
    End Sub

    ''' <summary>PPL-48: a person locked by another dispatcher opens read-only.</summary>
    <Fact>
    Public Sub Betroffener_gesperrt_nur_lesen()
        Dim B = Zwei_Betroffene()
        Wert("update [1_gesperrt] set Name = 'Kollege', Status = -1 where ID = 'Betroffenendokumentation1'")
        Zeile_öffnen(B, B.Betroffenen_DGV, 0)
        Assert.Equal("Berg", B.PatNameTB.Text)
        Assert.False(B.speichern_BTN.Enabled)
    End Sub

    ''' <summary>PPL-61: Ctrl+S pressed in the Name field saves the affected person as Speichern does.</summary>
    <Fact>
    Public Sub Betroffene_Strg_S_im_Namensfeld_speichert()
        Dim B = Modul(New Betroffenendokumentation)
        B.Neu_BTN.PerformClick()
        B.Einsatz_CB.SelectedIndex = 0
        B.Nummer_automatisch_RB.Checked = True
        B.PatNameTB.Text = "Berg" : B.PatVornameTB.Text = "Lena"
        B.GeschlWRB.Checked = True
        Taste(B.PatNameTB, Keys.Control Or Keys.S)
        Assert.Equal("Berg|Lena", Wert("select nachname||'|'||vorname from [1_Betroffenendokumentation]"))
    End Sub

    ''' <summary>PPL-46: a mistyped birth date that is no date (31 February) is saved as typed, without a crash.</summary>
    <Fact>
    Public Sub Betroffene_unmögliches_Geburtsdatum()
        Dim B = Modul(New Betroffenendokumentation)
        B.Neu_BTN.PerformClick()
        B.Einsatz_CB.SelectedIndex = 0
        B.Nummer_automatisch_RB.Checked = True
        B.PatNameTB.Text = "Berg" : B.PatVornameTB.Text = "Lena"
        B.GeschlWRB.Checked = True
        B.Geb_TXT.Text = "31.02.2016"
        B.speichern_BTN.PerformClick()
        Assert.Equal("Berg|31.02.2016", Wert("select nachname||'|'||geb from [1_Betroffenendokumentation]"))
    End Sub

    ''' <summary>PPL-51/52/53: an affected person's sheet with its barcode (scanned back), all sheets and the overview printed.</summary>
    <Fact>
    Public Sub Betroffene_drucken()
        Hauptfenster.KonfigurierenToolStripMenuItem.PerformClick()
        Programm.Forms.BarcodeKonfig.Dispose()
        Dim B = Zwei_Betroffene()
        Zeile_öffnen(B, B.Betroffenen_DGV, 0)
        B.Bemerkung_RTB.Text = "sucht Mutter"
        Dim Text As String = Gedruckt(AddressOf B.Betroffenendokumentation_Drucken_BTN.PerformClick, "sucht Mutter")
        Assert.Contains("Berg", Text)
        Gedruckten_Barcode_scannen(0.9F, 4.3F, 11.69F - 1.5F + 0.3F)
        Assert.Equal("bet.1.1", Code128Logic.BarcodeLesen(True, True, "bet"))
        Assert.Contains("Weber", Gedruckt(AddressOf B.alle_betroffene_drucken_BTN.PerformClick, "Weber"))
        Text = Gedruckt(AddressOf B.Übersicht_Drucken_BTN.PerformClick, "Geburtstag")
        Assert.Matches("1 +Berg +Lena .* 01.03.2016 +weiblich", Text)
        Assert.Matches("2 +Weber +Paul", Text)
    End Sub

    ''' <summary>PPL-52: of an affected person's 30 material rows, those that don't fit on the first page are printed on the second.</summary>
    <Fact>
    Public Sub Betroffener_mit_langer_Materialliste_drucken()
        Dim B = Zwei_Betroffene()
        Wert("update [1_Betroffenendokumentation] set verbrauch = '" & String.Join("$", Enumerable.Range(1, 30).Select(Function(i) i & "§Stück§Wolldecke " & i & "§01.01.2026 10:00§ext")) & "' where PatID = 1")
        Dim Seiten As String() = Gedruckt(AddressOf B.alle_betroffene_drucken_BTN.PerformClick, "Wolldecke 1 ").Split(ChrW(12))
        Assert.Matches("Wolldecke 30\s", Seiten(1))
    End Sub

    ''' <summary>
    ''' PPL-42/57: a patient taken over into the affected-person documentation (the main window
    ''' opens its tab and hands the patient to the open module) as a new unsaved record; saved, and
    ''' taken back into the patient documentation.
    ''' </summary>
    <Fact>
    Public Sub Patient_und_Betroffener_übernehmen()
        XML_Verarbeitung.XML_Speichern("betroffenendokumentation", "True")
        XML_Verarbeitung.XML_Speichern("patientendokumentation", "True")
        Dim P = Zwei_Patienten()
        Dim B = Modul(New Betroffenendokumentation)
        P.Patienten_DGV.Rows(0).Selected = True
        P.VorlageBetroffendokumentationToolStripMenuItem.PerformClick()
        Assert.True(Hauptfenster.Hauptform.TabPages.ContainsKey("Betroffenendokumentation"))
        Assert.Equal("Schmidt Anna 01.02.1980 True", String.Join(" ", B.PatNameTB.Text, B.PatVornameTB.Text, B.Geb_TXT.Text, B.GeschlWRB.Checked))
        Assert.Equal(0L, Wert("select count(*) from [1_Betroffenendokumentation]"))
        B.Nummer_automatisch_RB.Checked = True
        B.speichern_BTN.PerformClick()
        Assert.Equal("Schmidt", Wert("select nachname from [1_Betroffenendokumentation]"))
        B.Betroffenen_DGV.Rows(0).Selected = True
        B.Vorlage_PatientendokumentationToolStripMenuItem.PerformClick()
        Assert.Equal("Schmidt Anna True", String.Join(" ", P.PatNameTB.Text, P.PatVornameTB.Text, P.GeschlWRB.Checked))
        Assert.True(P.speichern_BTN.Enabled)
    End Sub

    ''' <summary>PPL-57: an affected person of unknown gender taken into the patient documentation has "unbekannt" checked, not "männlich".</summary>
    <Fact>
    Public Sub Betroffener_unbekannten_Geschlechts_als_Patient()
        XML_Verarbeitung.XML_Speichern("patientendokumentation", "True")
        Dim P = Modul(New Patientendokumentation)
        Dim B = Modul(New Betroffenendokumentation)
        B.Neu_BTN.PerformClick()
        B.Einsatz_CB.SelectedIndex = 0
        B.Nummer_automatisch_RB.Checked = True
        B.PatNameTB.Text = "Berg" : B.PatVornameTB.Text = "Lena" : B.GeschlUnbekannt.Checked = True
        B.speichern_BTN.PerformClick()
        B.Betroffenen_DGV.Rows(0).Selected = True
        B.Vorlage_PatientendokumentationToolStripMenuItem.PerformClick()
        Assert.Equal("Berg True False", String.Join(" ", P.PatNameTB.Text, P.GeschlUnbekannt.Checked, P.GeschlMRB.Checked))
    End Sub

    ''' <summary>
    ''' PPL-43/62/63/64/59: the search from the patient tab lists the patients with their triage
    ''' colours, refuses an empty search, finds by name part and by scanned barcode, and shows the
    ''' found patient in the patient tab; from the affected-person tab and in both tables at once it
    ''' searches affected persons too.
    ''' </summary>
    <Fact>
    Public Sub Patienten_und_Betroffene_suchen()
        Dim P = Zwei_Patienten()
        Dim B = Zwei_Betroffene()
        P.Suche_BTN.PerformClick()
        Dim S = Application.OpenForms.OfType(Of PatBetroffenensuche).Single()
        Assert.Equal({Color.Yellow, Color.Red}, S.Suche_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Style.BackColor))
        S.suchen_BTN.PerformClick()
        Assert.Equal("Suchbegriff eingeben", Hinweis())
        S.Nachname_CB.Text = "chmi"
        S.suchen_BTN.PerformClick()
        Assert.Equal("Schmidt", S.Suche_DGV.Rows.Cast(Of DataGridViewRow).Single().Cells(2).Value)
        S.Suchenin_CB.Text = "Betroffenen- / Patientendokumentation"
        S.Suchenin_CB.Text = "Patientendokumentation"
        Antwort = Eingeben("pat.1.2")
        S.Barcode_BTN.PerformClick()
        Assert.Equal("unbekannt", S.Suche_DGV.SelectedRows(0).Cells(2).Value)
        Klicken(S.Suche_DGV, S.Suche_DGV.GetRowDisplayRectangle(1, False))
        S.anzeigen_BTN.PerformClick()
        Assert.True(Hauptfenster.Hauptform.TabPages.ContainsKey("Patientendokumentation"))
        Assert.Equal("2", P.Patienten_DGV.SelectedRows(0).Cells(0).Value)
        B.Suche_BTN.PerformClick()
        S = Application.OpenForms.OfType(Of PatBetroffenensuche).Single()
        S.vorname_CB.Text = "Paul"
        S.suchen_BTN.PerformClick()
        Assert.Equal("b2", S.Suche_DGV.Rows.Cast(Of DataGridViewRow).Single().Cells(0).Value)
        S.Close()
        S = New PatBetroffenensuche(PatBetroffenensuche.suche_in.patbetr)
        S.Show()
        Assert.Equal(4, S.Suche_DGV.RowCount)
    End Sub

    ''' <summary>The hazardous-goods sheet of the main incident, opened from a situation report (PPL-65).</summary>
    Private Shared Function Gefahrstoffblatt() As Gefährliche_Stoffe_Güter
        Dim L As New Lagemeldung(0, "")
        L.Show()
        L.Einsatz_CB.SelectedIndex = 0
        L.Neu_BTN.PerformClick()
        L.GSGEinsatz_CB.Checked = True
        L.gefahrstoffblatt_BTN.PerformClick()
        L.Close()
        Return Application.OpenForms.OfType(Of Gefährliche_Stoffe_Güter).Single()
    End Function

    ''' <summary>A substance recorded on the sheet (PPL-66): name, UN number, TRK value, liquid, up to 10 kg, skin-resorptive.</summary>
    Private Shared Sub Stoff_erfassen(G As Gefährliche_Stoffe_Güter, Name As String, UN As String)
        G.Neu_BTN.PerformClick()
        G.Einsatz_CB.SelectedIndex = 0
        G.Stoffname_RTB.Text = Name
        G.UnNummer_txt.Text = UN
        G.TRK_Wert_TXT.Text = "5 ml/m³"
        G.flüssig_RB.Checked = True
        G.Menge_10kg_RB.Checked = True
        G.Hautresorptiv_CB.Checked = True
        G.speichern_BTN.PerformClick()
    End Sub

    ''' <summary>
    ''' PPL-65/66/67/69: the sheet of the main incident lists its substances; new substances are
    ''' saved (one without name refused) with the hazard diamond as edited; a listed substance is
    ''' opened again with its fields and diamond.
    ''' </summary>
    <Fact>
    Public Sub Gefahrstoffe_erfassen()
        Dim G = Gefahrstoffblatt()
        Assert.Equal(0, G.Übersicht_DGV.RowCount)
        G.Neu_BTN.PerformClick()
        G.speichern_BTN.PerformClick()
        Assert.Equal("Eingaben überprüfen", Hinweis())
        Stoff_erfassen(G, "Benzin", "1203")
        G.Neu_BTN.PerformClick()
        G.Einsatz_CB.SelectedIndex = 0
        G.Stoffname_RTB.Text = "Chlor"
        G.gasförmig_RB.Checked = True
        G.Menge_über_1000kg.Checked = True
        G.GetType().GetMethod("Gefahrendiamant1_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {G.Gefahrendiamant1, EventArgs.Empty})
        G.Gesundheitsgefahr_DGV.ClearSelection()
        G.Gesundheitsgefahr_DGV.Rows(4).Selected = True
        G.Gefahrendiamant_übernehmen_BTN.PerformClick()
        Assert.Equal("3", G.Gefahrendiamant1.Gesundheitsgefahr)
        G.speichern_BTN.PerformClick()
        Assert.Equal("0|Benzin|1203|flüssig|bis 10 kg|-1|;0|Chlor||gasförmig|über 1.000 kg|0|3", Wert("select group_concat(ENR||'|'||Stoffname||'|'||UNNummer||'|'||Stoffart||'|'||Menge||'|'||Hautresorptiv||'|'||Gesundheitsgefahr, ';') from [1_Stoffinfo]"))
        Assert.Equal({"Benzin", "Chlor"}, G.Übersicht_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
        Zeile_öffnen(G, G.Übersicht_DGV, 1)
        Assert.Equal("Chlor True True 3", String.Join(" ", G.Stoffname_RTB.Text, G.gasförmig_RB.Checked, G.Menge_über_1000kg.Checked, G.Gefahrendiamant1.Gesundheitsgefahr))
        Zeile_öffnen(G, G.Übersicht_DGV, 0)
        Assert.Equal("1203 5 ml/m³ True", G.UnNummer_txt.Text & " " & G.TRK_Wert_TXT.Text & " " & G.Hautresorptiv_CB.Checked)
    End Sub

    ''' <summary>PPL-68: the substance sheet printed, data sheet and technical data.</summary>
    <Fact>
    Public Sub Gefahrstoff_drucken()
        Dim G = Gefahrstoffblatt()
        Stoff_erfassen(G, "Benzin", "1203")
        Zeile_öffnen(G, G.Übersicht_DGV, 0)
        Dim Text As String = Gedruckt(AddressOf G.Drucken_BTN.PerformClick, "Benzin")
        Assert.Contains("1203", Text)
        Assert.True(Text.Count(Function(Zeichen) Zeichen = vbFormFeed) >= 2)
    End Sub

    ''' <summary>
    ''' PPL-70: without a chosen hazardous-substance database the menu (and the sheet's button) says
    ''' so; with one, its program is started in its own folder.
    ''' </summary>
    <Fact>
    Public Sub Gefahrstoffdatenbank_öffnen()
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "Gefahrstoffdatenbank")
        Dim Programm_datei As String = Path.Combine(Ordner, "gsg.sh")
        Directory.CreateDirectory(Ordner)
        File.Delete(Path.Combine(Ordner, "gestartet"))
        File.WriteAllText(Programm_datei, "#!/bin/sh" & vbLf & "pwd > gestartet" & vbLf)
        Process.Start("chmod", "+x """ & Programm_datei & """").WaitForExit()
        Dim G = Gefahrstoffblatt()
        G.Gefahrstoffdatenbank_öffnen_BTN.PerformClick()
        Assert.False(File.Exists(Path.Combine(Ordner, "gestartet")))
        XML_Verarbeitung.XML_Speichern("GSG", Programm_datei)
        Hauptfenster.GefahrstoffdatenbankToolStripMenuItem.PerformClick()
        Dim Ende As Date = Date.Now.AddSeconds(10)
        Do Until File.Exists(Path.Combine(Ordner, "gestartet")) OrElse Date.Now > Ende
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal(Ordner, File.ReadAllText(Path.Combine(Ordner, "gestartet")).Trim())
    End Sub

    ''' <summary>
    ''' PPL-37/56: street and town completed from the street directory on Enter; the postcode found
    ''' by the geocoder (the web stand-in, started here) for patients and affected persons; without
    ''' street the lookup asks for it.
    ''' </summary>
    <Fact>
    Public Sub Adressen_nachschlagen()
        Wert("insert into Straßenverzeichnis (Straße, Stadt, Ortsteil) values ('Bahnhofstraße', 'Musterstadt', '')")
        Dim Port As Integer = Freier_Port()
        Dim Dienst As Process = Standin_starten("Webdienste.exe", Port & " Schlüssel")
        Try
            For Each Einstellung In {"internet=True", "Internet_Host=127.0.0.1", "Server_Host=127.0.0.1", "URL_Geocoding=http://127.0.0.1:" & Port & "/maps/api/geocode/xml?address="}
                XML_Verarbeitung.XML_Speichern(Einstellung.Split("="c)(0), Einstellung.Substring(Einstellung.IndexOf("="c) + 1))
            Next
            Dim P = Zwei_Patienten()
            Zeile_öffnen(P, P.Patienten_DGV, 0)
            P.PatStrTB.Text = "Bahnh"
            Taste(P, "PatOrtTB_KeyDown", P.PatStrTB)
            Assert.Equal("Bahnhofstraße Musterstadt", P.PatStrTB.Text & " " & P.PatOrtTB.Text)
            P.PatStrTB.Text = "Bahnhofstraße 5"
            Taste(P, "PatPLZMTB_KeyDown", P.PatPLZMTB)
            Assert.Equal("12345", P.PatPLZMTB.Text)
            Dim B = Zwei_Betroffene()
            Zeile_öffnen(B, B.Betroffenen_DGV, 0)
            B.PatOrtTB.Text = "Beispieldorf"
            Taste(B, "PatPLZMTB_KeyDown", B.PatPLZMTB)
            Assert.Equal("Straße / Ort eingeben", Hinweis())
            B.PatStrTB.Text = "Dorfstraße 3"
            Taste(B, "PatPLZMTB_KeyDown", B.PatPLZMTB)
            Assert.Equal("12346", B.PatPLZMTB.Text)
        Finally
            Dienst.Kill()
        End Try
    End Sub
End Class
