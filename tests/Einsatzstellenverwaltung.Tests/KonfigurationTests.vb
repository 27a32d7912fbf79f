Imports System.Reflection
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The licence and demo flow, the database choice and password, the admin tools and the
''' configuration window with its tabs (CFG). The window is opened as the Konfigurator's login or
''' the menu opens it, behind that login; the licence stays the demo's.
''' </summary>
Public Class KonfigurationTests
    Inherits Umgebung
    Implements IDisposable

    ''' <summary>The main window is My.Forms' default instance and outlives the test: the gates set behind go back.</summary>
    Private ReadOnly Demo As Boolean = Programm.Forms.Funkruf.Demo

    Private Shadows Sub Dispose() Implements IDisposable.Dispose
        With Programm.Forms.Funkruf
            .Demo = Demo
            .angemeldet = False
            .Konfigurator = False
            .gültige_Mitgliedschaft = False
            .KonfigurationToolStripMenuItem.Visible = False
        End With
        MyBase.Dispose()
    End Sub

    ''' <summary>CFG-01/02: the licence check without a key file leaves the demo, with the demo's licence fields.</summary>
    <Fact>
    Public Sub Lizenzprüfung_ohne_Schlüsseldatei_gibt_die_Demo()
        Vorbereiten()
        Assert.False(Seriennummer.freischalten())
        Dim H As Funkruf = Programm.Forms.Funkruf
        Assert.True(H.Demo)
        Assert.Equal("Einsatzstellenverwaltung DEMO", H.Text)
        Assert.Equal("Produktkey kostenlos anfordern", H.HinweisAngemeldet.Text)
        Assert.Equal("Produkt freischalten", H.AnmeldenToolStripMenuItem.Text)
        Assert.False(H.EinsatzdatenÄndernToolStripMenuItem1.Visible)
        Assert.Equal("0", Seriennummer.get_key(Seriennummer.key.ID))
        Assert.Equal(Verbindung & "AB-EL", Funkruf.con_text)
        Assert.True(Datenbank.Try_connect(Funkruf.con_text))
    End Sub

    ''' <summary>
    ''' CFG-01/05: a blocked licence ID is found in the embedded list while offline, and the
    ''' blocked-licence screen shows its reason.
    ''' </summary>
    <Fact>
    Public Sub Gesperrte_Lizenz_zeigt_den_Grund()
        Seriennummer.Prog_Sperren("")
        Assert.False(Seriennummer.gesperrte_ID("35"))
        Assert.True(Seriennummer.gesperrte_ID("36"))
        Dim Grund As String = GetType(Seriennummer).GetField("grund", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Using Sperre As New gesperrteSRN(Grund)
            Sperre.Show()
            Assert.Equal("Sperrung auf eigenen Wunsch", Sperre.BegründungRB.Text)
        End Using
    End Sub

    ''' <summary>CFG-04: a file that is no licence is refused; the program stays the demo and keeps no key file.</summary>
    <Fact>
    Public Sub Freischalten_mit_falscher_Datei_bleibt_Demo()
        Vorbereiten()
        Seriennummer.Prog_Sperren("")
        Dim Datei As String = Path.Combine(Application.StartupPath, "Ungültig.key")
        File.WriteAllText(Datei, "kein Produktschlüssel")
        Antwort = Dateiwahl(Datei)
        Programm.Forms.Funkruf.AnmeldenToolStripMenuItem.PerformClick()
        Assert.True(Programm.Forms.Funkruf.Demo)
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "Keyfile.key")))
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(d) d.Controls.OfType(Of Label).Any(Function(l) l.Text = "Fehler beim Freischalten des Produkts"))
    End Sub

    ''' <summary>
    ''' CFG-06/08: "Seriennummer entfernen" (behind the Konfigurator's password) resets the role
    ''' passwords and re-keys the database, here from the demo password, to the one without licence.
    ''' </summary>
    <Fact>
    Public Sub Seriennummer_entfernen_setzt_Kennwörter_und_Datenbankkennwort()
        Vorbereiten()
        Kennwort_setzen("AB-EL")
        XML_Verarbeitung.XML_Speichern("KonfigurationPW", "geheim")
        XML_Verarbeitung.XML_Speichern("EinsatzleitungPW", "auch geheim")
        Dim K As Konfiguration = Konfiguration_öffnen("AB-EL")
        Antwort = Anmeldung("geheim")
        K.Seriennummer_entfernen_BTN.PerformClick()
        Assert.Equal("Konfigurator", XML_Verarbeitung.XML_lesen("KonfigurationPW"))
        Assert.Equal("Einsatzleitung", XML_Verarbeitung.XML_lesen("EinsatzleitungPW"))
        Assert.Equal(Verbindung & "DB-PASSWORT-PLATZHALTER", Funkruf.con_text)
        Assert.True(Datenbank.Try_connect(Funkruf.con_text))
        Assert.False(K.Visible)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-07: Verwaltung›"Datenbank wählen": a file that is no database is refused and asked
    ''' again, the other database is taken (Pfadeb, Pfad, connection) and brought up to date;
    ''' the database helpers follow later path changes without piling up.
    ''' </summary>
    <Fact>
    Public Sub Datenbank_wählen_nimmt_die_neue_Datenbank()
        Vorbereiten()
        Seriennummer.Prog_Sperren("")
        Dim Kaputt As String = Path.Combine(Application.StartupPath, "Kaputt.mdb")
        Dim Zweite As String = Path.Combine(Application.StartupPath, "Zweite.mdb")
        File.WriteAllText(Kaputt, "keine Datenbank")
        File.Delete(Zweite)
        Using s As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Zweite), c As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText(Path.Combine(Application.StartupPath, "Schema.sql")), s)
            s.Open()
            c.ExecuteNonQuery()
        End Using
        Dim Gewählt As New Queue(Of String)({Kaputt, Zweite})
        Antwort = Sub(f) Dateiwahl(Gewählt.Dequeue())(f)
        Programm.Forms.Funkruf.DatenbankWählenToolStripMenuItem.PerformClick()
        Assert.Empty(Gewählt)
        Assert.Equal(Zweite, XML_Verarbeitung.XML_lesen("Pfadeb"))
        Assert.Equal(Zweite, XML_Verarbeitung.XML_lesen("Pfad"))
        Assert.Equal(Verbindung.Replace(Datenbankdatei, Zweite) & "AB-EL", Funkruf.con_text)
        Assert.Equal("1.2.1.1", New Datenbank().get_version())
        ' A later path change reaches each database helper again without hooking it once more.
        Dim Vorher As Integer = Abnehmer("update_DB_Pfad").Length
        Programm.Forms.Funkruf.set_DB_CON_Text(Funkruf.con_text)
        Assert.Equal(Vorher, Abnehmer("update_DB_Pfad").Length)
    End Sub

    ''' <summary>
    ''' CFG-10: the admin window (opened by "-admin" after the Konfigurator's login) shows the
    ''' database version, saves a password on Enter and deletes every incident, logged, before
    ''' it offers the incident dialog.
    ''' </summary>
    <Fact>
    Public Sub Adminfenster_Kennwort_und_alle_Einsätze_löschen()
        Vorbereiten()
        Einsatz_anlegen()
        Dim A As Admin = Programm.Forms.Admin
        A.Show()
        Assert.Equal("Aktuelle DB Version 1.2.1.1", A.DB_Version_LBL.Text)
        A.KonfigPW.Text = "neues Kennwort"
        Taste(A.KonfigPW, Keys.Enter, Loslassen:=True)
        Assert.Equal("neues Kennwort", XML_Verarbeitung.XML_lesen("KonfigurationPW"))
        Assert.True(TypeOf Dialog_bei(AddressOf A.Alle_Einsätze_löschen_BTN.PerformClick) Is Einsatz)
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Einsatz"))
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM sqlite_master WHERE name = '1_Einsatz'"))
        Assert.Equal("Alle Einsätze gelöscht.", Wert("SELECT Info FROM Adminlog"))
    End Sub

    ''' <summary>
    ''' CFG-11: the logged-in Konfigurator maintains the dispatchers in the dispatcher change: two
    ''' added (a third with a taken abbreviation refused), one renamed, one deleted; the open
    ''' configuration window counts them.
    ''' </summary>
    <Fact>
    Public Sub Disponenten_anlegen_ändern_löschen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        Dim H As Funkruf = Programm.Forms.Funkruf
        H.angemeldet = True
        H.Konfigurator = True
        Antwort = Sub(f)
                      Dim D As Dispowechsel = DirectCast(f, Dispowechsel)
                      Dim Zeile = Function(Name As String) D.Disponenten_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(1).Value.ToString = Name).Index
                      For Each Neu In {({"Anna Alt", "AA"}), ({"Bernd Bau", "AA"}), ({"Bernd Bau", "BB"})}
                          D.NeuToolStripMenuItem.PerformClick()
                          D.Nametxt.Text = Neu(0)
                          D.Kürzeltxt.Text = Neu(1)
                          D.Funktiontxt.Text = "Disponent"
                          D.variabel.PerformClick()
                      Next
                      Klicken(D.Disponenten_DGV, D.Disponenten_DGV.GetCellDisplayRectangle(1, Zeile("Bernd Bau"), False))
                      D.ÄndernToolStripMenuItem.PerformClick()
                      D.Nametxt.Text = "Bernd Berg"
                      D.variabel.PerformClick()
                      Klicken(D.Disponenten_DGV, D.Disponenten_DGV.GetCellDisplayRectangle(1, Zeile("Anna Alt"), False))
                      D.LöschenToolStripMenuItem.PerformClick()
                      D.Close()
                  End Sub
        H.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.Equal("Bernd Berg|BB|Disponent", Wert("SELECT group_concat(Name || '|' || Kürzel || '|' || Funktion) FROM Disponent WHERE Name <> 'externer Disponent'"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Info = 'Disponent Anna Alt gelöscht'"))
        Assert.Equal(Wert("SELECT COUNT(*) FROM Disponent").ToString, K.DispoZahlLBL.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>CFG-11: a new dispatcher whose insert the database refuses is neither reported as added nor logged.</summary>
    <Fact>
    Public Sub Disponent_den_die_Datenbank_abweist()
        Vorbereiten()
        Dim H As Funkruf = Programm.Forms.Funkruf
        H.angemeldet = True
        Dim Gezeigt As List(Of String) = Nothing
        Antwort = Sub(f)
                      Dim D As Dispowechsel = DirectCast(f, Dispowechsel)
                      Wert("CREATE TRIGGER Abweisen BEFORE INSERT ON Disponent BEGIN SELECT RAISE(ABORT, 'Datenbank gesperrt'); END")
                      D.NeuToolStripMenuItem.PerformClick()
                      D.Nametxt.Text = "Anna Alt"
                      D.Kürzeltxt.Text = "AA"
                      D.variabel.PerformClick()
                      Gezeigt = Hinweise()
                      D.Close()
                  End Sub
        H.DisponentenwechselToolStripMenuItem.PerformClick()
        Assert.DoesNotContain("Disponent erfolgreich hinzugefügt", Gezeigt)
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Adminlog WHERE Info LIKE 'Disponent%'"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-12: the data importer (for members; the flag is set here) refuses to open without a
    ''' separator, then reads a CSV of streets, maps its columns, checks and imports it: the new
    ''' street is added, the one already there is reported under its own columns.
    ''' </summary>
    <Fact>
    Public Sub CSV_Import_der_Straßen()
        Vorbereiten()
        Wert("INSERT INTO Straßenverzeichnis (Straße, Ortsteil, Stadt) VALUES ('Hauptstraße', 'Mitte', 'Musterstadt')")
        Dim Datei As String = Path.Combine(Application.StartupPath, "Straßen.csv")
        File.WriteAllText(Datei, "Name;Teil;Ort" & vbCrLf & "Hauptstraße;Mitte;Musterstadt" & vbCrLf & "Bahnhofstraße;Nord;Musterstadt" & vbCrLf, Text.Encoding.UTF8)
        Programm.Forms.Funkruf.gültige_Mitgliedschaft = True
        Programm.Forms.Funkruf.DatenimporterToolStripMenuItem.PerformClick()
        Dim D As DataImportDialog = Application.OpenForms.OfType(Of DataImportDialog).Single()
        Dim Geöffnet As Boolean = False
        Antwort = Sub(f)
                      Geöffnet = True
                      Dateiwahl(Datei)(f)
                  End Sub
        D.TXBOXDelimiter.Text = ""
        D.BTNOpenFile.PerformClick()
        Assert.False(Geöffnet)
        D.TXBOXDelimiter.Text = ";"
        D.BTNOpenFile.PerformClick()
        D.CMBBOXSelectImportTarget.SelectedItem = "Straßenverzeichnis"
        For Each Zeile As DataGridViewRow In D.DGVAllocateCSVToDatabase.Rows
            Zeile.Cells(1).Value = {"Straße", "Ortsteil", "Stadt"}(Zeile.Index)
        Next
        D.BTNCheckData.PerformClick()
        Dim Ergebnis As New List(Of String)
        Antwort = Sub(f)
                      Dim E As ESVImportResultDialog = DirectCast(f, ESVImportResultDialog)
                      Ergebnis.Add(E.LBLSuccess.Text)
                      Ergebnis.Add(E.DGVSucceded.Rows(0).Cells("Straße").Value.ToString)
                      Ergebnis.Add(E.DGVExisting.Rows(0).Cells("Ortsteil").Value.ToString)
                      E.BTNOkImportMore.PerformClick()
                  End Sub
        D.BTNStartImport.PerformClick()
        Assert.Equal({"Erfolgreich importiert: 1", "Bahnhofstraße", "Mitte"}, Ergebnis)
        Assert.Equal("Bahnhofstraße|Nord|Musterstadt", Wert("SELECT Straße || '|' || Ortsteil || '|' || Stadt FROM Straßenverzeichnis WHERE Straße <> 'Hauptstraße'"))
        Assert.Equal(2L, Wert("SELECT COUNT(*) FROM Straßenverzeichnis"))
    End Sub

    ''' <summary>
    ''' CFG-12: the data importer (for members; the flag is set here) takes every object of a CSV
    ''' into Objektverzeichnis; the check for an existing object binds the row's own values.
    ''' </summary>
    <Fact>
    Public Sub CSV_Import_der_Objekte_nimmt_jede_Zeile()
        Vorbereiten()
        Funkruf.Dispo_Name = "Max Muster"
        Dim Datei As String = Path.Combine(Application.StartupPath, "Objekte.csv")
        File.WriteAllText(Datei, "Name;Art;Nr" & vbCrLf & "Rathaus;Behörde;1" & vbCrLf & "Grundschule;Schule;2" & vbCrLf, Text.Encoding.UTF8)
        Programm.Forms.Funkruf.gültige_Mitgliedschaft = True
        Programm.Forms.Funkruf.DatenimporterToolStripMenuItem.PerformClick()
        Dim D As DataImportDialog = Application.OpenForms.OfType(Of DataImportDialog).Single()
        Antwort = Dateiwahl(Datei)
        D.TXBOXDelimiter.Text = ";"
        D.BTNOpenFile.PerformClick()
        D.CMBBOXSelectImportTarget.SelectedItem = "Objektverzeichnis"
        For Each Zeile As DataGridViewRow In D.DGVAllocateCSVToDatabase.Rows
            Zeile.Cells(1).Value = {"Objekt", "Objektart", "Nummer"}(Zeile.Index)
        Next
        D.BTNCheckData.PerformClick()
        Antwort = Sub(f) DirectCast(f, ESVImportResultDialog).BTNOkImportMore.PerformClick()
        D.BTNStartImport.PerformClick()
        Assert.Equal("Rathaus|Grundschule", Wert("SELECT group_concat(Objekt, '|') FROM Objektverzeichnis"))
    End Sub

    ''' <summary>
    ''' CFG-13/15/16: Verwaltung›"Konfigurationmenü öffnen" (shown after the Konfigurator's login)
    ''' opens the window with the stored settings and the licence, counts vehicles and streets,
    ''' and "Einstellungen überprüfen" reports the error log's lines.
    ''' </summary>
    <Fact>
    Public Sub Konfiguration_öffnen_Statistik_und_Selbstprüfung()
        Vorbereiten()
        Seriennummer.Prog_Sperren("")
        XML_Verarbeitung.XML_Speichern("KonfigurationPW", "geheim")
        For Each Fahrzeug In {"'Florian 1', 'Feuerwehr'", "'Florian 2', 'Feuerwehr'", "'Heros 1', 'THW'"}
            Wert("INSERT INTO Funkruf (Funkruf, BOS) VALUES (" & Fahrzeug & ")")
        Next
        For Each Straße In {"'A-Weg', 'Adorf'", "'B-Weg', 'Adorf'", "'C-Weg', 'Cstadt'"}
            Wert("INSERT INTO Straßenverzeichnis (Straße, Stadt) VALUES (" & Straße & ")")
        Next
        Log.Fehlerlog("erster Fehler", "Test", "Test")
        Log.Fehlerlog("zweiter Fehler", "Test", "Test")
        Dim H As Funkruf = Programm.Forms.Funkruf
        H.KonfigurationToolStripMenuItem.Visible = True
        Dim Gesehen As New List(Of String)
        Antwort = Sub(f) Gezeigt(f, Sub()
                                    Dim K As Konfiguration = DirectCast(f, Konfiguration)
                      K.überprüfen_BTN.PerformClick()
                      Gesehen.AddRange({K.KonfigPW_TXT.Text, K.Orga_LBL.Text, K.lizenz_LBL.Text, K.TabControlKonfig.TabPages.Contains(K.Internet).ToString,
                                        K.FWZahlLBL.Text, K.THWZahlLBL.Text, K.GesamtZahlLBL.Text,
                                        String.Join(",", K.Statistik_Straßen_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)),
                                        K.LogZeilenLBL.Text})
                      K.Close()
                  End Sub)
        H.KonfigurationToolStripMenuItem.PerformClick()
        Assert.Equal({"geheim", "Organisation Unlizensierte Demoversion", "0", "False", "2", "1", "3", "Adorf=2,Cstadt=1", "Das Logfile enthält " & File.ReadAllLines(Path.Combine(Application.StartupPath, "Fehlerlog.log")).Length & " Zeilen"}, Gesehen)
        Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(d) d.Controls.OfType(Of Label).Any(Function(l) l.Text = "Alle Komponenten überprüft"))
    End Sub

    ''' <summary>
    ''' CFG-14/17/18/19: "Speichern" refuses an empty Konfigurator password (marked until one is
    ''' typed); then the passwords, the default status colours, the MANV stages and the printer
    ''' choice are saved and read where the program uses them: the role login, the vehicles'
    ''' colours, the MANV level in the status bar, the print dialog before printing, and the
    ''' print and module menus of the main window.
    ''' </summary>
    <Fact>
    Public Sub Speichern_und_wieder_lesen()
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.KonfigPW_TXT.Text = ""
        K.speichern_BTN.PerformClick()
        Assert.Equal(Color.Yellow, K.KonfigPW_TXT.BackColor)
        Assert.Null(XML_Verarbeitung.XML_lesen("Manv1"))
        K.KonfigPW_TXT.Text = "Geheim1"
        Assert.Equal(SystemColors.Window, K.KonfigPW_TXT.BackColor)
        K.EinsatzleitungPW_TXT.Text = "Geheim2"
        K.MANV_autoberechnen_CB.Checked = True
        K.MANV_tote_CB.Checked = True
        For Each Stufe In {K.Stufe1ersterWert, K.Stufe2ersterWert, K.Stufe3ersterWert, K.Stufe4ersterWert}.Zip({"1", "10", "25", "50"}, Function(t, w) (t, w))
            Stufe.t.Text = Stufe.w
        Next
        Assert.Equal("24", K.Stufe2zweiterWert.Text)
        Drücken(K.Statusfarben_Standardeinstellungen_wiederherstellen_BTN)
        K.Statusdrucken_CB.Checked = True
        K.manuellDruckerRB.Checked = True
        K.Hunde_CB.Checked = True
        K.speichern_BTN.PerformClick()
        Assert.Equal(Color.Red.ToArgb, Fahrzeuge.get_farbe("0").ToArgb)
        Assert.Equal(Color.Lime.ToArgb, Fahrzeuge.get_farbe("2").ToArgb)
        Dim H As Funkruf = Programm.Forms.Funkruf
        Assert.True(H.Drucken_FuPro_StatusToolStripMenuItem.Checked)
        Assert.True(H.Hunde_TSMI.Available)
        Assert.False(H.TaucherToolStripMenuItem.Available)
        Dim Druckwahl As Form = Dialog_bei(Sub() Call New mehrfachverwendet().drucker(New Printing.PrintDocument))
        Assert.Equal("PrintDialog", Druckwahl.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Druckwahl).GetType().Name)
        Antwort = Anmeldung("Geheim2")
        Dim Einsatzleitung As New Anmelden(Nothing, 0)
        Einsatzleitung.ShowDialog()
        Assert.Equal("Einsatzleitung", Einsatzleitung.Result())
        Wert("INSERT INTO [1_Lagemeldung] (ENR, Verletzte, Vermgesucht, Vermgefunden, Tote) VALUES (0, '8', '0', '0', '3')")
        H.manvAuslesen()
        Assert.Equal("M A N V 2", H.Infofeld.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' The password tab's own handlers: Alt shows a password while held, the hint follows its
    ''' box; a closed window is no longer hooked on the main window's database path and map
    ''' coordinate.
    ''' </summary>
    <Fact>
    Public Sub Passwortfelder_und_Schließen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Passwörter
        Taste(K.KonfigPW_TXT, Keys.Menu)
        Assert.False(K.KonfigPW_TXT.UseSystemPasswordChar)
        Auslösen(K.KonfigPW_TXT, "OnKeyUp", New KeyEventArgs(Keys.Menu))
        Assert.True(K.KonfigPW_TXT.UseSystemPasswordChar)
        K.PW_Hinweis_CB.Checked = False
        Assert.False(K.HinweisLabel.Visible)
        K.PW_Hinweis_CB.Checked = True
        Assert.True(K.HinweisLabel.Visible)
        Dim Hängt = Function(Ereignis As String) Abnehmer(Ereignis).Any(Function(d) d.Target Is K)
        K.Hydranten_AufKoordinateWartenToolStripMenuItem.PerformClick()
        Assert.True(Hängt("update_DB_Pfad") And Hängt("Event_get_koordinate"))
        K.Close()
        Assert.False(Hängt("update_DB_Pfad") Or Hängt("Event_get_koordinate"))
    End Sub

    ''' <summary>
    ''' CFG-14: the first character typed into the red Konfigurator box turns it normal and leaves
    ''' the keyboard focus in it, so the next keys arrive. (Mono's dropping of those keys needs real
    ''' input; the test sees the focus that decides where they go.)
    ''' </summary>
    <Fact>
    Public Sub Passwort_behält_den_Fokus()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Passwörter
        Application.DoEvents()
        K.KonfigPW_TXT.Focus()
        K.KonfigPW_TXT.Text = "G"
        Assert.Equal(BorderStyle.Fixed3D, K.KonfigPW_TXT.BorderStyle)
        Assert.True(K.KonfigPW_TXT.Focused)
    End Sub

    ''' <summary>
    ''' CFG-20: the FMS tab gives a vehicle its FMS code and evaluation (a code another vehicle
    ''' has is refused); the status decoder finds the vehicle by it. The FMS32 link, after the
    ''' legal notice, is saved with the other computer's address and port.
    ''' </summary>
    <Fact>
    Public Sub FMS_Kennung_und_Schnittstelle()
        Vorbereiten()
        Wert("INSERT INTO Funkruf (Funkruf, BOS) VALUES ('Florian 1', 'Feuerwehr')")
        Wert("INSERT INTO Funkruf (Funkruf, BOS, FMSkennung, FMSAuswertung) VALUES ('Florian 2', 'Feuerwehr', '61234567', 'nein')")
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Eingerichtet()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.FMS
        K.FMS32ProverwendenCB.Checked = True
        K.fremderPC_RB.Checked = True
        K.FMS_IP_TXT.Text = "192.168.1.20"
        K.FMS_Port_TXT.Text = "9300"
        K.FMSLV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Florian 1").Selected = True
        Assert.Equal("Florian 1", K.Funkrufnametxt.Text)
        Dim Kennung = Sub(Stellen As Integer())
                          For Each Feld In {K.BOSKennungCB, K.LandeskennungCB, K.Ortskennung1CB, K.Ortskennung2CB, K.Fahrzeugkennung1CB, K.Fahrzeugkennung2CB, K.Fahrzeugkennung3CB, K.Fahrzeugkennung4CB}.Zip(Stellen, Function(c, i) (c, i))
                              Feld.c.SelectedIndex = Feld.i
                          Next
                          Drücken(K.übernehmenBTN)
                      End Sub
        Kennung({6, 1, 2, 3, 4, 5, 6, 7})
        Assert.True(IsDBNull(Wert("SELECT FMSkennung FROM Funkruf WHERE Funkruf = 'Florian 1'")))
        K.FMS_Auswerten_CB.Text = "ja"
        Kennung({6, 1, 2, 3, 4, 5, 6, 10})
        Assert.Equal("6123456A|ja", Wert("SELECT FMSkennung || '|' || FMSAuswertung FROM Funkruf WHERE Funkruf = 'Florian 1'"))
        Assert.Equal("Florian 1", Programm.Forms.Funkruf.KennungFunkruf("6123456A"))
        K.speichern_BTN.PerformClick()
        Assert.Equal({"True", "False", "192.168.1.20", "9300"}, {"FMS32", "eigenerComp", "ip", "Port"}.Select(Function(s) XML_Verarbeitung.XML_lesen(s).ToString))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-21: a hydrant without position and diameter is refused; its position then comes from
    ''' the map while the tab waits for it; it is saved, changed, counted by type and deleted.
    ''' </summary>
    <Fact>
    Public Sub Hydranten_anlegen_ändern_löschen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Hydrantenübersicht
        K.Hydranten_neu_TSMI.PerformClick()
        K.Hydrant_Typ_CB.SelectedItem = "Überflurhydrant"
        Drücken(K.Hydrantenübersicht_VAR_BTN)
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Hydranten"))
        K.Hydranten_AufKoordinateWartenToolStripMenuItem.PerformClick()
        Programm.Forms.Funkruf.set_koordinate("52,52000", "13,40500")
        K.Hydrant_Durchmesser_CB.SelectedItem = "DN 100"
        K.Hydrant_Bemerkung_TXT.Text = "vor dem Rathaus"
        Drücken(K.Hydrantenübersicht_VAR_BTN)
        Assert.Equal("52,52000|13,40500|Überflurhydrant|DN 100|vor dem Rathaus", Wert("SELECT lat || '|' || lng || '|' || Typ || '|' || Durchmesser || '|' || Beschreibung FROM Hydranten"))
        K.Hydranten_DGV.Rows(0).Selected = True
        K.Hydranten_ändern_TSMI.PerformClick()
        K.Hydrant_Durchmesser_CB.SelectedItem = "DN 150"
        Drücken(K.Hydrantenübersicht_VAR_BTN)
        Assert.Equal("DN 150", Wert("SELECT Durchmesser FROM Hydranten"))
        Assert.Equal("Überflurhydrant=1", String.Join(",", K.Statistik_Hydranten_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
        K.Hydranten_DGV.Rows(0).Selected = True
        K.Hydranten_löschen_TSMI.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Hydranten"))
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-21: a hydrant with its coordinate but without a diameter, and one with a diameter but no
    ''' coordinate, get the form's "Eingaben überprüfen": nothing is stored and the form keeps the input.
    ''' </summary>
    <Fact>
    Public Sub Hydrant_ohne_Durchmesser_oder_Koordinate()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Hydrantenübersicht
        K.Hydranten_neu_TSMI.PerformClick()
        K.Hydrant_Typ_CB.SelectedItem = "Unterflurhydrant"
        K.Hydranten_AufKoordinateWartenToolStripMenuItem.PerformClick()
        Programm.Forms.Funkruf.set_koordinate("52,52000", "13,40500")
        Drücken(K.Hydrantenübersicht_VAR_BTN)
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Hydranten"))
        K.Hydrant_position__lat_TXT.Text = ""
        K.Hydrant_Durchmesser_CB.SelectedItem = "DN 80"
        Drücken(K.Hydrantenübersicht_VAR_BTN)
        Assert.Equal("Unterflurhydrant|DN 80", K.Hydrant_Typ_CB.Text & "|" & K.Hydrant_Durchmesser_CB.Text)
        Assert.Equal(2, Hinweise().Where(Function(h) h = "Eingaben überprüfen").Count())
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-22: the map tab lists the incident's vehicle types; a chosen image becomes the symbol
    ''' of a type in the chosen folder; the start point and map style are saved and the map starts
    ''' there with that style.
    ''' </summary>
    <Fact>
    Public Sub Lagekarte_Zeichen_und_Startpunkt()
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Wert("INSERT INTO [1_Fahrzeuge] (Funkruf, Typ, BOS) VALUES ('Florian 1', 'HLF 20/16', 'Feuerwehr'), ('Heros 1', 'GKW', 'THW')")
        Dim Zeichen As String = Path.Combine(Application.StartupPath, "zeichen")
        ' Not beside the program: Mono's file dialog can hang making thumbnails of the images it lists.
        Dim Bild As String = Path.Combine(Zeichen, "HLF.png")
        Directory.CreateDirectory(Path.Combine(Zeichen, "einheiten", "Feuerwehr", "Fahrzeuge"))
        Try
            Using b As New Bitmap(16, 16), g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.Red)
                b.Save(Bild, Imaging.ImageFormat.Png)
            End Using
            Eingerichtet()
            Dim K As Konfiguration = Konfiguration_öffnen()
            K.TabControlKonfig.SelectedTab = K.Lagekarte
            Assert.Equal({"GKW", "HLF 20/16"}, K.Lagekarte_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
            K.Lagekarte_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "HLF 20/16").Selected = True
            K.TV_Takt_Zeichen.SelectedNode = K.TV_Takt_Zeichen.Nodes(0)
            Antwort = Dateiwahl(Bild)
            Drücken(K.Lagekarte_Datei_wählen_BTN)
            Assert.True(File.Exists(Path.Combine(Zeichen, "einheiten", "Feuerwehr", "Fahrzeuge", "HLF 20-16.png")))
            Dim Eintrag As ListViewItem = K.Lagekarte_LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "HLF 20/16")
            Assert.Equal(Color.Red.ToArgb, CType(K.Fahrzeugtypen_IL.Images(Eintrag.ImageIndex), Bitmap).GetPixel(8, 8).ToArgb)
            K.Lagekarte_Lat_TXT.Text = "52,1"
            K.Lagekarte_Lng_TXT.Text = "8,2"
            K.Lagekarte_Kartenmaterial_CB.SelectedItem = "OpenTopoMap"
            K.speichern_BTN.PerformClick()
            Using Fenster As New Form, Karte As New karte
                Fenster.Controls.Add(Karte)
                Fenster.Show()
                Karte.GoHome()
                Assert.Equal("OpenTopoMap", Karte.cboMapStyle.Text)
                Assert.Equal(52.1, Karte.Lagekarte_map.Position.Lat, 6)
                Assert.Equal(8.2, Karte.Lagekarte_map.Position.Lng, 6)
            End Using
            Assert.Empty(Ausnahmen)
        Finally
            Directory.Delete(Zeichen, True)
        End Try
    End Sub

    ''' <summary>
    ''' CFG-29/30/31/32/35/36/37/42/34: each master-data tab as a user keeps it: "A" and "B" added
    ''' through "Neu", a second "A" refused, "B" changed to "C", "A" deleted; all diagnoses deleted
    ''' behind the Konfigurator's password; the admin log lists what was logged, newest first and
    ''' coloured, and is emptied behind the password, which is logged in turn.
    ''' </summary>
    <Fact>
    Public Sub Stammdaten_pflegen()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        Dim Pflegen = Sub(Seite As TabPage, Neu As ToolStripItem, Ändern As ToolStripItem, Löschen As ToolStripItem, Knopf As Button, Liste As DataGridView, Eintragen As Action(Of String))
                          K.TabControlKonfig.SelectedTab = Seite
                          Dim Wählen = Sub(Name As String)
                                           Liste.ClearSelection()
                                           Liste.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(1).Value.ToString = Name).Selected = True
                                       End Sub
                          For Each Name In {"A", "B", "A"}
                              Neu.PerformClick()
                              Eintragen(Name)
                              Knopf.PerformClick()
                          Next
                          Wählen("B")
                          Ändern.PerformClick()
                          Eintragen("C")
                          Knopf.PerformClick()
                          Wählen("A")
                          Löschen.PerformClick()
                      End Sub
        Pflegen(K.Helfer, K.Helfer_Neu_ToolStripMenuItem, K.Helfer_Ändern_ToolStripMenuItem4, K.Helfer_Löschen_ToolStripMenuItem5, K.Helfer_var_BTN, K.Helfer_DGV,
                Sub(n)
                    K.Helfer_Name_CB.Text = n
                    K.Helfer_Funktion_CB.Text = "Sanitäter"
                    K.Helfer_Organisation_CB.Text = "DLRG"
                End Sub)
        Pflegen(K.Hunde, K.Hunde_Neu_TSMI, K.Hunde_Ändern_TSMI, K.Hunde_Löschen_TSMI, K.Hunde_var_BTN, K.Hunde_DGV,
                Sub(n)
                    K.Hund_Teamname_TXT.Text = n
                    K.Hund_Hundename_TXT.Text = "Rex"
                    K.Hund_Hundeführer_CB.Text = "C"
                End Sub)
        Pflegen(K.Funktionen, K.Funktion_Neu_TSM, K.Funktion_Ändern_TSM, K.Funktion_löschen_TSM, K.Funktion_var_BTN, K.Funktion_DGV, Sub(n) K.Funktion_CB.Text = n)
        Pflegen(K.Verbrauch, K.Verbrauch_Neu_TSM, K.Verbrauch_Ändern_TSM, K.Verbrauch_Löschen_TSM, K.Verbrauch_var_BTN, K.Verbrauch_DGV,
                Sub(n)
                    K.Verbrauch_CB.Text = n
                    K.Verbrauch_Einheit_CB.Text = "Stück"
                    K.Verbrauch_Betroffene_CB.Checked = True
                End Sub)
        Pflegen(K.Straßenverzeichnis_TC, K.Straßenverzeichnis_Neu_Menü, K.Straßenverzeichnis_Ändern_Menü, K.Straßenverzeichnis_Löschen_Menü, K.Straße_var_BTN, K.Straßenverzeichnis_DGV,
                Sub(n)
                    K.Straße_CB.Text = n
                    K.Ortsteil_CB.Text = "Mitte"
                    K.Ort_CB.Text = "Musterstadt"
                End Sub)
        Pflegen(K.Typ_Besatzungen, K.Besatzung_Neu_STMI, K.Besatzung_Ändern_TSMI, K.Besatzung_Löschen_STMI, K.Besatzung_Var_BTN, K.Besatzung_DGV,
                Sub(n)
                    K.Besatzung_Typ_cb.Text = n
                    K.Besatzung1_MB.Text = "1"
                    K.Besatzung4_MB.Text = "9"
                End Sub)
        Pflegen(K.Arbeitsdiagnosen, K.Arbeitsdiagnosen_NEU_TSM, K.Arbeitsdiagnosen_Ändern_TSM, K.Arbeitsdiagnosen_Löschen_TSM, K.Arbeitsdiagnosen_var_BTN, K.Arbeitsdiagnosen_DGV, Sub(n) K.Arbeitsdiagnose_CB.Text = n)
        Pflegen(K.Stichworte, K.NeuToolStripMenuItem, K.ÄndernToolStripMenuItem, K.LöschenToolStripMenuItem, K.Alarmstichworte_variabel_BTN, K.Alarmstichworte_DGV, Sub(n) K.Alarmstichworte_CB.Text = n)
        For Each Tabelle In {"Helfer|Name", "Hunde|Teamname", "Funktion|Funktion", "Verbrauch|Name", "Straßenverzeichnis|Straße", "BesatzungTyp|Typ", "Arbeitsdiagnosen|Diagnose", "Alarmstichworte|Alarmstichwort"}
            Assert.Equal(Tabelle & "=C", Tabelle & "=" & Wert("SELECT group_concat(" & Tabelle.Split("|"c)(1) & ") FROM " & Tabelle.Split("|"c)(0)).ToString)
        Next
        Assert.Equal("Sanitäter|DLRG", Wert("SELECT Funktion || '|' || Organisation FROM Helfer"))
        Assert.Equal(-1L, Wert("SELECT Betroffene FROM Verbrauch"))
        Assert.Equal("Mitte|Musterstadt", Wert("SELECT Ortsteil || '|' || Stadt FROM Straßenverzeichnis"))
        Assert.Equal("1|9", Wert("SELECT Staerke1 || '|' || Staerke4 FROM BesatzungTyp"))
        Antwort = Anmeldung("Konfigurator")
        K.Arbeitsdiagnosen_ALLE_Löschen_TSM.PerformClick()
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Arbeitsdiagnosen"))
        Log.Adminlog("Test", "Florian 1 hinzugefügt")
        Log.Adminlog("Test", "Florian 1 gelöscht")
        K.TabControlKonfig.SelectedTab = K.Adminlog
        ' Below them the upgrade chain's own entry.
        Assert.Equal({"Florian 1 gelöscht", "Florian 1 hinzugefügt", "Alle Einsätze gelöscht."}, K.Adminlog_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value.ToString))
        Assert.Equal(Color.Red, K.Adminlog_DGV.Rows(0).Cells(3).Style.BackColor)
        Drücken(K.Adminlog_allelöschen_BTN)
        Assert.Equal("Adminlog  3  Einträge gelöscht.", Wert("SELECT group_concat(Info) FROM Adminlog"))
        Assert.Equal("1", K.Adminlog_zahl_LBL.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-24: Schleife›"Löschen", the row chosen by a double click, "Löschen" removes it. The tab
    ''' that Load removes is put back first, so the window shows what the code offers.
    ''' </summary>
    <Fact>
    Public Sub Schleife_per_Doppelklick_löschen()
        Vorbereiten()
        Wert("INSERT INTO Schleifen (Name, Schleife) VALUES ('FF Musterstadt', '12345')")
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.TabPages.Add(K.ton_Alarmierung)
        K.TabControlKonfig.SelectedTab = K.ton_Alarmierung
        K.Schleife_Löschen_ToolStripMenuItem.PerformClick()
        K.Schleifenübersicht_LV.Items(0).Selected = True
        Auslösen(K.Schleifenübersicht_LV, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Drücken(K.alarmierung_var_BTN)
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM Schleifen"))
        Assert.Contains("Schleife gelöscht", Hinweise())
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-26: "Backup jetzt" without a chosen place is refused; in the program folder it copies
    ''' the database into the day's folder, lists it, logs it in the backup log the tab opens, and
    ''' deletes it again; in a chosen folder "alle löschen" behind the password removes every backup.
    ''' </summary>
    <Fact>
    Public Sub Datenbank_sichern_anzeigen_löschen()
        Vorbereiten()
        Dim Ordner As String = Path.Combine(Application.StartupPath, "Backup")
        Dim Protokoll As String = Path.Combine(Application.StartupPath, "Backuplog.log")
        File.Delete(Protokoll)
        If Directory.Exists(Ordner) Then Directory.Delete(Ordner, True)
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.Backup_deaktiviert_RB.Checked = True
        Drücken(K.Backupjetzt_BTN)
        Assert.False(Directory.Exists(Ordner))
        K.Local_RB.Checked = True
        Drücken(K.Backupjetzt_BTN)
        Dim Tag As String = Date.Now.ToString("dd.MM.yyyy")
        Assert.Equal({Tag}, K.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Dim Sicherung As String = Directory.GetFiles(Path.Combine(Ordner, Tag)).Single()
        Assert.Equal(File.ReadAllBytes(Datenbankdatei), File.ReadAllBytes(Sicherung))
        Assert.Contains("Backup erfolgreich.", File.ReadAllText(Protokoll))
        K.TreeView1.SelectedNode = K.TreeView1.Nodes(0)
        K.Backup_übersicht_LV.Items(0).Selected = True
        Assert.Equal(Path.GetFileNameWithoutExtension(Sicherung).Replace("Backup", "").Replace("_", ":"), K.Backup_übersicht_LV.Items(0).Text)
        Drücken(K.Backup_löschen_BTN)
        Assert.False(File.Exists(Sicherung))
        Dim Anderswo As String = Path.Combine(Path.GetTempPath(), "Backups-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Anderswo)
        K.Computerpfad_TXT.Text = Anderswo
        K.Computer_RB.Checked = True
        Drücken(K.Backupjetzt_BTN)
        K.TreeView1.SelectedNode = K.TreeView1.Nodes(0)
        Antwort = Anmeldung("Konfigurator")
        Drücken(K.Alle_Backup_löschen_BTN)
        Assert.Empty(Directory.GetFiles(Anderswo, "*.backup", SearchOption.AllDirectories))
        Directory.Delete(Anderswo, True)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-28/41: "alle deaktivieren" switches every module off; the multi-user server is refused
    ''' without its database, then saved with it; the main window hides the modules, and the start
    ''' dialog of a licensed program (the flag is set here) offers the saved user system.
    ''' </summary>
    <Fact>
    Public Sub Benutzersystem_und_Module()
        Vorbereiten()
        Einsatz_anlegen()
        Variable.Einsatz_aktuell = "1"
        Eingerichtet()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Menü
        K.Modulverwaltung_CB.Checked = True
        Drücken(K.Modul_alle_deaktivieren_BTN)
        Assert.DoesNotContain(K.Modulverwaltung_GB.Controls.OfType(Of CheckBox), Function(c) c.Checked)
        K.TabControlKonfig.SelectedTab = K.Benutzersystem
        K.Benutersystem_CB.SelectedItem = "Mehrbenutzer"
        K.Server_RB.Checked = True
        K.Mehrbenutzer_Pfad_DB_RTB.Text = ""
        K.speichern_BTN.PerformClick()
        Assert.Null(XML_Verarbeitung.XML_lesen("benutzersystem"))
        Antwort = Dateiwahl(Datenbankdatei)
        Drücken(K.mehrbenutzer_DB_BTN)
        K.IP_TXT.Text = "127.0.0.1"
        K.speichern_BTN.PerformClick()
        Dim H As Funkruf = Programm.Forms.Funkruf
        Assert.False(H.EinsatzkräfteRegistrierungTSMI.Available Or H.Fahrzeugübersicht_TSMI.Available Or H.Hunde_TSMI.Available)
        Assert.Equal(Datenbankdatei, XML_Verarbeitung.XML_lesen("Pfadmb"))
        H.Demo = False
        Using S As New Start
            S.Show()
            Assert.True(S.mehrbenutzersystemRB.Checked)
            Assert.Equal("Server", S.AnwendungsformCB.Text)
            Assert.Equal("127.0.0.1", S.IPAdressetxt.Text)
        End Using
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-27: in the running program a second incident, still without its end, stays open while
    ''' the edit window offered for the missing data is closed without it, and is closed once its end
    ''' is entered there; released again, closed again and then opened from the closed list: the main
    ''' window shows that incident.
    ''' </summary>
    <Fact>
    Public Sub Einsätze_abschließen_freigeben_öffnen()
        Starten()
        Dim Zweiter As New Create_Einsatz With {._Con = Funkruf.con_text, .ENR = "2", .Straße = "Bahnhofstraße 5", .Ort = "Adorf",
            .Anfangzeit = Date.Now.ToString("dd.MM.yyyy HH:mm"), .Einsatzleiter = "unbekannt", .Wetter = "trocken",
            .Alarmstichwort = "undefinierties Alarmstichwort", .Disponent = "externer Disponent", .Lat = "", .Lng = "", .koord_abfrage = True}
        Zweiter.create()
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.abgeschlossene_Einsätze
        Dim Liste = Function() String.Join(",", K.Einsatzliste_DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
        Dim Wählen = Sub(Nummer As String)
                         Dim Zeile As Integer = K.Einsatzliste_DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString = Nummer).Index
                         Klicken(K.Einsatzliste_DGV, K.Einsatzliste_DGV.GetCellDisplayRectangle(1, Zeile, False))
                         K.Einsatzliste_DGV.Rows(Zeile).Selected = True
                         Auslösen(K.Einsatzliste_DGV, "OnClick", EventArgs.Empty)
                     End Sub
        K.offene_Einsätze_RB.Checked = True
        Assert.Equal("1,2", Liste())
        Wählen("2")
        Assert.Equal("aendern", Dialog_bei(Sub() Drücken(K.Einsatz_abgeschlossen_var_BTN)).GetType().Name)
        Assert.Equal("1,2", Liste())
        Wählen("2")
        Antwort = Sub(f)
                      DirectCast(f, aendern).eende.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
                      DirectCast(f, aendern).übernehmen.PerformClick()
                  End Sub
        Drücken(K.Einsatz_abgeschlossen_var_BTN)
        Antwort = Nothing
        Assert.Equal("1", Liste())
        K.abgeschlossene_Einsätze_RB.Checked = True
        Assert.Equal("2", Liste())
        Wählen("2")
        Drücken(K.Einsatz_abgeschlossen_var_BTN)
        Assert.Equal(0L, Wert("SELECT gesperrt FROM Einsatz WHERE Einsatznummer = 2"))
        K.offene_Einsätze_RB.Checked = True
        Wählen("2")
        Drücken(K.Einsatz_abgeschlossen_var_BTN)
        K.abgeschlossene_Einsätze_RB.Checked = True
        Wählen("2")
        Drücken(K.Einsatz_Abgeschlossen_Einsatzöffnen_BTN)
        Assert.Equal("2", Variable.Einsatz_aktuell)
        Assert.Equal("EST: Bahnhofstraße 5 Adorf", Programm.Forms.Funkruf.EST_LBL.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-33: from an exchange database of the same version the roles are imported (refused
    ''' until the kind of saving is chosen; appended, refused while a row is there already, until
    ''' that row is removed), and the helpers are exported into it.
    ''' </summary>
    <Fact>
    Public Sub Austauschdatenbank_Import_und_Export()
        Vorbereiten()
        Dim Austausch As String = Path.Combine(Application.StartupPath, "Austausch.mdb")
        File.Copy(Datenbankdatei, Austausch, True)
        Using s As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Austausch), c As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO Funktion (Funktion) VALUES ('Zugführer'), ('Gruppenführer')", s)
            s.Open()
            c.ExecuteNonQuery()
        End Using
        Wert("INSERT INTO Helfer (Name, Funktion, Organisation, BOSTyp) VALUES ('Anna Alt', 'Sanitäter', 'DLRG', '')")
        Dim K As Konfiguration = Konfiguration_öffnen()
        K.TabControlKonfig.SelectedTab = K.Datenbank
        Antwort = Dateiwahl(Austausch)
        K.DB_importieren_RB.Checked = True
        Drücken(K.DB_import_BTN)
        K.DB_importieren_CB.SelectedItem = "Funktion"
        Assert.Equal("2", K.DB_Import_Einträge_Anzahl_LBL.Text)
        Drücken(K.DB_Tabelle_importieren_BTN)
        Assert.False(K.DB_Datenbankimport_Übersicht_PNL.Visible)
        K.DB_Tabelle_importieren_hinzufügen_RB.Checked = True
        Drücken(K.DB_Tabelle_importieren_BTN)
        Wert("INSERT INTO Funktion (Funktion) VALUES ('" & K.DB_in_export_DGV.Rows(1).Cells(1).Value.ToString() & "')")
        Drücken(K.DB_Import_in_DB_speichern_BTN)
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM Funktion"))
        Drücken(K.DB_Import_Löschen_BTN)
        Drücken(K.DB_Import_in_DB_speichern_BTN)
        Assert.Equal("Gruppenführer,Zugführer", Wert("SELECT group_concat(Funktion) FROM (SELECT Funktion FROM Funktion ORDER BY Funktion)"))
        K.DB_exportieren_RB.Checked = True
        Drücken(K.DB_export_BTN)
        K.DB_exportieren_CB.Text = "Helfer"
        Drücken(K.DB_Tabelle_exportieren_BTN)
        Drücken(K.DB_Import_in_DB_speichern_BTN)
        Using s As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Austausch), c As New Mono.Data.Sqlite.SqliteCommand("SELECT group_concat(Name || '|' || Organisation) FROM Helfer", s)
            s.Open()
            Assert.Equal("Anna Alt|DLRG", c.ExecuteScalar())
        End Using
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-43/44: the hazardous-substance database is chosen (the link list gives way) for the
    ''' main menu to start and removed again; the city filter is saved at once and switches the
    ''' main menu's filter on; the version opens the changelog; the licence info (shown for
    ''' commercial licences, here directly) opens the licence dialog.
    ''' </summary>
    <Fact>
    Public Sub Gefahrstoffdatenbank_Stadtfilter_Version_Lizenz()
        Vorbereiten()
        Dim K As Konfiguration = Konfiguration_öffnen()
        Dim Programmdatei As String = Path.Combine(Application.StartupPath, "Gefahrstoffe.exe")
        File.WriteAllText(Programmdatei, "")
        K.TabControlKonfig.SelectedTab = K.Einsätze
        Antwort = Dateiwahl(Programmdatei)
        Drücken(K.Gefahrstoffdatenbank_BTN)
        Assert.Equal(Programmdatei, XML_Verarbeitung.XML_lesen("GSG"))
        Assert.Equal("Gefahrstoffdatenbank löschen", K.Gefahrstoffdatenbank_BTN.Text)
        Assert.False(K.Linksammlung_Gefahrstoffdatenbank_LL.Visible)
        Drücken(K.Gefahrstoffdatenbank_BTN)
        Assert.Equal("", XML_Verarbeitung.XML_lesen("GSG"))
        Assert.True(K.Linksammlung_Gefahrstoffdatenbank_LL.Visible)
        K.Stadtfilter_aktiv_CB.Checked = Not K.Stadtfilter_aktiv_CB.Checked
        K.Stadtfilter_aktiv_CB.Checked = True
        Assert.Equal("True", XML_Verarbeitung.XML_lesen("StadtaktCB"))
        Assert.True(Programm.Forms.Funkruf.NurStadtToolStripMenuItem.Enabled And Programm.Forms.Funkruf.örtlich)
        K.TabControlKonfig.SelectedTab = K.Informationen
        Auslösen(K.Version_LBL, "OnClick", EventArgs.Empty)
        Assert.Single(Application.OpenForms.OfType(Of Changelog))
        K.Lizenzinfo_BTN.Visible = True
        Assert.StartsWith("Lizenznehmer: Unlizensierte Demoversion", DirectCast(Dialog_bei(Sub() Drücken(K.Lizenzinfo_BTN)), gewerblich_Dialog).Lizenz_LBL.Text)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>
    ''' CFG-23/38/39/40 against the web stand-in (stubs/Webdienste), which here serves a rescue-card
    ''' archive: opening the window reads the contact person and the feedback; a contact change is
    ''' refused for a bad e-mail address and for a wrong password (the form locks again, to be
    ''' edited anew), then confirmed behind the Konfigurator's password (the
    ''' demo's licence ID 0 sends nothing, as for feedback, trial and membership); the trial is
    ''' refused; the rescue cards are downloaded, unpacked beside the program and counted, and the
    ''' CSV template is downloaded.
    ''' </summary>
    <Fact>
    Public Sub Webdienste_Kontakt_Meinung_Probezugang_Download()
        Vorbereiten()
        Dim Karten As String = Path.Combine(Application.StartupPath, "Rettungskarten")
        If Directory.Exists(Karten) Then Directory.Delete(Karten, True)
        Dim Protokoll As New List(Of String)
        Using Dienst As Process = Webdienste_starten(Sub(Daten)
                                                         ' The archive as the vendor packs it: the folder Rettungskarten with the cards.
                                                         Dim Inhalt As String = Path.Combine(Daten, "Inhalt")
                                                         Directory.CreateDirectory(Path.Combine(Inhalt, "Rettungskarten", "VW"))
                                                         File.WriteAllText(Path.Combine(Inhalt, "Rettungskarten", "VW", "Golf.txt"), "Rettungskarte")
                                                         Directory.CreateDirectory(Path.Combine(Daten, "V1", "common"))
                                                         File.WriteAllText(Path.Combine(Daten, "V1", "common", "CSV-Import.xlsx"), "Vorlage")
                                                         Reflection.Assembly.Load("System.IO.Compression.FileSystem, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089").GetType("System.IO.Compression.ZipFile").
                                                             GetMethod("CreateFromDirectory", {GetType(String), GetType(String)}).Invoke(Nothing, {Inhalt, Path.Combine(Daten, "V1", "common", "Rettungskarten.zip")})
                                                     End Sub, Protokoll)
            Try
                Dim K As Konfiguration = Konfiguration_öffnen()
                Assert.True(K.Ansprechpartner_PNL.Visible And K.Nutzermeinung_PNL.Enabled)
                Assert.Contains(Protokoll, Function(z) z.StartsWith("GET /intern/kontaktdaten_bearbeiten.php?id=0 -> 200"))
                Assert.Contains(Protokoll, Function(z) z.StartsWith("GET /intern/Nutzermeinung.php?id=0 -> 200"))
                Drücken(K.Kontaktperson_ändern_BTN)
                K.cboAnrede.Text = "Frau"
                K.txtVorname.Text = "Anna"
                K.txtNachname.Text = "Alt"
                K.txtEMail.Text = "keine Adresse"
                K.Eula_CB.Checked = True
                K.Datenschutz_CB.Checked = True
                Dim Angemeldet As Boolean = False
                Antwort = Sub(f)
                              Angemeldet = True
                              Anmeldung("Konfigurator")(f)
                          End Sub
                Drücken(K.Kontaktperson_ändern_BTN)
                Assert.False(Angemeldet)
                K.txtEMail.Text = "anna.alt@beispiel.de"
                Dim Kontakt_Antwort As Action(Of Form) = Antwort
                Antwort = Anmeldung("falsch")
                Drücken(K.Kontaktperson_ändern_BTN)
                Assert.Equal("bearbeiten", K.Kontaktperson_ändern_BTN.Text)
                Assert.True(K.Kontaktperson_ändern_BTN.Enabled And Not K.Datenschutz_CB.Enabled)
                Drücken(K.Kontaktperson_ändern_BTN)
                K.txtVorname.Text = "Anna"
                K.txtNachname.Text = "Alt"
                K.txtEMail.Text = "anna.alt@beispiel.de"
                K.Eula_CB.Checked = True
                K.Datenschutz_CB.Checked = True
                Antwort = Kontakt_Antwort
                Drücken(K.Kontaktperson_ändern_BTN)
                Assert.True(Angemeldet)
                Assert.Equal("bearbeiten", K.Kontaktperson_ändern_BTN.Text)
                Antwort = Nothing
                K.TabControlKonfig.SelectedTab = K.Informationen
                Auslösen(K.Testzugang_LBL, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(K.Testzugang_LBL.Links(0)))
                Assert.Contains(Application.OpenForms.OfType(Of Info_Dialog), Function(d) d.Controls.OfType(Of Label).Any(Function(l) l.Text = "Fehler bei der Aktivierung"))
                Drücken(K.Datum_Überprüfen_BTN)
                Assert.Equal("Kein Mitglied", K.Vereinsmitgliedschaft_LBL.Text)
                Assert.DoesNotContain(Protokoll, Function(z) z.Contains("data=") Or z.Contains("mitglieder.php"))
                Drücken(K.RettungskarteDL_BTN)
                Assert.Equal("Rettungskarte", File.ReadAllText(Path.Combine(Karten, "VW", "Golf.txt")))
                Assert.False(File.Exists(Path.Combine(Application.StartupPath, "Rettungskarten.zip")))
                Assert.Equal("1", K.RettungskartenzahlLB.Text)
                Dim Vorlage As String = Path.Combine(Application.StartupPath, "CSV-Import.xlsx")
                File.Delete(Vorlage)
                Drücken(K.BTNDownloadCSVVorlage)
                Assert.Equal("Vorlage", File.ReadAllText(Vorlage))
                Assert.Empty(Ausnahmen)
            Finally
                Dienst.Kill()
                Dienst.WaitForExit()
                Directory.Delete(Dienst.StartInfo.WorkingDirectory, True)
                If Directory.Exists(Karten) Then Directory.Delete(Karten, True)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The web stand-in (beside the tests, as the build puts it there) started from a copy whose
    ''' data folder Daten may fill, on a free port; the settings point the program at it (README),
    ''' and each request it logs lands in Protokoll.
    ''' </summary>
    Private Shared Function Webdienste_starten(Daten As Action(Of String), Protokoll As List(Of String)) As Process
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "Webdienste-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Ordner, "Webdienste.Daten"))
        For Each Datei In {"Webdienste.exe", "Newtonsoft.Json.dll"}
            File.Copy(Path.Combine(Application.StartupPath, Datei), Path.Combine(Ordner, Datei))
        Next
        Daten(Path.Combine(Ordner, "Webdienste.Daten"))
        Dim Port As Integer = Freier_Port()
        Dim Dienst As Process = Standin_starten(Path.Combine(Ordner, "Webdienste.exe"), Port & " " & Standins.Schlüssel,
                                                Sub(Zeile)
                                                    SyncLock Protokoll
                                                        Protokoll.Add(Zeile)
                                                    End SyncLock
                                                End Sub)
        Dim Adresse As String = "http://127.0.0.1:" & Port
        For Each Eintrag In {"internet=True", "Server_Host=127.0.0.1", "Internet_Host=127.0.0.1", "URL_Download_common=" & Adresse & "/V1/common",
                             "URL_Kontakt_lesen=" & Adresse & "/intern/kontaktdaten_bearbeiten.php?id=", "URL_Kontakt_schreiben=" & Adresse & "/intern/kontaktdaten_bearbeiten.php?id=",
                             "URL_Nutzermeinung_lesen=" & Adresse & "/intern/Nutzermeinung.php?id=", "URL_Nutzermeinung_senden=" & Adresse & "/intern/Nutzermeinung.php?id=",
                             "URL_Testlizenz=" & Adresse & "/mitglieder.php?action=demo&id=", "URL_Mitgliedschaft=" & Adresse & "/mitglieder.php?action=abfrage&id="}
            XML_Verarbeitung.XML_Speichern(Eintrag.Substring(0, Eintrag.IndexOf("="c)), Eintrag.Substring(Eintrag.IndexOf("="c) + 1))
        Next
        Return Dienst
    End Function

    ''' <summary>The database file gets a password, as ALTER DATABASE PASSWORD gives it on an exclusive connection.</summary>
    Private Shared Sub Kennwort_setzen(Kennwort As String)
        Dim Typ As Type = GetType(Funkruf).Assembly.GetType("System.Data.OleDb.OleDbConnection")
        Dim c As Object = Activator.CreateInstance(Typ, Verbindung & ";Mode=Share Deny Read|Share Deny Write")
        c.Open()
        Dim Befehl As Object = c.CreateCommand()
        Befehl.CommandText = "ALTER DATABASE PASSWORD [" & Kennwort & "] []"
        Befehl.ExecuteNonQuery()
        c.Close()
    End Sub

    ''' <summary>A button of the configuration window pressed: its tab is chosen first, as Mono presses only what can be seen.</summary>
    Private Shared Sub Drücken(Knopf As Button)
        Dim Seite As Control = Knopf
        Do Until Seite Is Nothing OrElse TypeOf Seite Is TabPage
            Seite = Seite.Parent
        Loop
        If Seite IsNot Nothing Then DirectCast(Seite.Parent, TabControl).SelectedTab = DirectCast(Seite, TabPage)
        Knopf.PerformClick()
    End Sub

    ''' <summary>
    ''' Acts on a window once its Load is done: while a message box of Load is open (no printers
    ''' without WMI, no symbol folder), it acts when the window is shown.
    ''' </summary>
    Private Shared Sub Gezeigt(f As Form, Tun As Action)
        Dim Meldung As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
        If Meldung Is Nothing Then
            Tun()
        Else
            AddHandler f.Shown, Sub() f.BeginInvoke(Tun)
        End If
    End Sub

    ''' <summary>Who is hooked on an event of the main window.</summary>
    Private Shared Function Abnehmer(Ereignis As String) As [Delegate]()
        Dim Liste As [Delegate] = GetType(Funkruf).GetField(Ereignis & "Event", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Programm.Forms.Funkruf)
        Return If(Liste Is Nothing, {}, Liste.GetInvocationList())
    End Function
End Class
