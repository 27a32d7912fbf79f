Imports System.Net.Sockets
Imports System.Threading

''' <summary>SRV: the relay server's window starts and relays each line to every station (TCP 8000).</summary>
Public Class ServerTests

    <Fact>
    Public Sub Server_startet_und_verteilt_eine_Zeile_an_alle_Stationen()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Einsatzstellenverwaltung Server.exe")
        Dim server = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .WorkingDirectory = Path.GetTempPath()})
        Try
            Dim a = Verbinden("Station_A"), b = Verbinden("Station_B")
            Dim ra As New StreamReader(a.GetStream()), rb As New StreamReader(b.GetStream())
            Dim wa As New StreamWriter(a.GetStream()) With {.AutoFlush = True}
            ' B is on the server once its user list names it.
            Do : Loop Until rb.ReadLine().Contains("Station_B")
            wa.WriteLine("Lagekarte")
            Assert.Equal("Lagekarte", NächsteZeileAußerListe(ra))
            Assert.Equal("Lagekarte", NächsteZeileAußerListe(rb))
        Finally
            server.Kill()
        End Try
    End Sub

    ''' <summary>Connects as a station (first line = its name), retrying while the server starts.</summary>
    Private Shared Function Verbinden(name As String) As TcpClient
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
