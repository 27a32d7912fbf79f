Imports Einsatzstellenverwaltung
Imports Programm = Einsatzstellenverwaltung.My.MyProject

''' <summary>
''' The client's user modes against the relay server: discovery, hand-over at the start, the relay
''' connection, every relay line, the switch at runtime and the server's KICK.
''' </summary>
Public Class ServerModusTests
    Inherits Umgebung

    ''' <summary>
    ''' SRV-10, SRV-11, SRV-12 (SRV-02, SRV-03 from the client): the Start dialog as client refuses
    ''' Weiter without an address and lists the server announced on the LAN; the station then hands
    ''' the server its multi-user database and the incident, opens that database and is on the relay.
    ''' </summary>
    <Fact>
    Public Sub Client_findet_den_Server_und_übernimmt_Datenbank_und_Einsatz()
        Dim server = ServerTests.Server_starten()
        ' The shared database (this station's own as well) in a folder with a German name.
        Dim Geteilt = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Einsätze")).FullName, "Einsatzstellenverwaltung.mdb")
        File.Copy(Datenbankdatei, Geteilt, True)
        Try
            XML_Verarbeitung.XML_Speichern("Pfadeb", Geteilt)
            XML_Verarbeitung.XML_Speichern("Pfadmb", Geteilt)
            Dim Gefunden As String = Nothing, Gelb As Boolean
            Starten(Sub(s As Start)
                        s.AnwendungsformCB.Text = "Anwender ( Client )"
                        s.BTN_Weiter.PerformClick()
                        Gelb = s.IPAdressetxt.BackColor = Color.Yellow
                        Warten(Function() s.IPAdressetxt.Items.Count > 0, 15)
                        Gefunden = s.IPAdressetxt.Text
                        ' The server is this machine: the station reaches it on 127.0.0.1.
                        s.IPAdressetxt.Text = "127.0.0.1"
                    End Sub)
            Assert.True(Gelb)
            Assert.StartsWith(My.Computer.Name & " (", Gefunden)
            Assert.Empty(Ausnahmen)
            Dim H As Funkruf = Programm.Forms.Funkruf
            Assert.Equal("127.0.0.1", H.DB_IP)
            Assert.Contains("Anwendungsform: Anwender", H.Nutzermodus_icon.ToolTipText)
            Assert.Contains("Data Source=" & Geteilt & ";", Funkruf.con_text)
            Assert.Equal(Geteilt, Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Database))
            Assert.Equal("AB-EL", XML_Verarbeitung.XML_DECode(Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Password)))
            Assert.Equal("1", Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Einsatz))
            Dim Station As New Station("Station_B (Funker)")
            Assert.Equal("/u " & Funkruf.Dispo_Name & " (Leiter)§Station_B (Funker)§", Station.Zeile())
        Finally
            Programm.Forms.Funkruf.db_disconnect()
            ServerTests.Server_beenden(server)
        End Try
    End Sub

    ''' <summary>
    ''' SRV-11, SRV-12 in server mode (SRV-01 started by a client): the Start dialog's "Server"
    ''' starts the server program beside the client, hands it the database and connects to it.
    ''' </summary>
    <Fact>
    Public Sub Servermodus_startet_den_Server_und_verbindet()
        XML_Verarbeitung.XML_Speichern("Pfadmb", Datenbankdatei)
        Try
            Starten(Sub(s As Start) s.AnwendungsformCB.Text = "Server")
            Assert.Empty(Ausnahmen)
            Dim H As Funkruf = Programm.Forms.Funkruf
            Assert.Contains("Anwendungsform: Server", H.Nutzermodus_icon.ToolTipText)
            Assert.Equal(Datenbankdatei, Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Database))
            Assert.Equal("1", Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Einsatz))
            Dim Station As New Station("Station_B (Funker)")
            Assert.Equal("/u " & Funkruf.Dispo_Name & " (Leiter)§Station_B (Funker)§", Station.Zeile())
        Finally
            Programm.Forms.Funkruf.db_disconnect()
            ' The server programs that the client started (Mono names their processes after itself, so the client
            ' starts one more in set_benutzermodus), found by their command line.
            Dim exe = Path.Combine(Application.StartupPath, "Einsatzstellenverwaltung Server.exe")
            For Each p In Process.GetProcesses().Where(Function(x) File.Exists("/proc/" & x.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & x.Id & "/cmdline").Contains(exe))
                ServerTests.Server_beenden(p)
            Next
            File.Delete(Path.Combine(Environment.CurrentDirectory, "Serverlog.log"))
        End Try
    End Sub

    ''' <summary>
    ''' SRV-15, SRV-13, SRV-14, SRV-04: a single-user station switches to client through its status
    ''' bar (a mistyped address first: it asks twice whether to retry and stays alone). Each line of the
    ''' relay table that it sends reaches the other station (the test) and comes back through the
    ''' server, where it raises its refresh. "EXIT" over the relay and then the Einzelanwender item
    ''' end the client mode; alone, a line is evaluated at once.
    ''' </summary>
    <Fact>
    Public Sub Jede_Relayzeile_erreicht_die_andere_Station_und_frischt_auf()
        Dim server = ServerTests.Server_starten()
        Try
            Starten()
            Dim H As Funkruf = Programm.Forms.Funkruf
            Dim Gehört As New List(Of String)
            AddHandler H.Update_Einsätze, Sub() Gehört.Add("Einsätze")
            AddHandler H.Update_Fahrzeug, Sub(x) Gehört.Add("Fahrzeug " & x)
            AddHandler H.Update_Fahrzeuge, Sub() Gehört.Add("Fahrzeuge")
            AddHandler H.Update_Event_Funkprotokoll, Sub() Gehört.Add("Funkprotokoll")
            AddHandler H.Update_Event_Einsatzkräfte, Sub() Gehört.Add("Einsatzkräfte")
            AddHandler H.Update_Event_Meldungen, Sub() Gehört.Add("Meldungen")
            AddHandler H.Update_Event_Patienten, Sub(x) Gehört.Add("Patienten")
            AddHandler H.Update_Event_Betroffene, Sub(x) Gehört.Add("Betroffene")
            AddHandler H.Update_Event_Atemschutzüberwachung, Sub() Gehört.Add("Atemschutz")
            AddHandler H.Update_Event_Karte, Sub() Gehört.Add("Karte")
            AddHandler H.Update_Event_Verbrauch, Sub(x, y) Gehört.Add("Verbrauch")
            AddHandler H.Update_Event_Hunde, Sub() Gehört.Add("Hunde")
            AddHandler H.Update_Event_Taucher, Sub() Gehört.Add("Taucher")
            AddHandler H.add_sprechwunsch, Sub() Gehört.Add("Sprechwunsch " & String.Join(",", Funkruf.status_5.Select(Function(p) p.Key & "=" & p.Value)))
            AddHandler H.Update_Event_Wecker, Sub() Gehört.Add("Wecker")
            AddHandler H.Update_Event_Telefonbuch, Sub() Gehört.Add("Telefonbuch")
            AddHandler H.Update_Sanitätswachdienst, Sub() Gehört.Add("Sanitätswachdienst")
            AddHandler H.Update_Stoffinfo, Sub() Gehört.Add("Stoffinfo")
            Dim Allein = Sub()
                             Gehört.Clear()
                             H.DB_Update_Senden("Hunde")
                             Assert.Equal({"Hunde"}, Gehört)
                         End Sub

            Dim Station As New Station("Station_B (Funker)")
            Assert.Equal("/u Station_B (Funker)§", Station.Zeile())
            Client_wählen("192.168.0.999")
            Allein()
            XML_Verarbeitung.XML_Speichern("ip-adresse", "127.0.0.1")
            Client_wählen(Nothing)
            Assert.Contains("Anwendungsform: Anwender", H.Nutzermodus_icon.ToolTipText)
            Assert.Equal("/u Station_B (Funker)§" & Funkruf.Dispo_Name & " (Leiter)§", Station.Zeile())
            Dim Liste = {"Station_B (Funker)", Funkruf.Dispo_Name & " (Leiter)"}
            Warten(Function() Liste.SequenceEqual(If(Funkruf.Userliste, New List(Of String))))
            Assert.Equal(Liste, Funkruf.Userliste)

            Dim Tabelle As New Dictionary(Of String, String()) From {
                {"einsatzlisteladen", {"Einsätze"}},
                {"Fahrzeug$HLF 1;RTW 2", {"Fahrzeug HLF 1;RTW 2"}},
                {"fahrzeugübersicht/funkprotokoll", {"Funkprotokoll", "Fahrzeuge", "Einsätze"}},
                {"funkprotokoll", {"Funkprotokoll"}},
                {"einsatzkräfte", {"Einsatzkräfte"}},
                {"meldungenlesen", {"Meldungen"}},
                {"patientenladen", {"Patienten"}},
                {"betroffeneladen", {"Betroffene"}},
                {"atemschutzüberwachung", {"Atemschutz"}},
                {"Lagekarte", {"Karte"}},
                {"Verbrauch", {"Verbrauch"}},
                {"Hunde", {"Hunde"}},
                {"Taucher", {"Taucher"}},
                {"Status5$HLF 1$False$12:34", {"Sprechwunsch HLF 1=12:34"}},
                {"Sprechwunsch_abgearbeitet$HLF 1", {"Sprechwunsch "}},
                {"Wecker", {"Wecker"}},
                {"Telefonbuch", {"Telefonbuch"}},
                {"Sanitätswachdienst", {"Sanitätswachdienst"}},
                {"Stoffinfo", {"Stoffinfo"}}}
            For Each z In Tabelle
                Gehört.Clear()
                H.DB_Update_Senden(z.Key)
                Assert.Equal(z.Key, Station.Zeile())
                Warten(Function() Gehört.Count >= z.Value.Length)
                Assert.Equal(z.Value, Gehört)
            Next
            H.DB_Update_Senden("MANV3")
            Assert.Equal("MANV3", Station.Zeile())
            Warten(Function() H.Infofeld.Text <> "")
            Assert.Equal("M A N V 3", H.Infofeld.Text)
            H.DB_Update_Senden("Wecker_global$7")
            Assert.Equal("Wecker_global$7", Station.Zeile())
            Warten(Function() Application.OpenForms.OfType(Of Wecker_alarm).Any())
            Assert.Single(Application.OpenForms.OfType(Of Wecker_alarm))

            ' "EXIT", as the server sends it when it shuts down, over the relay.
            Station.Senden("EXIT")
            Assert.Equal("EXIT", Station.Zeile())
            Warten(Function() H.Nutzermodus_icon.ToolTipText.Contains("Einzelnutzer"))
            Allein()
            Assert.Equal("/u Station_B (Funker)§", Station.Zeile())
            Client_wählen(Nothing)
            Assert.Equal("/u Station_B (Funker)§" & Funkruf.Dispo_Name & " (Leiter)§", Station.Zeile())
            H.EinzelanwenderToolStripMenuItem.PerformClick()
            Assert.Contains("Einzelnutzer", H.Nutzermodus_icon.ToolTipText)
            Allein()
            Assert.Equal("/u Station_B (Funker)§", Station.Zeile())
            Assert.Empty(Ausnahmen)
        Finally
            Programm.Forms.Funkruf.db_disconnect()
            ServerTests.Server_beenden(server)
        End Try
    End Sub

    ''' <summary>
    ''' SRV-05, SRV-14, SRV-04: the server's window removes the client's user ("Benutzer entfernen" from
    ''' the user list's menu, which a right-click beside any user does not offer); the client gets KICK
    ''' and turns single-user, the other station gets the new user list.
    ''' </summary>
    <Fact>
    Public Sub Server_entfernt_den_Client_der_Einzelanwender_wird()
        Starten()
        Dim H As Funkruf = Programm.Forms.Funkruf
        Dim S = ServerTests.Serverfenster_öffnen()
        Try
            XML_Verarbeitung.XML_Speichern("ip-adresse", "127.0.0.1")
            Client_wählen(Nothing)
            Warten(Function() S.user_LV.Items.Count = 1)
            Assert.Equal(Funkruf.Dispo_Name & " (Leiter)", S.user_LV.Items(0).Text)
            Dim Station As New Station("Station_B (Funker)")
            Assert.Equal("/u " & Funkruf.Dispo_Name & " (Leiter)§Station_B (Funker)§", Station.Zeile())
            Dim Rechtsklick = Sub() Auslösen(S.user_LV, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Rechtsklick()
            Assert.Null(S.user_LV.ContextMenuStrip)
            S.user_LV.Items(0).Selected = True
            Rechtsklick()
            Assert.Same(S.USER_CMS, S.user_LV.ContextMenuStrip)
            S.BenutzerEntfernenToolStripMenuItem.PerformClick()
            Assert.Equal("Station_B (Funker)", S.user_LV.Items.Cast(Of ListViewItem).Single().Text)
            Assert.EndsWith(Funkruf.Dispo_Name & " (Leiter) wurde vom Server entfernt", S.Server_Meldungen_LV.Items.Cast(Of ListViewItem).Last().Text)
            ' The other station learns that the client has gone.
            Assert.Equal("/u Station_B (Funker)§", Station.Zeile())
            Warten(Function() H.Nutzermodus_icon.ToolTipText.Contains("Einzelnutzer"))
            Assert.Contains("Einzelnutzer", H.Nutzermodus_icon.ToolTipText)
            Assert.Empty(Ausnahmen)
        Finally
            Programm.Forms.Funkruf.db_disconnect()
            ServerTests.Serverfenster_schließen(S)
        End Try
    End Sub

    ''' <summary>
    ''' SRV-12: a database path longer than one receive buffer (1025 bytes) is stored by the server
    ''' and handed back to the station whole.
    ''' </summary>
    <Fact>
    Public Sub Übergabe_liefert_einen_langen_Datenbankpfad_ganz()
        Dim server = ServerTests.Server_starten()
        Try
            ServerTests.Station_verbinden("Station_B (Funker)").Close()
            ' Its request has an "Ü" at bytes 1024-1025, across the end of the server's first receive.
            Dim Pfad = "/srv/Leitung/" & String.Join("/", Enumerable.Repeat("Einsätze Übungsgelände", 50)) & "/Einsatzstellenverwaltung.mdb"
            Assert.Equal("OK", Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.set_Database, "$" & Pfad))
            Assert.Equal(Pfad, Netzwerk.Server_sync("127.0.0.1", Netzwerk.Data.get_Database))
        Finally
            ServerTests.Server_beenden(server)
        End Try
    End Sub

    ''' <summary>The status bar's Client item; the address box is answered with Adresse (Nothing: as offered).</summary>
    Private Sub Client_wählen(Adresse As String)
        Antwort = Eingeben(Adresse)
        Programm.Forms.Funkruf.ClientToolStripMenuItem.PerformClick()
        Antwort = Nothing
    End Sub

    ''' <summary>The other station: a plain TCP client on the relay that reads without stopping the windows.</summary>
    Private Class Station
        Private ReadOnly Lesen As StreamReader, Schreiben As StreamWriter

        Public Sub New(Name As String)
            Dim c = ServerTests.Station_verbinden(Name)
            Lesen = New StreamReader(c.GetStream())
            Schreiben = New StreamWriter(c.GetStream()) With {.AutoFlush = True}
        End Sub

        Public Function Zeile() As String
            Dim t = Lesen.ReadLineAsync()
            Warten(Function() t.IsCompleted)
            If Not t.IsCompleted Then Throw New TimeoutException("Die Station hat keine Zeile erhalten.")
            Return t.Result
        End Function

        Public Sub Senden(Zeile As String)
            Schreiben.WriteLine(Zeile)
        End Sub
    End Class
End Class
