' Sends HTTP POST and GET requests through HttpWebRequest and returns each reply as a small holder
' of status code, status text and body text. Each Uri-based send method adds TLS 1.2 to the
' process-wide protocols, builds and sends the request, reads the whole response stream as one
' string and wraps it. Replies with an error status arrive as a WebException and are passed to
' ErrorResponse, so callers receive 4xx and 5xx answers as ordinary results. The String overloads
' only parse the URL and delegate to the Uri overloads.
Imports System.Collections.Generic
Imports System.Net
Imports System.IO

Public Class WebHelper
    Public Class WebResponse
        Public Property StatusCode As Integer
        Public Property Status As String
        Public Property Body As String

        Public Sub New(StatusCode As Integer, Status As String, Body As String)
            Me.StatusCode = StatusCode
            Me.Status = Status
            Me.Body = Body
        End Sub

        Public Sub New()
            ' Assigning Nothing to the Integer property stores 0, so a result built with this
            ' constructor reads as status code 0 with Nothing for both strings.
            StatusCode = Nothing
            Status = Nothing
            Body = Nothing
        End Sub
    End Class

    Public Class Web
        Public Function SendPost(url As System.Uri, body As Byte(), contentType As String, Optional header As Dictionary(Of String, String) = Nothing, Optional timeout As Integer = 5000, Optional agent As String = "") As WebHelper.WebResponse
            ' A failure with no HTTP answer ends in the empty Catch and returns Nothing. A 4xx or 5xx
            ' status, which GetResponse raises as a WebException, is returned with its status and body.
            Try
                ' Or keeps every protocol already enabled and adds TLS 1.2. The setting belongs to
                ' ServicePointManager, so it applies to the whole process, not only this request.
                ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12

                Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)

                ' ContentLength must equal the number of bytes written below. A Nothing body fails
                ' here, before any request is sent.
                request.ContentLength = body.Length
                request.ContentType = contentType
                request.Method = "POST"
                request.Timeout = timeout
                request.UserAgent = agent
                If header IsNot Nothing Then
                    For Each kv In header
                        ' Restricted headers such as Content-Type or User-Agent make Headers.Add
                        ' throw. They must be set through the request properties above.
                        request.Headers.Add(kv.Key, kv.Value)
                    Next
                End If

                Dim returnMessage As String
                Dim response As HttpWebResponse
                Using stream As Stream = request.GetRequestStream
                    stream.Write(body, 0, body.Length)
                    stream.Close()
                    ' The request stream is closed before GetResponse, so the full body has been
                    ' sent. A 4xx or 5xx reply makes this call throw the WebException handled
                    ' below.
                    response = DirectCast(request.GetResponse(), HttpWebResponse)

                    Using Rstream As Stream = response.GetResponseStream()
                        Using sr As StreamReader = New StreamReader(Rstream)
                            returnMessage = sr.ReadToEnd()
                        End Using
                    End Using
                End Using

                ' The HttpStatusCode enum becomes its number here. For example,
                ' HttpStatusCode.NotFound is stored as 404.
                Return New WebHelper.WebResponse(response.StatusCode, response.StatusDescription, returnMessage)
            Catch ex As WebException When ex.Response IsNot Nothing
                Return ErrorResponse(ex)
            Catch ex As Exception
            End Try

        End Function

        Public Function SendPost(url As String, body As Byte(), contentType As String, Optional header As Dictionary(Of String, String) = Nothing, Optional timeout As Integer = 5000, Optional agent As String = "") As WebHelper.WebResponse
            ' A malformed string makes New Uri throw outside any Try. That exception reaches the
            ' caller instead of turning into Nothing.
            Return Me.SendPost(New System.Uri(url), body, contentType, header, timeout, agent)
        End Function

        ''' <summary>
        ''' SendGet takes no timeout or agent, so the request keeps the WebRequest default timeout
        ''' of 100 seconds and sends no User-Agent.
        ''' </summary>
        Public Function SendGet(url As System.Uri, Optional body As Byte() = Nothing, Optional contentType As String = Nothing, Optional header As Dictionary(Of String, String) = Nothing) As WebHelper.WebResponse
            Try
                ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12

                ' Only http and https URIs give a response that can be cast to HttpWebResponse.
                ' With any other scheme the cast throws, the general Catch ends the call, and the
                ' result is Nothing.
                Dim request As WebRequest = WebRequest.Create(url)
                ' A GET carries no body: GetRequestStream refuses it, and a Content-Length without it
                ' leaves the server waiting. The GET goes out without the body.
                body = Nothing
                If body IsNot Nothing Then request.ContentLength = body.Length
                request.ContentType = contentType
                request.Method = "GET"

                If header IsNot Nothing Then
                    For Each kv In header
                        request.Headers.Add(kv.Key, kv.Value)
                    Next
                End If
                Dim responseBody As String
                Dim response As HttpWebResponse
                If body IsNot Nothing Then
                    Using stream As Stream = request.GetRequestStream
                        stream.Write(body, 0, body.Length)
                        stream.Close()
                        response = DirectCast(request.GetResponse(), HttpWebResponse)
                        Using Rstream As Stream = response.GetResponseStream()
                            Using sr As StreamReader = New StreamReader(Rstream)
                                responseBody = sr.ReadToEnd()
                            End Using
                        End Using
                    End Using
                Else
                    ' StreamReader decodes the body as UTF-8, or by a byte-order mark if one is
                    ' present. It does not read the charset from the Content-Type header.
                    response = DirectCast(request.GetResponse(), HttpWebResponse)
                    Using Rstream As Stream = response.GetResponseStream()
                        Using sr As StreamReader = New StreamReader(Rstream)
                            responseBody = sr.ReadToEnd()
                        End Using
                    End Using
                End If
                Return New WebHelper.WebResponse(response.StatusCode, response.StatusDescription, responseBody)
            Catch ex As WebException When ex.Response IsNot Nothing
                Return ErrorResponse(ex)
            Catch ex As Exception
            End Try


        End Function
        Public Function SendGet(url As String, Optional body As Byte() = Nothing, Optional contentType As String = Nothing, Optional header As Dictionary(Of String, String) = Nothing) As WebHelper.WebResponse
            Return Me.SendGet(New System.Uri(url), body, contentType, header)
        End Function

        Private Function ErrorResponse(ex As WebException) As WebHelper.WebResponse
            Dim errResponse As HttpWebResponse = TryCast(ex.Response, HttpWebResponse)
            ' A WebException can carry a response that is not an HttpWebResponse. That case
            ' returns Nothing, just like a failure with no reply.
            If errResponse Is Nothing Then Return Nothing
            Dim errorBody As String = Nothing
            ' If reading the error body fails, the code still returns the status code and text,
            ' with Body left as Nothing.
            Try
                Using sr As StreamReader = New StreamReader(errResponse.GetResponseStream())
                    errorBody = sr.ReadToEnd()
                End Using
            Catch
            End Try
            Dim result As New WebHelper.WebResponse(errResponse.StatusCode, errResponse.StatusDescription, errorBody)
            ' Close releases the error response's connection only after the status values have
            ' been copied into result.
            errResponse.Close()
            Return result
        End Function

    End Class

End Class
