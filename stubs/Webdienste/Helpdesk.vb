' Part of the web-services stand-in (Programm.vb): the helpdesk API v3 that the support-ticket
' window (Ticket_anlegen) posts to. Every call is a POST with a JSON body and the header X-API-KEY;
' what is not found is answered with 404, which the client reads as "not there".

Namespace Webdienste

    Public Module Helpdesk
        Private Class Organisation
            Public Id As Long
            Public Name As String
            Public Lizenz As String
        End Class

        Private Class Nutzer
            Public Id As Long
            Public Vorname As String
            Public Nachname As String
            Public EMail As String
            Public ReadOnly Organisationen As New List(Of Long)
        End Class

        Private Class Ticket
            Public Id As Long
            Public Nutzer As Long
            Public Organisation As Long
            Public Betreff As String
            Public Text As String
            Public Version As String
            Public System As String
            Public Erstellt As Date
            ''' <summary>1 new, 2 open, 3 waiting for reminder, 4 closed, 5 merged, 7 waiting to close.</summary>
            Public Status As Integer = 1
        End Class

        Private ReadOnly Organisationen As New List(Of Organisation)
        Private ReadOnly Nutzer_ As New List(Of Nutzer)
        Private ReadOnly Tickets As New List(Of Ticket)
        Private NächsteId As Long = 1

        Public Function Bearbeiten(a As Anfrage) As Antwort
            If a.Kopf("X-API-KEY") <> HelpdeskSchlüssel Then Return Antwort.Fehler(401, "X-API-KEY ungültig")
            If a.Methode <> "POST" Then Return Antwort.Fehler(405, "nur POST")
            Dim j As JObject = a.Json()
            If j Is Nothing Then Return Antwort.Fehler(400, "JSON erwartet")
            Select Case a.Pfad.ToLowerInvariant.TrimEnd("/"c)
                Case "/api/v3/organizations/search"
                    Return Gefunden(Organisationen.FirstOrDefault(Function(o) o.Lizenz = Text(j, "lid")))
                Case "/api/v3/organizations"
                    If Text(j, "name") = "" Then Return Antwort.Fehler(422, "name fehlt")
                    Dim o As New Organisation With {.Id = Neu(), .Name = Text(j, "name"), .Lizenz = Text(j, "lid")}
                    Organisationen.Add(o)
                    Return Gefunden(o)
                Case "/api/v3/users/search"
                    Dim Org As Long = Zahl(j, "organization.id")
                    Return Gefunden(Nutzer_.FirstOrDefault(Function(n) n.Organisationen.Contains(Org) AndAlso n.EMail.Equals(Text(j, "user.email"), StringComparison.OrdinalIgnoreCase)))
                Case "/api/v3/users/org/add"
                    Dim n As Nutzer = Nutzer_.FirstOrDefault(Function(x) x.EMail.Equals(Text(j, "user.email"), StringComparison.OrdinalIgnoreCase))
                    Dim o As Organisation = Organisationen.FirstOrDefault(Function(x) x.Id = Zahl(j, "organization.id"))
                    If n Is Nothing OrElse o Is Nothing Then Return Antwort.Fehler(404, "nicht gefunden")
                    If Not n.Organisationen.Contains(o.Id) Then n.Organisationen.Add(o.Id)
                    Return Gefunden(n)
                Case "/api/v3/users"
                    Dim o As Organisation = Organisationen.FirstOrDefault(Function(x) x.Id = Zahl(j, "organization.id"))
                    If o Is Nothing Then Return Antwort.Fehler(422, "organization.id unbekannt")
                    If Text(j, "email") = "" Then Return Antwort.Fehler(422, "email fehlt")
                    Dim n As New Nutzer With {.Id = Neu(), .Vorname = Text(j, "firstname"), .Nachname = Text(j, "lastname"), .EMail = Text(j, "email")}
                    n.Organisationen.Add(o.Id)
                    Nutzer_.Add(n)
                    Return Gefunden(n)
                Case "/api/v3/tickets/list"
                    Dim Liste As New JArray
                    For Each t In Tickets.Where(Function(x) x.Organisation = Zahl(j, "organization.id"))
                        Liste.Add(Json(t))
                    Next
                    Return Antwort.Json(Liste)
                Case "/api/v3/tickets"
                    Dim n As Nutzer = Nutzer_.FirstOrDefault(Function(x) x.Id = Zahl(j, "user_id"))
                    If n Is Nothing OrElse Not n.Organisationen.Contains(Zahl(j, "org_id")) Then Return Antwort.Fehler(422, "user_id/org_id unbekannt")
                    If Text(j, "title") = "" Then Return Antwort.Fehler(422, "title fehlt")
                    Dim t As New Ticket With {.Id = Neu(), .Nutzer = n.Id, .Organisation = Zahl(j, "org_id"), .Betreff = Text(j, "title"),
                        .Text = Text(j, "body"), .Version = Text(j, "version"), .System = Text(j, "os"), .Erstellt = Date.UtcNow}
                    Tickets.Add(t)
                    Console.WriteLine("Helpdesk: Ticket " & t.Id & " """ & t.Betreff & """ von " & n.EMail)
                    Return Antwort.Json(Json(t))
            End Select
            Return Antwort.Fehler(404, "unbekannte Adresse")
        End Function

        Private Function Neu() As Long
            NächsteId += 1
            Return NächsteId - 1
        End Function

        Private Function Gefunden(x As Object) As Antwort
            If x Is Nothing Then Return Antwort.Fehler(404, "nicht gefunden")
            If TypeOf x Is Organisation Then
                Dim o As Organisation = x
                Return Antwort.Json(New JObject From {{"id", o.Id}, {"name", o.Name}, {"lid", o.Lizenz}})
            End If
            Dim n As Nutzer = x
            Return Antwort.Json(New JObject From {{"id", n.Id}, {"firstname", n.Vorname}, {"lastname", n.Nachname}, {"email", n.EMail},
                {"organization_ids", New JArray(n.Organisationen)}})
        End Function

        Private Function Json(t As Ticket) As JObject
            Return New JObject From {{"id", t.Id}, {"subject", t.Betreff}, {"status", t.Status}, {"user_id", t.Nutzer},
                {"organization_id", t.Organisation}, {"body", t.Text}, {"version", t.Version}, {"os", t.System}, {"created_at", Iso(t.Erstellt)}}
        End Function
    End Module
End Namespace
