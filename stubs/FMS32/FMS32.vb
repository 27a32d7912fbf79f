' Stand-in for the FMS32 radio-status decoder, which the client connects to over TCP (settings
' FMS32, ip, Port; Funkruf.FMS_Connect). A plain TCP server on 127.0.0.1; each status telegram
' typed on its standard input,
'     <Kennung> <Status> [<Richtung>]      e.g. "61234567 3"
' (Richtung 0 = vehicle to station, the default; 1 = station to vehicle), goes to every connected
' client as one tab-separated line, the form that the client's FMS_Auswerten reads:
'     FMSTlg  Kennung  Datum  Uhrzeit  BOS  Land  Status  Baustufe  Richtung
' (fields 0 to 8: the client takes the FMS code from field 1 and the status from field 6, and only
' a telegram with field 8 = 0 changes a vehicle's status).
' Start: FMS32.exe <Port>. Ends when its input ends.

Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions

Namespace FMS32

    Public Module Programm
        Private ReadOnly Verbunden As New List(Of StreamWriter)

        Public Function Main(args As String()) As Integer
            Dim Port As Integer
            If args.Length < 1 OrElse Not Integer.TryParse(args(0), Port) Then
                Console.Error.WriteLine("Aufruf: FMS32.exe <Port>")
                Return 2
            End If
            Dim Server As New TcpListener(IPAddress.Loopback, Port)
            Server.Start()
            Console.WriteLine("FMS32 bereit auf 127.0.0.1:" & Port & "; Eingabe: <Kennung> <Status> [<Richtung>]")
            Dim Annehmen As New Threading.Thread(Sub() Annehmen_(Server)) With {.IsBackground = True}
            Annehmen.Start()

            Dim Zeile As String = Console.ReadLine()
            While Zeile IsNot Nothing
                Dim m As Match = Regex.Match(Zeile, "^\s*(\S+)\s+([0-9])\s*([01])?\s*$")
                If m.Success Then
                    Senden(Telegramm(m.Groups(1).Value, m.Groups(2).Value, If(m.Groups(3).Success, m.Groups(3).Value, "0")))
                ElseIf Zeile.Trim() <> "" Then
                    Console.WriteLine("Eingabe nicht verstanden: <Kennung> <Status 0-9> [<Richtung 0|1>]")
                End If
                Zeile = Console.ReadLine()
            End While
            Server.Stop()
            Return 0
        End Function

        Private Sub Annehmen_(Server As TcpListener)
            Try
                Do
                    Dim c As TcpClient = Server.AcceptTcpClient()
                    SyncLock Verbunden
                        Verbunden.Add(New StreamWriter(c.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbCrLf})
                    End SyncLock
                    Console.WriteLine("verbunden: " & c.Client.RemoteEndPoint.ToString())
                Loop
            Catch ex As SocketException
                ' Server stopped.
            End Try
        End Sub

        Private Function Telegramm(Kennung As String, Status As String, Richtung As String) As String
            Dim Jetzt As Date = Date.Now
            Return String.Join(vbTab, "FMSTlg", Kennung, Jetzt.ToString("dd.MM.yyyy"), Jetzt.ToString("HH:mm:ss"),
                               Kennung.Substring(0, 1), If(Kennung.Length > 1, Kennung.Substring(1, 1), ""), Status, "0", Richtung)
        End Function

        ''' <summary>To every connected client; a client that has gone is dropped.</summary>
        Private Sub Senden(Telegramm As String)
            SyncLock Verbunden
                For Each w In Verbunden.ToList()
                    Try
                        w.WriteLine(Telegramm)
                    Catch ex As IOException
                        Verbunden.Remove(w)
                    End Try
                Next
                Console.WriteLine("gesendet an " & Verbunden.Count & ": " & Telegramm.Replace(vbTab, " | "))
            End SyncLock
        End Sub
    End Module
End Namespace
