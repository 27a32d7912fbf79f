' Main-window logic for module menus, database selection and password handling, the clock timer,
' radio call requests, shutdown and login. Module switches read through XML_lesen decide which
' menu items exist, and login state decides which admin items appear. A database path chosen in
' pfad is stored, becomes the shared con/cmd connection through a fixed OLE DB connection string,
' and is then forced onto the licence key's database password by datenbankPWändern.
' Uhrzeittimer_Tick drives the blinking call-request item, the info field timeout and the
' date/time labels once per tick. On closing, Verbindungen_schließen releases record locks before
' the database connection and both TCP links are torn down.
Imports System.Data.OleDb
Imports System.Net.Sockets
Imports ESV1.Core.Datenbankzugriff
Imports ESV1.core.Serverkommunikation
Imports ESV1.core.Logging
Imports ESV1.core.Visual

Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    'Menü und Module
    Sub Menü_und_Module_laden()
        ' The first seven modules are both shown and enabled when switched on, and hidden and
        ' disabled when off; the rest only toggle visibility.
        If XML_lesen("modulverwaltung", False) = True Then ModulverwaltungToolStripMenuItem.Visible = True Else ModulverwaltungToolStripMenuItem.Visible = False
        If XML_lesen("abrollbehälter", False) = True Then AbrollbehälterToolStripMenuItem.Visible = True : AbrollbehälterToolStripMenuItem.Enabled = True Else AbrollbehälterToolStripMenuItem.Visible = False : AbrollbehälterToolStripMenuItem.Enabled = False
        If XML_lesen("gefahrstoffdatenbank", False) = True Then GefahrstoffdatenbankToolStripMenuItem.Visible = True : GefahrstoffdatenbankToolStripMenuItem.Enabled = True Else GefahrstoffdatenbankToolStripMenuItem.Visible = False : GefahrstoffdatenbankToolStripMenuItem.Enabled = False
        If XML_lesen("lagemeldung", False) = True Then LagemeldungendungToolStripMenuItem.Visible = True : LagemeldungendungToolStripMenuItem.Enabled = True Else LagemeldungendungToolStripMenuItem.Visible = False : LagemeldungendungToolStripMenuItem.Enabled = False
        If XML_lesen("voranmeldungrd", False) = True Then VoranmeldungRDToolStripMenuItem.Visible = True : VoranmeldungRDToolStripMenuItem.Enabled = True Else VoranmeldungRDToolStripMenuItem.Visible = False : VoranmeldungRDToolStripMenuItem.Enabled = False
        If XML_lesen("telefonnummern", False) = True Then TelNRToolStripMenuItem.Visible = True : TelNRToolStripMenuItem.Enabled = True Else TelNRToolStripMenuItem.Visible = False : TelNRToolStripMenuItem.Enabled = False
        If XML_lesen("rettungskarten", False) = True Then RettungskarteToolStripMenuItem.Visible = True : RettungskarteToolStripMenuItem.Enabled = True Else RettungskarteToolStripMenuItem.Visible = False : RettungskarteToolStripMenuItem.Enabled = False
        If XML_lesen("funkprotokoll", True) = True Then Funkprotokoll_TSMI.Visible = True Else Funkprotokoll_TSMI.Visible = False
        If XML_lesen("fahrzeuguebersicht", True) = True Then Fahrzeugübersicht_TSMI.Visible = True Else Fahrzeugübersicht_TSMI.Visible = False
        If XML_lesen("einsatzübersicht", True) = True Then Einsatzübersicht_TSMI.Visible = True Else Einsatzübersicht_TSMI.Visible = False
        If XML_lesen("verbrauch", True) = True Then Verbrauch_TSMI.Visible = True Else Verbrauch_TSMI.Visible = False
        If XML_lesen("einsatzkräfteregistrierung", True) = True Then EinsatzkräfteRegistrierungTSMI.Visible = True Else EinsatzkräfteRegistrierungTSMI.Visible = False
        If XML_lesen("durchsagen", True) = True Then Durchsagen_TSMI.Visible = True Else Durchsagen_TSMI.Visible = False
        If XML_lesen("atemschutzüberwachung", True) = True Then ASÜ_TSMI.Visible = True Else ASÜ_TSMI.Visible = False
        If XML_lesen("patientendokumentation", True) = True Then Patientendokumentation_TSMI.Visible = True Else Patientendokumentation_TSMI.Visible = False
        If XML_lesen("betroffenendokumentation", True) = True Then Betroffenendokumentation_TSMI.Visible = True Else Betroffenendokumentation_TSMI.Visible = False
        If XML_lesen("objektverzeichnis", True) = True Then Objektverzeichnis_TSMI.Visible = True Else Objektverzeichnis_TSMI.Visible = False
        If XML_lesen("nachrichtenverlauf", True) = True Then Nachrichtenverlauf_TSMI.Visible = True Else Nachrichtenverlauf_TSMI.Visible = False
        If XML_lesen("hunde", True) = True Then Hunde_TSMI.Visible = True Else Hunde_TSMI.Visible = False
        If XML_lesen("lagekarte", True) = True Then Lagekarte_TSMI.Visible = True Else Lagekarte_TSMI.Visible = False
        If XML_lesen("wecker", True) = True Then WeckerToolStripMenuItem.Visible = True Else WeckerToolStripMenuItem.Visible = False
        If XML_lesen("taucher", True) = True Then TaucherToolStripMenuItem.Visible = True Else TaucherToolStripMenuItem.Visible = False
        ' Sanitätswachdienst and Telefon also require gültige_Mitgliedschaft, so a set switch
        ' alone does not show them.
        If XML_lesen("sanitätswachdienst", True) = True And gültige_Mitgliedschaft = True Then Sanitätswachdienst_TSMI.Visible = True Else Sanitätswachdienst_TSMI.Visible = False
        If XML_lesen("telefon", True) = True And gültige_Mitgliedschaft = True Then TelefonToolStripMenuItem.Visible = True Else TelefonToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Lets the user pick a new single-user or multi-user .mdb, retrying until a connection with
    ''' the licence key password succeeds. Returns False when the user declines at the first
    ''' question or gives up in the retry prompt, and True after the path is stored and the database
    ''' is prepared.
    ''' </summary>
    Public Function pfad(_pfad As _pfad) As Boolean
        Dim Pfadtuple As String = ""
        Select Case _pfad
            Case _pfad.Einzelbenutzer
                Pfadtuple = "Einzelbenutzerdatenbank wählen"
            Case _pfad.Mehrbenutzer
                Pfadtuple = "Mehrbenutzerdatenbank wählen"
        End Select
        ' Defaults to No, so pressing Enter keeps the current database.
        Dim wahl As DialogResult = MessageBox.Show("Neue " & Pfadtuple & "?", "Datenbank ändern?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If wahl = Windows.Forms.DialogResult.No Then
            Return False
        End If
        Dim ok As Boolean = False
        Dim neuerpfad As String = ""

        ' Cancelling the file dialog leaves neuerpfad at its previous value, which is empty on the
        ' first pass. Try_connect is then tested with that value, and when it fails the retry
        ' prompt appears.
        Do Until ok = True
            Using opendialog As New OpenFileDialog
                opendialog.InitialDirectory = Application.StartupPath
                opendialog.Filter = "Datenbank (*.mdb)|*.mdb"
                opendialog.FilterIndex = 1
                opendialog.Title = Pfadtuple
                opendialog.RestoreDirectory = True

                If opendialog.ShowDialog() = DialogResult.OK Then
                    If Not opendialog.FileName Is Nothing Then
                        neuerpfad = opendialog.FileName
                    End If
                End If
            End Using

            ' The candidate is only accepted if it opens with the password from the licence key.
            Dim TestStr As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & neuerpfad & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ""
            If Datenbank.Try_connect(TestStr) = True Then
                ok = True
            Else
                wahl = MessageBox.Show("Bitte Datenbank wählen" & vbNewLine & "Andernfalls wird das Programm beendet!", "Datenbank Wählen!", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                If wahl = Windows.Forms.DialogResult.No Then
                    Return False
                End If
            End If

        Loop

        If ok = True Then
            Select Case _pfad
                Case _pfad.Einzelbenutzer
                    XML_Speichern("Pfadeb", neuerpfad)
                    XML_Speichern("Pfad", neuerpfad)
                    ' The connection string is built from the value just written back to the
                    ' settings, not from neuerpfad directly. "Pfad" is also overwritten, and
                    ' datenbankPWändern later reads that key.
                    con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfadeb", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ""
                Case _pfad.Mehrbenutzer
                    XML_Speichern("Pfadmb", neuerpfad)
                    XML_Speichern("Pfad", neuerpfad)
                    con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfadmb", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ""
            End Select

            ' cmd must be rebound to con after its connection string changes, because other
            ' methods in this class run cmd directly.
            cmd.Connection = con
            con_text = con.ConnectionString.ToString
            RaiseEvent update_DB_Pfad()
            ' Ensures the chosen file carries the licence key password, trying the fallback ways
            ' to set it if the direct open fails.
            datenbankPWändern(Seriennummer.get_key(Seriennummer.key.datenbankPW), False)
            Dim db As New Datenbank
            ' Runs the Datenbank update routine against the newly selected file before con is
            ' closed and True is returned.
            db.DB_Update()
            con.Close()
            Return True
        Else

        End If
    End Function

#Region "Timer"
    ''' <summary>
    ''' The call-request item blinks by switching colour on even and odd seconds. It stays visible
    ''' as long as status_5 holds any entry. Example: at 12:00:04 it takes the status-5 vehicle
    ''' colour, and at 12:00:05 it takes GradientInactiveCaption.
    ''' </summary>
    Private Sub Uhrzeittimer_Tick(sender As Object, e As EventArgs) Handles Uhrzeittimer.Tick
        If status_5.Count > 0 Then
            SprechwunschToolStripMenuItem.Visible = True
            If DateTime.Now.ToString("ss") Mod 2 = 0 Then
                SprechwunschToolStripMenuItem.BackColor = Fahrzeuge.get_farbe("5")
            ElseIf CDbl(DateTime.Now.ToString("ss")) Mod 2 = 1 Then
                SprechwunschToolStripMenuItem.BackColor = SystemColors.GradientInactiveCaption
            End If
        Else
            SprechwunschToolStripMenuItem.Visible = False
        End If


        ' Wecker_timer is started only on a tick where the second is 0, so its intervals begin on
        ' a full minute.
        If Wecker_timer.Enabled = False And DateTime.Now.Second = 0 Then
            Wecker_timer.Enabled = True
            Wecker_timer.Start()
        End If

        ' Infofeld.Tag holds either the marker "priotität", which keeps the message until
        ' something else clears it, or the time the message was shown. In the second case the
        ' field is reset 5 seconds later.
        If Infofeld.Tag.ToString <> "priotität" Then
            Dim zeit As DateTime
            DateTime.TryParse(Infofeld.Tag.ToString, zeit)
            ' If TryParse fails, zeit stays at DateTime's default value, which equals Nothing, so
            ' an unparseable tag never clears the field.
            If zeit <> Nothing Then
                If zeit.AddSeconds(5) <= DateTime.Now Then
                    Infofeld.Text = ""
                    Infofeld.ForeColor = Color.Black
                    Infofeld.BackColor = SystemColors.Control
                End If
            End If
        End If

        Datumlbl.Text = DateTime.Now.ToString("dd.MM.yyyy")
        Uhrzeitlbl.Text = DateTime.Now.ToString("HH:mm:ss")

    End Sub
#End Region

#Region "Funkprotokoll"

    ''' <summary>
    ''' Hands the topic "funkprotokoll" to DB_Update_Senden, so other parts of the program can
    ''' refresh the radio log.
    ''' </summary>
    Sub funkprotokoll_auslesen()
        DB_Update_Senden("funkprotokoll")
    End Sub

#End Region


#Region "Fahrzeugübersicht"


    Sub Fahrzeugübersicht_laden()
        DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
    End Sub
#End Region

    ''' <summary>
    ''' Records a request to speak for Funkrufname with its time and raises add_sprechwunsch. FMS
    ''' marks requests that come over the FMS link, as opposed to requests entered by hand.
    ''' </summary>
    Public Sub Status5(ByVal Funkrufname As String, ByVal FMS As Boolean, ByVal zeit As String)
        ' With the "fmsstatus5" switch set, FMS-sourced requests are dropped entirely. With it
        ' cleared, they play the Sprechwunsch sound in the background, while requests entered by
        ' hand are added silently.
        If FMS = True And XML_lesen("fmsstatus5", True) = True Then Exit Sub
        If FMS = True And XML_lesen("fmsstatus5", True) = False Then My.Computer.Audio.Play(My.Resources.Sprechwunsch, AudioPlayMode.Background)
        ' Removing before Add keeps one entry per call sign with the latest time and avoids the
        ' duplicate-key exception Dictionary.Add would throw.
        If status_5.ContainsKey(Funkrufname) Then status_5.Remove(Funkrufname)
        status_5.Add(Funkrufname, zeit)
        RaiseEvent add_sprechwunsch()
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string on Cancel or on empty input, so both leave the stored value
    ''' unchanged.
    ''' </summary>
    Private Sub GeaamtstärkeÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GesamtstärkeÄndernToolStripMenuItem.Click
        Dim gesamtstärke As String = InputBox("Bitte neue Gesamtstärke eingeben:", "Gesamtstärke", gesamtstärke_Zahl_LBL.Text)
        If gesamtstärke.ToString = "" Then Exit Sub
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        ' The value is passed as a positional OLE DB parameter (the "?"), while the current
        ' incident number is spliced into the SQL text.
        cmd.CommandText = "update Einsatz set Gesamtstärke = ?  where Einsatznummer = " & Einsatz_aktuell & ""
        cmd.Parameters.AddWithValue("@Gesamtstärke", gesamtstärke)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        Dim dialog As New Info_Dialog("Gesamtstärke wurde geändert", Color.Green)
        dialog.Show()
        ' Sends the same refresh topic as Fahrzeugübersicht_laden, so the overview and the log
        ' reload with the new strength.
        DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
    End Sub

    ''' <summary>
    ''' On right-click, the strength context menu is attached to both labels only for a logged-in
    ''' user. Otherwise the menus are removed, including the form's own.
    ''' </summary>
    Private Sub GeStärke_LBL_MouseClick(sender As Object, e As MouseEventArgs) Handles gesamtstärke_Zahl_LBL.MouseUp, GeStärke_LBL.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If angemeldet = True Then
                GeStärke_LBL.ContextMenuStrip = Stärke_CMS
                gesamtstärke_Zahl_LBL.ContextMenuStrip = Stärke_CMS
            Else
                Me.ContextMenuStrip = Nothing
                GeStärke_LBL.ContextMenuStrip = Nothing
                gesamtstärke_Zahl_LBL.ContextMenuStrip = Nothing

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever Update_Fahrzeuge or Update_Fahrzeug is raised, so the total and current
    ''' strength labels follow every vehicle change.
    ''' </summary>
    Public Sub stärke_auslesen() Handles Me.Update_Fahrzeuge, Me.Update_Fahrzeug
        gesamtstärke_Zahl_LBL.Text = Fahrzeuge.Gesamtstärke_anzeigen
        aktuelletstärke_Zahl_LBL.Text = Fahrzeuge.aktuelle_Stärke_anzeigen
    End Sub


    ''' <summary>
    ''' Returns True only when closing goes ahead. exitMode "force" skips the question, and No
    ''' cancels.
    ''' </summary>
    Function Verbindungen_schließen() As Boolean
        Dim Result As DialogResult
        If exitMode = "force" Then
            Result = System.Windows.Forms.DialogResult.Yes
        Else
            Result = MessageBox.Show("Möchten Sie das Programm wirklich schließen ?", "Programm beenden ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        If Result = System.Windows.Forms.DialogResult.No Then
            Return False
        ElseIf Result = System.Windows.Forms.DialogResult.Yes Then
            'Verbindungen
            If Einsatz_aktuell <> "" Then
                ' Locks held under this dispatcher's name are released only while an incident is
                ' open.
                gesperrte_Einträge.Sperre_entfernen_Name(Dispo_Name)
            End If
            ' The database connection is closed and disposed here, so con must not be used
            ' afterwards.
            con.Close()
            con.Dispose()

            db_disconnect()
            fms_disconnect()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns False when no DB stream exists or when any step throws, and True only after every
    ''' close succeeds. A new TcpClient replaces the closed one so a later connect can start fresh.
    ''' </summary>
    Public Function db_disconnect() As Boolean
        If stream_DB Is Nothing Then
            Exit Function
        End If
        Try
            ' The reader thread is aborted before its client and streams are closed, so it does
            ' not keep reading from closed streams.
            db_thread.Abort()
            client_DB.Close()
            client_DB = New TcpClient
            stream_DB.Close()
            streamw_DB.Close()
            streamr_DB.Close()
            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Does the same for the FMS link as db_disconnect does for the DB link: abort the thread,
    ''' renew the client, then close the streams.
    ''' </summary>
    Public Function fms_disconnect() As Boolean
        If stream Is Nothing Then
            Exit Function
        End If
        Try
            fms_thread.Abort()
            client_FMS.Close()
            client_FMS = New TcpClient
            stream.Close()
            streamw.Close()
            streamr.Close()
            Return True
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' The two cache folders are deleted before the confirmation, so they are removed even when the
    ''' user then cancels the close.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If System.IO.Directory.Exists(Application.StartupPath & "\GeocoderCache") = True Then
            My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\GeocoderCache", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        If System.IO.Directory.Exists(Application.StartupPath & "\UrlCache") = True Then
            My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\UrlCache", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        ' Setting e.Cancel keeps the form open when Verbindungen_schließen returns False.
        If Verbindungen_schließen() = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Application.Exit raises FormClosing, so the confirmation and cleanup in Form_FormClosing
    ''' still run.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Deletes every row of the current incident's message table, then writes one entry recording
    ''' the deletion.
    ''' </summary>
    Private Sub AlleMeldungenLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click
        If MsgBox("Wollen Sie wirklich alle Meldungen löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim zeilen As Integer
        ' A second login is required. Result "False" means the user could not be authenticated.
        Dim anmeldedialog As New Anmelden(Nothing, 0)
        anmeldedialog.ShowDialog()
        If anmeldedialog.Result = "False" Then
            Dim dialog_info As New Info_Dialog("Meldungen löschen nicht möglich!", Color.Red)
            dialog_info.Show()
            Exit Sub
        End If
        Try
            con.Close()
            con.Open()
            ' The table is named after Einsatz_aktuell. ExecuteNonQuery returns the number of
            ' deleted rows for the later message.
            cmd.CommandText = "delete from " & Einsatz_aktuell & ""
            zeilen = cmd.ExecuteNonQuery()

        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
            If debug = True Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod.Name & """")
            End If
            con.Close()
            Exit Sub
        End Try
        con.Close()
        ' The user name is recovered by stripping the text set at login. Example: "Sie sind als
        ' Einsatzleitung angemeldet!" gives "Einsatzleitung", which is then shortened to "EL".
        Dim user As String = HinweisAngemeldet.Text.Replace("Sie sind als ", "").Replace(" angemeldet!", "")
        If user = "Konfigurator" Then user = "Konfi"
        If user = "Einsatzleitung" Then user = "EL"
        con.Open()
        cmd.Parameters.Clear()
        ' The three "?" placeholders are filled by position, in the order Von, Zeit, Disponent.
        ' Prefixing "" makes an unset Dispo_Kürzel an empty string.
        cmd.CommandText = "insert into " & Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent,Typ) values (?, '', '" & "Alle Meldungen gelöscht!" & "', ?, ?,'Meldung')"
        cmd.Parameters.AddWithValue("@Von", user)
        cmd.Parameters.AddWithValue("@Zeit", DateTime.Now.ToString)
        cmd.Parameters.AddWithValue("@Disponent", "" & Dispo_Kürzel)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        ' The green confirmation appears only when at least one row was deleted.
        If zeilen > 0 Then
            Dim dialog As New Info_Dialog((CStr(zeilen) & " Meldungen gelöscht"), Color.Green)
            dialog.Show()
        End If
        funkprotokoll_auslesen()

    End Sub

#Region "Anmelden/abmelden"

    ''' <summary>
    ''' Closes the configuration form if it was opened, hides the admin menu items and clears
    ''' angemeldet and Konfigurator before angemeldet_sub updates the rest of the UI.
    ''' </summary>
    Public Sub abmelden()
        If Konfiguration.Created = True Then
            Konfiguration.Close()
        End If
        TonAlarmierungToolStripMenuItem.Visible = False
        EinsatztagebuchToolStripMenuItem1.Visible = False
        ToolStripSeparator3.Visible = False
        KonfigurationToolStripMenuItem.Visible = False
        DatenimporterToolStripMenuItem.Visible = False
        AnmeldenToolStripMenuItem.Text = "Anmelden"
        angemeldet = False
        Konfigurator = False
        HinweisAngemeldet.Visible = False
        AlleSperrenAufhebenToolStripMenuItem.Visible = False
        AlarmadressenVerwaltungToolStripMenuItem.Visible = False
        DatenimporterToolStripMenuItem.Visible = False
        angemeldet_sub()
    End Sub

    ''' <summary>
    ''' In demo mode the menu item activates the product with a key file. Otherwise its text tracks
    ''' login state: "Anmelden" logs in and "Abmelden" logs out.
    ''' </summary>
    Private Sub AnmeldenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnmeldenToolStripMenuItem.Click
        If Demo = True Then
            Using dialog As New OpenFileDialog
                dialog.InitialDirectory = Application.StartupPath
                dialog.Filter = "Keyfile (*.key)|*.key"
                dialog.FilterIndex = 1
                dialog.Title = "Keyfile wählen"
                dialog.RestoreDirectory = True

                If dialog.ShowDialog() = DialogResult.OK Then
                    Dim sr As New IO.StreamReader(dialog.FileName)
                    Dim Verschlüsselungstext As String = sr.ReadToEnd()
                    ' Serialdecod returning "False" marks an invalid key, so the file is only
                    ' copied when decoding succeeds.
                    If Seriennummer.Serialdecod(Verschlüsselungstext) <> "False" Then
                        ' The key file is copied to Keyfile.key in the program folder, overwriting
                        ' an existing one, before freischalten runs.
                        IO.File.Copy(dialog.FileName, Application.StartupPath & "\Keyfile.key", True)
                        Dim ErfolgFrei As New Info_Dialog("Produkt erfolgreich freigeschaltet", Color.Green)
                        ErfolgFrei.Show()
                        Seriennummer.freischalten()
                        Me.Text = "Einsatzstellenverwaltung " & Seriennummer.get_key(Seriennummer.key.orga_typname)
                        AnmeldenToolStripMenuItem.Text = "Anmelden"
                        HinweisAngemeldet.Text = ""
                        HinweisAngemeldet.Visible = False
                        Demo = False
                        Updatesuchen(True)
                        verein()
                    Else
                        Dim fehlerFrei As New Info_Dialog("Fehler beim Freischalten des Produkts", Color.Red)
                        fehlerFrei.Show()
                    End If
                Else
                    ' Cancelling the file dialog relabels the item, so the user sees that
                    ' activation is still pending.
                    AnmeldenToolStripMenuItem.Text = "Produkt freischalten"
                End If
            End Using
        Else
            ' The item text is the state switch here, so the text must stay exactly "Anmelden" or
            ' "Abmelden".
            If AnmeldenToolStripMenuItem.Text = "Anmelden" Then
                Dim anmeldDialog As New Anmelden(Nothing, 0)
                anmeldDialog.ShowDialog()
                ' Result holds the role name on success, which also drives the login hint text and
                ' the role checks below.
                If anmeldDialog.Result <> "False" Then
                    TonAlarmierungToolStripMenuItem.Visible = True
                    EinsatztagebuchToolStripMenuItem1.Visible = True
                    ToolStripSeparator3.Visible = True
                    AlleSperrenAufhebenToolStripMenuItem.Visible = True
                    AnmeldenToolStripMenuItem.Text = "Abmelden"
                    angemeldet = True
                    HinweisAngemeldet.Text = "Sie sind als " & anmeldDialog.Result & " angemeldet!"
                    HinweisAngemeldet.Visible = True
                    ' Only the Konfigurator role opens the configuration form and shows the
                    ' configuration and import items.
                    If anmeldDialog.Result = "Konfigurator" Then
                        Konfiguration.Show()
                        Konfigurator = True
                        KonfigurationToolStripMenuItem.Visible = True
                        DatenimporterToolStripMenuItem.Visible = True
                    End If
                    ' Address management needs both the Einsatzleitung role and the
                    ' "ELAlarmadressen" switch. Every other login hides it.
                    If anmeldDialog.Result = "Einsatzleitung" And XML_lesen("ELAlarmadressen", False) = True Then
                        AlarmadressenVerwaltungToolStripMenuItem.Visible = True
                    Else
                        AlarmadressenVerwaltungToolStripMenuItem.Visible = False
                    End If
                    angemeldet_sub()
                End If
            Else
                abmelden()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the shared connection string, rebinds cmd and notifies listeners. con_text is read back
    ''' from con so that it holds the string as the connection reports it.
    ''' </summary>
    Public Sub set_DB_CON_Text(ByVal _con_text As String)
        con_text = _con_text
        con.ConnectionString = _con_text
        cmd.Connection = con
        con_text = con.ConnectionString.ToString
        Raise_update_DB_pfad()
    End Sub

    ''' <summary>
    ''' Makes the database at the stored "Pfad" open with PWneu. remove=True uses the fixed default
    ''' string instead of _passwortneu. PWalt is the last old password that is tried.
    ''' </summary>
    Public Sub datenbankPWändern(ByVal _passwortneu As String, Optional ByVal remove As Boolean = False, Optional ByVal PWalt As String = "DB-PASSWORT-PLATZHALTER")

        Dim PWneu As String = Nothing
        If remove = False Then
            PWneu = _passwortneu
        Else
            PWneu = "DB-PASSWORT-PLATZHALTER"
        End If
        ' An open connection cannot take a new ConnectionString, so it is closed first.
        If con.State = ConnectionState.Open Then con.Close()
        ' If the database already opens with PWneu, nothing is changed.
        Try
            con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfad", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & PWneu & ";"
            cmd.Connection = con
            con.Open()
            con.Close()
        Catch
            ' Changing the password needs exclusive access, hence the Share Deny modes. Each
            ' attempt assumes a different current password: none, then the licence key password,
            ' then PWalt. Only the last attempt logs its failure.
            Try
                con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfad", False) & ";Mode=Share Deny Read|Share Deny Write;"
                cmd.Connection = con
                con.Open()
                ' ALTER DATABASE PASSWORD takes the new password first and the current one second.
                ' The empty brackets stand for a database with no password.
                cmd.CommandText = "ALTER Database Password [" & PWneu & "] []"
                cmd.ExecuteNonQuery()
                con.Close()
            Catch

            End Try
            Try
                con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfad", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & ";Mode=Share Deny Read|Share Deny Write;"
                cmd.Connection = con
                con.Open()
                cmd.CommandText = "ALTER Database Password [" & PWneu & "] [" & Seriennummer.get_key(Seriennummer.key.datenbankPW) & "]"
                cmd.ExecuteNonQuery()
                con.Close()
            Catch ex As Exception

            End Try
            Try
                con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfad", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & PWalt & ";Mode=Share Deny Read|Share Deny Write;"
                cmd.Connection = con
                con.Open()
                cmd.CommandText = "ALTER Database Password [" & PWneu & "] [" & PWalt & "]"
                cmd.ExecuteNonQuery()
                con.Close()
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
                If debug = True Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod.Name & """")
                End If

            End Try
        End Try
        ' The connection string is switched to PWneu whether or not any of the changes succeeded.
        set_DB_CON_Text("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XML_lesen("Pfad", False) & ";Persist Security Info=False;Jet OLEDB:Database Password=" & PWneu)

        con.Close()
    End Sub
#End Region

    Public Sub open_einsatzbearbeitung()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub AbrollbehälterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrollbehälterToolStripMenuItem.Click
        AB.Show()
    End Sub

    Private Sub ChecklistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistToolStripMenuItem.Click
        Checklist.ShowDialog()
    End Sub

    ''' <summary>
    ''' The menu check mark and registrierete_Helfer are toggled together so they always match.
    ''' </summary>
    Private Sub NurRegistrierteHelferAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NurRegistrierteHelferAnzeigenToolStripMenuItem.Click
        If NurRegistrierteHelferAnzeigenToolStripMenuItem.Checked = False Then
            NurRegistrierteHelferAnzeigenToolStripMenuItem.Checked = True
            registrierete_Helfer = True
        Else
            NurRegistrierteHelferAnzeigenToolStripMenuItem.Checked = False
            registrierete_Helfer = False
        End If
    End Sub

End Class
