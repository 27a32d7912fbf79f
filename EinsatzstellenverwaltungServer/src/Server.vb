Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Text
''' <summary>
''' Runs a chat server and a settings hand-over in one form. A TcpListener on port 8000 accepts
''' clients whose first line is their nickname, and each client then gets its own thread that shows,
''' logs and relays every further line to all connected clients. A second socket on port 11000
''' answers one request per connection, reading or setting the shared database path, password and
''' current Einsatz. On each Timer_IP tick the form sends the computer name through the UDP chatter,
''' and the tick clears the shared settings once the user list has stayed empty for six ticks. The
''' connections list is locked on itself, log writes are locked on log_sperre, and the shutdown flag
''' set in beenden tells the client threads, the sync loop and FormClosing that the server is
''' stopping.
''' </summary>
Public Class Server
    ''' <summary>
    ''' Holds the request text that ServerSync is building up, and it is reset for each accepted
    ''' socket.
    ''' </summary>
    Public Shared data As String = Nothing
    ''' <summary>
    ''' IP() appends each IPv4 address it finds here, each one followed by a semicolon, and never
    ''' clears the earlier content.
    ''' </summary>
    Dim IPs As String = ""
    Private WithEvents chatter As New UDPChatter(12345)
    Dim tcpServer As TcpListener
    ''' <summary>
    ''' Holds only the most recently accepted TcpClient, so beenden closes this one; every other
    ''' client's streams are closed through connections.
    ''' </summary>
    Dim client As New TcpClient
    ''' <summary>
    ''' Listens on all IPv4 interfaces. ServerSync reuses this address with port 11000.
    ''' </summary>
    Dim serverEndpoint As New IPEndPoint(IPAddress.Any, 8000)
    Dim connections As New List(Of Connection)
    ''' <summary>
    ''' Set only in beenden. Client threads, the ServerSync loop and FormClosing read it to tell a
    ''' shutdown apart from a client leaving.
    ''' </summary>
    Dim shutdown As Boolean = False
    ''' <summary>
    ''' DB_Path, DB_PW and Einsatz use the empty string to mean "not set". The set_ requests fill
    ''' them, the get_ requests read them, and the timer clears them.
    ''' </summary>
    Dim DB_Path As String = ""
    Dim DB_PW As String = ""
    Dim Einsatz As String = ""
    ''' <summary>
    ''' Counts timer ticks in a row with an empty user list.
    ''' </summary>
    Dim count_leer As Integer = 0
    Dim serversettings_xml As XDocument
    ''' <summary>
    ''' LOG reads, appends and rewrites the whole file, so concurrent callers must not interleave or
    ''' an entry would be lost.
    ''' </summary>
    Dim log_sperre As New Object

    ''' <summary>
    ''' A value type: the copy handed to a client thread shares the same stream objects, and
    ''' List.Remove finds the entry by comparing all fields.
    ''' </summary>
    Private Structure Connection
        Dim stream As NetworkStream
        Dim streamw As StreamWriter
        Dim streamr As StreamReader
        Dim nick As String
    End Structure

    ''' <summary>
    ''' Both listener threads start before the tray icon and IP list are set up. Each thread is a
    ''' field and can be started only once.
    ''' </summary>
    Private Sub Server_Load(sender As Object, e As EventArgs) Handles Me.Load

        VersionLabel.Text = "Sie verwenden Version " & My.Application.Info.Version.ToString

        mainthread.Start() 'Server wird gestartet
        conthread.Start()
        With Tray_icon
            .Icon = Me.Icon
            .Visible = True
            .Text = "Einsatzstellenverwaltung Server"
            .ShowBalloonTip(1, "Info", "Der Server wurde gestartet", ToolTipIcon.Info)
        End With
        IP()
        Timer_IP.Start()
    End Sub

    ''' <summary>
    ''' Runs on its own thread for each client and loops until the stream ends or a read fails.
    ''' Every line is shown, logged and sent to all clients, the sender included.
    ''' </summary>
    Private Sub ListenToConnection(con As Connection)

        While (True)
            Try 'Falls alles geht

                ' Blocks until a whole line arrives. It returns Nothing once the client has closed
                ' its side.
                Dim tmp As String = con.streamr.ReadLine

                ' Once shutdown is set, any line still read is replaced by EXIT and then handled
                ' like a normal message.
                If shutdown Then tmp = "EXIT"


                ' In VB, comparing a String to Nothing with = also matches an empty string, so a
                ' blank line is treated like a closed stream and the user is removed.
                If tmp = Nothing Then

                    Me.Invoke(Sub()
                                  Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " verlässt den Server.")

                              End Sub)
                    LOG(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " verlässt den Server.")
                    Me.Invoke(Sub()
                                  user_LV.Items.RemoveByKey(con.nick)
                              End Sub)

                    Me.Invoke(Sub()
                                  farbe()
                              End Sub)

                    ' The accept thread adds entries and other client threads remove them at the
                    ' same time, so every change goes through this lock.
                    SyncLock connections
                        connections.Remove(con)
                    End SyncLock
                    ' Called after the removal so that the list it broadcasts no longer contains
                    ' the leaving user.
                    Userlist()
                    Exit While
                End If


                Me.Invoke(Sub()
                              Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & ": " & tmp) 'ÜBERMITTLUNG von neuem Eintrag entsteht in allen Clients (ohne Serialisierung)
                          End Sub)
                LOG(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & ": " & tmp)

                meldungsenden(tmp)

            Catch
                ' Reached when a read fails, for example after beenden has closed the streams.
                ' During shutdown the thread only leaves the loop; otherwise it does the same
                ' leave handling as a clean close.
                If Not shutdown Then
                    Me.Invoke(Sub()
                                  user_LV.Items.RemoveByKey(con.nick)
                              End Sub)
                    Me.Invoke(Sub()
                                  Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " verlässt den Server.")
                              End Sub)

                    Me.Invoke(Sub()
                                  farbe()
                              End Sub)
                    LOG(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " verlässt den Server.")
                    SyncLock connections
                        connections.Remove(con)
                    End SyncLock
                    Userlist()
                End If
                Exit While
            End Try
        End While
    End Sub
    ''' <summary>
    ''' Builds each nickname followed by §. For nicks A and B it broadcasts "/u A§B§", and with no
    ''' users it sends "/u ".
    ''' </summary>
    Sub Userlist()
        Dim EinzelUser As String = ""

        SyncLock connections
            For Each con In connections
                EinzelUser += con.nick.ToString & "§"
            Next
        End SyncLock
        meldungsenden("/u " & EinzelUser)
    End Sub
    ''' <summary>
    ''' Has two modes. With a nick and tmp "KICK", only the matching client gets KICK and is
    ''' removed, logged and shown. In every other case tmp goes to every connection, and a write
    ''' failure on one connection is ignored so the others still receive it.
    ''' </summary>
    Sub meldungsenden(tmp As String, Optional nick As String = Nothing)

        SyncLock connections
            For Each con As Connection In connections 'hier wird NICHT serialisiert

                ' Uses the VB string comparison, so an empty nick counts as Nothing and leads to a
                ' broadcast instead.
                If nick <> Nothing And tmp = "KICK" Then

                    If con.nick = nick Then
                        Try
                            With con
                                .streamw.WriteLine(tmp)
                                .streamw.Flush()
                            End With
                            connections.Remove(con)
                            ' The list views are changed directly here, so the KICK path depends
                            ' on being called on the UI thread, as the menu handler does.
                            user_LV.Items.RemoveByKey(nick)
                            Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " " & nick & " wurde vom Server entfernt")
                            farbe()
                            LOG(DateTime.Now.ToString("HH:mm:ss") & " " & nick & " wurde vom Server entfernt")
                            ' Runs while this thread still holds the connections lock. Monitor
                            ' locks are re-entrant, so the nested broadcast goes ahead and already
                            ' leaves out the kicked user.
                            Userlist()
                            ' The list was changed inside this For Each, so the loop has to end
                            ' here without moving to the next element.
                            Exit For
                        Catch

                        End Try
                    End If

                Else
                    Try
                        With con
                            .streamw.WriteLine(tmp)
                            .streamw.Flush()
                        End With
                    Catch

                    End Try
                End If

            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Rewrites the whole file on each call, putting the existing text, a newline and the new entry
    ''' together, and returns the entry unchanged. The file is Serverlog.log in the current working
    ''' directory.
    ''' </summary>
    Public Function LOG(Text As String) 'Übermittlung von LOG_TEXT
        Dim vorhandeneeintrage As String = Nothing
        Dim neu As String
        SyncLock log_sperre
            If File.Exists(Environment.CurrentDirectory & "\Serverlog.log") = True Then
                vorhandeneeintrage = File.ReadAllText(Environment.CurrentDirectory & "\Serverlog.log")
                neu = vorhandeneeintrage & vbNewLine & Text
            Else
                neu = Text
            End If

            System.IO.File.WriteAllText(Environment.CurrentDirectory & "\Serverlog.log", neu)
        End SyncLock
        Return Text
    End Function

    ''' <summary>
    ''' Replaces the visible messages with one item per log line and then recolors them, which also
    ''' makes the bold header lines show.
    ''' </summary>
    Private Sub LogfileImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogfileImportierenToolStripMenuItem.Click
        If File.Exists(Environment.CurrentDirectory & "\Serverlog.log") = True Then
            Server_Meldungen_LV.Items.Clear()
            Dim lines As String() = IO.File.ReadAllLines(Environment.CurrentDirectory & "\Serverlog.log")
            For Each line As String In lines
                Server_Meldungen_LV.Items.Add(line)
            Next
            farbe()
        Else
            MsgBox("Serverlog könnte nicht geöffnet werden, da die Datei nicht existiert")
        End If

    End Sub

    Dim mainthread As New Thread(AddressOf ListenToNewConnection)
    Dim conthread As New Thread(AddressOf ServerSync)
    ''' <summary>
    ''' This socket serves the settings hand-over. ServerSync binds it, and beenden closes it.
    ''' </summary>
    Dim listener As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

    ''' <summary>
    ''' Logs a start header, starts the listener and then accepts clients forever. If the port
    ''' cannot be opened, it shows a message and exits the application.
    ''' </summary>
    Private Sub ListenToNewConnection()

        Me.Invoke(Sub()
                      Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " Der Server läuft!")
                  End Sub)
        ' The header begins with a blank line, so each server run starts a visible new section in
        ' the accumulated log.
        LOG(vbNewLine & "#####----Server LOG-FILE---##### " & DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") & vbNewLine)
        LOG(DateTime.Now.ToString("HH:mm:ss") & " Der Server wurde gestartet!")
        tcpServer = New TcpListener(serverEndpoint)

        Try
            tcpServer.Start()
        Catch ex As SocketException
            MessageBox.Show("Fehler beim Starten des Servers" & vbNewLine & "Ein anderes Programm blockiert den Port")
            Application.Exit()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Fehler beim Starten des Servers")
            Application.Exit()
            Exit Sub
        End Try

        Me.Invoke(Sub()
                      farbe()
                  End Sub)

        While (True)
            Try
                ' The nickname is read on this thread, so no other client is accepted until the
                ' new client sends its first line.
                client = tcpServer.AcceptTcpClient()
                Dim con As Connection = Nothing
                con.stream = client.GetStream
                con.streamr = New StreamReader(con.stream)
                con.streamw = New StreamWriter(con.stream)
                con.nick = con.streamr.ReadLine()
                ' A Nothing or empty nick, using the VB string comparison, is not registered and
                ' gets no thread.
                If con.nick <> Nothing Then
                    Dim item As New ListViewItem
                    item.Text = con.nick
                    ' Name is the list key, so RemoveByKey(nick) can find this item later.
                    item.Name = con.nick
                    Me.Invoke(Sub()
                                  user_LV.Items.Add(item)

                              End Sub)

                    SyncLock connections
                        ' Added before the client thread starts, so that the thread's Remove and
                        ' the following Userlist broadcast both see the entry.
                        connections.Add(con)
                    End SyncLock
                    Me.Invoke(Sub()
                                  Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " betritt den Server.")
                              End Sub)
                    Me.Invoke(Sub()
                                  farbe()
                              End Sub)
                    LOG(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " betritt den Server.")

                    Dim clientThread As New Thread(AddressOf ListenToConnection)
                    clientThread.Start(con)
                    Userlist()
                End If
            Catch
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Serves one request per connection: it receives until the "&lt;EOF&gt;" marker appears, picks
    ''' a reply, sends it and closes the socket. A SocketException from Bind, or from Accept after
    ''' beenden closes the listener, ends the thread quietly.
    ''' </summary>
    Private Sub ServerSync()
        Try

            ' New Byte(1024) gives upper bound 1024, which is 1025 bytes.
            Dim buffer As Byte() = New Byte(1024) {}

            Dim localendpoint As New IPEndPoint(serverEndpoint.Address, 11000)

            listener.Bind(localendpoint)
            ' At most 10 pending connections wait in the queue.
            listener.Listen(10)

            While Not shutdown
                Dim client As Socket = listener.Accept()
                Try
                    data = Nothing
                    ' The decoder keeps the bytes of a character that a receive splits until the next one.
                    Dim dekoder As Decoder = Encoding.UTF8.GetDecoder()
                    Dim zeichen As Char() = New Char(1024) {}
                    While True
                        buffer = New Byte(1024) {}
                        Dim bytesrec As Integer = client.Receive(buffer)
                        If bytesrec = 0 Then
                            ' The peer closed before its end marker: its request is incomplete and not carried out.
                            data = ""
                            Exit While
                        End If
                        data += New String(zeichen, 0, dekoder.GetChars(buffer, 0, bytesrec, zeichen, 0))
                        ' The request ends as soon as the marker appears anywhere in the text
                        ' received so far.
                        If data.IndexOf("<EOF>") > -1 Then
                            Exit While
                        End If
                    End While

                    Dim sendback As String = ""

                    data = data.Replace("<EOF>", "") 'damit man nicht sowas erhält: "end<EOF>"
                    ' The first true Case wins. The get_ requests must match exactly, and the set_
                    ' requests only need the prefix.
                    Select Case True
                        Case data = "get_Data"

                            ' Reports which values are missing. When both are set, sendback stays
                            ' "" and an empty reply is sent.
                            If DB_Path = "" And DB_PW = "" Then
                                sendback = "set_database/password"
                            ElseIf DB_Path = "" And DB_PW <> "" Then
                                sendback = "set_database"
                            ElseIf DB_Path <> "" And DB_PW = "" Then
                                sendback = "set_password"
                            End If

                        Case data = "get_Database"
                            'Clients den Datenbankspfad geben

                            If DB_Path = "" Then
                                sendback = "set_database"

                            Else
                                sendback = DB_Path
                                Me.Invoke(Sub()
                                              Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " sende Datenbankpfad: " & DB_Path)
                                          End Sub)
                            End If


                        Case data = "get_Password"
                            'Clients das Datenbankpasswort geben

                            If DB_PW = "" Then
                                sendback = "set_password"

                            Else
                                sendback = DB_PW
                                Me.Invoke(Sub()
                                              Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " sende Datenbankpasswort (verschlüsselt)")
                                          End Sub)
                            End If


                        Case data = "get_Einsatz" 'Clients den aktuellen Einsatz geben

                            sendback = Einsatz
                            Me.Invoke(Sub()
                                          Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " sende Einsatz: " & Einsatz)
                                      End Sub)



                        ' "set_Database$C:\x" sets DB_Path to "C:\x". Without the "$" nothing is
                        ' stripped, so the whole text, "set_Database" included, becomes the path.
                        Case data.StartsWith("set_Database")


                            DB_Path = data.Replace("set_Database$", "")
                            sendback = "OK"
                            Me.Invoke(Sub()
                                          Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " Datenbankpfad festgelegt: " & DB_Path)
                                      End Sub)

                        Case data.StartsWith("set_Password")


                            DB_PW = data.Replace("set_Password$", "")
                            sendback = "OK"
                            Me.Invoke(Sub()
                                          Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " Datenbankpasswort festgelegt")
                                      End Sub)
                        Case data.StartsWith("set_Einsatz")


                            ' "set_Einsatz$Brand" sets Einsatz to "Brand" and replies "OK". A
                            ' request that matches no Case leaves sendback empty.
                            Einsatz = data.Replace("set_Einsatz$", "")

                            sendback = "OK"
                            Me.Invoke(Sub()
                                          Server_Meldungen_LV.Items.Add(DateTime.Now.ToString("HH:mm:ss") & " Einsatz festgelegt: " & Einsatz)
                                      End Sub)
                    End Select




                    ' The reply carries no end marker, so the end of the reply is marked only by
                    ' the shutdown and close that follow.
                    Dim message As Byte() = Encoding.UTF8.GetBytes(sendback)
                    client.Send(message)
                    client.Shutdown(SocketShutdown.Both)
                    client.Close()
                Catch ex As SocketException
                    ' A station that resets its connection ends only its own request, not the hand-over.
                    client.Close()
                End Try
            End While
        Catch ex As SocketException
        End Try

    End Sub

    ''' <summary>
    ''' The empty-list counter resets as soon as one user is listed. After six empty ticks in a row
    ''' the three settings are cleared, and this repeats on every further empty tick.
    ''' </summary>
    Private Sub Timer_IP_Tick(sender As Object, e As EventArgs) Handles Timer_IP.Tick
        chatter.SendStr(My.Computer.Name)
        If user_LV.Items.Count = 0 Then
            count_leer += 1
        Else
            count_leer = 0
        End If
        If user_LV.Items.Count = 0 And count_leer >= 6 Then
            DB_Path = ""
            DB_PW = ""
            Einsatz = ""

        End If

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' When minimized, the form leaves the taskbar and stays reachable only through the tray icon.
    ''' </summary>
    Private Sub Server_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()


            Tray_icon.Visible = True

            ShowInTaskbar = False
            With Tray_icon

                .BalloonTipIcon = ToolTipIcon.Info
                .BalloonTipTitle = "Info"
                .BalloonTipText = "Der Server wurde ins Tray minimiert"
                .ShowBalloonTip(500)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Brings the window back and hides the tray icon again. The menu item below does the same.
    ''' </summary>
    Private Sub Tray_icon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Tray_icon.MouseDoubleClick


        Me.Show()
        WindowState = FormWindowState.Normal
        Tray_icon.Visible = False


        ShowInTaskbar = True
    End Sub

    Private Sub WiederherstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WiederherstellenToolStripMenuItem.Click

        Me.Show()
        WindowState = FormWindowState.Normal
        Tray_icon.Visible = False
        ShowInTaskbar = True
    End Sub

    Sub IP()
        LAN_IP_LB.Items.Clear()
        LAN_IP_LB.Items.Add("\\" & My.Computer.Name & "\")
        Dim interfaces As IEnumerable(Of NetworkInterface) = NetworkInterface.GetAllNetworkInterfaces 'jedes netinterface ansprechen
        For Each netInterface As NetworkInterface In interfaces
            Dim physical As UnicastIPAddressInformationCollection = netInterface.GetIPProperties.UnicastAddresses
            For Each addressInfo As UnicastIPAddressInformation In physical
                Dim addr As IPAddress = addressInfo.Address
                If addr.AddressFamily = AddressFamily.InterNetwork And Not addr.ToString = "127.0.0.1" Then
                    IPs = IPs & addr.ToString & ";"
                    LAN_IP_LB.Items.Add(addr.ToString)

                End If
            Next
        Next

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        beenden()
    End Sub
    Private Sub Server_close_BTN_Click(sender As Object, e As EventArgs) Handles Server_close_BTN.Click
        beenden()
    End Sub
    ''' <summary>
    ''' Every close attempt before shutdown is cancelled and sent through the confirmation in
    ''' beenden. Once that has set shutdown, its own Me.Close passes.
    ''' </summary>
    Private Sub Server_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyClass.FormClosing
        If Not shutdown Then
            e.Cancel = True 'abfrage bricht ab
            beenden()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default. shutdown is set before the streams close, so
    ''' the client threads that fail on their closed streams end without leave handling. Each client
    ''' is sent EXIT before its streams are closed.
    ''' </summary>
    Sub beenden()

        If MessageBox.Show("Möchten Sie den Server wirklich ausschalten ?", "Server beenden ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            shutdown = True

            LOG(DateTime.Now.ToString("HH:mm:ss") & " Server wird beendet.")
            SyncLock connections
                For Each con As Connection In connections
                    Try
                        LOG(DateTime.Now.ToString("HH:mm:ss") & " " & con.nick & " wurde vom Server entfernt. Grund: Server ausgeschaltet")
                        con.streamw.WriteLine("EXIT")
                        con.streamw.Flush()
                    Catch

                    End Try
                    ' Closing the streams ends the blocking ReadLine in that client's thread.
                    con.streamw.Close()
                    con.stream.Close()
                    con.streamr.Close()
                Next
            End SyncLock


            Tray_icon.Visible = False
            client.Close()
            ' Each thread is aborted while it waits in Accept: Mono's runtime fails (aborts the
            ' process) when the abort meets a thread that is throwing after its socket was closed.
            mainthread.Abort()
            tcpServer.Stop()
            conthread.Abort()
            listener.Close()
            Application.Exit()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Uses the first selected user. The context menu is only attached while a user is selected, so
    ''' SelectedItems(0) exists here.
    ''' </summary>
    Private Sub BenutzerEntfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenutzerEntfernenToolStripMenuItem.Click
        meldungsenden("KICK", user_LV.SelectedItems(0).Text.ToString)
    End Sub
    Private Sub user_LV_ControlAdded(sender As Object, e As ControlEventArgs) Handles user_LV.ControlAdded, user_LV.ControlRemoved

        Userlist()
    End Sub

    Private Sub User_LB_MouseUp(sender As Object, e As MouseEventArgs) Handles user_LV.MouseUp

        If user_LV.SelectedItems.Count > 0 Then
            user_LV.ContextMenuStrip = USER_CMS
        Else
            user_LV.ContextMenuStrip = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Colors each message by the first marker text it contains, so the same phrases used in the
    ''' log and list entries decide the color. It then alternates the user colors by position and
    ''' scrolls to the last message.
    ''' </summary>
    Sub farbe()

        For Each item As ListViewItem In Server_Meldungen_LV.Items
            If item.Text.Contains("betritt den Server") Then
                item.ForeColor = Color.Green
            ElseIf item.Text.Contains("verlässt den Server") Then
                item.ForeColor = Color.Orange
            ElseIf item.Text.Contains("wurde vom Server entfernt") Then
                item.ForeColor = Color.Red
            ElseIf item.Text.Contains("Der Server läuft!") Or item.Text.Contains("Der Server wurde gestartet!") Then
                item.ForeColor = Color.Blue
            ElseIf item.Text.Contains("#####----Server LOG-FILE---#####") Then
                item.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            End If
        Next

        Dim i = 0
        For Each item As ListViewItem In user_LV.Items
            If i Mod 2 = 1 Then
                item.ForeColor = Color.Blue
            Else
                item.ForeColor = Color.Green
            End If
            i += 1
        Next
        ' With items at index 0 to n-1, Count - 1 is the newest message.
        Server_Meldungen_LV.EnsureVisible(Server_Meldungen_LV.Items.Count - 1)
    End Sub
    ''' <summary>
    ''' Clears every selection as soon as it is made, so the message list cannot stay selected.
    ''' </summary>
    Private Sub Server_Meldungen_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Server_Meldungen_LV.SelectedIndexChanged


        If Server_Meldungen_LV.SelectedItems.Count > 0 Then

            For index As Integer = 0 To Server_Meldungen_LV.Items.Count - 1
                If Server_Meldungen_LV.Items(index).Selected Then
                    Server_Meldungen_LV.Items(index).Selected = False
                    Server_Meldungen_LV.Items(index).Focused = False
                End If
            Next

        Else

        End If

    End Sub


    Private Sub VersionLabel_Click(sender As Object, e As EventArgs) Handles VersionLabel.Click
        Changelog.Show()
    End Sub

    Private Sub ChangelogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangelogToolStripMenuItem.Click
        Changelog.Show()
    End Sub

    ''' <summary>
    ''' Copies only when exactly one address is selected.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        If LAN_IP_LB.SelectedItems.Count = 1 Then
            Clipboard.SetText(LAN_IP_LB.SelectedItem.ToString)
        End If
    End Sub
End Class
