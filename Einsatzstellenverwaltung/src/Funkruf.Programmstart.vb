Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Xml
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports System.IO.Path
Imports System.Diagnostics.FileVersionInfo
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports ESV1.Core.Helper
Imports System.Threading


Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    'Felder für DB-Verbindung

    Sub Funkruf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden through the license, path, connection, dispatcher and incident
        ' steps. einsatz_öffnen calls Show only once an incident has been chosen.
        Hide()
        CheckPrerequisites()

        ' XML-Prüfung
        XML_Verarbeitung.XML_prüfen(Nothing)


        'Benutzerrechte der Dateien überprüfen
        If Not Benutzerrechte() Then
            ' Detaching Form_FormClosing first means that handler does not run while
            ' Application.Exit closes the form. The command-line, update and connection exits
            ' below do the same.
            RemoveHandler FormClosing, AddressOf Form_FormClosing
            Application.Exit()
            Exit Sub
        End If

        'Lizenz laden
        If IO.File.Exists("Keyfile.key") Then
            If Not Seriennummer.freischalten() Then
                MsgBox("Fehlerhafte Lizenz." & vbNewLine & "Bitte wenden Sie sich an den Support.", , "Lizenzfehler")
                Exit Sub
            Else
                ' On success the title shows the organisation type name from the key, demo mode is
                ' switched off and the sign-in hint is hidden.
                Text = "Einsatzstellenverwaltung " & Seriennummer.get_key(Seriennummer.key.orga_typname)
                Demo = False
                HinweisAngemeldet.Visible = False
                AnmeldenToolStripMenuItem.Text = "Anmelden"
            End If
        Else
            Seriennummer.Prog_Sperren("Demo")
        End If


        'Pfade
        If IO.File.Exists(Application.StartupPath & "\Einsatzstellenverwaltung.mdb") And XML_Verarbeitung.XML_lesen("pfadeb", False) = Nothing Then
            ' Reached only when the database file lies in the program folder and no Pfadeb is
            ' stored. Yes stores that file as both Pfadeb and Pfad; No opens the single-user path
            ' dialog, and the program exits if that returns False.
            If MessageBox.Show("Datenbank im vorgegebenen Pfad nicht gefunden!" & vbNewLine & "Möchten Sie die Datenbank aus dem Programmverzeichnis wählen?", "Datenbank nicht gefunden!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                XML_Verarbeitung.XML_Speichern("Pfadeb", Application.StartupPath & "\Einsatzstellenverwaltung.mdb")
                XML_Verarbeitung.XML_Speichern("Pfad", Application.StartupPath & "\Einsatzstellenverwaltung.mdb")
            Else
                If Not pfad(_pfad.Einzelbenutzer) Then Application.Exit()
            End If
        ElseIf XML_Verarbeitung.XML_lesen("Pfadeb", False) = Nothing Or Not IO.File.Exists(XML_Verarbeitung.XML_lesen("Pfadeb", False)) Or Not Datenbank.Try_connect("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_Verarbeitung.XML_lesen("Pfadeb", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & "") Then
            ' Reached when the stored Pfadeb is empty, names a missing file, or cannot be opened
            ' with the key's database password.
            If Not pfad(_pfad.Einzelbenutzer) Then Application.Exit()
        End If

        'DB aktualisieren
        Dim neueVersion As String = "0.0.0.0"
        ' "-admin": the admin window, after the Konfigurator's login, once the database is ready.
        Dim Adminfenster As Boolean = False

        ' GetCommandLineArgs also returns the program path as its first element, which matches no
        ' case. Flags are compared lower-cased, so "-ADMIN" works too.
        For Each Argument As String In Environment.GetCommandLineArgs.ToArray
            Select Case Argument.ToLower
                Case "-uninstall"
                    ' -uninstall changes the database password with its second argument True and
                    ' then quits before the database is opened or updated.
                    datenbankPWändern(Nothing, True, "AB-EL")
                    RemoveHandler FormClosing, AddressOf Form_FormClosing
                    Application.Exit()
                    Exit Sub
                Case "-admin"
                    Dim K As New Anmelden("Konfigurator", 0) : K.ShowDialog()
                    ' Adminfenster becomes True only when the login dialog reports the
                    ' Konfigurator role. The admin window itself opens only after the database
                    ' update below.
                    Adminfenster = K.Result() = "Konfigurator"
                Case "-version"
                    neueVersion = InputBox("Bitte neue Version eingeben!" & vbNewLine & "Format: 0.0.0.0")
            End Select
        Next

        ' con and cmd are shared by every query method in this class, so the connection is closed
        ' before its string is replaced. con_text keeps a plain copy of the same string.
        con.Close()

        con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_Verarbeitung.XML_lesen("Pfadeb", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ""

        cmd.Connection = con
        con_text = con.ConnectionString.ToString
        ' Die Datenbank sofern notwendig updaten
        If Datenbank.Try_connect(con.ConnectionString) Then
            ' set_version runs before DB_Update, so a version forced by -version is in place when
            ' the update runs. A failed connection ends the program instead.
            Dim dt As New Datenbank
            If Not neueVersion = "0.0.0.0" Then dt.set_version(neueVersion)
            dt.DB_Update("-1")
            If Adminfenster Then Admin.Show()
        Else
            RemoveHandler FormClosing, AddressOf Form_FormClosing
            Application.Exit()
            Exit Sub
        End If

        'Menü laden
        If XML_Verarbeitung.XML_lesen("StadtaktCB", False) Then
            ' StadtaktCB sets the check mark. The next block decides whether the town option is
            ' shown at all.
            NurStadtToolStripMenuItem.Checked = True
        Else
            NurStadtToolStripMenuItem.Checked = False
        End If

        ' Without a configured town, the town filter is hidden, disabled and off. With one,
        ' StadtaktCB drives both the enabled state and örtlich, and the menu text names the town.
        If XML_Verarbeitung.XML_lesen("Stadt", False) = Nothing Then
            NurStadtToolStripMenuItem.Visible = False
            Me.örtlich = False

            NurStadtToolStripMenuItem.Enabled = False
        Else
            NurStadtToolStripMenuItem.Enabled = XML_Verarbeitung.XML_lesen("StadtaktCB", False)
            Me.örtlich = XML_Verarbeitung.XML_lesen("StadtaktCB", False)
            NurStadtToolStripMenuItem.Visible = True
            NurStadtToolStripMenuItem.Text = "Nur Fahrzeuge aus " & XML_Verarbeitung.XML_lesen("Stadt", False) & " anzeigen"
        End If

        'Demodeaktivieren
        If Demo Then
            ' Demo mode disables editing of incident data and hides the support request item.
            EinsatzdatenÄndernToolStripMenuItem1.Enabled = False
            SupportAnfragenToolStripMenuItem.Visible = False
        End If

        '############################################################################################################
        'Updatesuchbfehl
        Updatesuchen(True)

        '############################################################################################################
        'Einstellungen für die Datenbank
        Dim userinput() As String = {""}
        Dim Connected As Boolean = False

        ' The mode dialog repeats until a database opens or the user chooses exit or Cancel.
        ' Start.Result is either "exit" or fields joined by "%": the first is the mode and, for
        ' modes 1 and 2, the second is the server address.
        While Not Connected
            'Soll es eine Client-/Server-Verbindung geben?
            Dim Start As New Start
            Start.ShowDialog()
            If Start.Result = "exit" Then
                Connected = True
                RemoveHandler FormClosing, AddressOf Form_FormClosing
                Application.Exit()
                Exit Sub
            Else
                'Die Werte aus der Rückgabe in ein Array packen
                userinput = Split(Start.Result, "%")
                Start.Dispose()

                If userinput(0) = "1" Or userinput(0) = "2" Then
                    ' Server anmachen!
                    If userinput(0) = "2" Then
                        ' Mode 2 starts the local server process only if none by that name is
                        ' running, then waits five seconds before the first request is sent to it.
                        If Process.GetProcessesByName("Einsatzstellenverwaltung Server").Count = 0 Then
                            ' Mono finds the server's .exe.config (its binding redirects) only under a path with "/".
                            Process.Start(IO.Path.Combine(Application.StartupPath, "Einsatzstellenverwaltung Server.exe"))
                            Thread.Sleep(5000)
                        End If
                    End If

                    DB_IP = userinput(1)

                    ' The get_Data reply names which settings the server lacks. The client
                    ' supplies them from its own Pfadmb path and its encoded key password, each
                    ' value prefixed with $. Any other reply pushes nothing.
                    Dim erg As String = Netzwerk.Server_sync(DB_IP, Netzwerk.Data.get_Data, "")

                    Select Case erg
                        Case "set_database"
                            Netzwerk.Server_sync(DB_IP, Netzwerk.Data.set_Database, "$" & XML_Verarbeitung.XML_lesen("Pfadmb", False))
                        Case "set_password"
                            Netzwerk.Server_sync(DB_IP, Netzwerk.Data.set_Password, "$" & XML_Verarbeitung.XML_ENCode(Seriennummer.get_key(Seriennummer.key.datenbankPW)))
                        Case "set_database/password"
                            Netzwerk.Server_sync(DB_IP, Netzwerk.Data.set_Database, "$" & XML_Verarbeitung.XML_lesen("Pfadmb", False))
                            Netzwerk.Server_sync(DB_IP, Netzwerk.Data.set_Password, "$" & XML_Verarbeitung.XML_ENCode(Seriennummer.get_key(Seriennummer.key.datenbankPW)))

                    End Select

                    ' Path, password and incident number are then always read back from the
                    ' server, so its values take precedence. The password travels encoded and is
                    ' decoded here.
                    DB_Path = Netzwerk.Server_sync(DB_IP, Netzwerk.Data.get_Database, "")
                    DB_Password = XML_Verarbeitung.XML_DECode(Netzwerk.Server_sync(DB_IP, Netzwerk.Data.get_Password, ""))
                    DB_Einsatz = Netzwerk.Server_sync(DB_IP, Netzwerk.Data.get_Einsatz, "")
                End If


                con.Close()

                ' The server's database is used only in modes 1 and 2, and only when both path and
                ' password came back non-empty. Otherwise the local Pfadeb and the key password
                ' are used.
                If (userinput(0) = "1" Or userinput(0) = "2") And DB_Password <> "" And DB_Path <> "" Then

                    con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DB_Path & ";Persist Security Info=False;Jet OLEDB:Database Password=" & DB_Password & ""
                Else

                    con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_Verarbeitung.XML_lesen("Pfadeb", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ""
                End If


                If Datenbank.Try_connect(con.ConnectionString) Then
                    Connected = True
                Else
                    ' Retry goes around the loop and shows the mode dialog again; Cancel quits.
                    If MessageBox.Show("Zugriff auf Datenbank nicht möglich.", "Datenbank-Fehler", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = DialogResult.Cancel Then
                        RemoveHandler FormClosing, AddressOf Form_FormClosing
                        Application.Exit()
                        Exit Sub
                    End If
                End If
            End If
        End While

        ' This replaces the string set before the update step, so update_DB_Pfad is raised only
        ' once con_text holds the string that actually connected.
        cmd.Connection = con
        con_text = con.ConnectionString.ToString

        RaiseEvent update_DB_Pfad()


        '########################################################################################################
        'Dispo auswählen
        Dim Dispo As New Dispowechsel
        Dispo.ShowDialog()

        If Dispo.Result = "exit" Then
            Application.Exit()
            Exit Sub
        Else
            ' Dispo() is read before Dispose. load_dispo_name fills Dispo_Name, Dispo_Kürzel and
            ' Dispo_Funktion; the mode string from the mode dialog is then passed to
            ' set_benutzermodus as its benutzermodus parameter.
            load_dispo_name(Dispo.Dispo())
            Dispo.Dispose()

            'Benutzermodus
            set_benutzermodus(userinput(0), DB_IP)

            'Einsatznummer
            Dim Strasse As New Einsatz(DB_Einsatz, False)
            ' Einsatz starts from the incident number the server reported. Its Result is either
            ' "exit" or the chosen incident number, which the network modes report back to the
            ' server.
            Strasse.ShowDialog(Me)

            If Strasse.Result = "exit" Then
                Application.Exit()
                Exit Sub
            Else

                'wenn Server an denn neue Einsatznummer an die Server zurückgeben 
                Select Case userinput(0)
                    Case "1", "2"
                        Netzwerk.Server_sync(DB_IP, Netzwerk.Data.set_Einsatz, "$" & Strasse.Result)
                End Select

            End If

            'Stadtliste laden
            Menü_und_Module_laden()

            'Druckeinstellungen
            FuPro_Druckeinstellungen()

            'Neuste Nachrichten suchen und einblenden, wenn internet verinbdung besteht
            If Netzwerk.internet(True) Then suche_news()

            'Backupeinstellungen
            Backup_einstellungen()

            If Datumlbl.Text = "01.12.2011" And Uhrzeitlbl.Text = "12:00:00" Then
                VB.MsgBox("TIMER aktivieren !")
            End If

            'Überprüfung der Vereinsmitgliedschaft           
            verein()

            FMS_Connect()


            'Datenbankabfrage auf offene Einsätze
            einsatz_öffnen(Strasse.Result)

            ' Strasse is disposed only after einsatz_öffnen has used its Result.
            Strasse.Dispose()

            'Farben neulanden
            Fahrzeuge.farbe_neu_laden()

            'Module einstellen
            Dispo_Module()

            DatenbankUpdatdeAusführenToolStripMenuItem.Visible = False

            Dim AS1 As New AlarmSchnittstelle
            AS1.LoadOpenAlarmsToDB()

        End If

    End Sub

    ' Mono's Form.SetVisibleCore, once Load returns, asks the handle of a maximized form that Application.Exit has disposed: every exit of Load leaves it Normal.
    Private Sub Funkruf_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub CheckPrerequisites()
        If Not DBEngineCheckHelper.CheckForAccessDBEngine() Then
            ' Without the database engine, the user may open the vendor's download page. Either
            ' way, exitMode is set to force before Application.Exit.
            If MessageBox.Show($"Folgende Software wird benötigt wurde jedoch nicht gefunden:{vbCrLf}{vbCrLf}""Microsoft Access Database Engine""{vbCrLf}{vbCrLf}Bitte installieren Sie die benötigte Software, andernfalls ist ein Start der Einsatzstellenverwaltung nicht möglich.{vbCrLf}{vbCrLf}Wollen Sie diese vom Hersteller herunterladen?", "Fehlende Software", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                Process.Start("https://www.microsoft.com/de-DE/download/details.aspx?id=54920")
            End If
            exitMode = "force"
            Application.Exit()
            Exit Sub
        End If
    End Sub


    ' gibt zurück wie lange noch die Mitgliedschaft des Users besteht
    Function verein() As String

        Dim internetV As Boolean = False

        ' A key ID of 0 skips the whole check and returns the fallback date without touching the
        ' membership fields, the menu or the stored value.
        If Seriennummer.get_key(Seriennummer.key.ID) = "0" Then
            Return "01.01.0001"
        End If

        Dim mitglied As String = ""

        ' For commercial keys without internet, the internet setting is switched on for the check.
        ' internetV remembers this, so the end of the function calls Netzwerk.internet(False)
        ' again.
        If Seriennummer.get_key(Seriennummer.key.gewerblich) And Not Netzwerk.internet(True) Then
            internetV = True

            XML_Verarbeitung.XML_Speichern("internet", True)
            Netzwerk.internet(True)

        End If

        If Netzwerk.internet(True) Then
            Using wC As New Net.WebClient()
                wC.Encoding = System.Text.Encoding.UTF8

                ' The reply is read as UTF-8 and trimmed, then used as the membership end date.
                ' The address comes from the URL_Mitgliedschaft setting, or its default, with the
                ' key ID appended.
                mitglied = wC.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Mitgliedschaft", "http://www.mitgliederdienst.example/mitglieder.php" +
                                                 "?action=abfrage" +
                                                 "&id=") & Seriennummer.get_key(Seriennummer.key.ID) & "").Trim
            End Using
        Else
            ' Offline, the last result stored as "ID/date" is reused only if its ID matches this
            ' key. With key ID 7, a stored "7/…" yields the text after the slash; any other stored
            ' ID yields 01.01.0001.
            Dim vList As String = XML_Verarbeitung.XML_lesen("mitglied", False)

            If Not vList = "" Then
                Dim mitglieder() As String

                mitglieder = vList.ToString.Split("/")

                If Seriennummer.get_key(Seriennummer.key.ID) = mitglieder(0) Then
                    mitglied = mitglieder(1)
                Else
                    mitglied = "01.01.0001"
                End If
            Else
                mitglied = "01.01.0001"
            End If

        End If

        Ablaufdatum = mitglied

        ' The result is stored in the same ID/date form that the offline branch reads back.
        XML_Verarbeitung.XML_Speichern("mitglied", Seriennummer.get_key(Seriennummer.key.ID) & "/" & mitglied)

        ' DateTime.Parse uses the current culture. An end date of today still counts as valid, and
        ' the 01.01.0001 fallback is always in the past.
        If DateTime.Compare(DateTime.Parse(mitglied), DateTime.Today) >= 0 Then
            gültige_Mitgliedschaft = True
        Else
            gültige_Mitgliedschaft = False
        End If

        ' Resttage counts whole days to the end date: an end 20 days from today gives 20, today
        ' gives 0, and the fallback date gives a large negative number.
        Resttage = (DateTime.Parse(mitglied).Subtract(DateTime.Today)).Days

        'ist es ein gewerblicher Kunde muss die Mitgliedschaft überprüft werden
        If Seriennummer.get_key(Seriennummer.key.gewerblich) Then
            ' The two checks run in order, so below 10 days the red warning overwrites the orange
            ' one. At 20 days the item is orange; at 5 days, or with an expired date and its
            ' negative count, it is red.
            If Resttage < 30 Then
                LizenzToolStripMenuItem.Visible = True
                LizenzToolStripMenuItem.Text = "Lizenz läuft in " & Resttage & " Tagen ab."
                LizenzToolStripMenuItem.BackColor = Color.Orange
            End If

            If Resttage < 10 Then
                LizenzToolStripMenuItem.Visible = True
                LizenzToolStripMenuItem.Text = "Lizenz läuft in " & Resttage & " Tagen ab!"
                LizenzToolStripMenuItem.BackColor = Color.Red
            End If

        End If

        If Seriennummer.get_key(Seriennummer.key.gewerblich) And Not gültige_Mitgliedschaft Then
            ' The dialog is shown modally only if it has not already been created.
            If Not gewerblich_Dialog.Created Then gewerblich_Dialog.ShowDialog()
        End If

        If internetV Then

            XML_Verarbeitung.XML_Speichern("internet", True)
            Netzwerk.internet(False)
        End If

        Return mitglied
    End Function


    Sub Backup_einstellungen()

        ' Backups run only when backupverwenden is set. The computer setting selects the
        ' configured folder; otherwise a Backup folder beside the program is used. backupinterval
        ' must convert with CInt.
        If XML_Verarbeitung.XML_lesen("backupverwenden", True) Then

            Dim art, pfad As String

            If XML_Verarbeitung.XML_lesen("computer", False) Then
                art = "computer"
                pfad = XML_Verarbeitung.XML_lesen("computerpfad", False)
            Else
                art = "local"
                pfad = Application.StartupPath & "\Backup"
            End If

            Dim backupJob As New Backup(art, pfad, CInt(XML_Verarbeitung.XML_lesen("backupinterval", False)))
            backupJob.start_Backup()
        End If
    End Sub

    Sub load_dispo_name(disponent As String)
        ' Uses the shared con, cmd and reader, so the connection must be closed on entry. OleDb
        ' fills the ? placeholder by position, and Nothing is sent as an empty name.
        con.Open()
        cmd.CommandText = "select * from Disponent where Name = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Name", If(disponent, ""))

        reader = cmd.ExecuteReader
        ' If several rows share the name, the last one wins. With no matching row, the three Dispo
        ' fields keep their previous values.
        While reader.Read
            Dispo_Name = reader("Name").ToString
            Dispo_Kürzel = reader("Kürzel").ToString
            Dispo_Funktion = reader("letzte_Funktion").ToString
        End While

        reader.Close()
        cmd.Parameters.Clear()
        con.Close()
    End Sub

    Sub einsatz_öffnen(Einsatznummer As String)
        ' Einsatz_aktuell is set first because manvAuslesen builds its table name from it.
        Einsatz_aktuell = Einsatznummer

        ' On start, this is where the form first becomes visible. Closing before Open avoids the
        ' error OleDb raises when an already open connection is opened again.
        Show()
        con.Close()

        con.Open()
        cmd.CommandText = "select Straße, Ort, Disponent from Einsatz where Einsatznummer = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", If(Einsatznummer, ""))

        reader = cmd.ExecuteReader
        While reader.Read
            ' The label shows the street and town of the last matching row, and stays unchanged if
            ' the number is not found.
            EST_LBL.Text = "EST: " & (reader("Straße").ToString()) & " " & (reader("ort").ToString())
        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        gesamtstärke_Zahl_LBL.Text = Fahrzeuge.Gesamtstärke_anzeigen()
        aktuelletstärke_Zahl_LBL.Text = Fahrzeuge.aktuelle_Stärke_anzeigen()
        Dispo_LBL.Text = "Dispo: " & Dispo_Kürzel

        manvAuslesen()

        RaiseEvent Update_Einsätze()

        ' The checklist dialog opens modally each time an incident is opened, if the Checklist
        ' setting is True.
        If XML_lesen("Checklist", False) = True Then
            Checklist.ShowDialog()
        End If
    End Sub

    Sub set_benutzermodus(_benutzermodus As benutzermodus, Optional IP As String = "127.0.0.1")
        Select Case _benutzermodus
            Case benutzermodus.Server
                DB_IP = IP
                ' Server mode needs the server program beside this one. If it is present, it is
                ' started when not yet running and the network connection is opened; if absent,
                ' only the server module download starts and no connection is made.
                If IO.File.Exists(Application.StartupPath & "\Einsatzstellenverwaltung Server.exe") Then
                    If Process.GetProcessesByName("Einsatzstellenverwaltung Server").Count = 0 Then
                        ' Mono finds the server's .exe.config (its binding redirects) only under a path with "/".
                        Process.Start(IO.Path.Combine(Application.StartupPath, "Einsatzstellenverwaltung Server.exe"))
                    End If
                    Nutzermodus_icon.Image = My.Resources.server
                    Nutzermodus_icon.ToolTipText = "Benutzersystem: Mehrbenutzer" & vbNewLine & "Anwendungsform: Server"
                    DB_Connect(True)

                Else
                    If Not IO.File.Exists(Application.StartupPath & "\Einsatzstellenverwaltung Server.exe") Then
                        Download.bo(Download.files_vorgabe.Server) 'Servermodul
                    End If
                End If

            Case benutzermodus.Client
                DB_IP = IP
                Nutzermodus_icon.Image = My.Resources.multi
                Nutzermodus_icon.ToolTipText = "Benutzersystem: Mehrbenutzer" & vbNewLine & "Anwendungsform: Anwender"
                ' Client mode only records the address, sets the status icon and opens the network
                ' connection; no server process is started.
                DB_Connect(True)
            Case benutzermodus.einzelanwender
                ' Single-user mode drops any network connection and changes only the status icon.
                db_disconnect()
                Nutzermodus_icon.Image = My.Resources.einzelanwender
                Nutzermodus_icon.ToolTipText = "Benutzersystem: Einzelnutzer"
        End Select
    End Sub

    Sub set_internetstatus(connected As Boolean)
        If connected Then
            Internet_status_ico.Image = My.Resources.verbunden
            Internet_status_ico.ToolTipText = "Internetverbindung verbunden"


        Else
            ' Without a connection, the icon distinguishes an enabled internet setting
            ' (disconnected) from a disabled one.
            If XML_lesen("internet", True) Then
                Internet_status_ico.Image = My.Resources.getrennt
                Internet_status_ico.ToolTipText = "Internetverbindung getrennt"

            Else
                Internet_status_ico.Image = My.Resources.deaktiviert
                Internet_status_ico.ToolTipText = "Internetverbindung deaktiviert"

            End If
        End If
    End Sub

    Private Delegate Sub setProgressCallback(progress As Integer)
    ' Setzt den Progress der Datenbankfortschrittsleine
    Sub progressChange(progress As Integer)
        'Den Prozess ausführen 
        If Me.InvokeRequired Then
            'Sich selbst mit dem Delegate aufrufen
            Dim d As New setProgressCallback(AddressOf progressChange)
            ' Called from another thread, the call is re-run on the UI thread through Invoke. The
            ' second InvokeRequired check then keeps the calling thread from touching the bar
            ' itself.
            Me.Invoke(d, New Object() {progress})
        End If

        If Not Me.InvokeRequired Then
            ' 0 and 100 hide the bar; any other value shows it. The value must lie within the
            ' bar's Minimum and Maximum, or the assignment throws.
            If progress = 100 Or progress = 0 Then
                PG_Datenbank.Visible = False
            Else
                PG_Datenbank.Visible = True
            End If
            PG_Datenbank.Value = progress
        End If
    End Sub

    'Gibt die Info-Meldung statt
    Sub Info_Meldung(text As String, priorität As Boolean, Optional farbe As Color = Nothing)
        ' A Color argument left at Nothing equals Color.Empty, so an omitted colour falls back to
        ' black.
        If farbe = Nothing Then
            Infofeld.ForeColor = Color.Black
        Else
            Infofeld.ForeColor = farbe
        End If
        ' The Tag holds either the priority marker or the time the message was set.
        If priorität Then
            Infofeld.Tag = "priotität"
        Else
            Infofeld.Tag = Date.Now.ToString
        End If
        Infofeld.Text = text
    End Sub

    Sub manvAuslesen()

        ' Wenn eine Einstellung leer ist nicht Prüfen
        If XML_lesen("Manv1", False) = Nothing Or XML_lesen("Manv2", False) = Nothing Or XML_lesen("Manv3", False) = Nothing Or XML_lesen("Manv4", False) = Nothing Then Exit Sub

        ' If any of the four thresholds is unset, the method has already returned. The counters
        ' start at 0, so a missing row or a failed read counts as no casualties.
        Dim verletzte As Integer = 0
        Dim vermisste_gesucht As Integer = 0
        Dim vermisste_gefunden As Integer = 0
        Dim tote As Integer = 0
        Dim MANVLSTinfo As Boolean = False

        Try
            cmd.Parameters.Clear()
            ' Reads the ENR 0 row of the current incident's _Lagemeldung table. A table name
            ' cannot be a parameter, so it is bracket-quoted through Tabellenname.
            cmd.CommandText = "select * from " & Tabellenname(Einsatz_aktuell & "_Lagemeldung") & " where ENR = 0"
            con.Open()
            reader = cmd.ExecuteReader
            While reader.Read
                verletzte = CInt(reader("Verletzte"))
                vermisste_gesucht = CInt(reader("Vermgesucht"))
                vermisste_gefunden = CInt(reader("Vermgefunden"))
                tote = CInt(reader("Tote"))
                MANVLSTinfo = CBool(reader("MANVLSTinfo"))
            End While
            reader.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        con.Close()


        ' Injured people always count. The dead, and the still missing (searched minus found), are
        ' added only when their settings are on.
        Dim gesamtbetroffene As Integer = verletzte

        If XML_lesen("tote", True) Then gesamtbetroffene += tote
        If XML_lesen("vermisste", True) Then gesamtbetroffene += (vermisste_gesucht - vermisste_gefunden)

        Try
            ' The thresholds form ascending bands. With Manv1 to Manv4 at 5, 10, 20 and 50, 6
            ' injured plus 2 dead plus 3 searched and 1 found gives 10 and level 2; anything below
            ' 5 clears the field with level 0.
            If CInt(gesamtbetroffene) >= XML_lesen("Manv1", False) And CInt(gesamtbetroffene) < XML_lesen("Manv2", False) Then
                MANV_setzen(1, MANVLSTinfo)
            ElseIf CInt(gesamtbetroffene) >= XML_lesen("Manv2", False) And CInt(gesamtbetroffene) < XML_lesen("Manv3", False) Then
                MANV_setzen(2, MANVLSTinfo)
            ElseIf CInt(gesamtbetroffene) >= XML_lesen("Manv3", False) And CInt(gesamtbetroffene) < XML_lesen("Manv4", False) Then
                MANV_setzen(3, MANVLSTinfo)
            ElseIf CInt(gesamtbetroffene) >= XML_lesen("Manv4", False) Then
                MANV_setzen(4, MANVLSTinfo)
            Else
                MANV_setzen(0)
            End If
        Catch ex As Exception
            ' Threshold values that cannot be compared as numbers end up here: the error is
            ' logged, shown only in debug mode, and the field keeps its previous state.
            Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
            If debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """")
        End Try

    End Sub

    Private Function Tabellenname(name As String) As String
        ' Rejecting a closing bracket keeps the name from ending the bracket quoting early. A
        ' Nothing name throws instead of producing an empty table name.
        If name Is Nothing OrElse name.Contains("]") Then
            Throw New ArgumentException("Ungültiger Tabellenname.")
        End If
        Return "[" & name & "]"
    End Function

    Sub MANV_setzen(manv As Integer, Optional MANVLSTinfo As Boolean = True)
        ' Levels 1 to 4 set the text and an increasingly red background; 0 clears both, and any
        ' other number leaves the field unchanged.
        Select Case manv
            Case 1
                Infofeld.Text = "M A N V 1"
                Infofeld.BackColor = Color.Yellow
            Case 2
                Infofeld.Text = "M A N V 2"
                Infofeld.BackColor = Color.Orange
            Case 3
                Infofeld.Text = "M A N V 3"
                Infofeld.BackColor = Color.OrangeRed
            Case 4
                Infofeld.Text = "M A N V 4"
                Infofeld.BackColor = Color.IndianRed
            Case 0
                Infofeld.BackColor = SystemColors.Control
                Infofeld.Text = ""
        End Select
    End Sub
End Class
