Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The main window (MAIN-01 … MAIN-36): dispatcher change, Verwaltung menu, module tabs, status
''' bar, shortcuts, exit and the reference windows. Most tests use the main window's default
''' instance as the menus reach it, without its Load (the start is ClientTests'); it is disposed
''' after each test, so that no menu state reaches the next one.
''' </summary>
Public Class HauptfensterTests
    Inherits Umgebung
    Implements IDisposable

    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        MyBase.Dispose()
        Programm.Forms.Funkruf = Nothing
    End Sub

    Private Shared ReadOnly Property Hauptfenster As Funkruf
        Get
            Return Programm.Forms.Funkruf
        End Get
    End Property

    ''' <summary>As after the start: connected, the upgrade chain run, incident 1 open.</summary>
    Private Shared Sub Einsatz_offen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
    End Sub

    ''' <summary>Dark pixels of a cell as the grid draws it: none when its text is not drawn.</summary>
    Private Shared Function Tinte(Tabelle As DataGridView, Spalte As Integer, Zeile As Integer) As Integer
        Dim r As Rectangle = Tabelle.GetCellDisplayRectangle(Spalte, Zeile, False)
        Using Bild As New Bitmap(Tabelle.Width, Tabelle.Height)
            Tabelle.DrawToBitmap(Bild, New Rectangle(0, 0, Tabelle.Width, Tabelle.Height))
            Return Enumerable.Range(r.Left, r.Width).Sum(Function(x) Enumerable.Range(r.Top, r.Height).Count(Function(y) Bild.GetPixel(x, y).GetBrightness() < 0.5))
        End Using
    End Function

    ''' <summary>
    ''' MAIN-05: Verwaltung›Disponentenwechsel shows the dispatchers readable and hands the radio log
    ''' over to the one chosen, in a new role, once their own password is given (a wrong one is
    ''' refused); choosing the same dispatcher and role again is refused.
    ''' </summary>
    <Fact>
    Public Sub Disponentenwechsel_übergibt_das_Protokoll()
        Starten()
        Wert("INSERT INTO Disponent (Name, Kürzel, Funktion, Passwort) VALUES ('Anna Muster', 'AM', 'S2', 'Florian')")
        Dim Kürzel As Integer, Fehlversuch As Boolean
        Antwort = Sub(f As Form)
                      If TypeOf f Is Dispologin Then
                          Dim l As Dispologin = f
                          l.PasswordTextBox.Text = "florian"
                          l.OK.PerformClick()
                          Fehlversuch = l.Visible
                          l.PasswordTextBox.Text = "Florian"
                          l.OK.PerformClick()
                          Return
                      End If
                      Dim d As Dispowechsel = f
                      ' Ordered by name: Anna Muster, externer Disponent.
                      Kürzel = Tinte(d.Disponenten_DGV, 2, 1)
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Funktion_CB.Text = "S2"
                      d.Auswählen_BTN.PerformClick()
                  End Sub
        Hauptfenster.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.True(Kürzel > 0, "Kürzel ""ext"" nicht zu sehen")
        Assert.True(Fehlversuch)
        Assert.Contains("Login fehlgeschlagen", Hinweise())
        Assert.Equal("Dispo: AM", Hauptfenster.Dispo_LBL.Text)
        Assert.Equal("S2", Wert("SELECT letzte_Funktion FROM Disponent WHERE Name = 'Anna Muster'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Funktion WHERE Funktion = 'S2'"))
        Assert.Equal("externer Disponent ( Leiter ) übergibt Protokollierung an Anna Muster ( S2 )", Wert("SELECT Meldung FROM [1] WHERE Typ = 'Info'"))
        Dim Offen As Boolean
        Antwort = Sub(f As Form)
                      If TypeOf f Is Dispologin Then
                          DirectCast(f, Dispologin).PasswordTextBox.Text = "Florian"
                          DirectCast(f, Dispologin).OK.PerformClick()
                          Return
                      End If
                      Dim d As Dispowechsel = f
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Auswählen_BTN.PerformClick()
                      Offen = d.Visible
                      d.Close()
                  End Sub
        Hauptfenster.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.True(Offen)
        Assert.Contains("Neuer und alter Disponent / Funktion gleich" & vbNewLine & "Vorgang abgebrochen", Hinweise())
        Assert.Equal("Dispo: AM", Hauptfenster.Dispo_LBL.Text)
    End Sub

    ''' <summary>
    ''' MAIN-05, logged in: a dispatcher added while a row was selected reloads the list with none
    ''' selected; Auswählen then asks for a dispatcher and keeps the window open.
    ''' </summary>
    <Fact>
    Public Sub Disponentenwechsel_nach_Neu_ohne_Auswahl()
        Verbinden()
        Call New Datenbank().DB_Update()
        Anmelden_als("Einsatzleitung")
        Dim Offen As Boolean
        Antwort = Sub(f As Form)
                      Dim d As Dispowechsel = f
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.NeuToolStripMenuItem.PerformClick()
                      d.Nametxt.Text = "Anna Muster"
                      d.Kürzeltxt.Text = "AM"
                      d.variabel.PerformClick()
                      d.Funktion_CB.Text = "S2"
                      d.Auswählen_BTN.PerformClick()
                      Offen = d.Visible
                      d.Close()
                  End Sub
        Hauptfenster.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.True(Offen)
        Assert.Contains("Erst Disponent wählen und dann auf ""Auswählen""", Hinweise())
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM Disponent"))
    End Sub

    ''' <summary>
    ''' MAIN-06/07/08: Verwaltung›Anmelden as Einsatzleitung offers "Alle Sperren aufheben", which
    ''' frees every lock of the incident, and "5 Ton Alarmierung"›"Alle alarmierten Schleifen
    ''' löschen", which asks for the password again (a wrong one deletes nothing), deletes the
    ''' alarmed loops and logs it; Abmelden hides both again.
    ''' </summary>
    <Fact>
    Public Sub Anmeldung_gibt_Sperren_und_Schleifen_frei()
        Einsatz_offen()
        Funkruf.Dispo_Kürzel = "ext"
        Wert("UPDATE [1_Gesperrt] SET Name = 'Anna Muster', Status = -1")
        Wert("INSERT INTO [1_alarmierteSchleifen] (Name, Schleife, Uhrzeit) VALUES ('FF Musterstadt', '12345', '10:00'), ('FF Nebenort', '23456', '10:01')")
        Antwort = Anmeldung("Einsatzleitung")
        Dim h As Funkruf = Hauptfenster
        h.AnmeldenToolStripMenuItem.PerformClick()
        Assert.Equal("Sie sind als Einsatzleitung angemeldet!", h.HinweisAngemeldet.Text)
        Assert.True(h.AlleSperrenAufhebenToolStripMenuItem.Available)
        h.AlleSperrenAufhebenToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_Gesperrt] WHERE Name <> '' OR Status"))
        Assert.Contains("Alle Sperren aufgehoben", Hinweise())

        Assert.True(h.TonAlarmierungToolStripMenuItem.Available)
        Antwort = Anmeldung("Konfiguration")
        h.AlarmierteSchleifenLöchenToolStripMenuItem.PerformClick()
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM [1_alarmierteSchleifen]"))
        Assert.Contains("Alarmierte Schleifen löschen nicht möglich", Hinweise())
        Antwort = Anmeldung("Einsatzleitung")
        h.AlarmierteSchleifenLöchenToolStripMenuItem.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM [1_alarmierteSchleifen]"))
        Assert.Equal("EL", Wert("SELECT Von FROM [1] WHERE Meldung = 'Alle Alarmierten Schleifen  gelöscht!' AND Disponent = 'ext'"))

        h.AnmeldenToolStripMenuItem.PerformClick()
        Assert.False(h.AlleSperrenAufhebenToolStripMenuItem.Available)
        Assert.False(h.TonAlarmierungToolStripMenuItem.Available)
        Assert.False(h.HinweisAngemeldet.Available)
    End Sub

    ''' <summary>
    ''' MAIN-09/10/11: with the town filter switched on in Konfiguration, the main window starts
    ''' with "Nur Fahrzeuge aus Musterstadt anzeigen" checked and the vehicle overview showing only
    ''' the town's vehicles; unchecking it shows all again. "Nur registrierte Helfer anzeigen"
    ''' toggles its filter; "Nacht Ansicht" turns the open modules olive and back.
    ''' </summary>
    <Fact>
    Public Sub Stadtfilter_Helferfilter_und_Nachtansicht()
        XML_Verarbeitung.XML_Speichern("Stadt", "Musterstadt")
        XML_Verarbeitung.XML_Speichern("StadtaktCB", True.ToString)
        Starten()
        Wert("INSERT INTO [1_Fahrzeuge] (Stadt, Funkruf, Typ, Status) VALUES ('Musterstadt', 'Florian Musterstadt 1/10-1', 'ELW 1', '2'), ('Nebenort', 'Florian Nebenort 1/44-1', 'LF 10', '2')")
        Dim h As Funkruf = Hauptfenster
        Dim Übersicht As Fahrzeugübersicht = h.Hauptform.TabPages("Fahrzeugübersicht").Controls(0)
        Dim Stadtfilter As ToolStripMenuItem = h.NurStadtToolStripMenuItem
        Assert.Equal("Nur Fahrzeuge aus Musterstadt anzeigen", Stadtfilter.Text)
        Assert.True(Stadtfilter.Available And Stadtfilter.Enabled And Stadtfilter.Checked)
        h.Fahrzeugübersicht_laden()
        Assert.Equal(1, Übersicht.LV_Fahrzeugliste.Items.Count)
        Stadtfilter.PerformClick()
        Assert.False(h.örtlich)
        Assert.Equal(2, Übersicht.LV_Fahrzeugliste.Items.Count)

        h.NurRegistrierteHelferAnzeigenToolStripMenuItem.PerformClick()
        Assert.True(h.registrierete_Helfer And h.NurRegistrierteHelferAnzeigenToolStripMenuItem.Checked)
        h.NurRegistrierteHelferAnzeigenToolStripMenuItem.PerformClick()
        Assert.False(h.registrierete_Helfer Or h.NurRegistrierteHelferAnzeigenToolStripMenuItem.Checked)

        h.NachtAnsichtToolStripMenuItem.PerformClick()
        Assert.Equal(Color.Olive, Übersicht.BackColor)
        Assert.Equal(Color.Olive, h.Hintergrundsfarbe)
        h.NachtAnsichtToolStripMenuItem.PerformClick()
        Assert.Equal(SystemColors.Control, Übersicht.BackColor)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>Verwaltung›Anmelden with a role's password, as a user logs in.</summary>
    Private Sub Anmelden_als(Kennwort As String)
        Antwort = Anmeldung(Kennwort)
        Hauptfenster.AnmeldenToolStripMenuItem.PerformClick()
        Antwort = Nothing
    End Sub

    ''' <summary>
    ''' MAIN-18: Menü›Nachschlagewerk›Funkalphabet lists the shipped alphabet; a letter picked in
    ''' the search gives its German and international word, an emptied search clears them.
    ''' </summary>
    <Fact>
    Public Sub Funkalphabet_zeigt_und_sucht_Buchstaben()
        Verbinden()
        Hauptfenster.FunkalphabetToolStripMenuItem.PerformClick()
        Dim f As Funkalphabet = Programm.Forms.Funkalphabet
        Assert.Equal(29, f.Funkalphabetlist.Items.Count)
        f.Such_Buchstabetxt.Text = "Q"
        Assert.Equal("Quelle", f.Such_deutschtxt.Text)
        Assert.Equal("Quebec", f.Such_internationaltxt.Text)
        f.Such_Buchstabetxt.Text = "Ü"
        Assert.Equal("Übermut", f.Such_deutschtxt.Text)
        f.Such_Buchstabetxt.Text = ""
        Assert.Equal("", f.Such_deutschtxt.Text & f.Such_internationaltxt.Text)
    End Sub

    ''' <summary>
    ''' MAIN-19: Menü›Nachschlagewerk›"Funkschlüssel Rettungsdienst", logged in as Einsatzleitung:
    ''' codes are added (a code already there is refused), changed and deleted, each with its admin
    ''' log row; deleting all is left to the Konfigurator.
    ''' </summary>
    <Fact>
    Public Sub Funkschlüssel_anlegen_ändern_löschen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Anmelden_als("Einsatzleitung")
        Hauptfenster.FunkschlüsselRettungsdienstToolStripMenuItem.PerformClick()
        Dim f As Funkschlüssel = Programm.Forms.Funkschlüssel
        Assert.True(f.FunksschlüsselMenüStrip.Visible)
        Assert.False(f.AlleEinträgeLöschenToolStripMenuItem.Enabled)
        For Each Eintrag In {({"1", "Notarzt nachgefordert"}), ({"2", "Patient transportbereit"}), ({"1", "Rettungshubschrauber angefordert"})}
            f.NeuToolStripMenuItem.PerformClick()
            f.codetxt.Text = Eintrag(0)
            f.bedeutungtxt.Text = Eintrag(1)
            f.variabel.PerformClick()
        Next
        Assert.Contains("Code bereits Vorhanden", Hinweise())
        Assert.Equal(2, f.Funkschlüssellist.Items.Count)
        f.Funkschlüssellist.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "2").Selected = True
        f.ÄndernToolStripMenuItem.PerformClick()
        f.bedeutungtxt.Text = "Patient übergeben"
        f.variabel.PerformClick()
        f.Funkschlüssellist.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "1").Selected = True
        f.LöschenToolStripMenuItem.PerformClick()
        f.variabel.PerformClick()
        Assert.Equal("2|Patient übergeben", Wert("SELECT group_concat(Code || '|' || Bedeutung) FROM Funkschlüssel"))
        Assert.Equal({"2"}, f.Funkschlüssellist.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal(4L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Form = 'Funkschlüssel'"))
    End Sub

    ''' <summary>
    ''' MAIN-19: after login the radio codes' window shows its edit menu above the list, and "Neu"
    ''' its edit panel below it, as the channel overview does.
    ''' </summary>
    <Fact>
    Public Sub Funkschlüssel_Menü_und_Eingabe_neben_der_Liste()
        Verbinden()
        Call New Datenbank().DB_Update()
        Anmelden_als("Einsatzleitung")
        Hauptfenster.FunkschlüsselRettungsdienstToolStripMenuItem.PerformClick()
        Dim f As Funkschlüssel = Programm.Forms.Funkschlüssel
        Assert.Equal(f.FunksschlüsselMenüStrip.Bottom, f.Funkschlüssellist.Top)
        f.NeuToolStripMenuItem.PerformClick()
        Assert.Equal(f.FunkschlüsselPanel.Top, f.Funkschlüssellist.Bottom)
        Assert.Equal(f.ClientSize.Height, f.FunkschlüsselPanel.Bottom)
    End Sub

    ''' <summary>
    ''' MAIN-20: Menü›Nachschlagewerk›Kanalübersicht, logged in: channel rows with their 4 m and 2 m
    ''' columns are added (an abbreviation already there is refused), changed and deleted.
    ''' </summary>
    <Fact>
    Public Sub Kanalübersicht_anlegen_ändern_löschen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Anmelden_als("Einsatzleitung")
        Hauptfenster.OrganisationsbezogeneKennworteBOSToolStripMenuItem.PerformClick()
        Dim f As Kennworte = Programm.Forms.Kennworte
        Assert.True(f.OrgaMenüStrip.Visible)
        For Each Eintrag In {({"Feuerwehr", "Florian", "4m FW", "465", "2m FW", "35"}), ({"Rettungsdienst", "Rotkreuz", "4m RD", "410", "2m RD", "36"}), ({"THW", "Florian", "", "", "", ""})}
            f.NeuToolStripMenuItem.PerformClick()
            f.Nametxt.Text = Eintrag(0) : f.Kürzeltxt.Text = Eintrag(1) : f.vierMtxt.Text = Eintrag(2)
            f.Kanalviertxt.Text = Eintrag(3) : f.zweiMtxt.Text = Eintrag(4) : f.Kanalzweitxt.Text = Eintrag(5)
            f.variabel.PerformClick()
        Next
        Assert.Contains("Kürzel bereits Vorhanden", Hinweise())
        Assert.Equal(2, f.OrgaListe.Items.Count)
        f.OrgaListe.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Feuerwehr").Selected = True
        Assert.Equal("465", f.Kanalviertxt.Text)
        f.ÄndernToolStripMenuItem.PerformClick()
        f.Kanalzweitxt.Text = "37"
        f.variabel.PerformClick()
        f.OrgaListe.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Rettungsdienst").Selected = True
        f.LöschenToolStripMenuItem.PerformClick()
        f.variabel.PerformClick()
        Assert.Equal("Feuerwehr|Florian|4m FW|465|2m FW|37", Wert("SELECT group_concat(Name || '|' || Kürzel || '|' || [4Meter] || '|' || Kanal4Meter || '|' || [2Meter] || '|' || Kanal2Meter) FROM KennworteFunk"))
        Assert.Equal("Feuerwehr", f.OrgaListe.Items.Cast(Of ListViewItem).Single().Text)
    End Sub

    ''' <summary>A key pressed in the main window (its menu shortcuts, KeyPreview).</summary>
    Private Overloads Shared Sub Taste(Tasten As Keys)
        Dim h As Funkruf = Hauptfenster
        Dim Nachricht As Message = Message.Create(h.Handle, &H100, IntPtr.Zero, IntPtr.Zero)
        h.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h, {Nachricht, Tasten})
    End Sub

    ''' <summary>
    ''' MAIN-21/17/16: Menü›Nachschlagewerk›Tastenkombinationen lists the keys; F9 opens the phone
    ''' book only while that module is switched on; F1 without a manual and offline says so;
    ''' Ctrl+Shift+Alt+R (hidden item "Reset") closes the database connection.
    ''' </summary>
    <Fact>
    Public Sub Tastenkürzel_Handbuch_und_Reset()
        Einsatz_offen()
        Dim h As Funkruf = Hauptfenster
        h.TastenkombinationenToolStripMenuItem.PerformClick()
        Dim Liste As ListView = Programm.Forms.Tastenkombinationen.TastenkombinationenLV
        Assert.Equal({"F1", "F5", "F6", "F7", "F8", "F9", "F11", "F12", "STRG + M", "STRG + P", "STRG + S"}, Liste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim()))

        h.Menü_und_Module_laden()
        Taste(Keys.F9)
        Assert.Empty(Application.OpenForms.OfType(Of Telefonnummern))
        XML_Verarbeitung.XML_Speichern("telefonnummern", True.ToString)
        h.Menü_und_Module_laden()
        Taste(Keys.F9)
        Assert.Single(Application.OpenForms.OfType(Of Telefonnummern))

        File.Delete(Path.Combine(Application.StartupPath, "Handbuch.pdf"))
        Taste(Keys.F1)
        Assert.Contains("Handbuch nicht gefunden", Hinweise())

        Dim Verbindung As Object = GetType(Funkruf).GetField("con", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(h)
        Verbindung.Open()
        Taste(Keys.Control Or Keys.Shift Or Keys.Alt Or Keys.R)
        Assert.Equal(ConnectionState.Closed, Verbindung.State)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAIN-16: in the phone book that F9 opens, a name and then a group typed into the filter
    ''' that match no entry, each with Enter, find nothing and select nothing.
    ''' </summary>
    <Fact>
    Public Sub Telefonbuch_Filter_ohne_Treffer()
        Einsatz_offen()
        Wert("INSERT INTO Telefon (Organisation, Name, Telefon, Ort) VALUES ('Behörden', 'Ordnungsamt', '0451 9988', 'Musterstadt')")
        XML_Verarbeitung.XML_Speichern("telefonnummern", True.ToString)
        Hauptfenster.Menü_und_Module_laden()
        Taste(Keys.F9)
        Dim B As Telefonnummern = Programm.Forms.Telefonnummern
        B.Filter_Name_CB.Text = "Niemand"
        Taste(B.Filter_Name_CB, Keys.Enter)
        B.Filter_Gruppe_CB.Text = "Keine"
        Taste(B.Filter_Gruppe_CB, Keys.Enter)
        Assert.Equal(1, B.Nummern_LV.Items.Count)
        Assert.Empty(B.Nummern_LV.SelectedItems)
    End Sub

    ''' <summary>
    ''' MAIN-16: in the phone book with its objects shown, an object chosen after an entry with an
    ''' e-mail address shows no address, not the entry's.
    ''' </summary>
    <Fact>
    Public Sub Telefonbuch_Objekt_ohne_fremde_EMail()
        Einsatz_offen()
        Wert("INSERT INTO Telefon (Organisation, Name, Telefon, Ort, EMail) VALUES ('Behörden', 'Ordnungsamt', '0451 9988', 'Musterstadt', 'amt@musterstadt.de')")
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Telefon, Telefon2, Handy, Fax, Ort) VALUES ('Schule Nord', 'Schule', '0451 1111', '', '', '', 'Musterstadt')")
        XML_Verarbeitung.XML_Speichern("telefonnummern", True.ToString)
        Hauptfenster.Menü_und_Module_laden()
        Taste(Keys.F9)
        Dim B As Telefonnummern = Programm.Forms.Telefonnummern
        B.Filter_Objekte_CB.Checked = True
        Dim Eintrag = Function(Name As String) B.Nummern_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = Name)
        Eintrag("Ordnungsamt").Selected = True
        Assert.Equal("amt@musterstadt.de", B.E_Mail_LBL.Text)
        Eintrag("Schule Nord").Selected = True
        Assert.Equal("Schule Nord 0451 1111 ", String.Join(" ", B.Name_LBL.Text, B.Nummer1_LBL.Text, B.E_Mail_LBL.Text))
    End Sub

    ''' <summary>
    ''' MAIN-16, logged in: in the phone book with its objects shown, an entry added, deleted, and
    ''' then all entries deleted by the Konfigurator each leave the objects in the list.
    ''' </summary>
    <Fact>
    Public Sub Telefonbuch_behält_Objekte_nach_Speichern_und_Löschen()
        Einsatz_offen()
        Wert("INSERT INTO Objektverzeichnis (Objekt, Objektart, Telefon, Telefon2, Handy, Fax, Ort) VALUES ('Schule Nord', 'Schule', '0451 1111', '', '', '', 'Musterstadt')")
        XML_Verarbeitung.XML_Speichern("telefonnummern", True.ToString)
        Hauptfenster.Menü_und_Module_laden()
        Anmelden_als("Einsatzleitung")
        Hauptfenster.Konfigurator = True
        Taste(Keys.F9)
        Dim B As Telefonnummern = Programm.Forms.Telefonnummern
        Dim Namen = Function() B.Nummern_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
        B.Filter_Objekte_CB.Checked = True
        For Each Schritt In {1, 2}
            B.NeuToolStripMenuItem.PerformClick()
            B.organisation_CB.Text = "Behörden"
            B.Name_TXT.Text = "Ordnungsamt"
            B.Tel1_TXT.Text = "04519988"
            B.variabel.PerformClick()
            Assert.Equal({"Ordnungsamt", "Schule Nord"}, Namen())
            If Schritt = 1 Then
                B.Nummern_LV.Items(0).Selected = True
                B.LöschenToolStripMenuItem.PerformClick()
            Else
                Antwort = Anmeldung("Konfigurator")
                B.ALLEEinträgeLöschenToolStripMenuItem.PerformClick()
            End If
            Assert.Equal({"Schule Nord"}, Namen())
        Next
    End Sub

    ''' <summary>
    ''' MAIN-22: Menü›Nachschlagewerk›"Status Bedeutung" lists the ten statuses, each in the colour
    ''' that Konfiguration stored for it.
    ''' </summary>
    <Fact>
    Public Sub Statusbedeutung_in_den_Statusfarben()
        For Status As Integer = 0 To 9
            XML_Verarbeitung.XML_Speichern("Status" & Status, Color.FromArgb(255, 20 * Status, 100, 200 - 10 * Status).ToArgb.ToString)
        Next
        Hauptfenster.StatusBedeutungToolStripMenuItem.PerformClick()
        Dim Liste As ListView = Programm.Forms.Statusbedeutung.StatusbedeutungLV
        Assert.Equal(10, Liste.Items.Count)
        For Each Zeile As ListViewItem In Liste.Items
            Dim Status As Integer = CInt(Zeile.SubItems(1).Text)
            Assert.Equal(Color.FromArgb(255, 20 * Status, 100, 200 - 10 * Status).ToArgb, Zeile.SubItems(1).BackColor.ToArgb)
        Next
        Assert.Equal("Sprechwunsch", Liste.Items(5).SubItems(2).Text)
    End Sub

    ''' <summary>
    ''' MAIN-24/25: Menü›About shows product, version, membership and architecture (no membership:
    ''' "Kein Mitglied" in red; a valid one: its end date in green); a click on the version opens the
    ''' changelog, as Menü›Changelog does.
    ''' </summary>
    <Fact>
    Public Sub About_und_Changelog()
        ' As the start does without a licence (Funkruf.Programmstart.vb:46).
        Seriennummer.Prog_Sperren("Demo")
        Dim h As Funkruf = Hauptfenster
        h.AboutToolStripMenuItem.PerformClick()
        Dim a As About = Programm.Forms.About
        Assert.EndsWith("Einsatzstellenverwaltung", a.LabelProductName.Text)
        Assert.EndsWith(GetType(Funkruf).Assembly.GetName().Version.ToString(), a.LabelVersion.Text)
        Assert.Equal("Kein Mitglied", a.Vereinsmitgliedschaft_gültig_lbl.Text)
        Assert.Equal(Color.Red, a.Vereinsmitgliedschaft_gültig_lbl.ForeColor)
        Assert.Equal("Architektur  " & If(Environment.Is64BitProcess, "x64", "x86"), a.Lbl_Architektur.Text)
        a.Close()
        Application.DoEvents()
        h.gültige_Mitgliedschaft = True
        h.Ablaufdatum = "31.12.2099"
        h.AboutToolStripMenuItem.PerformClick()
        a = Programm.Forms.About
        Assert.Equal("31.12.2099", a.Vereinsmitgliedschaft_gültig_lbl.Text)
        Assert.Equal(Color.Green, a.Vereinsmitgliedschaft_gültig_lbl.ForeColor)
        Auslösen(a.LabelVersion, "OnClick", EventArgs.Empty)
        Dim c As Changelog = Application.OpenForms.OfType(Of Changelog).Single()
        Assert.NotEqual("", c.Changelog_txt.Text)
        c.Close()
        h.ChangelogToolStripMenuItem.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of Changelog))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAIN-29/34: logged in, a right click on "Gesamtstärke" offers "Gesamtstärke ändern"; the
    ''' number entered is stored and, with the vehicles' crews, shown in the header (not logged in,
    ''' no menu).
    ''' </summary>
    <Fact>
    Public Sub Gesamtstärke_ändern_und_Stärke_anzeigen()
        Einsatz_offen()
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Besatzung) VALUES ('Florian Musterstadt 1/10-1', '1 / 2 / 6'), ('Florian Musterstadt 1/44-1', '0 / 1 / 5')")
        Dim h As Funkruf = Hauptfenster
        Dim Rechtsklick = Sub() Auslösen(h.GeStärke_LBL, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Rechtsklick()
        Assert.Null(h.GeStärke_LBL.ContextMenuStrip)
        Anmelden_als("Einsatzleitung")
        Rechtsklick()
        Assert.Same(h.Stärke_CMS, h.GeStärke_LBL.ContextMenuStrip)
        Antwort = Eingeben("42")
        h.GesamtstärkeÄndernToolStripMenuItem.PerformClick()
        Assert.Equal("42", Wert("SELECT Gesamtstärke FROM Einsatz WHERE Einsatznummer = 1"))
        Assert.Equal("42", h.gesamtstärke_Zahl_LBL.Text)
        Assert.Equal("1/3/11 [ 15  ] ", h.aktuelletstärke_Zahl_LBL.Text)
        Assert.Contains("Gesamtstärke wurde geändert", Hinweise())
    End Sub

    ''' <summary>
    ''' MAIN-28: Menü›Beenden, confirmed, deletes the map caches, frees this dispatcher's locks (not
    ''' another's) and closes the main window.
    ''' </summary>
    <Fact>
    Public Sub Beenden_gibt_Sperren_frei_und_schließt()
        Starten()
        Wert("INSERT INTO [1_Gesperrt] (ID, Name, Status) VALUES ('Fahrzeug1', 'externer Disponent', -1), ('Fahrzeug2', 'Anna Muster', -1)")
        For Each Cache In {"GeocoderCache", "UrlCache"}
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, Cache, "1"))
        Next
        Dim h As Funkruf = Hauptfenster
        h.BeendenToolStripMenuItem.PerformClick()
        Assert.True(h.IsDisposed Or Not h.Visible)
        Assert.False(Directory.Exists(Path.Combine(Application.StartupPath, "GeocoderCache")))
        Assert.False(Directory.Exists(Path.Combine(Application.StartupPath, "UrlCache")))
        Assert.Equal("Fahrzeug2", Wert("SELECT group_concat(ID) FROM [1_Gesperrt] WHERE Name <> '' OR Status"))
    End Sub

    ''' <summary>
    ''' MAIN-30/31/32/33: the status bar. The FMS sound icon toggles on and off; a click on
    ''' "! Atemschutznotfall !" opens the breathing-apparatus tab, and once open selects it; the
    ''' clock shows date and time, blinks the speech request and clears a timed message after 5 s
    ''' but not a priority one; the MANV level follows the situation report and the network line.
    ''' </summary>
    <Fact>
    Public Sub Statusleiste()
        Einsatz_offen()
        Dim h As Funkruf = Hauptfenster
        h.FMS_Sound_ico.PerformClick()
        Assert.StartsWith("Wiedergabe FMS Statussounds (0 & 5) aktiviert", h.FMS_Sound_ico.ToolTipText)
        h.FMS_Sound_ico.PerformClick()
        Assert.StartsWith("Wiedergabe FMS Statussounds (0 & 5) deaktiviert", h.FMS_Sound_ico.ToolTipText)

        h.Info_Meldung("! Atemschutznotfall !", True, Color.Red)
        h.Infofeld.PerformClick()
        Assert.True(h.ASÜ_TSMI.Checked)
        h.Fahrzeugübersicht_TSMI.PerformClick()
        h.Info_Meldung("! Atemschutznotfall !", True, Color.Red)
        h.Infofeld.PerformClick()
        Assert.Equal("Atemschutzüberwachung", h.Hauptform.SelectedTab.Name)
        Assert.Equal(2, h.Hauptform.TabCount)

        Dim Takt = Sub() GetType(Funkruf).GetMethod("Uhrzeittimer_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h, {Nothing, EventArgs.Empty})
        XML_Verarbeitung.XML_Speichern("Status5", Color.Yellow.ToArgb.ToString)
        Funkruf.status_5.Add("Florian Musterstadt 1/10-1", "10:00")
        Try
            Takt()
            Assert.True(h.SprechwunschToolStripMenuItem.Available)
            Assert.Contains(h.SprechwunschToolStripMenuItem.BackColor.ToArgb, {Color.Yellow.ToArgb, SystemColors.GradientInactiveCaption.ToArgb})
        Finally
            Funkruf.status_5.Clear()
        End Try
        Assert.Equal(Date.Now.ToString("dd.MM.yyyy"), h.Datumlbl.Text)
        h.Info_Meldung("Die Hunde wurde vom Konfigurator nicht freigegeben.", False, Color.Red)
        h.Infofeld.Tag = Date.Now.AddSeconds(-6).ToString
        Takt()
        Assert.Equal("", h.Infofeld.Text)
        h.Info_Meldung("! Atemschutznotfall !", True, Color.Red)
        Takt()
        Assert.Equal("! Atemschutznotfall !", h.Infofeld.Text)

        For Each Stufe In {5, 10, 20, 50}
            XML_Verarbeitung.XML_Speichern("Manv" & ({5, 10, 20, 50}.ToList().IndexOf(Stufe) + 1), Stufe.ToString)
        Next
        Wert("INSERT INTO [1_Lagemeldung] (ENR, Verletzte, Vermgesucht, Vermgefunden, Tote) VALUES (0, '8', '3', '1', '2')")
        h.manvAuslesen()
        Assert.Equal("M A N V 1", h.Infofeld.Text)
        XML_Verarbeitung.XML_Speichern("tote", True.ToString)
        XML_Verarbeitung.XML_Speichern("vermisste", True.ToString)
        h.manvAuslesen()
        Assert.Equal("M A N V 2", h.Infofeld.Text)
        Assert.Equal(Color.Orange, h.Infofeld.BackColor)
        h.Befehl_auswerten("MANV4")
        Assert.Equal("M A N V 4", h.Infofeld.Text)
        h.Befehl_auswerten("MANV0")
        Assert.Equal("", h.Infofeld.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAIN-35/36: a reference from another module (Modulverweis) opens the target module's tab
    ''' and passes the entry on, or, with the module switched off, says it is not released; errors
    ''' go to Fehlerlog.log, which keeps its last 16 lines; a toast closes after its two seconds.
    ''' </summary>
    <Fact>
    Public Sub Modulverweis_Fehlerlog_und_Hinweis()
        Einsatz_offen()
        Dim h As Funkruf = Hauptfenster
        Dim Verweise As New List(Of String)
        Dim Abfrage As Funkruf.Verweis_AbfrageEventHandler = Sub(n, id) Verweise.Add(n & "=" & id)
        AddHandler h.Verweis_Abfrage, Abfrage
        Try
            Modulverweis.Verweis_ausführen("hunde", "Hunde", h.Hunde_TSMI, "7", "Hundeübersicht7")
            Assert.Contains("Die Hunde wurde vom Konfigurator nicht freigegeben", Hinweise())
            Assert.False(h.Hunde_TSMI.Checked)
            XML_Verarbeitung.XML_Speichern("hunde", True.ToString)
            Modulverweis.Verweis_ausführen("hunde", "Hunde", h.Hunde_TSMI, "7", "Hundeübersicht7")
            Assert.True(h.Hauptform.TabPages.ContainsKey("Hunde"))
            Assert.Equal({"Hundeübersicht7=7"}, Verweise)
        Finally
            RemoveHandler h.Verweis_Abfrage, Abfrage
        End Try

        Dim Fehlerlog As String = Path.Combine(Application.StartupPath, "Fehlerlog.log")
        File.Delete(Fehlerlog)
        For i As Integer = 1 To 20
            Log.Fehlerlog("Fehler " & i, "Test", "Hauptfenster")
        Next
        Dim Zeilen As String() = File.ReadAllLines(Fehlerlog)
        Assert.Equal(16, Zeilen.Length)
        Assert.EndsWith("Fehler 20 @ Test in Hauptfenster", Zeilen.Last())
        File.Delete(Fehlerlog)

        Dim Hinweis As New Info_Dialog("Gespeichert", Color.Green)
        Hinweis.Show()
        Application.DoEvents()
        For Each Sekunde In {1, 2}
            GetType(Info_Dialog).GetMethod("Uhrzeittimer_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Hinweis, {Nothing, EventArgs.Empty})
        Next
        Assert.True(Hinweis.IsDisposed Or Not Hinweis.Visible)
    End Sub

    ''' <summary>Each item of the Modulverwaltung menu, its settings key (as Konfiguration writes it) and the module it opens.</summary>
    Private Shared Function Module_der_Modulverwaltung() As List(Of Tuple(Of ToolStripMenuItem, String, Type))
        Dim h As Funkruf = Hauptfenster
        Return New List(Of Tuple(Of ToolStripMenuItem, String, Type)) From {
            Tuple.Create(h.Fahrzeugübersicht_TSMI, "fahrzeuguebersicht", GetType(Fahrzeugübersicht)),
            Tuple.Create(h.KachelnToolStripMenuItem, "fahrzeuguebersicht", GetType(Fahrzeugpanel_Tabcontrol)),
            Tuple.Create(h.Funkprotokoll_TSMI, "funkprotokoll", GetType(Funkprotokoll)),
            Tuple.Create(h.Einsatzübersicht_TSMI, "einsatzübersicht", GetType(Einsatzübersicht)),
            Tuple.Create(h.ASÜ_TSMI, "atemschutzüberwachung", GetType(Atemschutzüberwachung)),
            Tuple.Create(h.Betroffenendokumentation_TSMI, "betroffenendokumentation", GetType(Betroffenendokumentation)),
            Tuple.Create(h.Patientendokumentation_TSMI, "patientendokumentation", GetType(Patientendokumentation)),
            Tuple.Create(h.Durchsagen_TSMI, "durchsagen", GetType(Durchsagen)),
            Tuple.Create(h.EinsatzkräfteRegistrierungTSMI, "einsatzkräfteregistrierung", GetType(Einsatzkräfte_Registrierung)),
            Tuple.Create(h.Hunde_TSMI, "hunde", GetType(Hundeübersicht)),
            Tuple.Create(h.Lagekarte_TSMI, "lagekarte", GetType(karte)),
            Tuple.Create(h.Nachrichtenverlauf_TSMI, "nachrichtenverlauf", GetType(Meldung)),
            Tuple.Create(h.Objektverzeichnis_TSMI, "objektverzeichnis", GetType(Objektverzeichnis)),
            Tuple.Create(h.Sanitätswachdienst_TSMI, "sanitätswachdienst", GetType(Sanitätswachdienst)),
            Tuple.Create(h.Verbrauch_TSMI, "verbrauch", GetType(Verbrauch)),
            Tuple.Create(h.TaucherToolStripMenuItem, "taucher", GetType(Taucherübersicht)),
            Tuple.Create(h.TelefonToolStripMenuItem, "telefon", GetType(Telefon)),
            Tuple.Create(h.WeckerToolStripMenuItem, "wecker", GetType(Wecker))}
    End Function

    ''' <summary>
    ''' MAIN-13/14/15: with the modules switched on as Konfiguration saves them, each item of
    ''' Modulverwaltung opens its module in a tab and closes it again; "Modul in neuem Fenster" moves
    ''' the open module into a window of its own; a tab dragged onto another swaps places with it.
    ''' A module switched off, and the membership modules without membership, are not offered.
    ''' </summary>
    <Fact>
    Public Sub Modulverwaltung_öffnet_jedes_Modul_als_Reiter()
        XML_Verarbeitung.XML_Speichern("modulverwaltung", True.ToString)
        For Each m In Module_der_Modulverwaltung()
            XML_Verarbeitung.XML_Speichern(m.Item2, True.ToString)
        Next
        Dim Fehlerlog As String = Path.Combine(Application.StartupPath, "Fehlerlog.log")
        File.Delete(Fehlerlog)
        Starten()
        Dim h As Funkruf = Hauptfenster
        Assert.True(h.ModulverwaltungToolStripMenuItem.Available)
        Assert.False(h.TelefonToolStripMenuItem.Available)
        h.gültige_Mitgliedschaft = True
        XML_Verarbeitung.XML_Speichern("hunde", False.ToString)
        h.Menü_und_Module_laden()
        Assert.False(h.Hunde_TSMI.Available)
        XML_Verarbeitung.XML_Speichern("hunde", True.ToString)
        h.Menü_und_Module_laden()
        ' After the start only the vehicle overview is open (Dispo_Module's fallback).
        Assert.Equal({"Fahrzeugübersicht"}, h.Hauptform.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
        For Each m In Module_der_Modulverwaltung()
            Assert.True(m.Item1.Available, m.Item1.Text)
            If Not m.Item1.Checked Then m.Item1.PerformClick()
            Dim Reiter As TabPage = h.Hauptform.TabPages(h.Hauptform.TabPages.IndexOfKey(If(m.Item1 Is h.KachelnToolStripMenuItem, "Fahrzeugübersicht - Kacheln", m.Item1.Text)))
            Assert.IsType(m.Item3, Reiter.Controls(0))
            Assert.True(m.Item1.Checked)
        Next
        Assert.Equal(18, h.Hauptform.TabCount)
        Assert.Empty(Ausnahmen)

        ' MAIN-15: the tab Funkprotokoll dragged onto the tab Hunde.
        Dim Von As TabPage = h.Hauptform.TabPages("Funkprotokoll"), Nach As TabPage = h.Hauptform.TabPages("Hunde")
        Dim IndexNach As Integer = h.Hauptform.TabPages.IndexOf(Nach), IndexVon As Integer = h.Hauptform.TabPages.IndexOf(Von)
        Dim Mitte As Point = h.Hauptform.PointToScreen(Center(h.Hauptform.GetTabRect(IndexNach)))
        Cursor.Position = Mitte
        Dim Ziehen As New DragEventArgs(New DataObject(Von), 0, Mitte.X, Mitte.Y, DragDropEffects.All, DragDropEffects.None)
        Auslösen(h.Hauptform, "OnDragOver", Ziehen)
        Assert.Equal(DragDropEffects.Move, Ziehen.Effect)
        Assert.Equal(IndexNach, h.Hauptform.TabPages.IndexOf(Von))
        Assert.Equal(IndexVon, h.Hauptform.TabPages.IndexOf(Nach))

        ' MAIN-14: the selected module in a window of its own.
        h.Hauptform.SelectedTab = h.Hauptform.TabPages("Funkprotokoll")
        h.NeuesFenster.PerformClick()
        Dim Fenster As Modulaufruf = Application.OpenForms.OfType(Of Modulaufruf).Single()
        Assert.Equal("Funkprotokoll", Fenster.Text)
        Assert.IsType(Of Funkprotokoll)(Fenster.Controls.OfType(Of Funkprotokoll).Single())
        Assert.False(h.Hauptform.TabPages.ContainsKey("Funkprotokoll"))
        Assert.False(h.Funkprotokoll_TSMI.Checked)

        For Each m In Module_der_Modulverwaltung().Where(Function(x) x.Item1.Checked)
            m.Item1.PerformClick()
            Assert.False(m.Item1.Checked)
        Next
        Assert.Equal(0, h.Hauptform.TabCount)
        Assert.Empty(Ausnahmen)
        Assert.False(File.Exists(Fehlerlog))
    End Sub

    Private Shared Function Center(r As Rectangle) As Point
        Return New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Function

    ''' <summary>The program started with these modules switched on (as Konfiguration›Module saves them); its main window.</summary>
    Private Function Gestartet_mit(ParamArray Schalter As String()) As Funkruf
        For Each Schlüssel In {"modulverwaltung", "fahrzeuguebersicht"}.Concat(Schalter)
            XML_Verarbeitung.XML_Speichern(Schlüssel, True.ToString)
        Next
        Starten()
        Return Hauptfenster
    End Function

    ''' <summary>The names of the tabs; the selected one read and the window painted as the screen does.</summary>
    Private Shared Function Reiter(h As Funkruf) As String()
        Dim Gewählt As TabPage = h.Hauptform.SelectedTab
        h.Refresh()
        Application.DoEvents()
        Assert.True(Gewählt Is Nothing OrElse Gewählt.Visible, "Der gewählte Reiter zeigt seinen Inhalt nicht")
        Return h.Hauptform.TabPages.Cast(Of TabPage).Select(Function(t) t.Name).ToArray()
    End Function

    ''' <summary>MAIN-13: Modulverwaltung›Lagekarte chosen again, the focus on the map, closes its tab; the vehicle overview is shown.</summary>
    <Fact>
    Public Sub Lagekarte_schließt_ihren_Reiter()
        Dim h As Funkruf = Gestartet_mit("lagekarte")
        h.Lagekarte_TSMI.PerformClick()
        Dim Karte As karte = h.Hauptform.TabPages("Lagekarte").Controls.OfType(Of karte).Single()
        ' What Mono's click on the map does (Control.WmLButtonDown).
        Karte.Lagekarte_map.Select()
        Assert.Same(Karte, h.ActiveControl)
        h.Lagekarte_TSMI.PerformClick()
        Assert.Equal({"Fahrzeugübersicht"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Fahrzeugübersicht"), h.Hauptform.SelectedTab)
        Assert.False(h.Lagekarte_TSMI.Checked)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-13: the selected middle one of three tabs closed through Modulverwaltung; the tab that takes its place shows its module.</summary>
    <Fact>
    Public Sub Geschlossener_mittlerer_Reiter_zeigt_den_folgenden()
        Dim h As Funkruf = Gestartet_mit("funkprotokoll", "wecker")
        h.Funkprotokoll_TSMI.PerformClick()
        h.WeckerToolStripMenuItem.PerformClick()
        Klicken(h.Hauptform, h.Hauptform.GetTabRect(1))
        Assert.Same(h.Hauptform.TabPages("Funkprotokoll"), h.Hauptform.SelectedTab)
        h.Funkprotokoll_TSMI.PerformClick()
        Assert.Equal({"Fahrzeugübersicht", "Wecker"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Wecker"), h.Hauptform.SelectedTab)
        Assert.True(h.Hauptform.SelectedTab.Controls.OfType(Of Wecker).Single().Visible)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-15: the tab Wecker dragged onto the tab Funkprotokoll swaps places with it; both keep their module.</summary>
    <Fact>
    Public Sub Gezogener_Reiter_tauscht_den_Platz()
        Dim h As Funkruf = Gestartet_mit("funkprotokoll", "wecker")
        h.Funkprotokoll_TSMI.PerformClick()
        h.WeckerToolStripMenuItem.PerformClick()
        Dim Von As TabPage = h.Hauptform.TabPages("Wecker"), Nach As TabPage = h.Hauptform.TabPages("Funkprotokoll")
        Dim Mitte As Point = h.Hauptform.PointToScreen(Center(h.Hauptform.GetTabRect(h.Hauptform.TabPages.IndexOf(Nach))))
        Cursor.Position = Mitte
        Auslösen(h.Hauptform, "OnDragOver", New DragEventArgs(New DataObject(Von), 0, Mitte.X, Mitte.Y, DragDropEffects.All, DragDropEffects.None))
        Assert.Equal({"Fahrzeugübersicht", "Wecker", "Funkprotokoll"}, Reiter(h))
        Assert.Same(Von, h.Hauptform.SelectedTab)
        Assert.IsType(Of Wecker)(Von.Controls.Cast(Of Control).Single())
        Assert.IsType(Of Funkprotokoll)(Nach.Controls.Cast(Of Control).Single())
        Assert.True(h.Funkprotokoll_TSMI.Checked)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAIN-12: Verwaltung›"Modulverwaltung - Profil" stores the modules the dispatcher checks; at
    ''' each dispatcher change (Dispo_Module) exactly those tabs are opened again.
    ''' </summary>
    <Fact>
    Public Sub Modulprofil_öffnet_die_Module_des_Disponenten()
        Einsatz_offen()
        Wert("INSERT INTO Disponent (Name, Kürzel) VALUES ('Anna Muster', 'AM')")
        Funkruf.Dispo_Name = "Anna Muster"
        For Each Schlüssel In {"modulverwaltung", "funkprotokoll", "hunde", "telefon"}
            XML_Verarbeitung.XML_Speichern(Schlüssel, True.ToString)
        Next
        Dim h As Funkruf = Hauptfenster
        h.gültige_Mitgliedschaft = True
        h.ModulverwaltungProfilToolStripMenuItem.PerformClick()
        Dim Profil As Dispo_Profil = Application.OpenForms.OfType(Of Dispo_Profil).Single()
        For Each Modul As String In {"Funkprotokoll", "Hunde", "Telefon"}
            Profil.Module_CLB.SetItemChecked(Profil.Module_CLB.Items.IndexOf(Modul), True)
        Next
        Profil.Speichern_BTN.PerformClick()
        Assert.Equal("Funkprotokoll/Hunde/Telefon", Wert("SELECT Modul FROM Disponent WHERE Name = 'Anna Muster'"))
        For Each Wechsel In {1, 2}
            h.Dispo_Module()
            Assert.Equal({"Funkprotokoll", "Hunde", "Telefon"}, h.Hauptform.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
        Next
        Assert.True(h.TelefonToolStripMenuItem.Checked)
    End Sub

    ''' <summary>MAIN-05: a dispatcher change with the focus in the vehicle list opens the new dispatcher's module profile.</summary>
    <Fact>
    Public Sub Disponentenwechsel_öffnet_die_Module_des_neuen_Disponenten()
        Dim h As Funkruf = Gestartet_mit("funkprotokoll", "wecker")
        Wert("INSERT INTO Disponent (Name, Kürzel, Modul) VALUES ('Anna Muster', 'AM', 'Funkprotokoll/Wecker')")
        ' A click into the vehicle list, as on the map above.
        h.Hauptform.TabPages("Fahrzeugübersicht").Controls.OfType(Of Fahrzeugübersicht).Single().LV_Fahrzeugliste.Select()
        Antwort = Sub(f As Form)
                      Dim d As Dispowechsel = f
                      Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                      d.Funktion_CB.Text = "S2"
                      d.Auswählen_BTN.PerformClick()
                  End Sub
        h.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.Equal("Dispo: AM", h.Dispo_LBL.Text)
        Assert.Equal({"Funkprotokoll", "Wecker"}, Reiter(h))
        Assert.Same(h.Hauptform.TabPages("Funkprotokoll"), h.Hauptform.SelectedTab)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' MAIN-23: Menü›Nachschlagewerk›Checklist shows all its items; a ticked item without the
    ''' leader's vehicle is refused; with it, each item writes its log row and the checklist row,
    ''' the crew is entered, and closing is allowed once the four items are done.
    ''' </summary>
    <Fact>
    Public Sub Checkliste_hakt_ab_und_trägt_die_Besatzung_ein()
        Einsatz_offen()
        Wert("INSERT INTO Funktion (Funktion) VALUES ('Leiter')")
        Dim Rot As Color, Zu As Boolean, Schließbar As Boolean, Sichtbar As Boolean
        Antwort = Sub(f As Form)
                      Dim c As Checklist = f
                      Sichtbar = c.BesatzungBox.Bottom <= c.reseliche_Einstellungen_PNL.Top
                      c.LeitstelleinformiertCB.Checked = True
                      Zu = Not c.LeitstelleinformiertCB.Checked
                      Rot = c.Funkruf_TXT.BackColor
                      c.Funkruf_TXT.Text = "Florian Musterstadt 1/10-1"
                      For Each Punkt In {c.LeitstelleinformiertCB, c.EinsatzleiterCB, c.stärkemeldungCB, c.LageCB}
                          Punkt.Checked = True
                      Next
                      c.Funker_DGV.Rows.Add("externer Disponent", "Leiter")
                      c.EintragenBTN.PerformClick()
                      Schließbar = c.schließenBTN.Enabled
                      c.schließenBTN.PerformClick()
                  End Sub
        Hauptfenster.ChecklistToolStripMenuItem.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.True(Sichtbar, "Die Besatzung verdeckt den ersten Punkt")
        Assert.True(Zu)
        Assert.Equal(Hauptfenster.Pflichtfeldhinweisrot, Rot)
        Assert.True(Schließbar)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Checklist WHERE ID = 1 AND Leitstelle AND Einsatzleiter AND Stärke AND Lagemeldung AND NOT farbig AND ELFZ = 'Florian Musterstadt 1/10-1' AND Funker = 'externer Disponent/Leiter'"))
        For Each Meldung In {"Einsatzleitung übernommen", "Stärkemeldungen aufgenommen", "Lagemeldung aufgenommen", "Einsatzteam besteht aus :", "1 externer Disponent ( Leiter ) "}
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1] WHERE Von = 'Florian Musterstadt 1/10-1' AND An = 'Leitstelle' AND Typ = 'Info' AND Meldung = '" & Meldung & "'"))
        Next
    End Sub

    ''' <summary>MAIN-23: a crew name entered without a function is saved, with an empty function, when an item is ticked.</summary>
    <Fact>
    Public Sub Checkliste_speichert_Besatzung_ohne_Funktion()
        Einsatz_offen()
        Antwort = Sub(f As Form)
                      Dim c As Checklist = f
                      c.Funkruf_TXT.Text = "Florian Musterstadt 1/10-1"
                      c.Funker_DGV.Rows.Add("externer Disponent")
                      c.LeitstelleinformiertCB.Checked = True
                      c.Close()
                  End Sub
        Hauptfenster.ChecklistToolStripMenuItem.PerformClick()
        Assert.Empty(Ausnahmen)
        Assert.Equal("externer Disponent/", Wert("SELECT Funker FROM Checklist WHERE ID = 1"))
    End Sub
End Class
