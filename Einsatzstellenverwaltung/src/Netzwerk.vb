''' <summary>
''' Provides shared network helpers: it checks whether the configured server or an internet host
''' answers a ping and reports the result to the open main window, tests a TCP port, checks an
''' e-mail address against a pattern, exchanges a request string with a server over TCP port 11000,
''' and encodes text for URLs. The internet function reads its settings through XML_Verarbeitung and
''' passes its outcome to Internetstatus_setzen, which picks the thread the Funkruf status update
''' runs on. Server_sync sends the name of a Data member as text, so renaming a member changes what
''' goes over the wire. No state is kept between calls, and each method opens and closes its own
''' ping or socket.
''' </summary>
Public Class Netzwerk

    Public Enum Data
        set_Database
        set_Password
        set_Einsatz
        get_Data
        get_Database
        get_Einsatz
        get_Password
    End Enum

    ''' <summary>
    ''' Returns True when the server (only with Nur_ESTV) or the internet host answers a ping. It
    ''' returns False at once, without pinging or updating the status, when the "internet" setting
    ''' is off.
    ''' </summary>
    Public Shared Function internet(Nur_ESTV As Boolean) As Boolean
        If CBool(XML_Verarbeitung.XML_lesen("internet", True)) = False Then

            Return False

        End If

        Dim einsatzstellenverwaltung As Boolean = False
        Dim google As Boolean = False

        Dim ping As New System.Net.NetworkInformation.Ping
        Dim Server As String = XML_Verarbeitung.XML_lesen_Standard("Server_Host", "leitstelle-server.example")
        If Nur_ESTV = True Then
            Try
                ' A failed ping is tried once more before the server counts as unreachable.
                If ping.Send(Server).Status = Net.NetworkInformation.IPStatus.Success = True Then
                    einsatzstellenverwaltung = True
                Else
                    If ping.Send(Server).Status = Net.NetworkInformation.IPStatus.Success = True Then
                        einsatzstellenverwaltung = True
                    Else
                        einsatzstellenverwaltung = False
                    End If
                End If
            Catch ex As InvalidOperationException
                einsatzstellenverwaltung = False
            End Try
        End If

        ' And binds tighter than Or, so this reads (Nur_ESTV And server failed) Or Not Nur_ESTV.
        ' The internet host is pinged only as a fallback, or always when Nur_ESTV is False; in
        ' that case einsatzstellenverwaltung stays False and the result equals the internet ping.
        If Nur_ESTV And einsatzstellenverwaltung = False Or Nur_ESTV = False Then
            Try
                If ping.Send(XML_Verarbeitung.XML_lesen_Standard("Internet_Host", "google.de")).Status = Net.NetworkInformation.IPStatus.Success = True Then
                    google = True
                Else
                    google = False
                End If
            Catch ex As InvalidOperationException
                google = False
            End Try
        End If

        If google = False Then
        ElseIf einsatzstellenverwaltung = False And google = True And Nur_ESTV = True Then
            MsgBox("Server von " & Server & " nicht erreichbar." & vbNewLine & "Bitte versuchen Sie es später noch einmal")
            Return False
        End If


        If einsatzstellenverwaltung = True Or google = True Then
            Internetstatus_setzen(True)
            Return True
        ElseIf einsatzstellenverwaltung = False And google = False Then
            Internetstatus_setzen(False)
            Return False
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' On a pool thread (the alarm poll) the default instance would be a new, hidden main window made
    ''' on that thread, which also leaves Mono's WinForms unable to finish the UI thread's next web
    ''' request: there the status goes to the open main window, on its own thread.
    ''' </summary>
    Private Shared Sub Internetstatus_setzen(connected As Boolean)
        If Threading.Thread.CurrentThread.IsThreadPoolThread Then
            For Each Hauptfenster In Application.OpenForms.OfType(Of Funkruf)().ToList()
                ' BeginInvoke queues the update on each open Funkruf window's own thread and does
                ' not wait for it to run.
                Hauptfenster.BeginInvoke(New Action(Of Boolean)(AddressOf Hauptfenster.set_internetstatus), connected)
            Next
        Else
            Funkruf.set_internetstatus(connected)
        End If
    End Sub

    Public Shared Function Server_Tester(ByVal serverIP As String, ByVal port As Integer) As Boolean

        Dim Client As New System.Net.Sockets.TcpClient
        Client.ReceiveTimeout = 5
        Try
            ' Success means only that a TCP connection was accepted; any exception, such as a
            ' refused connection, yields False.
            Client.Connect(serverIP, port)
            Client.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Shared Function EmailAddressCheck(ByVal emailAddress As String) As Boolean

        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            EmailAddressCheck = False
        End If

    End Function
    Public Shared Function Server_sync(ip As String, Data As Netzwerk.Data, Optional Parameter As String = "") As String

        Dim bytes(1024) As Byte

        ' Parse accepts only a literal IP address, not a host name. Parse and connection errors
        ' are not caught here and reach the caller.
        Dim ipA As System.Net.IPAddress = System.Net.IPAddress.Parse(ip)
        Dim ipE As New System.Net.IPEndPoint(ipA, 11000)
        Dim sender As New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, _
            System.Net.Sockets.ProtocolType.Tcp)
        sender.Connect(ipE)

        ' Example: get_Einsatz with Parameter "5" sends "get_Einsatz5<EOF>", with the member name
        ' and the parameter joined directly.
        Dim msg As Byte() = System.Text.Encoding.UTF8.GetBytes(Data.ToString & Parameter & "<EOF>")
        Dim bytesSent As Integer = sender.Send(msg)
        ' The server closes the connection after its reply: read until Receive gives 0, then decode.
        Dim Antwort As New System.IO.MemoryStream
        Dim bytesRec As Integer = sender.Receive(bytes)
        While bytesRec > 0
            Antwort.Write(bytes, 0, bytesRec)
            bytesRec = sender.Receive(bytes)
        End While

        sender.Shutdown(System.Net.Sockets.SocketShutdown.Both)
        sender.Close()
        Return System.Text.Encoding.UTF8.GetString(Antwort.ToArray())

    End Function

    Public Shared Function URLEncode(ByVal EncodeStr As String) As String
        Dim i As Integer
        URLEncode = EncodeStr
        ' % and + are moved to placeholders first because the escapes inserted for codes below 37
        ' contain %, and encoding % afterwards would encode them a second time.
        URLEncode = Replace(URLEncode, "%", Chr(1))
        URLEncode = Replace(URLEncode, "+", Chr(2))

        ' Letters and digits stay as they are, and codes 1 and 2 turn the placeholders back into
        ' %25 and %2B. Example: "a b%" becomes "a b"+Chr(1), then "a b%25" at i=1, then "a+b%25"
        ' at i=32.
        For i = 0 To 255
            Select Case i
                Case 37 'Dont convert the %
                Case 43 'Dont convert +
                Case 48 To 57
                Case 65 To 90
                Case 97 To 122
                Case Else
                    If i = 1 Then
                        URLEncode = Replace(URLEncode, Chr(i), "%25")
                    ElseIf i = 2 Then
                        URLEncode = Replace(URLEncode, Chr(i), "%2B")
                    ElseIf i = 32 Then
                        URLEncode = Replace(URLEncode, Chr(i), "+")
                    ElseIf i >= 3 And i <= 15 Then
                        URLEncode = Replace(URLEncode, Chr(i), "%0" & Hex(i))
                    Else
                        URLEncode = Replace(URLEncode, Chr(i), "%" & Hex(i))
                    End If
            End Select

        Next

    End Function

End Class
