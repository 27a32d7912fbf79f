' Handles the main form's menu commands and the line-based TCP link that keeps several
' workstations in step. Menu handlers open dialogs, switch the user mode, and delete alarmed loops
' through the shared connection con and command cmd. Small public wrappers let other forms raise
' this form's events. DB_Connect probes DB_IP on port 8000, opens client_DB, sends an
' identification line and starts Listen_DB on its own thread. Listen_DB reads command lines and
' runs them on the UI thread through Befehl_auswerten, which turns each into events. The
' DB_Update_Senden methods write a command to the server, or run it locally through
' Befehl_auswerten when no connection exists.
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Text.Json
Imports System.Threading
Imports ESV1.Core.Datenbank
Imports ESV1.Core.my
Imports Newtonsoft.Json

Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

#Region "Menue"

#Region "Hilfe-Men"

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        ' The manual is looked for next to the executable. Because the first test already failed,
        ' the second branch depends only on Netzwerk.internet(True). The last branch shows a red
        ' info dialog.
        If IO.File.Exists(Application.StartupPath & "\Handbuch.pdf") Then
            Process.Start(Application.StartupPath & "\Handbuch.pdf")
        ElseIf Not IO.File.Exists(Application.StartupPath & "\Handbuch.pdf") And Netzwerk.internet(True) Then
            If MessageBox.Show("Handbuch nicht gefunden, möchten Sie es herunterladen?", "Handbuch nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The download runs before the file is opened, so the following Process.Start only
                ' works if Download.bo has placed Handbuch.pdf in the startup folder.
                Download.bo(Download.files_vorgabe.handbuch)
                Process.Start(Application.StartupPath & "\Handbuch.pdf")
            End If
        Else
            Dim form As New Info_Dialog("Handbuch nicht gefunden", Color.Red)
            form.Show()
        End If
    End Sub

    Public Sub GefahrstoffdatenbankToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GefahrstoffdatenbankToolStripMenuItem.Click
        ' The database path is read from the configuration key "GSG".
        Dim pfad As String = XML_Verarbeitung.XML_lesen("GSG", False)

        ' For strings, VB treats Nothing and "" as equal, so each of these tests rejects both a
        ' missing setting and an empty one.
        If Not (pfad = Nothing) And Not (pfad = "") Then

            If New FileInfo(pfad).Exists Then

                Dim Prozess As New Process()

                Prozess.StartInfo.FileName = pfad
                ' DirectoryInfo(pfad).Parent of a file path is the folder that contains the file,
                ' so the program starts in its own directory.
                Prozess.StartInfo.WorkingDirectory = New IO.DirectoryInfo(pfad).Parent.FullName
                ' Without shell execution only directly runnable files start. A Win32Exception
                ' from Prozess.Start leads to the one-argument Process.Start fallback below.
                Prozess.StartInfo.UseShellExecute = False
                ' This Try covers only the first start attempt. An exception thrown by the
                ' fallback inside the Win32Exception handler is not caught by the later Catch.
                Try
                    Prozess.Start()

                Catch ex As Win32Exception
                    Process.Start(pfad)
                Catch ex As Exception
                    MessageBox.Show("Gefahrstoffdatenbank konnte nicht geöffnet werden.")
                End Try
            Else
                MessageBox.Show("Gefahrstoffdatenbank nicht verfügbar." & vbNewLine & "Verständigen Sie ihren Konfigurator.", "Gefahrstoffdatenbank nicht verfügbar", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Keine Gefahrstoffdatenbank gewählt." & vbNewLine & "Verständigen Sie ihren Konfigurator.", "Keine Gefahrstoffdatenbank gewählt", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Leitstellenverbund"

    Private Sub VoranmeldungRDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoranmeldungRDToolStripMenuItem.Click
        Dim VA As New Voranmeldung("")
        VA.Show()
    End Sub

    Private Sub TelNRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelNRToolStripMenuItem.Click
        Telefonnummern.Show()
    End Sub

#End Region

#Region "Benutzermodusauswahl"
    Private Sub DatendankWählenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenbankWählenToolStripMenuItem.Click
        pfad(_pfad.Einzelbenutzer)
    End Sub

    Private Sub NurStadtToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NurStadtToolStripMenuItem.Click
        ' The check mark and the örtlich flag are toggled together. The vehicle overview is
        ' reloaded afterwards so the new filter takes effect.
        If NurStadtToolStripMenuItem.Checked = False Then
            NurStadtToolStripMenuItem.Checked = True
            örtlich = True
        Else
            NurStadtToolStripMenuItem.Checked = False
            örtlich = False
        End If
        Fahrzeugübersicht_laden()
    End Sub

    Private Sub EinsatzübersichtToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EinsatzübersichtToolStripMenuItem1.Click
        ' Start.Result is either "exit" or three fields joined by "%": mode number, address,
        ' dispatcher name. For example, "1%host%name" loads dispatcher "name" and calls
        ' set_benutzermodus(1, "host"). Fewer than three fields would throw at the array access.
        Dim start As New Start
        start.ShowDialog()
        If start.Result = "exit" Then
            Application.Exit()
        Else

            Dim array = Split(start.Result, "%")

            ' Disposal comes after Result has been read and split, so the values are still
            ' available here.
            start.Dispose()

            load_dispo_name(array(2))

            Me.set_benutzermodus(CInt(array(0)), array(1))

            ' The mission dialog opens modally only after the mode has been set. "exit" from it
            ' ends the application.
            Dim eins As New Einsatz("", True)
            eins.ShowDialog(Me)
            If eins.Result = "exit" Then
                Application.Exit()
            End If

        End If
    End Sub


#End Region

#Region "Einsatzmenü"

    Private Sub EinsatzdatenÄndernToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EinsatzdatenÄndernToolStripMenuItem1.Click
        ' CInt throws if Variable.Einsatz_aktuell does not hold a number.
        Dim dialog As New aendern(CInt(Variable.Einsatz_aktuell))
        dialog.Show(Me)
    End Sub


#End Region

#Region "Dispomenü"

    Private Sub ChangelogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangelogToolStripMenuItem.Click
        Changelog.Show()
    End Sub

    Private Sub KonfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KonfigurationToolStripMenuItem.Click
        ' Konfiguration is the default form instance. When it already exists it is only focused,
        ' because ShowDialog on a form that is already visible throws.
        If Konfiguration.Created Then
            Konfiguration.Focus()
        Else
            Konfiguration.ShowDialog(Me)
        End If

    End Sub

    Private Sub DatenimporterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenimporterToolStripMenuItem.Click
        ' The importer is offered only with a valid membership; otherwise a modal dialog explains
        ' why it is missing.
        If gültige_Mitgliedschaft Then
            Dim data_import As New DataImportDialog
            data_import.StartPosition = FormStartPosition.CenterScreen
            data_import.Focus()
            data_import.Show()
        Else
            Dim fehlendeMitgliedschaft As New FehlendeMitgliedschaftDialog
            fehlendeMitgliedschaft.ShowDialog()
        End If
    End Sub

    Private Sub NewsAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewsAnzeigenToolStripMenuItem.Click
        If Netzwerk.internet(True) Then
            News.Show()
        End If
    End Sub

    Private Sub ModulverwaltungProfilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModulverwaltungProfilToolStripMenuItem.Click
        Dispo_Profil.Show()
    End Sub

    Private Sub OrganisationsbezogeneKennworteBOSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrganisationsbezogeneKennworteBOSToolStripMenuItem.Click
        Kennworte.Show()
    End Sub

    Private Sub NachUpdateSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NachUpdateSiucToolStripMenuItem.Click
        Updatesuchen(False)
    End Sub

    Private Sub ResetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetToolStripMenuItem.Click
        ' The shared connection is closed only when it is open.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        MsgBox("Datenbankverbindung geschlossen!")

        Dim form As New Info_Dialog("Datenbankverbindung geschlossen!", Color.Red)

    End Sub

    Private Sub EntwicklungsfortschrittToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntwicklungsfortschrittToolStripMenuItem.Click
        If Netzwerk.internet(True) Then
            Process.Start("http://funkdienst-projekt.example/forum/viewtopic.php?f=16&t=31&p=63#p63")
        End If

    End Sub

    ''' <summary>
    ''' Clicking the dispatcher label triggers the same change as the menu item.
    ''' </summary>
    Private Sub Disponentenwechsel(sender As Object, e As EventArgs) Handles DisponentenwechselToolStripMenuItem.Click, Dispo_LBL.Click
        Dim Dispo As New Dispowechsel
        Dispo.ShowDialog()
        If Not Dispo.Result = "exit" Then
            ' After a change the name and modules are reloaded, the link is reopened without
            ' messages (Meldung = False), and the radio log is read again. The dialog is disposed
            ' whether or not it was cancelled.
            load_dispo_name(Dispo.Dispo)
            Dispo_Module()
            DB_Connect(False)
            funkprotokoll_auslesen()
        End If

        Dispo.Dispose()
    End Sub


    Private Sub EinzelanwenderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinzelanwenderToolStripMenuItem.Click
        ' Single-user mode always uses the loopback address.
        Me.set_benutzermodus(benutzermodus.einzelanwender, "127.0.0.1")
    End Sub

    Private Sub RettungskarteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RettungskarteToolStripMenuItem.Click
        Rettungskarte.Show()
    End Sub

    Private Sub SprechwunschToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SprechwunschToolStripMenuItem.Click
        ' Same rule as for the configuration form: an existing instance is focused rather than
        ' shown a second time.
        If Sprechwunsch_Form.Created Then
            Sprechwunsch_Form.Focus()
        Else
            Sprechwunsch_Form.Show()
        End If
    End Sub

    Private Sub ClientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientToolStripMenuItem.Click
        ' The stored server address ("ip-adresse") is the default. Cancel in InputBox returns an empty string,
        ' which is passed on as the address.
        Me.set_benutzermodus(benutzermodus.Client, InputBox("IP des Server:", "IP eingeben", XML_Verarbeitung.XML_lesen("ip-adresse", False)))
    End Sub

    Private Sub ServerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServerToolStripMenuItem.Click
        ' Server mode also uses the loopback address.
        Me.set_benutzermodus(benutzermodus.Server, "127.0.0.1")
    End Sub

    Private Sub LagemeldungendungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LagemeldungendungToolStripMenuItem.Click
        Dim lage As New Lagemeldung(0, "")
        lage.Show()
    End Sub

#End Region

#Region "Hilfsmittel"

    Private Sub FunkalphabetToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles FunkalphabetToolStripMenuItem.Click
        Funkalphabet.Show()
    End Sub

    Private Sub StatusBedeutungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusBedeutungToolStripMenuItem.Click
        Statusbedeutung.Show()
    End Sub

    Private Sub TastenkombinationenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TastenkombinationenToolStripMenuItem.Click
        Tastenkombinationen.Show()
    End Sub


    Private Sub FunkschlüsselRettungsdienstToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FunkschlüsselRettungsdienstToolStripMenuItem.Click
        Funkschlüssel.Show()
    End Sub

#End Region

#Region "Entwickler"

    Private Sub SpendenDonateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpendenDonateToolStripMenuItem.Click
        ' With no internet reported, the page is not opened.
        If Not Netzwerk.internet(False) Then
            Exit Sub
        End If
        Process.Start("https://www.funkdienst-projekt.example/spenden")
    End Sub

    Private Sub LizenzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LizenzToolStripMenuItem.Click
        gewerblich_Dialog.ShowDialog()
    End Sub

    Private Sub AlarmierteSchleifenLöchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlarmierteSchleifenLöchenToolStripMenuItem.Click
        ' Two gates apply: a Yes/No confirmation, then the Anmelden login dialog. A login Result
        ' of "False" stops the deletion.
        If MsgBox("Wollen Sie wirklich alle Alarmierten Schleifen löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim hinw As Integer

        Dim an_form As New Anmelden(Nothing, 0)
        an_form.ShowDialog()

        If an_form.Result = "False" Then

            Dim form As New Info_Dialog("Alarmierte Schleifen löschen nicht möglich", Color.Red)
            form.Show()

        Else

            Try
                ' Close-then-Open makes sure the connection is freshly open, because Open on an
                ' already open connection throws.
                con.Close()
                con.Open()
                ' The table name is the current mission id plus "_alarmierteSchleifen". hinw gets
                ' the number of deleted rows and stays 0 if the statement fails.
                cmd.CommandText = "delete from " & Variable.Einsatz_aktuell & "_alarmierteSchleifen"
                hinw = cmd.ExecuteNonQuery
            Catch ex As Exception
                ' The error is logged with the method and form names. A message box appears only
                ' in debug mode.
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If debug Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
                End If
            End Try
            con.Close()

            ' The role is taken from the login label by stripping its fixed phrases. For example,
            ' "Sie sind als Konfigurator angemeldet!" gives "Konfigurator", which is shortened to
            ' "Konfi". This depends on the label keeping exactly that wording.
            Dim module_Anmelder_Name = HinweisAngemeldet.Text.Replace("Sie sind als ", "").Replace(" angemeldet!", "")
            If module_Anmelder_Name = "Konfigurator" Then module_Anmelder_Name = "Konfi"
            If module_Anmelder_Name = "Einsatzleitung" Then module_Anmelder_Name = "EL"
            con.Open()
            ' A log entry goes into the mission's main table: sender = role, empty recipient,
            ' fixed message, current time in the current culture's format, dispatcher
            ' abbreviation, type 'Meldung'. Single quotes are doubled so the values stay inside
            ' their SQL literals.
            cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & " " &
                        "(Von, An, Meldung, Zeit, Disponent,Typ) " &
                        "values ('" & module_Anmelder_Name.Replace("'", "''") & "', '', 'Alle Alarmierten Schleifen  gelöscht!', '" & Date.Now.ToString & "', '" & CStr(Dispo_Kürzel).Replace("'", "''") & "','Meldung')"
            cmd.ExecuteNonQuery()
            con.Close()

            ' The info dialog appears only when rows were deleted. The log entry above is written
            ' even when none were.
            If hinw > 0 Then

                Dim form As New Info_Dialog("Es wurden alle alarmierten Schleifen gelöscht", Color.Red)
                form.Show()

            End If

            ' The vehicle overview is reloaded so the removed alarmed loops disappear from it.
            Fahrzeugübersicht_laden()

        End If
    End Sub



#End Region

#End Region

#Region "Client/Server-Kommunikation"

#Region "Events"

#End Region

#Region "Map-Kommunikation"
    ''' <summary>
    ''' These map wrappers, like the following one-line methods, only raise events of this form.
    ''' Other forms pass data to each other through them without needing references to one another.
    ''' </summary>
    Public Sub set_koordinate(lat As String, lng As String)
        RaiseEvent Event_get_koordinate(lat, lng)
    End Sub
    Public Sub Karte_GeheZu_Adresse(straße As String, ort As String)
        RaiseEvent Karte_GoTo_Adresse(straße, ort)
    End Sub
    Public Sub Karte_GeheZu_Koordinate(lat As String, lng As String)
        RaiseEvent Karte_GoTo_koordinate(lat, lng)
    End Sub
#End Region

    Public Sub Einsatzübergabe(straße As String, ort As String)
        RaiseEvent Einsatzvorlage(straße, ort)
    End Sub

    Public Sub Patatienten_zu_Betroffener(ID As String)
        RaiseEvent Pat_zu_Betr(ID)
    End Sub

    Public Sub Betroffener_zu_Patatienten(ID As String)
        RaiseEvent Betr_zu_Pat(ID)
    End Sub

    Public Sub angemeldet_sub()
        RaiseEvent angemeldet_event()
    End Sub

    ''' <summary>
    ''' The optional arguments are forwarded unchanged, so a missing list reaches the handlers as
    ''' Nothing.
    ''' </summary>
    Public Sub Fahrzeuge_Favoriten(_Bezeichnung As String, _Typ As Fahrzeugpanel.e_parameter, Optional _where As String = "", Optional _list As List(Of String) = Nothing, Optional _page As String = "")
        RaiseEvent Fahrzeug_Favoriten(_Bezeichnung, _Typ, _where, _list, _page)
    End Sub

    Public Sub Anischt(_Hintergrund As Color)
        RaiseEvent Ansicht(_Hintergrund)
    End Sub

#Region "Importfunktionen"

    Public Sub Suche_Betr_Pat_anzeige(nummer As String)
        ' The first character selects the kind and the rest is the id. "b42" gives kind "b" and id
        ' "42". Any other first character is treated as a patient. An empty string throws in
        ' Substring.
        Dim kennung As String = nummer.Substring(0, 1)
        Dim ID As String = nummer.Substring(1, nummer.Length - 1)

        If kennung = "b" Then

            ' ContainsKey tests the tab's Name, while the loop below matches its visible Text. If
            ' the tab is missing, the menu item's click handler is invoked instead of selecting a
            ' tab.
            If Not Hauptform.TabPages.ContainsKey("betroffenendokumentation") Then
                Betroffenendokumentation_TSMI.PerformClick()
            Else
                ' The loop does not stop at the first match, so the last tab with that text ends
                ' up selected.
                For t As Integer = 0 To Hauptform.TabPages.Count - 1
                    If Hauptform.TabPages.Item(t).Text = "Betroffenendokumentation" Then
                        Hauptform.SelectedIndex = t
                    End If
                Next
            End If

            ' The event is raised after the tab has been opened or selected, so the documentation
            ' view receives the id.
            RaiseEvent Update_Event_Betroffene(ID)

        Else

            If Not Hauptform.TabPages.ContainsKey("patientendokumentation") Then
                Patientendokumentation_TSMI.PerformClick()
            Else
                For t As Integer = 0 To Hauptform.TabPages.Count - 1
                    If Hauptform.TabPages.Item(t).Text = "Patientendokumentation" Then
                        Hauptform.SelectedIndex = t
                    End If
                Next
            End If
            RaiseEvent Update_Event_Patienten(ID)

        End If

    End Sub

#End Region

#Region "Empfangen"
    ''' <summary>
    ''' Runs on db_thread. ReadLine blocks until a line arrives. Invoke runs Befehl_auswerten on the
    ''' UI thread and waits, and it rethrows any exception here. At end of stream ReadLine returns
    ''' Nothing, Befehl_auswerten then fails on StartsWith, and the Catch starts a reconnect.
    ''' </summary>
    Private Sub Listen_DB()
        While client_DB.Connected
            Try
                Me.Invoke(New Datenbank_Befehl(AddressOf Befehl_auswerten), {streamr_DB.ReadLine})
            Catch ex As Exception
                If Not db_thread.ThreadState = Threading.ThreadState.AbortRequested Then
                    ' Mono's WinForms breaks (and crashes) when this thread shows the message boxes
                    ' of DB_Connect beside the UI thread's message loop: they run on the UI thread.
                    Me.Invoke(New Action(Sub() DB_Connect(True)))
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Commands are matched as exact strings or prefixes, with "$" separating fields. "Fahrzeug$12"
    ''' raises Update_Fahrzeug("12"). The exact "Wecker" is tested before the "Wecker_global"
    ''' prefix, so "Wecker_global$7" reaches global_alarm("7"). Strings that match nothing are
    ''' ignored.
    ''' </summary>
    Public Sub Befehl_auswerten(s_DB As String)
        If s_DB = "einsatzlisteladen" Then
            RaiseEvent Update_Einsätze()
        ElseIf s_DB.StartsWith("Fahrzeug$") Then
            RaiseEvent Update_Fahrzeug(s_DB.Split("$"c)(1))
        ElseIf s_DB = "fahrzeugübersicht/funkprotokoll" Then
            RaiseEvent Update_Event_Funkprotokoll()
            RaiseEvent Update_Fahrzeuge()
            RaiseEvent Update_Einsätze()

        ElseIf s_DB = "funkprotokoll" Then
            RaiseEvent Update_Event_Funkprotokoll()

        ElseIf s_DB = "einsatzkräfte" Then
            RaiseEvent Update_Event_Einsatzkräfte()

        ElseIf s_DB = "meldungenlesen" Then
            RaiseEvent Update_Event_Meldungen()

        ElseIf s_DB = "patientenladen" Then
            RaiseEvent Update_Event_Patienten("")

        ElseIf s_DB = "betroffeneladen" Then
            RaiseEvent Update_Event_Betroffene("")

        ElseIf s_DB = "atemschutzüberwachung" Then

            RaiseEvent Update_Event_Atemschutzüberwachung()

        ElseIf s_DB = "Lagekarte" Then

            RaiseEvent Update_Event_Karte()

        ElseIf s_DB = "Verbrauch" Then
            RaiseEvent Update_Event_Verbrauch("", "")

        ElseIf s_DB = "Hunde" Then

            RaiseEvent Update_Event_Hunde()

        ElseIf s_DB.StartsWith("MANV") Then

            ' Only the single character at index 4 is read, so "MANV3" gives level 3. A string
            ' shorter than five characters throws.
            MANV_setzen(CInt(s_DB.Substring(4, 1)), True)

        ElseIf s_DB.StartsWith("Status5") Then
            ' At least four "$" fields are expected. The third must be a Boolean literal, for
            ' example "Status5$a$True$c".
            Dim array As String() = s_DB.Split("$"c)
            Status5(array(1), CBool(array(2)), array(3))

        ElseIf s_DB.StartsWith("Sprechwunsch_abgearbeitet$") Then
            Dim array As String() = s_DB.Split("$"c)
            ' When the last speech request is removed, the menu entry is hidden.
            status_5.Remove(array(1))

            RaiseEvent add_sprechwunsch()

            If status_5.Count = 0 Then
                SprechwunschToolStripMenuItem.Visible = False
            End If

        ElseIf s_DB = "Wecker" Then
            RaiseEvent Update_Event_Wecker()

        ElseIf s_DB.StartsWith("Wecker_global") Then
            Dim array As String() = s_DB.Split("$"c)
            global_alarm(array(1))

        ElseIf s_DB = "Taucher" Then
            RaiseEvent Update_Event_Taucher()

        ElseIf s_DB = "Telefonbuch" Then
            RaiseEvent Update_Event_Telefonbuch()

        ElseIf s_DB = "Sanitätswachdienst" Then
            RaiseEvent Update_Sanitätswachdienst()

        ElseIf s_DB = "Stoffinfo" Then
            RaiseEvent Update_Stoffinfo()

        ElseIf s_DB.StartsWith("/u ") Then
            Dim liste As New List(Of String)
            ' Remove(0, 3) drops "/u ". The trim drops outer "§", so "/u §A§B§" yields the list A,
            ' B.
            liste.AddRange(s_DB.Remove(0, 3).Trim("§"c).Split("§"c))
            Userliste = liste
            RaiseEvent Update_Userliste()

        End If


        ' Evaluated after the chain; neither string matches an earlier branch. The program
        ' switches to single-user mode before the message is shown.
        If s_DB = "EXIT" Or s_DB = "KICK" Then
            Me.Focus()
            Me.set_benutzermodus(benutzermodus.einzelanwender, "127.0.0.1")
            MessageBox.Show("Verbindung vom Server geschlossen!" & vbNewLine & "Wechsel in den Einzelanwendermodus", "Server wurde geschlossen", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

#End Region

#Region "Senden"

    ''' <summary>
    ''' A Wecker_alarm form is opened for the given id, with True as its second argument.
    ''' </summary>
    Public Sub global_alarm(id As String)
        Dim form As New Wecker_alarm(id, True)
        form.Show()
    End Sub

    Public Sub set_Wecker_Abfrage(Wecker_ID As String, ID As String)
        RaiseEvent Wecker_Abfrage(Wecker_ID, ID)
    End Sub

    Public Sub set_Verweis_Abfrage(Verweis_Name As String, ID As String)
        RaiseEvent Verweis_Abfrage(Verweis_Name, ID)
    End Sub

    Public Sub set_Druckanforderung(ByVal Befehl As String)
        RaiseEvent Druckanforderung(Befehl)
    End Sub

    Public Sub set_Nachforderung(Nachforderung As String)
        RaiseEvent Event_Nachforderung(Nachforderung)
    End Sub

    ''' <summary>
    ''' Befehl.ToString yields the enum member's name, so member names must equal the command
    ''' strings Befehl_auswerten checks. Without a connection the command runs locally, so
    ''' single-user mode gets the same refreshes.
    ''' </summary>
    Public Sub DB_Update_Senden_neu(Befehl As Befehle)

        If (Not client_DB.Connected) Then
            Befehl_auswerten(Befehl.ToString)
        Else
            ' The writer wraps the shared network stream and is flushed so the line is sent at
            ' once.
            streamw_DB = New IO.StreamWriter(stream_DB)
            streamw_DB.WriteLine(Befehl.ToString)
            streamw_DB.Flush()
        End If

    End Sub

    ''' <summary>
    ''' Same as DB_Update_Senden_neu, for commands that carry fields such as "Fahrzeug$" plus an id.
    ''' </summary>
    Public Sub DB_Update_Senden(Befehl As String)

        If (Not client_DB.Connected) Then
            Befehl_auswerten(Befehl)
        Else
            streamw_DB = New IO.StreamWriter(stream_DB)
            streamw_DB.WriteLine(Befehl)
            streamw_DB.Flush()
        End If

    End Sub



#End Region

#Region "DB-Verbindung"
    ''' <summary>
    ''' Failed probes are counted. On the 4th and 8th failure the user is asked, but only when
    ''' Meldung is set and no such dialog is open. Otherwise the method returns at the 4th failure.
    ''' If the user always answers Yes, it gives up after the 9th failure. Answering No switches to
    ''' single-user mode.
    ''' </summary>
    Public Sub DB_Connect(Optional ByVal Meldung As Boolean = True)

        Dim erneut As Boolean = False
        Dim versuches As Integer = 0
        While Not Netzwerk.Server_Tester(DB_IP, 8000)
            versuches += 1

            If versuches Mod 4 = 0 Then

                If Meldung And Not Meldung_Servererror_open Then
                    ' The flag prevents stacked dialogs when a second caller, such as the
                    ' listener's reconnect, gets here while the question is still open.
                    Meldung_Servererror_open = True
                    If MessageBox.Show("Keine Verbindung zum Server möglich." & vbNewLine & "Erneut Versuchen?", "Verbindung fehlgeschlagen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then

                        set_benutzermodus(benutzermodus.einzelanwender, "127.0.0.1")
                        Meldung_Servererror_open = False
                        Exit Sub
                    Else
                        Meldung_Servererror_open = False
                    End If
                Else
                    Exit Sub
                End If

            End If

            If versuches = 9 Then
                Exit Sub
            End If
        End While

        ' Exceptions from this block are caught without a message, and the user mode stays as it
        ' was.
        Try

            ' The old client and its stream are closed before being replaced, so only one
            ' connection stays open.
            If client_DB.Connected Then
                client_DB.GetStream.Close()
                client_DB.Close()
            End If

            client_DB = New TcpClient
            client_DB.Connect(DB_IP, 8000)

            If client_DB.Connected Then
                stream_DB = client_DB.GetStream
                streamw_DB = New IO.StreamWriter(stream_DB)
                streamr_DB = New IO.StreamReader(stream_DB)
                ' The first line on each new connection identifies this workstation as "name
                ' (function)".
                streamw_DB.WriteLine(Dispo_Name & " (" & Dispo_Funktion & ")")
                streamw_DB.Flush()

                Try
                    ' Each successful connect starts a new listener thread reading from the new
                    ' streamr_DB.
                    db_thread = New Thread(AddressOf Listen_DB)
                Catch ex As Exception

                End Try


                Try
                    db_thread.Start()
                Catch ex As Exception

                End Try

                erneut = True

            Else

                ' If Connect returned without a connection, the program falls back to single-user
                ' mode. The message is suppressed while another server-error dialog is open.
                set_benutzermodus(benutzermodus.einzelanwender, "127.0.0.1")

                If Meldung And Not Meldung_Servererror_open Then
                    MessageBox.Show("Verbindung zum Server nicht möglich!")
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#End Region

End Class
