' Stand-in for the web services that the client talks to and that can't be had here: the alarm
' services GroupAlarm, Divera 24/7 and PowerAlarm (Alarmdienste.vb), the geocoder (Geocoder.vb),
' the helpdesk API of the support tickets (Helpdesk.vb), the vendor's news, update and download
' files and its licence and membership server (this file). One small HTTP server on 127.0.0.1;
' the client is pointed here by its settings (URL_…, GeocodingURL; README), the map library's
' geocoder by GMAP_GEOCODER_URL.
'
' Start: Webdienste.exe <Port> <API-Schlüssel> [<Helpdesk-Schlüssel>]
' The API key is the one every alarm service checks (GroupAlarm header API-TOKEN, Divera
' accesskey, PowerAlarm apikey); the helpdesk checks its header X-API-KEY against the third
' argument, else against the API key. What is posted is kept in memory while the server runs;
' the data folder Webdienste.Daten beside the exe holds the address table and the served files.
' Each request is written to standard output.

Imports System.Net
Imports System.Text

Namespace Webdienste

    ''' <summary>A request as the handlers read it: path and query decoded, body as text.</summary>
    Public Class Anfrage
        Public Methode As String
        Public Pfad As String
        Public ReadOnly Parameter As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Kopf As Specialized.NameValueCollection
        Public Inhalt As String = ""

        ''' <summary>The query value, "" when it is missing.</summary>
        Public Function Wert(Name As String) As String
            Dim w As String = Nothing
            Return If(Parameter.TryGetValue(Name, w), w, "")
        End Function

        ''' <summary>The body as a JSON object; Nothing when it is empty or not an object.</summary>
        Public Function Json() As JObject
            Try
                Return TryCast(JToken.Parse(Inhalt), JObject)
            Catch ex As Newtonsoft.Json.JsonException
                Return Nothing
            End Try
        End Function
    End Class

    ''' <summary>The answer to a request.</summary>
    Public Class Antwort
        Public Status As Integer = 200
        Public Typ As String
        Public Daten As Byte()

        Public Shared Function Text(Inhalt As String, Optional Status As Integer = 200, Optional Typ As String = "text/plain; charset=utf-8") As Antwort
            Return New Antwort With {.Status = Status, .Typ = Typ, .Daten = Encoding.UTF8.GetBytes(Inhalt)}
        End Function

        ''' <summary>Compact JSON, as the services send it (an empty list is "[]").</summary>
        Public Shared Function Json(Inhalt As JToken, Optional Status As Integer = 200) As Antwort
            Return Text(Inhalt.ToString(Newtonsoft.Json.Formatting.None), Status, "application/json; charset=utf-8")
        End Function

        ''' <summary>A JSON error object {"message": …} with its HTTP status.</summary>
        Public Shared Function Fehler(Status As Integer, Meldung As String) As Antwort
            Return Json(New JObject From {{"message", Meldung}}, Status)
        End Function
    End Class

    Public Module Programm
        Public Schlüssel As String
        Public HelpdeskSchlüssel As String
        Public Datenordner As String
        ''' <summary>One request at a time works on the stored data.</summary>
        Private ReadOnly Sperre As New Object

        Public Function Main(args As String()) As Integer
            Dim Port As Integer
            If args.Length < 2 OrElse Not Integer.TryParse(args(0), Port) Then
                Console.Error.WriteLine("Aufruf: Webdienste.exe <Port> <API-Schlüssel> [<Helpdesk-Schlüssel>]")
                Return 2
            End If
            Schlüssel = args(1)
            HelpdeskSchlüssel = If(args.Length > 2, args(2), args(1))
            Datenordner = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webdienste.Daten")
            Geocoder.Laden(Path.Combine(Datenordner, "Adressen.csv"))

            Dim Server As New HttpListener
            Server.Prefixes.Add("http://127.0.0.1:" & Port & "/")
            Server.Start()
            Console.WriteLine("Webdienste bereit auf http://127.0.0.1:" & Port & "/")
            Do
                Dim Kontext As HttpListenerContext = Server.GetContext()
                Threading.ThreadPool.QueueUserWorkItem(Sub() Bearbeiten(Kontext))
            Loop
        End Function

        Private Sub Bearbeiten(Kontext As HttpListenerContext)
            Dim a As Anfrage = Lesen(Kontext.Request)
            Dim r As Antwort
            Try
                SyncLock Sperre
                    r = Weiterleiten(a)
                End SyncLock
            Catch ex As Exception
                r = Antwort.Fehler(500, ex.Message)
            End Try
            Console.WriteLine(a.Methode & " " & Kontext.Request.RawUrl & " -> " & r.Status)
            Try
                Kontext.Response.StatusCode = r.Status
                Kontext.Response.ContentType = r.Typ
                Kontext.Response.ContentLength64 = r.Daten.Length
                Kontext.Response.OutputStream.Write(r.Daten, 0, r.Daten.Length)
                Kontext.Response.Close()
            Catch ex As Exception
                ' The client went away, or the listener has answered itself (411 without a length).
            End Try
        End Sub

        ''' <summary>Path and query are decoded here as UTF-8 ("+" in the query is a space).</summary>
        Private Function Lesen(q As HttpListenerRequest) As Anfrage
            Dim a As New Anfrage With {.Methode = q.HttpMethod.ToUpperInvariant, .Kopf = q.Headers}
            Dim Roh As String = q.RawUrl
            Dim Fragezeichen As Integer = Roh.IndexOf("?"c)
            a.Pfad = Uri.UnescapeDataString(If(Fragezeichen < 0, Roh, Roh.Substring(0, Fragezeichen)))
            If Fragezeichen >= 0 Then
                For Each Teil In Roh.Substring(Fragezeichen + 1).Split("&"c)
                    If Teil = "" Then Continue For
                    Dim Gleich As Integer = Teil.IndexOf("="c)
                    Dim Name As String = If(Gleich < 0, Teil, Teil.Substring(0, Gleich))
                    Dim Wert As String = If(Gleich < 0, "", Teil.Substring(Gleich + 1))
                    a.Parameter(Uri.UnescapeDataString(Name.Replace("+", " "))) = Uri.UnescapeDataString(Wert.Replace("+", " "))
                Next
            End If
            If q.HasEntityBody Then
                Using r As New StreamReader(q.InputStream, Encoding.UTF8)
                    a.Inhalt = r.ReadToEnd()
                End Using
            End If
            Return a
        End Function

        Private Function Weiterleiten(a As Anfrage) As Antwort
            Dim p As String = a.Pfad.ToLowerInvariant
            If p.StartsWith("/api/v1/") Then Return GroupAlarm.Bearbeiten(a)
            If p.StartsWith("/api/v2/") Then Return Divera.Bearbeiten(a)
            If p.StartsWith("/api/custom") Then Return PowerAlarm.Bearbeiten(a)
            If p.StartsWith("/api/v3/") Then Return Helpdesk.Bearbeiten(a)
            If p.StartsWith("/maps/api/geocode/") OrElse p = "/search" OrElse p = "/reverse" Then Return Geocoder.Bearbeiten(a)
            Select Case Path.GetFileName(p)
                Case "mitglieder.php", "kontaktdaten_bearbeiten.php", "nutzermeinung.php", "abfrage.php"
                    Return Lizenzserver(a, Path.GetFileName(p))
            End Select
            Return Datei(a)
        End Function

        ''' <summary>
        ''' The vendor's licence and membership server. It knows no licence, so every ID gets the
        ''' answer for an unknown one: no membership (the date the client itself takes for none), not
        ''' on the block list, no trial, an empty contact person and feedback, and a change or
        ''' feedback refused. The version report before an update is only logged.
        ''' </summary>
        Private Function Lizenzserver(a As Anfrage, Datei As String) As Antwort
            Dim Id As String = a.Wert("id")
            Dim Abgelehnt As String = "unbekannte ID " & Id
            Select Case Datei
                Case "mitglieder.php"
                    Select Case a.Wert("action").ToLowerInvariant
                        Case "abfrage"
                            Return Antwort.Text("01.01.0001")
                        Case "gesperrt"
                            Return Antwort.Text("")
                        Case "demo"
                            Return Antwort.Text(Abgelehnt)
                    End Select
                    Return Antwort.Text("unbekannte Aktion", 400)
                Case "kontaktdaten_bearbeiten.php"
                    If a.Parameter.ContainsKey("data") Then Return Antwort.Text(Abgelehnt)
                    Return Antwort.Json(New JObject From {{"id", Id}, {"p_Anrede", ""}, {"p_Name", ""}, {"p_Vorname", ""}, {"p_Email", ""}})
                Case "nutzermeinung.php"
                    If a.Parameter.ContainsKey("data") Then Return Antwort.Text(Abgelehnt)
                    Return Antwort.Json(New JObject From {{"id", Id}, {"Nutzermeinung", ""}})
                Case Else
                    Return Antwort.Text("")
            End Select
        End Function

        ''' <summary>
        ''' News, beta news, update information and downloads: the file under the same path in the
        ''' data folder. A download (/V1/…) that the folder lacks is the program's own file of that
        ''' name beside this exe (the map and geo libraries, the updater, the relay server).
        ''' </summary>
        Private Function Datei(a As Anfrage) As Antwort
            If a.Methode <> "GET" Then Return Antwort.Fehler(405, "nur GET")
            Dim Ordner As String = Path.GetFullPath(Datenordner) & Path.DirectorySeparatorChar
            Dim Ziel As String = Path.GetFullPath(Path.Combine(Ordner, a.Pfad.TrimStart("/"c)))
            If Not Ziel.StartsWith(Ordner) Then Return Antwort.Fehler(404, "nicht gefunden")
            If Not File.Exists(Ziel) AndAlso a.Pfad.StartsWith("/V1/", StringComparison.OrdinalIgnoreCase) Then
                Ziel = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileName(a.Pfad))
            End If
            If Not File.Exists(Ziel) Then Return Antwort.Fehler(404, "nicht gefunden")
            If Path.GetFileName(Ziel).Equals("beta.txt", StringComparison.OrdinalIgnoreCase) Then
                Return Antwort.Text(Verschlüsseln(File.ReadAllText(Ziel)))
            End If
            If Ziel.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) OrElse Path.GetExtension(Ziel) = "" Then
                Return Antwort.Text(File.ReadAllText(Ziel))
            End If
            Return New Antwort With {.Typ = "application/octet-stream", .Daten = File.ReadAllBytes(Ziel)}
        End Function

        ''' <summary>
        ''' The beta news are kept readable in the folder and sent in the form the client's
        ''' News.dekodieren reads: Base64 of a random IV followed by the text encrypted with AES-CBC
        ''' under the MD5 of the key text in the client.
        ''' </summary>
        Private Function Verschlüsseln(Text As String) As String
            Using Aes As New System.Security.Cryptography.RijndaelManaged, Md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                Aes.Key = Md5.ComputeHash(Encoding.UTF8.GetBytes("PLACEHOLDER_NEWS_KEY"))
                Aes.GenerateIV()
                Dim Klartext As Byte() = Encoding.UTF8.GetBytes(Text)
                Dim Geheim As Byte() = Aes.CreateEncryptor().TransformFinalBlock(Klartext, 0, Klartext.Length)
                Return Convert.ToBase64String(Aes.IV.Concat(Geheim).ToArray())
            End Using
        End Function
    End Module
End Namespace
