' Receives UDP datagrams on one port on a background thread and raises GotMessage with the text
' decoded as UTF-16 and the sender's endpoint. BackgroundListener keeps one BeginReceive pending
' at a time and waits on the AutoResetEvent until ReadCallback or Stop sets it. Once Stop has set
' its flag, the loop ends and the socket is closed.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class UDPChatter
    Private _Port As Integer
  Private ars As New AutoResetEvent(False)
  Private stoplisten As Boolean


  Public Sub New(port As Integer)
    _Port = port
  End Sub

  Public Sub [Stop]()
    stoplisten = True
    ars.Set()
  End Sub

  Public Sub Listen()
    stoplisten = False
    Dim thr As New Thread(New ThreadStart(AddressOf Me.BackgroundListener))
    thr.Start()
  End Sub

  Private Sub ReadCallback(ar As IAsyncResult)
    Dim u As UdpClient = CType(ar.AsyncState, UdpClient)

    Dim e As New IPEndPoint(IPAddress.Any, _Port)
    Try
      Dim receiveBytes As [Byte]() = u.EndReceive(ar, e)
      If receiveBytes.Length > 0 AndAlso GotMessageEvent IsNot Nothing Then
        Dim receiveString As String = Encoding.Unicode.GetString(receiveBytes)
        For Each d As [Delegate] In GotMessageEvent.GetInvocationList()
          If TypeOf d.Target Is Control Then
            ' Handlers owned by a Control run through Invoke on that control's thread; the others
            ' run directly on the callback thread.
            DirectCast(d.Target, Control).Invoke(d, receiveString, e)
          Else
            DirectCast(d, GotMessageEventHandler).Invoke(receiveString, e)
          End If


        Next
      End If
    Catch
    Finally
      ' Signalling in Finally lets the listener loop go on even when EndReceive or a handler
      ' throws.
      ars.Set()
    End Try
  End Sub

  Private Sub BackgroundListener()
    Dim e As New IPEndPoint(IPAddress.Any, _Port)
    Dim u As New UdpClient
    u.EnableBroadcast = True
    u.ExclusiveAddressUse = False
    u.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
    u.Client.Bind(e)
    Do
      ars.Reset()
      u.BeginReceive(New AsyncCallback(AddressOf Me.ReadCallback), u)
      ars.WaitOne()
    Loop Until stoplisten
    u.Close()
  End Sub

  Public Event GotMessage(m As String, remoteip As System.Net.IPEndPoint)

End Class
