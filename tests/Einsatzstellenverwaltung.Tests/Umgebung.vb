Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite
Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' Before each test: a fresh database from the shipped Schema.sql and no settings file, both where
''' the program looks for them (Application.StartupPath); German culture, as the program's dates
''' and numbers assume; and an answerer for modal windows. After each test every window is closed.
''' </summary>
Public MustInherit Class Umgebung
    Implements IDisposable

    Protected Shared ReadOnly Datenbankdatei As String = Path.Combine(Application.StartupPath, "Einsatzstellenverwaltung.mdb")

    ''' <summary>Acts on each modal window of the program as it appears (Nothing: close it).</summary>
    Protected Antwort As Action(Of Form)
    ''' <summary>Exceptions that reached the message loop or came up in an answer.</summary>
    Protected ReadOnly Ausnahmen As New List(Of Exception)

    ''' <summary>A message box gets the first of these buttons that it has.</summary>
    Private ReadOnly Knöpfe As String() = {"Yes", "OK", "Cancel", "Abort"}
    Private ReadOnly Beantwortet As New Dictionary(Of Form, Integer)
    ''' <summary>The texts of the message boxes answered, in their order.</summary>
    Protected ReadOnly Meldungen As New List(Of String)
    Private WithEvents Takt As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    Private ReadOnly Ausnahme As ThreadExceptionEventHandler = Sub(s, e) Ausnahmen.Add(e.Exception)

    ''' <summary>
    ''' This machine has no sound card: Mono's SoundPlayer then never ends a sound, and each one
    ''' keeps a thread-pool thread at full load for the rest of the run. ALSA's null device takes
    ''' the sound instead.
    ''' </summary>
    Shared Sub New()
        Dim Ton = Path.Combine(Path.GetTempPath(), "asound-null.conf")
        File.WriteAllText(Ton, "pcm.!default { type null }")
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", Ton)
    End Sub

    Protected Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        CultureInfo.DefaultThreadCurrentCulture = Thread.CurrentThread.CurrentCulture
        ' What a new run of the program starts with: no incident, no dispatcher, no settings.
        Variable.Einsatz_aktuell = Nothing
        Funkruf.Dispo_Name = Nothing
        Funkruf.Dispo_Kürzel = Nothing
        Funkruf.Dispo_Funktion = Nothing
        For Each Datei In {"Einstellungen.xml", "Code128.xml", "Einsatzstellenverwaltung.mdb"}
            File.Delete(Path.Combine(Application.StartupPath, Datei))
        Next
        ' As stubs/OleDb/neue-datenbank.sh: the schema run on a new SQLite file.
        Using s As New SqliteConnection("Data Source=" & Datenbankdatei)
            s.Open()
            Using c As New SqliteCommand(File.ReadAllText(Path.Combine(Application.StartupPath, "Schema.sql")), s)
                c.ExecuteNonQuery()
            End Using
        End Using
        AddHandler Application.ThreadException, Ausnahme
    End Sub

    ''' <summary>
    ''' Only posts the answers: Mono's timer does not tick while its handler runs, and an answer may
    ''' open the next dialog. An answered window still open after 5 s is closed, so no test hangs.
    ''' </summary>
    Private Sub Takt_Tick(sender As Object, e As EventArgs) Handles Takt.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Beantwortet.ContainsKey(f) Then
                Beantwortet(f) += 1
                If Beantwortet(f) = 50 Then f.BeginInvoke(New Action(AddressOf f.Close))
            ElseIf f.Modal Then
                Beantwortet(f) = 0
                If f.GetType().Name = "MessageBoxForm" Then
                    Meldungen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim Knopf As Button = Knöpfe.Select(Function(k) f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = k)).First(Function(b) b IsNot Nothing)
                    f.BeginInvoke(New Action(AddressOf Knopf.PerformClick))
                Else
                    Dim Tun As Action(Of Form) = If(Antwort, Sub(x As Form) x.Close())
                    f.BeginInvoke(New Action(Sub()
                                                 Try
                                                     Tun(f)
                                                 Catch ex As Exception
                                                     Ausnahmen.Add(ex)
                                                 End Try
                                             End Sub))
                End If
            End If
        Next
    End Sub

    ''' <summary>The connection string as Funkruf_Load builds it (Funkruf.Programmstart.vb:84), up to the database's password.</summary>
    Protected Shared ReadOnly Verbindung As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Datenbankdatei & ";Persist Security Info=False;Jet OLEDB:Database Password="

    ''' <summary>The connection string set as set_DB_CON_Text (Funkruf.Anmeldung.vb:485) does; the fresh database has no password.</summary>
    Protected Shared Sub Verbinden()
        Programm.Forms.Funkruf.set_DB_CON_Text(Verbindung)
    End Sub

    ''' <summary>A new incident as the incident dialog makes it (Einsatz.vb:266-285), here on this thread.</summary>
    Protected Shared Function Einsatz_anlegen() As Create_Einsatz
        Dim Neu As New Create_Einsatz With {._Con = Funkruf.con_text, .ENR = "1", .Straße = "Hauptstraße 1", .Ort = "Musterstadt",
            .Anfangzeit = Date.Now.ToString("dd.MM.yyyy HH:mm"), .Einsatzleiter = "unbekannt", .Wetter = "trocken",
            .Alarmstichwort = "undefinierties Alarmstichwort", .Disponent = "externer Disponent", .Lat = "", .Lng = "", .koord_abfrage = True}
        Neu.create()
        Return Neu
    End Function

    ''' <summary>
    ''' Starts the program as My.Application does: the default instance of Funkruf is shown and its
    ''' Load runs the start sequence. Answers: single user; the dispatcher the program offers, as
    ''' "Leiter"; the incident made through Create_Einsatz once the incident dialog asks (the demo
    ''' cannot make one there, Einsatz.vb:49). Mehrbenutzer: the start in multi-user mode instead,
    ''' the test lifting the demo's single-user gate in the Start dialog (the program never does);
    ''' Mehrbenutzer chooses the form.
    ''' </summary>
    Protected Sub Starten(Optional Mehrbenutzer As Action(Of Start) = Nothing)
        Antwort = Sub(f As Form)
                      If TypeOf f Is Start Then
                          Dim s As Start = f
                          If Mehrbenutzer Is Nothing Then
                              s.einzelbenutzersystemRB.Checked = True
                          Else
                              s.mehrbenutzersystemRB.Enabled = True
                              s.mehrbenutzersystemRB.Checked = True
                              Mehrbenutzer(s)
                          End If
                          s.BTN_Weiter.PerformClick()
                      ElseIf TypeOf f Is Dispowechsel Then
                          Dim d As Dispowechsel = f
                          Klicken(d.Disponenten_DGV, d.Disponenten_DGV.GetCellDisplayRectangle(1, 0, False))
                          d.Funktion_CB.Text = "Leiter"
                          d.Auswählen_BTN.PerformClick()
                      ElseIf TypeOf f Is Einsatz Then
                          Einsatz_anlegen()
                          DirectCast(f, Einsatz).Einsatzwählen_RB.Checked = True
                          DirectCast(f, Einsatz).erstellenWählen_BTN.PerformClick()
                      Else
                          f.Close()
                      End If
                  End Sub
        Try
            Programm.Forms.Funkruf.Show()
        Catch ex As ObjectDisposedException
            ' Load ended the program (Application.Exit); the cause is in Ausnahmen.
            Ausnahmen.Add(ex)
        End Try
        Antwort = Nothing
    End Sub

    ''' <summary>The answer to the role login (Anmelden): the password typed, OK; Cancel where it is refused.</summary>
    Protected Shared Function Anmeldung(Kennwort As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim a As Anmelden = f
                   a.Kennwort_TXT.Text = Kennwort
                   a.OK_BTN.PerformClick()
                   If a.Visible Then a.Abbrechen_BTN.PerformClick()
               End Sub
    End Function

    ''' <summary>A module (a tab of the main window) in a window of its own, shown as a user sees it.</summary>
    Protected Shared Function Modul(Of T As Control)(Steuerelement As T, Optional Breite As Integer = 1200, Optional Höhe As Integer = 800) As T
        Dim f As New Form With {.Size = New Size(Breite, Höhe)}
        Steuerelement.Dock = DockStyle.Fill
        f.Controls.Add(Steuerelement)
        f.Show()
        Application.DoEvents()
        Return Steuerelement
    End Function

    ''' <summary>The modal window that Tun shows, closed unanswered (of several the last; Nothing: none).</summary>
    Protected Function Dialog_bei(Tun As Action) As Form
        Dim Dialog As Form = Nothing
        Antwort = Sub(f As Form)
                      Dialog = f
                      f.Close()
                  End Sub
        Tun()
        Antwort = Nothing
        Return Dialog
    End Function

    ''' <summary>The answer to a text prompt (InputBox, the barcode prompt): the text typed (Nothing: as offered), OK.</summary>
    Protected Shared Function Eingeben(Text As String) As Action(Of Form)
        Return Sub(f As Form)
                   If Text IsNot Nothing Then f.Controls.OfType(Of TextBox).Single().Text = Text
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>The answer to Mono's file dialog (open or save): the name typed into its file-name box, then Open/Save.</summary>
    Protected Shared Function Dateiwahl(Datei As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim Dialog As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog), ComboBox).Text = Datei
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>The texts of the notices (Info_Dialog) open now.</summary>
    Protected Shared Function Hinweise() As List(Of String)
        Return Application.OpenForms.OfType(Of Info_Dialog).Select(Function(i) i.Info_LBL.Text).ToList()
    End Function

    ''' <summary>
    ''' What the start leaves behind (Funkruf.Programmstart.vb:24-86): the settings file, the database at
    ''' Pfadeb and Pfad, connected and brought up to date.
    ''' </summary>
    Protected Shared Sub Vorbereiten()
        ' A window shown modally by an earlier test is closed but not disposed: a new one each time.
        Programm.Forms.Konfiguration = Nothing
        XML_Verarbeitung.XML_prüfen(Nothing)
        XML_Verarbeitung.XML_Speichern("Pfadeb", Datenbankdatei)
        XML_Verarbeitung.XML_Speichern("Pfad", Datenbankdatei)
        Verbinden()
        Call New Datenbank().DB_Update()
    End Sub

    ''' <summary>What an earlier save of the configuration leaves and the next one checks for: the role passwords and the MANV stages.</summary>
    Protected Shared Sub Eingerichtet()
        For Each Eintrag In {"KonfigurationPW=Konfigurator", "EinsatzleitungPW=Einsatzleitung", "Manv1=1", "Manv2=10", "Manv3=25", "Manv4=50"}
            XML_Verarbeitung.XML_Speichern(Eintrag.Split("="c)(0), Eintrag.Split("="c)(1))
        Next
    End Sub

    ''' <summary>
    ''' The configuration window as Verwaltung›"Konfigurationmenü öffnen" opens it, in the demo,
    ''' after Vorbereiten; Kennwort: the database's password.
    ''' </summary>
    Protected Shared Function Konfiguration_öffnen(Optional Kennwort As String = "") As Konfiguration
        Seriennummer.Prog_Sperren("")
        Programm.Forms.Funkruf.set_DB_CON_Text(Verbindung & Kennwort)
        Programm.Forms.Konfiguration.Show()
        Application.DoEvents()
        Return Programm.Forms.Konfiguration
    End Function

    ''' <summary>
    ''' A symbol library as Zeichen.zip installs it below the program (CFG-23): one image per
    ''' folder, named as the vehicle type it shows. Removed again after the test.
    ''' </summary>
    Protected Shared Function Zeichen_anlegen(ParamArray Dateien As String()) As IDisposable
        Dim Ordner As String = Path.Combine(Application.StartupPath, "zeichen")
        If Directory.Exists(Ordner) Then Directory.Delete(Ordner, True)
        For Each Datei In Dateien
            Dim Voll As String = Path.Combine(Ordner, "einheiten", Datei)
            Directory.CreateDirectory(Path.GetDirectoryName(Voll))
            Using b As New Bitmap(24, 16)
                b.Save(Voll, Imaging.ImageFormat.Png)
            End Using
        Next
        Return New Aufräumen(Sub() Directory.Delete(Ordner, True))
    End Function

    ''' <summary>What a Using block does at its end.</summary>
    Protected Class Aufräumen
        Implements IDisposable
        Private ReadOnly Tun As Action
        Public Sub New(Tun As Action)
            Me.Tun = Tun
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Tun()
        End Sub
    End Class

    ''' <summary>Raises an event of a control as Windows Forms does (its protected On… method, e.g. OnMouseDoubleClick).</summary>
    Protected Shared Sub Auslösen(c As Object, Methode As String, e As EventArgs)
        c.GetType().GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>A key pressed in a control (or a tool strip's box) as the keyboard gives it; Loslassen: and let go.</summary>
    Protected Shared Sub Taste(c As Object, k As Keys, Optional Loslassen As Boolean = False)
        Auslösen(c, "OnKeyDown", New KeyEventArgs(k))
        If Loslassen Then Auslösen(c, "OnKeyUp", New KeyEventArgs(k))
    End Sub

    ''' <summary>A click (left unless Knopf says) into the middle of an area of the control, as the mouse gives it.</summary>
    Protected Shared Sub Klicken(c As Control, Fläche As Rectangle, Optional Knopf As MouseButtons = MouseButtons.Left)
        For Each Ereignis In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Auslösen(c, Ereignis, New MouseEventArgs(Knopf, 1, Fläche.X + Fläche.Width \ 2, Fläche.Y + Fläche.Height \ 2, 0))
        Next
    End Sub

    ''' <summary>One value read straight from the database file.</summary>
    Protected Shared Function Wert(sql As String) As Object
        Using s As New SqliteConnection("Data Source=" & Datenbankdatei), c As New SqliteCommand(sql, s)
            s.Open()
            Return c.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The file of the last print that Gedruckt found.</summary>
    Protected Shared PDF As String

    ''' <summary>
    ''' Runs a print and returns the text of the PDF that CUPS-PDF makes of it: the new file in
    ''' ~/PDF, complete (it ends with %%EOF), whose text (pdftotext with Optionen) holds Merkmal, as
    ''' other tests may print at the same time. Einfach: runs of blanks (the layout's columns) as
    ''' one and ligatures (ﬀ) as letters, before Merkmal is looked for. CUPS works on its own; the
    ''' wait for its file ends after 30 s.
    ''' </summary>
    Protected Shared Function Gedruckt(Drucken As Action, Merkmal As String, Optional Optionen As String = "-layout", Optional Einfach As Boolean = False) As String
        Dim Ordner As String = Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")).FullName
        Dim Gelesen As New HashSet(Of String)(Directory.GetFiles(Ordner))
        Drucken()
        Dim Ende As Date = Date.Now.AddSeconds(30)
        Do While Date.Now < Ende
            For Each Datei In Directory.GetFiles(Ordner, "*.pdf").Where(Function(d) Not Gelesen.Contains(d) AndAlso Fertig(d))
                Dim Inhalt As String
                Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", Optionen & " -enc UTF-8 """ & Datei & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Inhalt = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                End Using
                If Einfach Then Inhalt = Text.RegularExpressions.Regex.Replace(Inhalt, " {2,}", " ").Replace("ﬀ", "ff").Replace("ﬁ", "fi").Replace("ﬂ", "fl")
                If Inhalt.Contains(Merkmal) Then
                    PDF = Datei
                    Return Inhalt
                End If
                Gelesen.Add(Datei)
            Next
            Thread.Sleep(100)
        Loop
        Throw New TimeoutException("Kein PDF mit """ & Merkmal & """")
    End Function

    ''' <summary>A PDF that CUPS-PDF has finished writing: it ends with %%EOF.</summary>
    Private Shared Function Fertig(Datei As String) As Boolean
        Dim Inhalt As Byte() = File.ReadAllBytes(Datei)
        Return Text.Encoding.ASCII.GetString(Inhalt, Math.Max(0, Inhalt.Length - 32), Math.Min(32, Inhalt.Length)).Contains("%%EOF")
    End Function

    ''' <summary>
    ''' Lets the windows work until the condition holds (work that the program hands to a thread of
    ''' its own, or another process's), at most Sekunden; whether it holds.
    ''' </summary>
    Protected Friend Shared Function Warten(Bedingung As Func(Of Boolean), Optional Sekunden As Integer = 20) As Boolean
        Dim Ende As Date = Date.Now.AddSeconds(Sekunden)
        Do Until Bedingung()
            If Date.Now > Ende Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>A free TCP port of this machine.</summary>
    Friend Shared Function Freier_Port() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim Port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return Port
    End Function

    ''' <summary>
    ''' Starts a stand-in of stubs/ under Mono: Exe beside the tests (or where a path puts it), run in
    ''' its folder; returns once it reports itself ready (at most 30 s). Each line it writes goes to
    ''' Zeile, read on a thread of its own (Mono's BeginOutputReadLine keeps a pool thread blocked
    ''' per process).
    ''' </summary>
    Friend Shared Function Standin_starten(Exe As String, Argumente As String, Optional Zeile As Action(Of String) = Nothing) As Process
        Exe = Path.Combine(Application.StartupPath, Exe)
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & Argumente) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .WorkingDirectory = Path.GetDirectoryName(Exe)})
        Dim Bereit As New ManualResetEventSlim, Gemeldet As Boolean
        Dim Leser As New Thread(Sub()
                                    Dim z As String = p.StandardOutput.ReadLine()
                                    Do Until z Is Nothing
                                        If Zeile IsNot Nothing Then Zeile(z)
                                        If z.Contains("bereit") Then Gemeldet = True : Bereit.Set()
                                        z = p.StandardOutput.ReadLine()
                                    Loop
                                    Bereit.Set()
                                End Sub) With {.IsBackground = True}
        Leser.Start()
        If Not Bereit.Wait(30000) OrElse Not Gemeldet Then Throw New TimeoutException(Path.GetFileName(Exe) & " meldet sich nicht bereit")
        Return p
    End Function

    ''' <summary>
    ''' Lets the program's work on the thread pool end (at most 10 s): what Delegate.BeginInvoke
    ''' started with EndInvoke as its callback (e.g. Funkruf_Load's
    ''' AlarmSchnittstelle.LoadOpenAlarmsToDB) must not meet the next test's new database, nor the
    ''' unloading of the tests' AppDomain: an exception there ends the whole process. A marker
    ''' queued behind that work has run and no worker is busy: all of it has ended.
    ''' </summary>
    Private Shared Sub Hintergrund_abwarten()
        Dim Markiert As New ManualResetEvent(False), Frei, Alle, io As Integer, Ende = Date.Now.AddSeconds(10)
        ThreadPool.QueueUserWorkItem(Sub() Markiert.Set())
        Do
            Application.DoEvents()
            Thread.Sleep(20)
            Frei = -1
            If Markiert.WaitOne(0) Then ThreadPool.GetAvailableThreads(Frei, io) : ThreadPool.GetMaxThreads(Alle, io)
        Loop Until Frei = Alle OrElse Date.Now > Ende
    End Sub

    ''' <summary>
    ''' Funkruf has no Dispose of its own that disposes its designer components, and Mono lets the timers of a
    ''' disposed form tick on: SchnittstelleAbrufen_Timer (30 s) then polled the alarms on a pool thread against a
    ''' later test's database not yet brought up to date, and that unhandled exception aborted Mono (mono-error.c:222).
    ''' </summary>
    Private Shared Sub Zeitgeber_anhalten()
        If Programm.Forms.m_Funkruf IsNot Nothing Then CType(GetType(Funkruf).GetField("components", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Programm.Forms.m_Funkruf), IDisposable).Dispose()
    End Sub

    ''' <summary>The main window gives way to a new one within a test; its timers stop first.</summary>
    Protected Shared Sub Hauptfenster_verwerfen()
        Zeitgeber_anhalten()
        Programm.Forms.Funkruf = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Antwort = Nothing
        Zeitgeber_anhalten()
        ' Closing the main window asks whether to end the program; the answer is Yes.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            f.Close()
            f.Dispose()
        Next
        ' Takes up a quit message left by Application.Exit, which would end the next test's first dialog.
        Application.DoEvents()
        Hintergrund_abwarten()
        Takt.Dispose()
        RemoveHandler Application.ThreadException, Ausnahme
    End Sub
End Class
