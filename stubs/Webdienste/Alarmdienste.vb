' Part of the web-services stand-in (Programm.vb): the alarm services GroupAlarm, Divera 24/7 and
' PowerAlarm in place of their APIs, in the shapes of ESV1.Core's models (Model/GroupAlarm,
' Model/Divera, Model/PowerAlarm and their Response types). Each checks the key it was started
' with, stores what is posted and lists and closes it.

Imports System.Globalization

Namespace Webdienste

    ''' <summary>Reading JSON as the services do: names without regard to case, JSON null as missing.</summary>
    Public Module JsonLesen
        ''' <summary>
        ''' Returns Nothing for anything that is not a JSON object, for a missing name and for an
        ''' explicit JSON null, so callers can nest lookups on absent parts, as in Feld(Feld(j,
        ''' "a"), "b"), without checks. Names match ignoring case, so "Message" finds "message".
        ''' </summary>
        Public Function Feld(o As JToken, Name As String) As JToken
            Dim j As JObject = TryCast(o, JObject)
            If j Is Nothing Then Return Nothing
            Dim t As JToken = j.GetValue(Name, StringComparison.OrdinalIgnoreCase)
            If t Is Nothing OrElse t.Type = JTokenType.Null Then Return Nothing
            Return t
        End Function

        ''' <summary>
        ''' Any scalar becomes text in the invariant culture, so 1.5 gives "1.5" and a JSON true
        ''' gives "True". Objects, arrays, missing names and null give "", and most required-field
        ''' checks below rely on that empty result.
        ''' </summary>
        Public Function Text(o As JToken, Name As String) As String
            Dim t As JValue = TryCast(Feld(o, Name), JValue)
            If t Is Nothing Then Return ""
            Return Convert.ToString(t.Value, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A whole number, also given as text; 0 when missing or not a number.</summary>
        Public Function Zahl(o As JToken, Name As String) As Long
            ' Reading through Text means a JSON 42 and a string "42" both give 42. "4.2", "abc" or
            ' an empty value fail to parse and leave 0, which callers treat as absent
            ' (organizationID < 1, eventID > 0).
            Dim z As Long
            Long.TryParse(Text(o, Name), NumberStyles.Integer, CultureInfo.InvariantCulture, z)
            Return z
        End Function

        ''' <summary>
        ''' Same path for decimals: "53.55" or 53.55 give 53.55 because the invariant culture reads
        ''' the point. A comma decimal such as "53,55" fails and gives 0.
        ''' </summary>
        Public Function Kommazahl(o As JToken, Name As String) As Double
            Dim z As Double
            Double.TryParse(Text(o, Name), NumberStyles.Float, CultureInfo.InvariantCulture, z)
            Return z
        End Function

        ''' <summary>
        ''' A missing name, a null or a value that is not an array yields an empty array, so the For
        ''' Each loops over it simply run zero times.
        ''' </summary>
        Public Function Liste(o As JToken, Name As String) As IEnumerable(Of JToken)
            Return If(TryCast(Feld(o, Name), JArray), New JArray)
        End Function

        ''' <summary>
        ''' The Z is literal text and the value is not converted, so the output is UTC only because
        ''' callers pass Date.UtcNow values.
        ''' </summary>
        Public Function Iso(d As Date) As String
            Return d.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture)
        End Function
    End Module

    ''' <summary>
    ''' GroupAlarm API v1: POST /api/v1/alarm (a new event, or an open one by eventID, of the
    ''' organizationID), GET /api/v1/alarms?organization=&amp;limit=&amp;offset= (the alarms of the
    ''' organisation's open events), PATCH /api/v1/event/{id} (closes the event). Header API-TOKEN.
    ''' </summary>
    Public Module GroupAlarm
        ''' <summary>
        ''' An event groups alarms of one organisation. Once Geschlossen is set, it is no longer
        ''' found for new alarms, for listing or for closing again.
        ''' </summary>
        Private Class Ereignis
            Public Id As Long
            Public Name As String
            Public ExternalID As String
            Public Organisation As Long
            Public Beginn As Date
            Public Geschlossen As Boolean
        End Class

        ''' <summary>
        ''' Listing filters on the organisation and closed state of the alarm's event, not on fields
        ''' of the alarm itself.
        ''' </summary>
        Private Class Alarm
            Public Id As Long
            Public Ereignis As Ereignis
            Public Nachricht As String
            Public Modus As String
            Public Ersteller As String
            ''' <summary>Label ID and amount.</summary>
            Public ReadOnly Labels As New List(Of KeyValuePair(Of Integer, Integer))
            ''' <summary>optionalContent as posted (latitude, longitude, address).</summary>
            Public Zusatz As JObject
            Public Beginn As Date
        End Class

        Private ReadOnly Ereignisse As New List(Of Ereignis)
        Private ReadOnly Alarme As New List(Of Alarm)
        ''' <summary>
        ''' One counter serves alarms and events. Each accepted post takes NächsteId for the alarm
        ''' and NächsteId + 1 for a new event, then advances by 2. So the first alarm is 1500001,
        ''' its new event 1500002, and the next alarm 1500003. The step is 2 even when an existing
        ''' event is reused, so that ID is skipped.
        ''' </summary>
        Private NächsteId As Long = 1500001

        ''' <summary>
        ''' The token is checked before routing, so any path with a wrong API-TOKEN answers 401,
        ''' even an unknown one. For "/api/v1/alarm" the trimmed parts are api, v1 and alarm, and
        ''' the key is "POST alarm". Only the third part is lowercased and the first two are not
        ''' compared. Closing an event needs a fourth part, the ID.
        ''' </summary>
        Public Function Bearbeiten(a As Anfrage) As Antwort
            If a.Kopf("API-TOKEN") <> Schlüssel Then Return Antwort.Fehler(401, "API-TOKEN ungültig")
            Dim Teile As String() = a.Pfad.Trim("/"c).Split("/"c)
            Dim Aufruf As String = a.Methode & " " & If(Teile.Length > 2, Teile(2).ToLowerInvariant, "")
            If Aufruf = "POST alarm" AndAlso Teile.Length = 3 Then Return Alarmieren(a.Json())
            If Aufruf = "GET alarms" AndAlso Teile.Length = 3 Then Return Auflisten(a)
            If Aufruf = "PATCH event" AndAlso Teile.Length = 4 Then Return Schließen(Teile(3))
            Return Antwort.Fehler(404, "unbekannte Adresse")
        End Function

        ''' <summary>
        ''' Checks run in order: organisation, message, labels, then the event. Nothing is stored
        ''' and no ID is used until all of them pass, and the first failing check decides the 400 or
        ''' 404 answer.
        ''' </summary>
        Private Function Alarmieren(j As JObject) As Antwort
            If j Is Nothing Then Return Antwort.Fehler(400, "JSON erwartet")
            Dim Organisation As Long = Zahl(j, "organizationID")
            If Organisation < 1 Then Return Antwort.Fehler(400, "organizationID fehlt")
            If Text(j, "message") = "" Then Return Antwort.Fehler(400, "message fehlt")
            Dim al As New Alarm With {.Id = NächsteId, .Nachricht = Text(j, "message"), .Modus = Text(j, "mode"),
                .Ersteller = Text(j, "creatorName"), .Beginn = Date.UtcNow,
                .Zusatz = If(TryCast(Feld(j, "optionalContent"), JObject), New JObject)}
            ' An entry without labelID or amount still counts, with 0 for the missing value, so
            ' only an empty or missing list is refused. A value beyond the Integer range makes
            ' CInt throw.
            For Each l In Liste(Feld(j, "alarmResources"), "labels")
                al.Labels.Add(New KeyValuePair(Of Integer, Integer)(CInt(Zahl(l, "labelID")), CInt(Zahl(l, "amount"))))
            Next
            If al.Labels.Count = 0 Then Return Antwort.Fehler(400, "alarmResources.labels fehlt")

            ' An eventID above 0 attaches the alarm to an existing open event of the same
            ' organisation, and a closed event or one of another organisation answers 404.
            ' Otherwise a new event is made, and eventName is then required.
            Dim EreignisId As Long = Zahl(j, "eventID")
            If EreignisId > 0 Then
                al.Ereignis = Ereignisse.FirstOrDefault(Function(e) e.Id = EreignisId AndAlso e.Organisation = Organisation AndAlso Not e.Geschlossen)
                If al.Ereignis Is Nothing Then Return Antwort.Fehler(404, "Ereignis " & EreignisId & " nicht gefunden")
            Else
                If Text(j, "eventName") = "" Then Return Antwort.Fehler(400, "eventName fehlt")
                al.Ereignis = New Ereignis With {.Id = NächsteId + 1, .Name = Text(j, "eventName"), .ExternalID = Text(j, "eventExternalID"),
                    .Organisation = Organisation, .Beginn = al.Beginn}
                Ereignisse.Add(al.Ereignis)
            End If
            NächsteId += 2
            Alarme.Add(al)

            ' Label names are generated from the ID ("Label 7") because no label table is kept.
            Dim Ressourcen As New JArray
            For Each l In al.Labels
                Ressourcen.Add(New JObject From {{"amount", l.Value}, {"isSubstitute", False}, {"substitutedAmount", 0},
                    {"label", New JObject From {{"id", l.Key}, {"name", "Label " & l.Key}, {"organizationID", Organisation}, {"color", "#d32f2f"}}}})
            Next
            Return Antwort.Json(New JObject From {{"id", al.Id}, {"message", al.Nachricht}, {"mode", al.Modus},
                {"optionalContent", al.Zusatz}, {"organizationID", Organisation}, {"startDate", Iso(al.Beginn)}, {"success", True},
                {"alarmResources", New JObject From {{"labels", Ressourcen}}},
                {"event", New JObject From {{"id", al.Ereignis.Id}, {"name", al.Ereignis.Name}, {"organizationID", Organisation}, {"startDate", Iso(al.Ereignis.Beginn)}}}})
        End Function

        ''' <summary>
        ''' Organization is required. Limit falls back to 50 and offset to 0 when missing,
        ''' unparsable or out of range. Paging runs over that organisation's open alarms in posting
        ''' order: with 120 open alarms, limit 50 and offset 100 return the last 20, while
        ''' totalAlarms stays 120.
        ''' </summary>
        Private Function Auflisten(a As Anfrage) As Antwort
            Dim Organisation, Anzahl, Versatz As Integer
            If Not Integer.TryParse(a.Wert("organization"), Organisation) Then Return Antwort.Fehler(400, "organization fehlt")
            If Not Integer.TryParse(a.Wert("limit"), Anzahl) OrElse Anzahl < 1 Then Anzahl = 50
            If Not Integer.TryParse(a.Wert("offset"), Versatz) OrElse Versatz < 0 Then Versatz = 0
            Dim Offen = Alarme.Where(Function(x) x.Ereignis.Organisation = Organisation AndAlso Not x.Ereignis.Geschlossen).ToList()
            Dim Seite As New JArray
            For Each al In Offen.Skip(Versatz).Take(Anzahl)
                Dim Labels As New JArray
                For Each l In al.Labels
                    Labels.Add(New JObject From {{"amount", l.Value}, {"label", New JObject From {{"id", l.Key}, {"name", "Label " & l.Key}}}})
                Next
                Seite.Add(New JObject From {{"id", al.Id}, {"message", al.Nachricht}, {"mode", al.Modus}, {"creatorID", 0},
                    {"creatorName", al.Ersteller}, {"creatorType", "api"}, {"organizationID", Organisation}, {"startDate", Iso(al.Beginn)},
                    {"success", True}, {"optionalContent", al.Zusatz}, {"alarmResources", New JObject From {{"labels", Labels}}},
                    {"feedback", New JArray}, {"feedbackPercentage", New JObject From {{"negative", 0}, {"positve", 0}, {"unknown", 100}}},
                    {"event", New JObject From {{"id", al.Ereignis.Id}, {"name", al.Ereignis.Name}, {"externalID", al.Ereignis.ExternalID},
                        {"organizationID", Organisation}, {"startDate", Iso(al.Ereignis.Beginn)}, {"archived", False}}}})
            Next
            Return Antwort.Json(New JObject From {{"alarms", Seite}, {"totalAlarms", Offen.Count}})
        End Function

        ''' <summary>
        ''' The ID is compared as text with the event's decimal form, so "1500002" matches but
        ''' "01500002" does not. An already closed event answers 404, like an unknown one.
        ''' </summary>
        Private Function Schließen(Id As String) As Antwort
            Dim e As Ereignis = Ereignisse.FirstOrDefault(Function(x) x.Id.ToString() = Id AndAlso Not x.Geschlossen)
            If e Is Nothing Then Return Antwort.Fehler(404, "Ereignis nicht gefunden")
            e.Geschlossen = True
            Return Antwort.Json(New JObject From {{"message", "Ereignis erfolgreich geschlossen"}})
        End Function
    End Module

    ''' <summary>
    ''' Divera 24/7 API v2: POST /api/v2/alarms (body {"Alarm": {…}, "instructions": …}), GET
    ''' /api/v2/alarms (the alarms not archived, keyed by ID), POST /api/v2/alarms/archive/{id}.
    ''' Query accesskey. Group RICs and vehicle names are given IDs on first use, as Divera keeps
    ''' its groups and vehicles under IDs.
    ''' </summary>
    Public Module Divera
        ''' <summary>
        ''' Daten keeps the fields in the order the answers give them. Groups and vehicles are kept
        ''' apart as ID arrays and are added only when listing.
        ''' </summary>
        Private Class Alarm
            Public Id As Integer
            Public Datum As Date
            Public Daten As JObject
            Public ReadOnly Gruppen As New JArray
            Public ReadOnly Fahrzeuge As New JArray
            Public Archiviert As Boolean
        End Class

        Private ReadOnly Alarme As New List(Of Alarm)
        ''' <summary>
        ''' These name-to-ID tables are shared by all alarms. Group names match exactly, while
        ''' vehicle names match ignoring case and are trimmed on use, so "HLF 1" and " hlf 1" share
        ''' one ID.
        ''' </summary>
        Private ReadOnly GruppenIds As New Dictionary(Of String, Integer)
        Private ReadOnly FahrzeugIds As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Alarm IDs start here and rise by one per accepted post only.
        ''' </summary>
        Private NächsteId As Integer = 1001

        ''' <summary>
        ''' A wrong accesskey answers 403 with the success/message body before any routing. The
        ''' whole path is lowercased before splitting, so "Alarms" routes like "alarms".
        ''' </summary>
        Public Function Bearbeiten(a As Anfrage) As Antwort
            If a.Wert("accesskey") <> Schlüssel Then Return Ergebnis(False, "accesskey ungültig", 403)
            Dim Teile As String() = a.Pfad.ToLowerInvariant.Trim("/"c).Split("/"c)
            If Teile.Length = 3 AndAlso Teile(2) = "alarms" AndAlso a.Methode = "POST" Then Return Alarmieren(a.Json())
            If Teile.Length = 3 AndAlso Teile(2) = "alarms" AndAlso a.Methode = "GET" Then Return Auflisten()
            If Teile.Length = 5 AndAlso Teile(2) = "alarms" AndAlso Teile(3) = "archive" AndAlso a.Methode = "POST" Then Return Archivieren(Teile(4))
            Return Ergebnis(False, "unbekannte Adresse", 404)
        End Function

        Private Function Ergebnis(Erfolg As Boolean, Meldung As String, Status As Integer) As Antwort
            Return Antwort.Json(New JObject From {{"success", Erfolg}, {"message", Meldung}}, Status)
        End Function

        ''' <summary>
        ''' IDs are handed out in order of first use: the first name gets 1 and the second gets 2,
        ''' while a repeated name gets its earlier ID. Entries are never removed, so the IDs stay
        ''' stable while the process runs.
        ''' </summary>
        Private Function Id(Tabelle As Dictionary(Of String, Integer), Name As String) As Integer
            If Not Tabelle.ContainsKey(Name) Then Tabelle(Name) = Tabelle.Count + 1
            Return Tabelle(Name)
        End Function

        ''' <summary>
        ''' If the body is not JSON or has no "Alarm" object, every Text call gives "" and the post
        ''' is refused as lacking a title. An ID is taken only after that check.
        ''' </summary>
        Private Function Alarmieren(j As JObject) As Antwort
            Dim e As JToken = Feld(j, "Alarm")
            If Text(e, "title") = "" Then Return Ergebnis(False, "Alarm.title fehlt", 400)
            Dim al As New Alarm With {.Id = NächsteId, .Datum = Date.UtcNow}
            NächsteId += 1
            al.Daten = New JObject From {{"id", al.Id}, {"author_id", 1}, {"cluster_id", 1}, {"alarmcode_id", 0}, {"message_channel_id", 0},
                {"foreign_id", Text(e, "foreign_id")}, {"title", Text(e, "title")}, {"text", Text(e, "text")}, {"report", Text(e, "report")},
                {"address", Text(e, "address")}, {"lat", Kommazahl(e, "lat")}, {"lng", Kommazahl(e, "lng")}}
            ' Each group entry is turned into its text, so a number 42 and a string "42" share one
            ' ID.
            For Each g In Liste(e, "group")
                al.Gruppen.Add(Id(GruppenIds, g.ToString()))
            Next
            For Each f In Liste(e, "vehicle")
                al.Fahrzeuge.Add(Id(FahrzeugIds, f.ToString().Trim()))
            Next
            ' A JSON true and the string "true" in any case both count, because Text gives "True"
            ' for a JSON true. Anything else, including 1, counts as false.
            al.Daten("priority") = Text(e, "priority").ToLowerInvariant = "true"
            al.Daten("notification_type") = Zahl(e, "notification_type")
            al.Daten("send_push") = Text(e, "send_push").ToLowerInvariant = "true"
            Alarme.Add(al)
            Return Antwort.Json(New JObject From {{"success", True}, {"data", Kurz(al)}, {"ucr", 1}})
        End Function

        ''' <summary>The alarm as the answer to a post or an archive gives it (Response/Divera/DiveraData).</summary>
        Private Function Kurz(al As Alarm) As JObject
            ' Only the listed base fields are copied. Priority, notification_type, send_push and
            ' the group and vehicle lists are left out.
            Dim d As New JObject
            For Each Name In {"id", "author_id", "cluster_id", "alarmcode_id", "message_channel_id", "foreign_id", "title", "text", "report", "address", "lat", "lng"}
                d(Name) = al.Daten(Name)
            Next
            Return d
        End Function

        ''' <summary>
        ''' Items is an object keyed by alarm ID when alarms are open, and an empty array otherwise.
        ''' Sorting lists the IDs in posting order.
        ''' </summary>
        Private Function Auflisten() As Antwort
            Dim Offen = Alarme.Where(Function(x) Not x.Archiviert).ToList()
            ' An empty list is "items":[], as the client expects (DiveraSchnittstelle.GetAlarms).
            Dim Einträge As JToken = New JArray
            If Offen.Count > 0 Then
                Dim o As New JObject
                For Each al In Offen
                    Dim d As JObject = CType(al.Daten.DeepClone(), JObject)
                    ' Seconds since the Unix epoch from the UTC posting time. CLng rounds, so 90.6
                    ' seconds gives 91.
                    d("date") = CLng((al.Datum - New Date(1970, 1, 1)).TotalSeconds)
                    d("closed") = False
                    d("group") = al.Gruppen
                    d("vehicle") = al.Fahrzeuge
                    o(al.Id.ToString()) = d
                Next
                Einträge = o
            End If
            Return Antwort.Json(New JObject From {{"success", True}, {"ucr", 1},
                {"data", New JObject From {{"items", Einträge}, {"sorting", New JArray(Offen.Select(Function(x) x.Id))}}}})
        End Function

        ''' <summary>
        ''' Only alarms not yet archived match, so a second archive of the same ID answers 404. The
        ''' answer repeats the short form from Kurz.
        ''' </summary>
        Private Function Archivieren(AlarmId As String) As Antwort
            Dim al As Alarm = Alarme.FirstOrDefault(Function(x) x.Id.ToString() = AlarmId AndAlso Not x.Archiviert)
            If al Is Nothing Then Return Ergebnis(False, "Alarm nicht gefunden", 404)
            al.Archiviert = True
            Return Antwort.Json(New JObject From {{"success", True}, {"data", Kurz(al)}, {"ucr", 1}})
        End Function
    End Module

    ''' <summary>
    ''' PowerAlarm: POST /api/custom/ with {"apikey", "action": "triggergroupalarm", "kuerzel" (the
    ''' group), "text", "lat", "long", …}; the answer {"success", "error", "errortext"}. The alarms
    ''' are kept and written to the output; the API has no list.
    ''' </summary>
    Public Module PowerAlarm
        Private ReadOnly Alarme As New List(Of JObject)

        ''' <summary>
        ''' Only the wrong method answers with Antwort.Fehler. The later checks run JSON, key,
        ''' action and group in that order, and the first one that fails comes back through Ergebnis
        ''' as success false with its errortext.
        ''' </summary>
        Public Function Bearbeiten(a As Anfrage) As Antwort
            If a.Methode <> "POST" Then Return Antwort.Fehler(405, "nur POST")
            Dim j As JObject = a.Json()
            If j Is Nothing Then Return Ergebnis("JSON erwartet")
            If Text(j, "apikey") <> Schlüssel Then Return Ergebnis("apikey ungültig")
            If Text(j, "action") <> "triggergroupalarm" Then Return Ergebnis("unbekannte action " & Text(j, "action"))
            If Text(j, "kuerzel") = "" Then Return Ergebnis("kuerzel fehlt")
            Alarme.Add(j)
            ' Writes each triggered group and text to the console, since the service offers no
            ' list to read them back.
            Console.WriteLine("PowerAlarm: Gruppe " & Text(j, "kuerzel") & ": " & Text(j, "text"))
            Return Ergebnis("")
        End Function

        ''' <summary>
        ''' An empty text means success: Ergebnis("") gives success true, error false and an empty
        ''' errortext.
        ''' </summary>
        Private Function Ergebnis(Fehlertext As String) As Antwort
            Return Antwort.Json(New JObject From {{"success", Fehlertext = ""}, {"error", Fehlertext <> ""}, {"errortext", Fehlertext}})
        End Function
    End Module
End Namespace
