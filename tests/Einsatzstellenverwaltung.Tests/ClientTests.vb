Imports System.Reflection
Imports Mono.Data.Sqlite
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>The client: start, upgrade chain, new incident, settings, role login, barcodes, every window.</summary>
Public Class ClientTests
    Inherits Umgebung

    ''' <summary>MAIN-01/04/05, INC-01: the start sequence in the demo ends in the main window showing the chosen incident.</summary>
    <Fact>
    Public Sub Programmstart_zeigt_den_gewählten_Einsatz()
        Starten()
        Assert.Empty(Ausnahmen)
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        Assert.True(Hauptfenster.Visible)
        Assert.Equal("Einsatzstellenverwaltung DEMO", Hauptfenster.Text)
        Assert.Equal("1", Variable.Einsatz_aktuell)
        Assert.Equal("EST: Hauptstraße 1 Musterstadt", Hauptfenster.EST_LBL.Text)
        Assert.Equal("Dispo: ext", Hauptfenster.Dispo_LBL.Text)
    End Sub

    ''' <summary>
    ''' MAIN-01/04: the Start dialog closed and the question answered Yes ends the start as the
    ''' program's own Run shows its main form, without an exception (Mono threw
    ''' ObjectDisposedException out of Show).
    ''' </summary>
    <Fact>
    Public Sub Start_geschlossen_endet_ohne_Ausnahme()
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        ' No answer closes the Start dialog; its question, a message box, gets Yes.
        Hauptfenster.Show()
        Assert.True(Hauptfenster.IsDisposed)
        Assert.Empty(Ausnahmen)
    End Sub

    ''' <summary>MAIN-01: a database out of reach at Weiter, and Cancel in the error that follows, ends the start without the Start dialog again.</summary>
    <Fact>
    Public Sub Datenbankfehler_abgebrochen_endet_den_Start()
        Dim Hauptfenster As Funkruf = Programm.Forms.Funkruf
        Dim Starts As Integer = 0
        ' The messages get OK, Cancel and Yes; a second Start dialog is closed.
        Antwort = Sub(f As Form)
                      If TypeOf f Is Start Then Starts += 1
                      If TypeOf f Is Start AndAlso Starts = 1 Then
                          XML_Verarbeitung.XML_Speichern("Pfadeb", Path.Combine(Application.StartupPath, "fehlt.mdb"))
                          DirectCast(f, Start).einzelbenutzersystemRB.Checked = True
                          DirectCast(f, Start).BTN_Weiter.PerformClick()
                      Else
                          f.Close()
                      End If
                  End Sub
        Hauptfenster.Show()
        Assert.True(Hauptfenster.IsDisposed)
        Assert.Equal(1, Starts)
    End Sub

    ''' <summary>CFG-09: the upgrade chain brings the shipped schema to the program's version.</summary>
    <Fact>
    Public Sub Datenbankupdate_bringt_die_Datenbank_auf_die_Programmversion()
        Verbinden()
        Dim DB As New Datenbank
        DB.DB_Update()
        Assert.Equal("1.2.1.1", DB.get_version())
        ' Made by the last two steps, V1210 and V1211.
        Assert.Equal(0L, Wert("SELECT COUNT(*) FROM ExterneAlarmierungen"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM pragma_table_info('Einsatz') WHERE name = 'koord_abfrage'"))
    End Sub

    ''' <summary>CFG-09: a database whose System table holds no row keeps the version that the chain reached, so the next start runs no step again.</summary>
    <Fact>
    Public Sub Datenbankupdate_ohne_Versionszeile_speichert_die_Version()
        Verbinden()
        Wert("DELETE FROM System")
        Dim DB As New Datenbank
        DB.DB_Update()
        Assert.Equal("1.2.1.1", DB.get_version())
    End Sub

    ''' <summary>
    ''' CFG-09: a database of 0.5.0.0 with two incidents that lack _tblTaktZeichen and _tblMarker
    ''' (and what later steps add: the reporter columns, koord_abfrage) comes up to the program's
    ''' version without a message: V0510 makes the tables of each incident, not of the incident
    ''' open (none at the start), and closes its work connection again. V10 then deletes both
    ''' incidents, each with all its tables.
    ''' </summary>
    <Fact>
    Public Sub Datenbankupdate_mit_zwei_alten_Einsätzen()
        Verbinden()
        Call New Datenbank().DB_Update()
        Einsatz_anlegen()
        Call New Create_Einsatz With {._Con = Funkruf.con_text, .ENR = "2", .Straße = "Am Markt 2", .Ort = "Musterstadt", .koord_abfrage = True}.create()
        For Each n In {"1", "2"}
            Wert("DROP TABLE [" & n & "_tblTaktZeichen]")
            For Each Spalte In {"melder", "telefonnummer", "abschnittsleiter"}
                Wert("ALTER TABLE [" & n & "_Einsatz] DROP COLUMN " & Spalte)
            Next
        Next
        Wert("ALTER TABLE Einsatz DROP COLUMN koord_abfrage")
        Wert("UPDATE System SET Version = '0.5.0.0'")
        Meldungen.Clear()
        Call New Datenbank().DB_Update()
        Assert.Empty(Meldungen)
        Assert.Equal("1.2.1.1", Wert("SELECT Version FROM System"))
        Assert.Equal("", Wert("SELECT ifnull(group_concat(name), '') FROM sqlite_master WHERE name LIKE '1%' OR name LIKE '2%' OR name LIKE '\_%' ESCAPE '\'"))
    End Sub

    ''' <summary>
    ''' CFG-09: a database error in a step is shown, and the version stays where it was: started
    ''' with "-version" and 1.2.1.0 typed on a database of 1.2.1.1 (Funkruf.Programmstart.vb:91-92),
    ''' V1211 adds koord_abfrage to Einsatz once more.
    ''' </summary>
    <Fact>
    Public Sub Datenbankupdate_zeigt_den_Fehler_eines_Schritts()
        Verbinden()
        Dim DB As New Datenbank
        DB.DB_Update()
        DB.set_version("1.2.1.0")
        DB.DB_Update("-1")
        Assert.Contains(Meldungen, Function(m) m.Contains("koord_abfrage"))
        Assert.Equal("1.2.1.0", DB.get_version())
    End Sub

    ''' <summary>CFG-33: after Insert_into (the street directory's import) the same instance still reads its version.</summary>
    <Fact>
    Public Sub Insert_into_dann_get_version()
        Verbinden()
        Dim DB As New Datenbank
        DB.DB_Update()
        ' The program's own OleDbParameter (stubs/OleDb), not System.Data's.
        Dim Typ As Type = GetType(Funkruf).Assembly.GetType("System.Data.OleDb.OleDbParameter")
        Dim Werte As Array = Array.CreateInstance(Typ, 2)
        Werte.SetValue(Activator.CreateInstance(Typ, "Straße", "Am Markt"), 0)
        Werte.SetValue(Activator.CreateInstance(Typ, "Stadt", "Musterstadt"), 1)
        CObj(DB).Insert_into("Straßenverzeichnis", Werte)
        Assert.Equal("Am Markt", Wert("SELECT Straße FROM Straßenverzeichnis WHERE Stadt = 'Musterstadt'"))
        Assert.Equal("1.2.1.1", DB.get_version())
    End Sub

    ''' <summary>INC-02: a new incident gets its row in Einsatz, its main incident and its own tables.</summary>
    <Fact>
    Public Sub Neuer_Einsatz_legt_Einsatz_und_Tabellen_an()
        Verbinden()
        Call New Datenbank().DB_Update()
        Assert.True(Einsatz_anlegen().Done)
        Assert.Equal("Musterstadt", Wert("SELECT ort FROM Einsatz WHERE Einsatznummer = 1"))
        Assert.Equal("Haupteinsatz", Wert("SELECT Status FROM [1_Einsatz] WHERE ENR = 0"))
        Assert.Equal(1L, Wert("SELECT COUNT(*) FROM [1_Gesperrt] WHERE ID = 'Einsatzbearbeitung0'"))
        For Each Tabelle In {"1", "1_Status", "1_Fahrzeuge", "1_AB", "1_Stoffinfo"}
            Assert.Equal(1L, Wert("SELECT COUNT(*) FROM sqlite_master WHERE name = '" & Tabelle & "'"))
        Next
    End Sub

    ''' <summary>MAIN-03: keys without regard to case, Booleans as Booleans, a missing key read as Boolean is False.</summary>
    <Fact>
    Public Sub Einstellungen_Schlüssel_und_Booleans()
        XML_Verarbeitung.XML_Speichern("Pfadeb", Datenbankdatei)
        XML_Verarbeitung.XML_Speichern("Internet", True)
        Assert.Equal(Datenbankdatei, XML_Verarbeitung.XML_lesen("pfadeb", False))
        Assert.Equal(True, XML_Verarbeitung.XML_lesen("internet", True))
        Assert.Equal(False, XML_Verarbeitung.XML_lesen("Checklist", True))
    End Sub

    ''' <summary>MAIN-06: the Konfigurator gets in with his password; another password is refused.</summary>
    <Fact>
    Public Sub Anmelden_als_Konfigurator()
        Dim Rolle = Function(Kennwort As String) As String
                        Dim K As New Anmelden("Konfigurator", 0)
                        Antwort = Anmeldung(Kennwort)
                        K.ShowDialog()
                        Return K.Result()
                    End Function
        Assert.Equal("Konfigurator", Rolle("Konfigurator"))
        Assert.Equal("False", Rolle("Einsatzleitung"))
    End Sub

    ''' <summary>
    ''' PPL-22/PPL-09: the printed code of a helper, read by a scanner into BarcodeLesen, gives the
    ''' helper back; the check value of a known text ("Wikipedia": 88).
    ''' </summary>
    <Fact>
    Public Sub Code128_Helferbarcode_wird_wieder_gelesen()
        Assert.Equal({104, 55, 73, 75, 73, 80, 69, 68, 73, 65, 88, 106}, Code128Logic.Symbolwerte("Wikipedia").ToArray())
        Dim Gescannt As String = Scannen(Code128Logic.BarcodeErstellenSave("hel", "0", "17"))
        Antwort = Eingeben(Gescannt)
        Assert.Equal("hel.0.17", Code128Logic.BarcodeLesen(True, False, "hel"))
        Assert.Equal("17", Code128Logic.IdReturn)
    End Sub

    ''' <summary>
    ''' Every window of the client opens and closes (after the start, so that there is an
    ''' incident): each form that can be made without arguments, the map tab and the message pad, as My.Forms'
    ''' default instance where there is one, and the hazardous-goods window of the main incident. Errors the program
    ''' catches and writes to Fehlerlog.log count as well.
    ''' </summary>
    <Fact>
    Public Sub Jedes_Fenster_öffnet_sich()
        ' Left out, each with its reason.
        Dim Ausgelassen As New Dictionary(Of String, String) From {
            {"Ticket_anlegen", "needs the helpdesk server; the program opens it only when online"}}
        Dim Fehlerlog As String = Path.Combine(Application.StartupPath, "Fehlerlog.log")
        Dim Fehler As New List(Of String)
        Dim Prüfen = Sub(Fenster As String)
                         Fehler.AddRange(Ausnahmen.Select(Function(a) Fenster & ": " & a.ToString()))
                         If File.Exists(Fehlerlog) Then Fehler.Add(Fenster & ": Fehlerlog.log: " & File.ReadAllText(Fehlerlog))
                         Ausnahmen.Clear()
                         File.Delete(Fehlerlog)
                     End Sub
        File.Delete(Fehlerlog)
        Starten()
        Prüfen("Funkruf")
        For Each t In GetType(Funkruf).Assembly.GetTypes().Where(Function(x) (GetType(Form).IsAssignableFrom(x) OrElse x Is GetType(karte) OrElse x Is GetType(Meldung)) AndAlso Not x.IsAbstract AndAlso x IsNot GetType(Funkruf)).OrderBy(Function(x) x.Name)
            Dim k As ConstructorInfo = t.GetConstructors().FirstOrDefault(Function(c) c.GetParameters().All(Function(p) p.IsOptional))
            Dim Standard As PropertyInfo = Programm.Forms.GetType().GetProperty(t.Name)
            If k Is Nothing And t IsNot GetType(Gefährliche_Stoffe_Güter) OrElse Ausgelassen.ContainsKey(t.Name) Then Continue For
            Try
                Dim f As Form
                If t Is GetType(Gefährliche_Stoffe_Güter) Then
                    f = New Gefährliche_Stoffe_Güter(0)
                ElseIf Standard IsNot Nothing Then
                    f = Standard.GetValue(Programm.Forms)
                ElseIf GetType(UserControl).IsAssignableFrom(t) Then
                    ' The map tab and the message pad in a window of their own.
                    f = New Form
                    f.Controls.Add(k.Invoke(k.GetParameters().Select(Function(p) p.DefaultValue).ToArray()))
                Else
                    f = k.Invoke(k.GetParameters().Select(Function(p) p.DefaultValue).ToArray())
                End If
                f.Show()
                Application.DoEvents()
                f.Close()
                Application.DoEvents()
            Catch ex As Exception
                Ausnahmen.Add(ex)
            End Try
            Prüfen(t.Name)
        Next
        Assert.True(Fehler.Count = 0, String.Join(vbNewLine, Fehler))
    End Sub

    ''' <summary>
    ''' A scanner: bar and space widths along the middle row, in modules, looked up in the
    ''' program's Code 128 table; checks start code B, check value and stop code.
    ''' </summary>
    Private Shared Function Scannen(Bild As Bitmap) As String
        Dim Läufe As New List(Of Integer), Dunkel As Boolean = False
        For x As Integer = 0 To Bild.Width - 1
            If Bild.GetPixel(x, Bild.Height \ 2).GetBrightness() < 0.5 <> Dunkel Then
                Dunkel = Not Dunkel
                Läufe.Add(0)
            End If
            If Läufe.Count > 0 Then Läufe(Läufe.Count - 1) += 1
        Next
        If Not Dunkel Then Läufe.RemoveAt(Läufe.Count - 1)
        ' Symbols of 6 elements and 11 modules, the stop code of 7 elements and 13 modules.
        Dim Modul As Double = Läufe.Sum() / ((Läufe.Count - 7) / 6 * 11 + 13)
        Dim Muster As String() = GetType(Code128Logic).GetField("Muster", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim Werte As New List(Of Integer)
        For i As Integer = 0 To Läufe.Count - 7 Step 6
            Werte.Add(Array.IndexOf(Muster, String.Concat(Läufe.Skip(i).Take(If(i = Läufe.Count - 7, 7, 6)).Select(Function(l) CInt(l / Modul)))))
        Next
        Dim Daten As List(Of Integer) = Werte.Skip(1).Take(Werte.Count - 3).ToList()
        Assert.Equal(104, Werte(0))
        Assert.Equal((104 + Daten.Select(Function(w, n) (n + 1) * w).Sum()) Mod 103, Werte(Werte.Count - 2))
        Assert.Equal(106, Werte(Werte.Count - 1))
        Return String.Concat(Daten.Select(Function(w) ChrW(w + 32)))
    End Function
End Class
