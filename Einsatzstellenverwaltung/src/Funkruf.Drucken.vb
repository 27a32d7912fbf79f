Imports System.IO
Imports System.Management
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Net.Mail
Imports Einsatzstellenverwaltung.Seriennummer
Imports System.Data.OleDb
Imports Newtonsoft
Imports System.Threading.Thread
Imports System.Data.SqlClient
Partial Public Class Funkruf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connects to the FMS server from the ip and Port settings. On success it builds the reader
    ''' and writer on the shared stream and starts the listener thread. Listen calls this method
    ''' again after a read error. Each Retry in a failure dialog calls this method again, so
    ''' repeated retries nest on the call stack until a connect succeeds or the user cancels.
    ''' </summary>
    Public Sub FMS_Connect()
        Dim ip = XML_Verarbeitung.XML_lesen("ip", False)
        Dim port = XML_Verarbeitung.XML_lesen("Port", False)
        ' And evaluates all three conditions. With FMS32 off, or with ip or Port empty, the Else
        ' branch marks the link as disconnected.
        If XML_Verarbeitung.XML_lesen("FMS32", True) And ip <> "" And port <> "" Then
            Try
                ' The old client is closed before a new TcpClient replaces it, because a closed
                ' TcpClient cannot connect again.
                client_FMS.Close()
                client_FMS = New TcpClient
                ' Connect throws when the server cannot be reached, and the outer Catch handles
                ' that. The inner Else runs only if Connect returns without a connection.
                client_FMS.Connect(ip, port)
                If client_FMS.Connected = True Then
                    ' stream, streamw and streamr are fields shared with Listen, which reads lines
                    ' from streamr on fms_thread. A reconnect replaces them, so the next ReadLine
                    ' in Listen uses the new stream.
                    stream = client_FMS.GetStream()
                    streamw = New StreamWriter(stream)
                    streamr = New StreamReader(stream)
                    set_FMS(True)
                    Try
                        ' A Thread cannot be started a second time once it has stopped, so a
                        ' finished listener is replaced by a new Thread on Listen.
                        If fms_thread.ThreadState = Threading.ThreadState.Stopped Then
                            fms_thread = New Thread(AddressOf Listen)
                        End If
                        ' Start is called only for an unstarted thread or for this exact combined
                        ' state. A thread that is still running matches neither, so a reconnect
                        ' while the listener runs does not start a second reader on the stream.
                        If fms_thread.ThreadState = Threading.ThreadState.Unstarted Or fms_thread.ThreadState = Threading.ThreadState.Background + Threading.ThreadState.Unstarted + Threading.ThreadState.WaitSleepJoin + Threading.ThreadState.Suspended Then
                            fms_thread.Start()
                        End If
                    Catch ex As Exception
                        ' An error while starting the thread is only shown. The icons already show
                        ' the connection as established.
                        MsgBox(ex.Message)
                    End Try

                Else
                    ' Retry calls this method again. Cancel sets the icons to red and disconnects.
                    ' Return then leaves this call in either case.
                    If MessageBox.Show("Verbindung mit dem FMS Server nicht ", "Verbindung mit FMS Server nicht möglich", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Retry Then
                        FMS_Connect()

                    Else
                        set_FMS(False)
                        fms_disconnect()
                    End If
                    Return
                End If

            Catch ex As Exception
                ' Exceptions from Connect or from opening the stream land here and get the same
                ' Retry or Cancel choice.
                If MessageBox.Show(" Verbindung mit dem FMS Server nicht möglich", "Verbindung mit FMS Server nicht möglich", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Retry Then
                    FMS_Connect()

                Else
                    set_FMS(False)
                    fms_disconnect()

                End If
            End Try
        Else
            ' This branch also runs when FMS32 is switched off in the settings, so set_FMS shows
            ' the "deaktiviert" tooltip.
            set_FMS(False)
            fms_disconnect()

        End If
    End Sub

    ''' <summary>
    ''' Only changes the two status-bar icons and their tooltips and keeps no connection state. For
    ''' False it reads FMS32 again so the tooltip can tell a disabled setting apart from a failed
    ''' connection.
    ''' </summary>
    Public Sub set_FMS(Verbunden As Boolean)
        If Verbunden Then
            FMS_connect_ico.Image = My.Resources.Funkgerät_grün
            FMS_warten_ico.Image = My.Resources.FMS_Warten_grün
            FMS_connect_ico.ToolTipText = "FMS-Verbindung verbunden"
            FMS_warten_ico.ToolTipText = "FMS-Warteschleife leer"
        Else
            FMS_connect_ico.Image = My.Resources.Funkgerät_rot
            FMS_warten_ico.Image = My.Resources.FMS_Warten_rot
            If Not XML_Verarbeitung.XML_lesen("FMS32", True) Then
                FMS_connect_ico.ToolTipText = "FMS-Verbindung deaktiviert"
            Else
                FMS_connect_ico.ToolTipText = "FMS-Verbindung fehlgeschlagen oder getrennt" & vbNewLine & "Einstellungen überprüfen und erneut probieren"
            End If
            FMS_warten_ico.ToolTipText = "FMS-Warteschleife deaktiviert"
        End If
    End Sub
    ''' <summary>
    ''' Runs on fms_thread and loops as long as the client reports a connection. It reads one
    ''' telegram line at a time and passes it to the UI thread.
    ''' </summary>
    Private Sub Listen()
        Try
            If client_FMS.Connected Then
                While client_FMS.Connected
                    Try
                        Dim line As String = streamr.ReadLine

                        ' Invoke runs FMS_Auswerten on the UI thread and waits for it, so
                        ' telegrams are handled one at a time in arrival order. Exceptions thrown
                        ' inside FMS_Auswerten come back through Invoke and are caught below.
                        Invoke(New DAddItem(AddressOf FMS_Auswerten), line)

                    Catch ex As Exception
                        ' Any read or processing error, unless the thread is being aborted, starts
                        ' a full reconnect from this background thread. The reconnect replaces
                        ' client_FMS and the streams that the loop reads next.
                        If fms_thread.ThreadState <> Threading.ThreadState.AbortRequested Then
                            FMS_Connect()
                        End If
                    End Try


                End While
            End If
        Catch ex As Exception
        End Try

    End Sub
    Public Function KennungFunkruf(kennung As String) As String
        Dim Funkruf = ""
        Dim abfrage As New OleDbCommand("select Funkruf from Funkruf where FMSkennung = ?", con)
        abfrage.Parameters.AddWithValue("@FMSkennung", kennung)
        Try
            con.Close()
            con.Open()
            reader = abfrage.ExecuteReader
            While reader.Read
                ' If several rows have the same identifier, the last row read wins.
                Funkruf = reader("Funkruf").ToString
            End While
            reader.Close()
            con.Close()
        Catch
            ' On a database error the empty string is returned, and FMS_Auswerten then changes no
            ' vehicle.
            Return Funkruf
        End Try
        Return Funkruf
    End Function
    Private Sub FMS_Auswerten(s As String)
        ' The line is split at tabs. Field 0 is the telegram type, 1 the identifier, 6 the time as
        ' a whole number and 8 the status. A line with fewer than nine fields, or a non-numeric
        ' time, throws back to Listen through Invoke.
        Dim split() As String = s.Split(CType(vbTab, Char))
        If split(0) = "FMSTlg" Then
            Dim kennung As String = split(1)
            Dim zeit As Integer = CInt(split(6))
            Dim status As String = split(8)
            ' The string status is compared with the number 0 after a numeric conversion, so "0"
            ' matches. Only this status changes a vehicle. A known identifier with status "0"
            ' leads to statusändern with its call name and time.
            If status = 0 Then
                Dim FZ As String = ""
                FZ = KennungFunkruf(kennung)
                If FZ <> "" Then
                    Fahrzeuge.statusändern(FZ, zeit, True, True)
                End If
            End If
        End If
        ' Every received line is appended to the log, including lines that are not FMSTlg
        ' telegrams.
        Dim LogDatei As String = "c:\FMS32_LOG.txt"
        ' c:\ is not writable without administrator rights, and Mono has no drive c: at all; the
        ' exception would reach Listen, which reconnects and loses the next telegram.
        Try
            Using sw As StreamWriter = File.AppendText(LogDatei)
                sw.WriteLine(s)
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
        End Try

    End Sub
    Private Delegate Sub setFahrzeugeCallback(Fahrzeuge As String)

    ''' <summary>
    ''' When called from another thread, it invokes itself on the UI thread. After Invoke returns,
    ''' InvokeRequired is still True on the calling thread, so the sends below run once, on the UI
    ''' thread only.
    ''' </summary>
    Private Sub progressChange(ByVal Fahrzeuge As String)
        If InvokeRequired Then
            Dim d As New setFahrzeugeCallback(AddressOf progressChange)
            Invoke(d, Fahrzeuge)
        End If
        If Not InvokeRequired Then
            ' The vehicle name is sent after the "Fahrzeug$" prefix. The other messages name lists
            ' to reload.
            DB_Update_Senden("Fahrzeug$" & Fahrzeuge)
            DB_Update_Senden("einsatzlisteladen")
            DB_Update_Senden("funkprotokoll")
            DB_Update_Senden("Lagekarte")
            ' The full Global name is needed because the parameter Fahrzeuge hides the type of the
            ' same name inside this method. Patient and Sanitätswachdienst updates are sent only
            ' when that flag is True.
            If Global.Einsatzstellenverwaltung.Fahrzeuge.patienten_aktualisieren = True Then
                DB_Update_Senden("patientenladen")
                DB_Update_Senden("Sanitätswachdienst")
            End If
        End If
    End Sub

    Private Sub StärkeVorschauTSMI_Click(sender As Object, e As EventArgs) Handles StärkeVorschauTSMI.Click
        Stärke_Druck(True)
    End Sub

    ''' <summary>
    ''' Adds up the crew strings of all vehicles of the current operation, read as "a / b / c". For
    ''' example, "1 / 8 / 9" and "0 / 3 / 3" give 1, 11 and 12. This first query runs outside the
    ''' Try, so a crew value without three numeric parts throws to the caller.
    ''' </summary>
    Public Sub Stärke_Druck(vorschau As Boolean)
        Dim Einsatzkräfte As Integer = 0
        Dim Helfer As Integer = 0
        Dim Anzahl As Integer = 0
        con.Close()
        con.Open()
        cmd.CommandText = "SELECT Besatzung FROM " & Einsatz_aktuell & "_Fahrzeuge where Besatzung <> ''"
        reader = cmd.ExecuteReader
        While reader.Read
            If Not IsDBNull(reader("Besatzung").ToString) Then
                Dim Text_Array() As String = Split(reader("Besatzung").ToString, " / ")
                Einsatzkräfte = Einsatzkräfte + CInt(Text_Array(0).Trim)
                Helfer = Helfer + CInt(Text_Array(1).Trim)
                Anzahl = Anzahl + CInt(Text_Array(2).Trim)

            End If

        End While
        con.Close()
        reader.Close()

        Try
            Dim table As New DataTable
            Dim adapt As OleDbDataAdapter
            Dim bindsource As New BindingSource()
            con.Open()
            ' Uses the same filter as the sum, ordered by BOS and then Funkruf. The grid is bound
            ' before Stärkedrucken is created, because the grid is passed in with the three
            ' totals.
            adapt = New OleDbDataAdapter("SELECT Funkruf, Typ, Besatzung, BOS FROM " & Einsatz_aktuell & "_Fahrzeuge where Besatzung <> '' order by BOS, Funkruf", con)
            adapt.Fill(table)
            bindsource.DataSource = table
            Stärke_DGV.DataSource = bindsource
            con.Close()

            Dim druck As New Stärkedrucken(Stärke_DGV, vorschau, Einsatzkräfte, Helfer, Anzahl)
            druck.Print()

        Catch ex As Exception
            ' debug decides whether the raw exception text is shown. update_ausführen sets it for
            ' members with beta updates.
            If debug Then
                MsgBox(ex.Message)
            Else
                MsgBox("Fehler beim Erstellen der Seite")
            End If

        End Try
    End Sub

    Private Sub DruckenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem1.Click
        Stärke_Druck(False)
    End Sub

    ''' <summary>
    ''' Copies the eight print-filter settings into the menu checks, which Meldungen_Drucken passes
    ''' to Meldungen_aussortieren.
    ''' </summary>
    Public Sub FuPro_Druckeinstellungen()

        Drucken_FuPro_StatusToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("Statusdruck", True)
        Drucken_FuPro_StärkeToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("Stärkedruck", True)
        Drucken_FuPro_StandortToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("Standortdruck", True)
        Drucken_FuPro_ASÜ_ToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("atemschutzdruck", True)
        Drucken_FuPro_EinsatzinfoToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("einsatzdruck", True)
        Drucken_FuPro_InfoToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("infodruck", True)
        DruckenFuProHundeToolStripMenuItemToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("Hundedruck", True)
        DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.Checked = XML_Verarbeitung.XML_lesen("Taucherdruck", True)

    End Sub
    ''' <summary>
    ''' Builds a WHERE clause that ORs one Typ condition for each True flag. For stärke and status
    ''' it builds ", Typ ='Stärke' , Typ = 'Status' , Typ ='Meldung' ". The leading comma is trimmed
    ''' and the others become " or ", giving " Where  Typ ='Stärke'  or  Typ = 'Status'  or  Typ
    ''' ='Meldung' ".
    ''' </summary>
    Public Function Meldungen_aussortieren(stärke As Boolean, status As Boolean, standort As Boolean, Atemschutzüberwachung As Boolean,
                                           Einsatzmeldung As Boolean, Hunde As Boolean, Taucher As Boolean, info As Boolean, Alarmierung As Boolean) As String
        Dim Parameter As String = Nothing
        If stärke Then
            Parameter = Parameter + ", Typ ='Stärke' "
        End If
        If standort Then
            Parameter = Parameter + ", Typ ='Standort' "
        End If
        If status Then
            Parameter = Parameter + ", Typ = 'Status' "
        End If
        If Atemschutzüberwachung Then
            Parameter = Parameter + ", Typ ='Atemschutzüberwachung' "
        End If
        If Einsatzmeldung Then
            Parameter = Parameter + ", Typ ='Einsatzmeldung' "
        End If
        If Hunde Then
            Parameter = Parameter + ", Typ ='Hunde' "
        End If
        If Taucher Then
            Parameter = Parameter + ", Typ ='Taucher' "
        End If
        If info Then
            Parameter = Parameter + ", Typ ='Info' "
        End If
        If Alarmierung Then
            Parameter = Parameter + ", Typ ='Alarmierung' "
        End If

        ' 'Meldung' is always added, so the clause is never empty, even when every flag is False.
        Parameter = Parameter + ", Typ ='Meldung' "

        ' Trim removes only the leading comma, because the string ends with a space.
        Parameter = Parameter.Trim(",")
        Parameter = Parameter.Replace(",", " or ")
        Parameter = " Where " & Parameter


        Return Parameter
    End Function

    Private Sub DruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem.Click
        ' "%" is the value that Meldungen_Drucken treats as "no vehicle filter".
        Dim Drucken As New Meldungdrucken("%")
        Drucken.Print()
    End Sub

    Private Sub MeldungenVorschauTSMI_Click(sender As Object, e As EventArgs) Handles MeldungenVorschauTSMI.Click
        Dim Drucken As New Meldungdrucken("%")
        Drucken.Preview()

    End Sub

    ''' <summary>
    ''' Loads the messages of the current operation into funkprotokoll_DGV and then prints or
    ''' previews them. Alarmierung is always included.
    ''' </summary>
    Public Sub Meldungen_Drucken(Vorschau As Boolean, Fahrzeug As String)
        Dim bindsource As New BindingSource()
        Dim table As New DataTable
        Dim adapt As OleDbDataAdapter
        Dim dataset As New DataSet
        Dim par As String = Meldungen_aussortieren(Drucken_FuPro_StärkeToolStripMenuItem.Checked, Drucken_FuPro_StatusToolStripMenuItem.Checked, Drucken_FuPro_StandortToolStripMenuItem.Checked, Drucken_FuPro_ASÜ_ToolStripMenuItem.Checked, Drucken_FuPro_EinsatzinfoToolStripMenuItem.Checked, DruckenFuProHundeToolStripMenuItemToolStripMenuItem.Checked, DruckenFuProTaucherToolStripMenuItemToolStripMenuItem.Checked, Drucken_FuPro_InfoToolStripMenuItem.Checked, True)
        If Fahrzeug <> "%" Then
            ' A single vehicle replaces the type filter completely, so every message type sent by
            ' or to that vehicle is selected.
            par = " Where Von = ? or An = ?"
        End If
        ' Rows are sorted by order_zeit where it is set, or else by zeit, then by zeit. A message
        ' at 10:05 with order_zeit 10:00 sorts before one at 10:02, and its edited column is 1.
        adapt = New OleDbDataAdapter("SELECT Von, An, Meldung, Zeit, Disponent, ENR,created,edit,del,IIf(IsNull([order_zeit]),[zeit],[order_zeit]) as Order_datum ,IIf(IsNull([order_zeit]),0,1) as edited FROM " & Einsatz_aktuell & par & " ORDER BY IIf(IsNull([order_zeit]),[zeit],[order_zeit]),zeit", con)
        If Fahrzeug <> "%" Then
            ' The positional parameters fill Von first and then An, both with the same vehicle.
            adapt.SelectCommand.Parameters.AddWithValue("@Von", Fahrzeug)
            adapt.SelectCommand.Parameters.AddWithValue("@An", Fahrzeug)
        End If
        adapt.Fill(table)
        bindsource.DataSource = table
        funkprotokoll_DGV.DataSource = bindsource
        Dim Drucken As New Meldungdrucken(Fahrzeug)
        If Vorschau Then Drucken.Preview() Else Drucken.Print()
    End Sub

    Private Sub AlleLagemeldungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleLagemeldungenToolStripMenuItem.Click
        Dim gruppen As New Lagemeldung_Drucken
        gruppen.Typ = Lagemeldung_Drucken.Typ_enum.einsatz
        gruppen.Drucken()
    End Sub

    ''' <summary>
    ''' Builds the Untereinsätze submenu again from the _Einsatz table each time. Clearing it first
    ''' keeps entries from doubling. Each item's Tag holds the ENR that LagemeldungDrucken reads.
    ''' </summary>
    Private Sub MeldungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MeldungenToolStripMenuItem.Click
        UntereinsätzeToolStripMenuItem.DropDownItems.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        reader = cmd.ExecuteReader
        While reader.Read
            Dim button As New ToolStripMenuItem
            With button
                .Text = reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ": " & reader("Alarmstichwort").ToString
                .Tag = reader("ENR").ToString
            End With
            AddHandler button.Click, AddressOf LagemeldungDrucken
            UntereinsätzeToolStripMenuItem.DropDownItems.Add(button)
        End While
        reader.Close()
        con.Close()
    End Sub

    Public Sub LagemeldungDrucken(sender As Object, e As EventArgs)
        ' The sender must be a ToolStripMenuItem, or DirectCast throws.
        Dim button = DirectCast(sender, ToolStripMenuItem)
        Dim gruppen As New Lagemeldung_Drucken
        gruppen.Typ = Lagemeldung_Drucken.Typ_enum.untereinsatz
        gruppen.ID = button.Tag.ToString
        gruppen.Drucken()
    End Sub

    ''' <summary>
    ''' Runs verein and then, with the updater DLL present and internet available, update_ausführen,
    ''' whether or not a key ID is set. Without the DLL, DLL_Download_Updater calls this method
    ''' again with silent False after a successful download.
    ''' </summary>
    Public Sub Updatesuchen(Optional silent As Boolean = False)
        verein()
        If File.Exists(Application.StartupPath & "\updateSystemDotNet.Controller.dll") Then
            If Netzwerk.internet(True) Then
                If get_key(key.ID) <> "0" Then
                    Using client As New Net.WebClient
                        Dim erg As String = client.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Versionsabfrage", "http://www.software-anbieter.example/abfrage.php?id=") & get_key(key.ID) & "&version=" & Application.ProductVersion.ToString)
                    End Using
                End If
                update_ausführen(silent)
            End If
        Else
            DLL_Download_Updater()

        End If
    End Sub

    ''' <summary>
    ''' Sets up the update source for the process architecture and throws for any architecture other
    ''' than x86 or x64. restartApplication and autoCloseHostApplication let the updater close and
    ''' restart this application.
    ''' </summary>
    Public Sub update_ausführen(silent As Boolean)
        Dim updateController As New updateSystemDotNet.updateController()
        If GetArchitecture.GetAssemblyArchitecture = "x86" Then
            updateController.updateUrl = XML_Verarbeitung.XML_lesen_Standard("URL_Update_x86", "http://update.software-anbieter.example/V1/x86/update-data")
            updateController.projectId = "<UPDATE_PROJECT_ID_X86>" 'x86
            updateController.publicKey = "<UPDATE_PUBLIC_KEY_X86>" 'x86
        ElseIf GetArchitecture.GetAssemblyArchitecture = "x64" Then
            updateController.updateUrl = XML_Verarbeitung.XML_lesen_Standard("URL_Update_x64", "http://update.software-anbieter.example/V1/x64/update-data")
            updateController.projectId = "<UPDATE_PROJECT_ID_X64>" 'x64
            updateController.publicKey = "<UPDATE_PUBLIC_KEY_X64>" 'x64
        Else
            Throw New KeyNotFoundException("Architektur nicht unterstützt")
        End If

        ' Demo builds look only for alpha releases, full builds only for final releases.
        If Demo Then
            updateController.releaseFilter.checkForAlpha = True
            updateController.releaseFilter.checkForBeta = False
            updateController.releaseFilter.checkForFinal = False
        Else
            updateController.releaseFilter.checkForAlpha = False
            updateController.releaseFilter.checkForBeta = False
            updateController.releaseFilter.checkForFinal = True
        End If

        ' This runs after the Demo choice and overrides it: members with beta updates switched on
        ' get every release channel and also get debug messages.
        If gültige_Mitgliedschaft And XML_Verarbeitung.XML_lesen("betaupdate", True) Then
            updateController.releaseFilter.checkForAlpha = True
            updateController.releaseFilter.checkForBeta = True
            updateController.releaseFilter.checkForFinal = True
            debug = True
        End If

        updateController.restartApplication = True

        updateController.autoCloseHostApplication = True
        updateController.retrieveHostVersion = True

        ' In silent mode the dialog appears only when checkForUpdates finds an update. Otherwise
        ' the interactive update starts at once.
        If silent Then

            If updateController.checkForUpdates() Then
                updateController.updateInteractive()
            End If
        Else
            updateController.updateInteractive()
        End If
    End Sub
    Public Sub suche_news()
        Dim Webclient As New Net.WebClient
        Webclient.Proxy = Nothing
        ' Proxy Nothing sends the request without a proxy. The first 16 characters of each text
        ' are read as a date, and Substring throws if a text is shorter than that. Both texts are
        ' downloaded before the membership check.
        Dim newswann As String = Webclient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Newsabfrage", "http://software-anbieter.example/Daten/News.txt")).Substring(0, 16)
        Dim E_Objektnachfolger As String = News.dekodieren(Webclient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Betaabfrage", "http://software-anbieter.example/Daten/beta.txt"))).Substring(0, 16)
        Webclient.Dispose()

        ' The empty Then branch sends non-members, and members without beta updates, straight to
        ' the general news.
        If Not gültige_Mitgliedschaft Or Not XML_Verarbeitung.XML_lesen("betaupdate", True) Then
        Else
            Dim oldnews As Date = XML_Verarbeitung.XML_lesen("bnewsof", False)
            Dim neuenews As Date = CDate(E_Objektnachfolger)
            If neuenews > oldnews Then
                ' The dialog opens only if no News form exists yet. The date is saved before the
                ' dialog opens, so each news date is shown once. Return skips the general news for
                ' this call.
                If Not News.Created Then
                    XML_Verarbeitung.XML_Speichern("bnewsof", neuenews.ToString)
                    News.ShowDialog(Me)
                    Return
                End If
            End If
        End If

        Dim oldnewss As Date = XML_Verarbeitung.XML_lesen("NewsOf", False)
        Dim neuenewss As Date
        ' If TryParse fails, neuenewss stays at Date.MinValue and is never newer, so no news is
        ' shown.
        Date.TryParse(newswann, neuenewss)

        If neuenewss > oldnewss Then

            If Not News.Created Then
                XML_Verarbeitung.XML_Speichern("NewsOf", neuenewss.ToString)
                News.ShowDialog(Me)

            End If
        End If
    End Sub


    ''' <summary>
    ''' On the breathing-protection emergency text, it switches to that tab if it is open, or else
    ''' opens it through ASÜ_TSMI. ContainsKey checks Name while the loop compares Text, and
    ''' set_fenster keeps the two equal.
    ''' </summary>
    Private Sub Infofeld_Click(sender As Object, e As EventArgs) Handles Infofeld.Click
        Infofeld.Tag = "False"
        If Infofeld.Text = "! Atemschutznotfall !" Then
            If Hauptform.TabPages.ContainsKey("Atemschutzüberwachung") Then
                For i = 0 To Hauptform.TabPages.Count - 1
                    If Hauptform.TabPages.Item(i).Text = "Atemschutzüberwachung" Then
                        Hauptform.SelectedIndex = i
                    End If
                Next
                Return
            End If
            ASÜ_TSMI.PerformClick()

        End If
    End Sub
    ''' <summary>
    ''' Acts only while internet use is disabled. It saves the new setting and then calls
    ''' Netzwerk.internet.
    ''' </summary>
    Private Sub Internet_Aktivieren_Click(sender As Object, e As EventArgs) Handles Internet_Aktivieren.Click
        If XML_Verarbeitung.XML_lesen("internet", True) = False Then
            Dim Info As DialogResult
            Info = MessageBox.Show("Internetverbindung deaktiviert" & vbNewLine & "Wollen Sie die Internetverbindung aktivieren?", "Internetverbindung aktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Info = Windows.Forms.DialogResult.Yes Then
                XML_Verarbeitung.XML_Speichern("internet", "True")
                Netzwerk.internet(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disabling is saved in the settings and shown through set_internetstatus(False).
    ''' </summary>
    Private Sub Internet_Deaktivieren_Click(sender As Object, e As EventArgs) Handles Internet_Deaktivieren.Click
        If XML_Verarbeitung.XML_lesen("internet", True) Then
            Dim Info As DialogResult
            Info = MessageBox.Show("Wollen Sie die Internetverbindung dauerhaft deaktivieren?", "Internetverbindung deaktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Info = Windows.Forms.DialogResult.Yes Then
                XML_Verarbeitung.XML_Speichern("internet", "False")
                set_internetstatus(False)

            End If
        End If
    End Sub

    Private Sub Internet_StatusPrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Internet_StatusPrüfenToolStripMenuItem.Click
        If Not XML_Verarbeitung.XML_lesen("internet", True) Then
            MessageBox.Show("Internetverbindung deaktiviert")
        Else
            If Netzwerk.internet(False) Then
                MessageBox.Show("Internetverbindung aktiv und funktionsfähig")
            Else
                MessageBox.Show("Internetverbindung aktiv und NICHT funktionsfähig")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking the icon connects when disconnected and disconnects otherwise.
    ''' </summary>
    Private Sub FMS_connect_ico_Click(sender As Object, e As EventArgs) Handles FMS_connect_ico.Click
        If client_FMS.Connected = False Then
            FMS_Connect()
        Else
            fms_disconnect()
            set_FMS(False)
        End If
    End Sub

    Private Sub FMS_Sound_ico_Click(sender As Object, e As EventArgs) Handles FMS_Sound_ico.Click
        ' Static keeps the value between clicks. It starts False, so the first click shows the
        ' "an" image.
        Static FMS_Sound As Boolean = False
        If FMS_Sound = True Then
            FMS_Sound_ico.Image = My.Resources.FMS_Sounds_aus
            FMS_Sound_ico.ToolTipText = "Wiedergabe FMS Statussounds (0 & 5) deaktiviert" & vbNewLine & " Durch Klick aktivieren"
            FMS_Sound = False
        ElseIf FMS_Sound = False Then
            FMS_Sound_ico.Image = My.Resources.FMS_Sounds_an
            FMS_Sound_ico.ToolTipText = "Wiedergabe FMS Statussounds (0 & 5) aktiviert" & vbNewLine & " Durch Klick deaktivieren"
            FMS_Sound = True
        End If
    End Sub

    Private Sub HinweisAngemeldet_Click(sender As Object, e As EventArgs) Handles HinweisAngemeldet.Click
        If HinweisAngemeldet.Text = "Produktkey kostenlos anfordern" Then
            ' The page opens only when the hint shows this exact text and a connection is
            ' available.
            If Netzwerk.internet(True) Then
                Process.Start("https://software-anbieter.example/software/lizenz-erwerben/")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads only those of the three map DLLs that are missing, after the user agrees. Or
    ''' evaluates all three File.Exists calls.
    ''' </summary>
    Public Sub DLL_Download_Lagekarte()
        If Netzwerk.internet(True) Then
            If File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") = False Or File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") = False Or File.Exists(Application.StartupPath & "\GeoUtility.dll") = False Then
                If MessageBox.Show("DLL nicht gefunden, möchten Sie diese herunterladen?", "DLL nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then


                    If File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") = False Then
                        Download.bo(Download.files_vorgabe.net_forms)
                    End If
                    If File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") = False Then
                        Download.bo(Download.files_vorgabe.net_core)
                    End If
                    If File.Exists(Application.StartupPath & "\GeoUtility.dll") = False Then
                        Download.bo(Download.files_vorgabe.geoutility)
                    End If

                    ' The repeated menu click checks the files again in MenuStrip_FensterClicked.
                    ' If one is still missing, this method runs again and asks once more.
                    Lagekarte_TSMI.PerformClick()

                End If
            Else

                With New Info_Dialog("benötigte DLL nicht vorhanden", Color.Red)
                    .Show()
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only GeoUtility.dll is needed here. After a successful download the green dialog asks the
    ''' user to repeat the action, because the action is not run again here.
    ''' </summary>
    Public Sub DLL_Download_Geo_Code()
        If Netzwerk.internet(True) Then
            If File.Exists(Application.StartupPath & "\GeoUtility.dll") = False Then
                If MessageBox.Show("DLL nicht gefunden, möchten Sie diese herunterladen?", "DLL nicht gefunden", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    If Download.bo(Download.files_vorgabe.geoutility) Then
                        With New Info_Dialog("Aktion kann nun ausgeführt werden", Color.Green)
                            .Show()
                        End With
                    End If
                End If
            Else
                With New Info_Dialog("benötigte DLL nicht vorhanden", Color.Red)
                    .Show()
                End With
            End If
        End If
    End Sub
End Class
