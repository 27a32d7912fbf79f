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

    Private Shared ReadOnly Verbindung As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Datenbankdatei & ";Persist Security Info=False;Jet OLEDB:Database Password="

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
        Antwort = Sub(f) Datei_wählen(f, Datei)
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
        Dim K As Konfiguration = Öffnen("AB-EL")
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
    ''' again, the other database is taken (Pfadeb, Pfad, connection) and brought up to date.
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
        Antwort = Sub(f) Datei_wählen(f, Gewählt.Dequeue())
        Programm.Forms.Funkruf.DatenbankWählenToolStripMenuItem.PerformClick()
        Assert.Empty(Gewählt)
        Assert.Equal(Zweite, XML_Verarbeitung.XML_lesen("Pfadeb"))
        Assert.Equal(Zweite, XML_Verarbeitung.XML_lesen("Pfad"))
        Assert.Equal(Verbindung.Replace(Datenbankdatei, Zweite) & "AB-EL", Funkruf.con_text)
        Assert.Equal("1.2.1.1", New Datenbank().get_version())
    End Sub

    ''' <summary>
    ''' What the start leaves behind (Funkruf.5.vb:24-86): the settings file, the database at
    ''' Pfadeb and Pfad, connected and brought up to date.
    ''' </summary>
    Private Shared Sub Vorbereiten()
        XML_Verarbeitung.XML_prüfen(Nothing)
        XML_Verarbeitung.XML_Speichern("Pfadeb", Datenbankdatei)
        XML_Verarbeitung.XML_Speichern("Pfad", Datenbankdatei)
        Verbinden()
        Call New Datenbank().DB_Update()
    End Sub

    ''' <summary>
    ''' The configuration window as Verwaltung›"Konfigurationmenü öffnen" opens it, in the demo,
    ''' after Vorbereiten; Kennwort: the database's password.
    ''' </summary>
    Private Shared Function Öffnen(Optional Kennwort As String = "") As Konfiguration
        Seriennummer.Prog_Sperren("")
        Programm.Forms.Funkruf.set_DB_CON_Text(Verbindung & Kennwort)
        Programm.Forms.Konfiguration.Show()
        Application.DoEvents()
        Return Programm.Forms.Konfiguration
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

    ''' <summary>Answers the role login with this password.</summary>
    Private Shared Function Anmeldung(Kennwort As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim A As Anmelden = DirectCast(f, Anmelden)
                   A.Kennwort_TXT.Text = Kennwort
                   A.OK_BTN.PerformClick()
               End Sub
    End Function

    ''' <summary>Answers Mono's file dialog: the name typed into its box and confirmed.</summary>
    Private Shared Sub Datei_wählen(f As Form, Datei As String)
        Dim Dialog As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog), ComboBox).Text = Datei
        CType(f.AcceptButton, Button).PerformClick()
    End Sub
End Class
