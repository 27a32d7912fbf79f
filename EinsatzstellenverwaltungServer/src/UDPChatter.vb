' Broadcasts text over UDP to one fixed port, sending each string from a new thread so the caller
' never waits; Stop sets a flag and wakes whatever waits on the auto-reset event.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text

Public Class UDPChatter


    Dim _Port As Integer

    Public Delegate Sub GotMessageEventHandler(ByVal m As String, ByVal remoteip As IPEndPoint)
    Public Event GotMessage As GotMessageEventHandler

    Dim ars As New AutoResetEvent(False)
    Dim stoplisten As Boolean


    Public Sub New(ByVal port As Integer)
        _Port = port
    End Sub


    Public Sub [Stop]()
        ' The flag is set before signaling so a waiter woken by ars already sees it.
        stoplisten = True
        ars.Set()
    End Sub


    Public Sub SendStr(ByVal s As String)
        Dim t As New Thread(AddressOf BackgroundSend)
        t.Start(s)
    End Sub


    Private Sub BackgroundSend(ByVal o As Object)
        Dim s As String = CType(o, String)
        Dim ept As New IPEndPoint(IPAddress.Broadcast, _Port)
        Dim loudspeaker As New UdpClient
        Try
        loudspeaker.ExclusiveAddressUse = False
        loudspeaker.EnableBroadcast = True
        loudspeaker.DontFragment = True
        ' Address reuse must be set before Bind so this socket can share the port with another
        ' socket on this machine.
        loudspeaker.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        loudspeaker.Client.Bind(New IPEndPoint(IPAddress.Any, _Port))
        ' Encoding.Unicode is UTF-16, so "AB" becomes 4 bytes and receivers must decode it the
        ' same way.
        Dim qb() As Byte = Encoding.Unicode.GetBytes(s)
        loudspeaker.Send(qb, qb.Length, ept)
        Catch ex As SocketException
        Finally
        loudspeaker.Close()
        End Try
    End Sub

End Class
