Imports System.Net.Sockets
Imports System.Threading
Imports EinsatzstellenverwaltungServer
Imports ServerProgramm = EinsatzstellenverwaltungServer.My.MyProject

''' <summary>SRV: the relay server program – its window, the relay to every station (TCP 8000), its log.</summary>
Public Class ServerTests
    Inherits Umgebung

    ''' <summary>SRV-01, SRV-04, SRV-06: the server program relays each line to every station and logs it.</summary>
    <Fact>
    Public Sub Server_startet_und_verteilt_eine_Zeile_an_alle_Stationen()
        Dim server = Server_starten()
        Try
            Dim a = Station_verbinden("Station_A"), b = Station_verbinden("Station_B")
            Dim ra As New StreamReader(a.GetStream()), rb As New StreamReader(b.GetStream())
            Dim wa As New StreamWriter(a.GetStream()) With {.AutoFlush = True}
            ' B is on the server once its user list names it.
            Do : Loop Until rb.ReadLine().Contains("Station_B")
            wa.WriteLine("Lagekarte")
            Assert.Equal("Lagekarte", NächsteZeileAußerListe(ra))
            Assert.Equal("Lagekarte", NächsteZeileAußerListe(rb))
            Dim Log = File.ReadAllText(Path.Combine(server.StartInfo.WorkingDirectory, "Serverlog.log"))
            Assert.Contains("Der Server wurde gestartet!", Log)
            Assert.Contains("Station_B betritt den Server.", Log)
            Assert.Contains("Station_A: Lagekarte", Log)
        Finally
            Server_beenden(server)
        End Try
    End Sub

    ''' <summary>
    ''' SRV-08, SRV-09, SRV-06, SRV-07: the server's window (as its program shows it) goes to the
    ''' tray and back, copies its LAN address, shows the changelog, imports its log; "Server
    ''' ausschalten", confirmed, sends EXIT to the station and frees the relay port.
    ''' </summary>
    <Fact>
    Public Sub Serverfenster_Tray_Kopieren_Changelog_Log_und_Beenden()
        Dim S As Server = Serverfenster_öffnen()
        Try
            Dim Station = Station_verbinden("Station_A")
            Dim Lesen As New StreamReader(Station.GetStream())
            Dim Zeile = Lesen.ReadLineAsync()
            Warten(Function() Zeile.IsCompleted)
            Assert.Equal("/u Station_A§", Zeile.Result)
            Assert.Equal("Station_A", S.user_LV.Items(0).Text)

            ' The tray icon shows from the start; its menu brings the window back and hides it.
            ' (Minimising needs a window manager, which Xvfb lacks.)
            Assert.True(S.Tray_icon.Visible)
            S.WiederherstellenToolStripMenuItem.PerformClick()
            Assert.True(S.Visible)
            Assert.False(S.Tray_icon.Visible)

            Assert.Equal("\\" & My.Computer.Name & "\", S.LAN_IP_LB.Items(0))
            S.LAN_IP_LB.SelectedIndex = S.LAN_IP_LB.Items.Count - 1
            S.KopierenToolStripMenuItem.PerformClick()
            Assert.Equal(S.LAN_IP_LB.SelectedItem.ToString(), Clipboard.GetText())

            Assert.Equal("Sie verwenden Version 1.2.1.1", S.VersionLabel.Text)
            S.ChangelogToolStripMenuItem.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of EinsatzstellenverwaltungServer.Changelog))

            S.LogfileImportierenToolStripMenuItem.PerformClick()
            Dim Zeilen = S.Server_Meldungen_LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
            Assert.Contains(Zeilen, Function(z) z.Contains("Der Server wurde gestartet!"))
            Assert.Contains(Zeilen, Function(z) z.EndsWith("Station_A betritt den Server."))

            Zeile = Lesen.ReadLineAsync()
            S.Server_close_BTN.PerformClick()
            Warten(Function() Zeile.IsCompleted)
            Assert.Equal("EXIT", Zeile.Result)
            Assert.Throws(Of SocketException)(Function() New TcpClient("127.0.0.1", 8000))
            Assert.Contains("Station_A wurde vom Server entfernt. Grund: Server ausgeschaltet", File.ReadAllText(Path.Combine(Environment.CurrentDirectory, "Serverlog.log")))
        Finally
            Serverfenster_schließen(S)
        End Try
    End Sub

    ''' <summary>
    ''' SRV-02: a station that closes its hand-over connection (TCP 11000) in the middle of its request
    ''' leaves that request undone and the server answering the next one.
    ''' </summary>
    <Fact>
    Public Sub Übergabe_antwortet_nach_einer_abgebrochenen_Anfrage()
        Übergabe_nach(Sub()
                          Using Abbruch As New TcpClient("127.0.0.1", 11000)
                              Dim Teil = Text.Encoding.UTF8.GetBytes("set_Database$/srv/Einsätze/Einsatz")
                              Abbruch.GetStream().Write(Teil, 0, Teil.Length)
                          End Using
                      End Sub)
    End Sub

    ''' <summary>SRV-03: a station that resets its hand-over connection mid-request leaves the server answering the next one.</summary>
    <Fact>
    Public Sub Übergabe_antwortet_nach_einer_zurückgesetzten_Verbindung()
        Übergabe_nach(Sub()
                          Dim Abbruch As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                          Abbruch.Connect("127.0.0.1", 11000)
                          Abbruch.Send(Text.Encoding.UTF8.GetBytes("set_Database$/srv/Einsätze/Einsatz"))
                          ' Closed without lingering (and without a shutdown first): the connection is reset.
                          Abbruch.LingerState = New LingerOption(True, 0)
                          Abbruch.Close()
                      End Sub)
    End Sub

    ''' <summary>The server running with one station known, a hand-over request broken off by Abbrechen, then the next one answered.</summary>
    Private Shared Sub Übergabe_nach(Abbrechen As Action)
        Dim server = Server_starten()
        Try
            Station_verbinden("Station_A").Close()
            Abbrechen()
            Dim Übergabe = Tasks.Task.Run(Function() Einsatzstellenverwaltung.Netzwerk.Server_sync("127.0.0.1", Einsatzstellenverwaltung.Netzwerk.Data.get_Data))
            Assert.True(Übergabe.Wait(20000))
            Assert.Equal("set_database/password", Übergabe.Result)
        Finally
            Server_beenden(server)
        End Try
    End Sub

    ''' <summary>The server's window in this process, shown as its program shows it (My.Forms), its log new.</summary>
    Friend Shared Function Serverfenster_öffnen() As Server
        ' The relay port must be free (another run's server may hold it): else the window's own error
        ' path, a message and Application.Exit on its listener thread, deadlocks this process, as
        ' Mono's Application.Exit keeps the list of forms locked while the window asks to be closed.
        Dim Probe As New TcpListener(Net.IPAddress.Any, 8000)
        Probe.Start() : Probe.Stop()
        ' Started elsewhere than its folder, as a client starts it: the log lies in the working folder.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Serverlauf")).FullName
        File.Delete(Path.Combine(Environment.CurrentDirectory, "Serverlog.log"))
        Dim S As Server = ServerProgramm.Forms.Server
        S.Show()
        Return S
    End Function

    ''' <summary>Ends the server's window, if a test left it open, as its button does.</summary>
    Friend Shared Sub Serverfenster_schließen(S As Server)
        If Not S.IsDisposed Then S.Server_close_BTN.PerformClick()
        Environment.CurrentDirectory = Application.StartupPath
    End Sub

    ''' <summary>The relay server program, started as the README says, its log in a folder of its own.</summary>
    Friend Shared Function Server_starten() As Process
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Einsatzstellenverwaltung Server.exe")
        Dim Ordner = Path.Combine(Path.GetTempPath(), "Serverlauf")
        Directory.CreateDirectory(Ordner)
        File.Delete(Path.Combine(Ordner, "Serverlog.log"))
        Return Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .WorkingDirectory = Ordner})
    End Function

    ''' <summary>Ends the server program; its ports are free once it has gone.</summary>
    Friend Shared Sub Server_beenden(server As Process)
        server.Kill()
        server.WaitForExit()
        server.Dispose()
    End Sub

    ''' <summary>Connects as a station (first line = its name), retrying while the server starts.</summary>
    Friend Shared Function Station_verbinden(name As String) As TcpClient
        Dim ende = Date.Now.AddSeconds(60)
        Do
            Try
                Dim c As New TcpClient("127.0.0.1", 8000)
                c.ReceiveTimeout = 20000
                Dim w As New StreamWriter(c.GetStream()) With {.AutoFlush = True}
                w.WriteLine(name)
                Return c
            Catch ex As SocketException When Date.Now < ende
                Thread.Sleep(500)
            End Try
        Loop
    End Function

    ''' <summary>The server sends its user list ("/u …") on each new station; the relayed line follows.</summary>
    Private Shared Function NächsteZeileAußerListe(r As StreamReader) As String
        Dim z As String
        Do
            z = r.ReadLine()
        Loop While z IsNot Nothing AndAlso z.StartsWith("/u ")
        Return z
    End Function
End Class
