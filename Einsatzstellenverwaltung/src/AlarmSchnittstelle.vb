Imports System.Data.OleDb
Imports System.Net
Imports System.Text.Json
Imports ESV1.Core.Response.Divera

''' <summary>
''' Links the configured alarm routes (Alarmweg rows) with the providers' services. External alarms
''' are mirrored into ExterneAlarmierungen, taken-over alarms are recorded in Alarmierungen, and
''' open alarms are closed at the provider. The two worker methods run on pool threads and talk to
''' the UI only through Funkruf flags, the returned IAsyncResult and BeginInvoke on open dialogs.
''' </summary>
Public Class AlarmSchnittstelle
    ''' <summary>
    ''' Gibt eine Liste aller hinterlegten Alarmwege zurück
    ''' </summary>
    ''' <returns>Liste aller Alarmwege in Form von Alarmweg Objekt</returns>
    Public Function getAlarmwege() As List(Of Alarmweg)
        ' The outer reader on conn stays open across the loop, so the grouping query for each row
        ' runs on conn2.
        Dim conn = New DbHelper.DBConnection
        Dim conn2 = New DbHelper.DBConnection
        Dim rsAlarmweg As OleDbDataReader
        Dim rsAlarmweg2 As OleDbDataReader
        Dim ListAlarmwege As New List(Of Alarmweg)
        Dim ListIDs As New List(Of String)
        ' Each row read here becomes one Alarmweg. Rows that share LizenzID and Anbieter therefore
        ' give separate objects that all carry the same ID list. For example, rows with IDs 3 and
        ' 8, both with LizenzID 5 and Anbieter "GroupAlarm", yield two entries, each holding IDs
        ' {"3","8"}.
        rsAlarmweg = conn.ExecQuery("SELECT DISTINCT * FROM Alarmweg")

        While rsAlarmweg.Read
            ' A fresh list is made per row so that no two Alarmweg objects share one list
            ' instance.
            ListIDs = New List(Of String)
            Dim LizenzID As Integer = rsAlarmweg.Item("LizenzID")
            ' The return value is ignored; the rows are read through conn2.Reader. The route's own
            ' row matches this query, so ListIDs gets at least one entry.
            conn2.ExecQuery($"SELECT ID FROM Alarmweg WHERE LizenzID = {LizenzID} AND Anbieter = '{rsAlarmweg.Item("Anbieter").ToString}'")
            rsAlarmweg2 = conn2.Reader
            While rsAlarmweg2.Read
                ListIDs.Add(rsAlarmweg2.Item("ID").ToString)
            End While
            conn2.FreeDB()
            rsAlarmweg2.Close()
            ' Constructor order is IDs, provider, name, API key, licence ID and alarm text; the
            ' licence ID is passed as text. An empty table returns an empty list.
            ListAlarmwege.Add(New Alarmweg(ListIDs, rsAlarmweg.Item("Anbieter").ToString, rsAlarmweg.Item("Bezeichnung").ToString, rsAlarmweg.Item("APIKey").ToString, rsAlarmweg.Item("LizenzID").ToString, rsAlarmweg.Item("Alarmtext").ToString))
        End While
        conn.FreeDB()
        rsAlarmweg.Close()
        Return ListAlarmwege
    End Function

    ''' <summary>
    ''' Prüft, ob eine übergebene Alarmierung aktiviert sein muss und der Gruppe angehört
    ''' </summary>
    ''' <param name="alarm"></param>
    ''' <returns></returns>
    Public Function CheckIfSourceEnabled(alarm As ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm) As Boolean
        ' Returns True when any label of the alarm has at least one Alarmadresse flagged
        ' ExterneAlarmierung. An alarm with no labels returns False. Every label is queried, even
        ' after a match; for example, labels A (count 0) and B (count 2) give True.
        Dim conn = New DbHelper.DBConnection
        Dim rs As OleDbDataReader
        Dim ExtAlarmValue As Boolean = False
        Dim cntAdress As Integer = 0
        For Each label In alarm.AlarmResources.Labels
            ' SqlTextLiteral doubles apostrophes so a label ID that contains one stays inside the
            ' quoted literal.
            rs = conn.ExecQuery($"SELECT COUNT(*) as cnt FROM Alarmadresse WHERE Alarmlabel = '{SqlTextLiteral(label.Label.Id)}' AND ExterneAlarmierung = true")
            rs.Read()
            cntAdress = rs("cnt")
            If cntAdress > 0 Then
                ExtAlarmValue = True
            End If
            ' Releases the reader so that the next label's query can run on the same connection.
            conn.FreeDB()
        Next
        Return ExtAlarmValue
    End Function

    ''' <summary>
    ''' Initiiert die Aktualisierung der offenen Alarme aus der Datenbank
    ''' </summary>
    ''' <returns>Gibt eine IAsyncResult zurück, die genutzt werden kann, um mit Hilfe einer Hilfsvariable das Ende des asynchronen Objekt-Calls abzufragen</returns>
    Public Function LoadOpenAlarmsToDB() As IAsyncResult
        ' BeginInvoke runs the worker on a thread-pool thread, and the EndInvoke callback
        ' completes the call when it finishes. CheckForOpenAlarmsWorker waits for the handle
        ' stored in Funkruf.LoadOpenAlarmsHandle to report IsCompleted before it counts rows.
        Dim Zielaktion = New Action(AddressOf LoadOpenAlarmsToDBWorker)
        Return Zielaktion.BeginInvoke(AddressOf Zielaktion.EndInvoke, Nothing)
    End Function
    ''' <summary>
    ''' Worker-Thread zum Aktualisieren der offenen Alarme aus der Datenbank
    ''' </summary>
    Private Sub LoadOpenAlarmsToDBWorker()
        Dim conn As DbHelper.DBConnection
        ' An empty connection text means no database is configured, so the sync does nothing.
        If Funkruf.con_text <> "" Then
            conn = New DbHelper.DBConnection
        Else
            Exit Sub
        End If
        ' Routes are loaded before the connectivity and setting checks, so the database is read
        ' even when no sync follows.
        Dim Alarmwege As List(Of Alarmweg) = getAlarmwege()
        If Netzwerk.internet(False) And XML_Verarbeitung.XML_lesen("AlarmUebernahme", True) Then
            'Prüfen, ob die offenen Alarme noch aktuell sind
            For Each Alarmweg In Alarmwege
                ' The provider text picks the sync logic; "PowerAlarm" and unknown providers only
                ' trigger the dialog refresh below.
                Select Case Alarmweg.Anbieter
                    Case "GroupAlarm" 'GroupAlarm
                        Dim objGroupAlarmAlarmierung As New GroupAlarmSchnittstelle
                        ' In spite of its name, this list holds the alarms already stored in
                        ' ExterneAlarmierungen for this route group, not alarms fetched from the
                        ' service.
                        Dim NewExtAlarms As List(Of GroupAlarmSchnittstelle.GroupAlarmDBAlarm) = New List(Of GroupAlarmSchnittstelle.GroupAlarmDBAlarm)()
                        Dim ListNewGroupAlarms As List(Of ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm) = objGroupAlarmAlarmierung.GetAlarms(Alarmweg)
                        ' Nothing: the service could not be asked, so the stored alarms stay as they are.
                        If ListNewGroupAlarms Is Nothing Then Continue For
                        ' Covers every ID of the group; for example, IDs {"3","8"} give "IN
                        ' (3,8)".
                        Dim rs As OleDbDataReader = conn.ExecQuery($"SELECT * FROM ExterneAlarmierungen WHERE AlarmwegID IN ({String.Join(",", Alarmweg.IDs)})")
                        While rs.Read()
                            ' Only the row ID, alarm ID and event ID are filled in, which is all
                            ' that the ID comparisons below read.
                            Dim DBAlarm As New GroupAlarmSchnittstelle.GroupAlarmDBAlarm
                            DBAlarm.alarm = New ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm()
                            DBAlarm.alarm.Event = New ESV1.Core.Model.GroupAlarm.GroupAlarmEvent()
                            DBAlarm.id = Convert.ToInt64(rs("ID"))
                            DBAlarm.alarm.Id = Convert.ToInt64(rs("AlarmID"))
                            DBAlarm.alarm.Event.Id = Convert.ToInt64(rs("EventID"))
                            NewExtAlarms.Add(DBAlarm)
                        End While
                        conn.FreeDB()
                        rs.Close()
                        'phase 01: Prüfung, ob Alarmierungen der Datenbank noch aktuell sind (In Schnittstelle vorhanden)
                        For Each DBAlarm In NewExtAlarms
                            ' stillExists is computed against the full service list, before the
                            ' address and takeover filters. An alarm that those filters drop is
                            ' therefore still kept in the table. For example, stored alarm 42
                            ' stays if the service still reports 42 and is deleted once it does
                            ' not.
                            DBAlarm.stillExists = ListNewGroupAlarms.Exists(Function(Check) Check.Id = DBAlarm.alarm.Id)
                        Next

                        'phase 01.5: Prüfung, ob die Alarmierung einer Adresse zugeordnet ist
                        Dim rmv As New List(Of ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm)
                        For Each Alarm In ListNewGroupAlarms
                            If CheckIfSourceEnabled(Alarm) = False Then
                                rmv.Add(Alarm)
                            End If
                        Next
                        For Each Alarm In rmv
                            ListNewGroupAlarms.Remove(Alarm)
                        Next

                        'phase 02: Prüfung, ob die Alarmierungen, die in der Schnittstelle aktuell vorhanden sind in der Datenbank vorliegen
                        rmv = New List(Of ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm)
                        For Each Alarm In ListNewGroupAlarms
                            ' Drops alarms already taken over into an incident for the same
                            ' licence. AlarmID is compared as text because AlarmToDB writes it
                            ' quoted.
                            rs = conn.ExecQuery($"SELECT COUNT(*) as cnt FROM Alarmierungen INNER JOIN Alarmweg ON Alarmweg.ID = Alarmierungen.AlarmwegID WHERE Alarmierungen.AlarmID = '{Alarm.Id}' and Alarmweg.LizenzID = {CInt(Alarmweg.LizenzID)};")
                            rs.Read()
                            Dim DBAlarmCount As Integer = rs("cnt")
                            rs.Close()
                            conn.FreeDB()
                            If DBAlarmCount > 0 Then
                                rmv.Add(Alarm)
                                conn.FreeDB()
                            End If
                        Next
                        For Each Alarm In rmv
                            ListNewGroupAlarms.Remove(Alarm)
                        Next

                        'phase 03: Aktualisierung der Datenbank
                        For Each oldAlarm In NewExtAlarms
                            If Not oldAlarm.stillExists Then
                                conn.ExecStatement($"DELETE FROM ExterneAlarmierungen WHERE ID = {oldAlarm.id}", True)
                                conn.FreeDB()
                            End If
                        Next
                        If ListNewGroupAlarms.Count > 0 Then
                            For Each newAlarm In ListNewGroupAlarms
                                ' Only alarms not yet stored are inserted, so a stored row is
                                ' never rewritten while the service keeps reporting it.
                                If NewExtAlarms.Exists(Function(check) check.alarm.Id = newAlarm.Id) = False Then
                                    Dim CurrentTimestamp As DateTime = DateTime.Now
                                    CurrentTimestamp = CurrentTimestamp.ToUniversalTime
                                    ' For a UTC value the K specifier renders as "Z", and the
                                    ' unquoted T is copied literally.
                                    Dim isoTimestamp As String = CurrentTimestamp.ToString("yyyy-MM-ddTHH:mm:ssK")
                                    Dim adressen As String = ""
                                    For Each label In newAlarm.AlarmResources.Labels
                                        rs = conn.ExecQuery($"SELECT * FROM Alarmadresse WHERE Alarmlabel = '{SqlTextLiteral(label.Label.Id)}'")
                                        While rs.Read()
                                            ' Collects address names from all labels, each
                                            ' followed by ", ". Two matches A and B give "A, B, ",
                                            ' with the trailing separator kept.
                                            adressen = adressen & rs("Bezeichnung").ToString & ", "
                                        End While
                                        rs.Close()
                                    Next
                                    ' The row is attached to the group's first route ID, with
                                    ' ESV_ENR and HaupteinsatzID set to -1 and Offen set to true.
                                    ' Apostrophes in the free-text fields are doubled before
                                    ' insertion.
                                    conn.ExecStatement($"INSERT INTO ExterneAlarmierungen (AlarmwegID, AlarmID, ESV_ENR, Offen, HaupteinsatzID, EventID, StartDate, AbrufDate, Alarmmeldung, Alarmadressen, EO, Lat, Lon) VALUES ({Alarmweg.IDs(0)}, {newAlarm.Id}, -1, true, -1, {newAlarm.Event.Id}, '{SqlTextLiteral(newAlarm.StartDate)}', '{isoTimestamp}', '{Replace(newAlarm.Message, "'", "''")}', '{Replace(adressen, "'", "''")}', '{Replace(newAlarm.OptionalContent.Address, "'", "''")}', '{SqlTextLiteral(newAlarm.OptionalContent.Latitude.ToObject(Of String))}', '{SqlTextLiteral(newAlarm.OptionalContent.Longitude.ToObject(Of String))}')", True)
                                End If
                            Next
                        End If
                    ' This branch only removes stored alarms that the service no longer lists. It
                    ' inserts nothing and applies no address or takeover filtering.
                    Case "Divera24/7"
                        Dim objDiveraSchnittstelle As New DiveraSchnittstelle
                        Dim NewExtAlarms As List(Of DiveraSchnittstelle.DiveraDBAlarm) = New List(Of DiveraSchnittstelle.DiveraDBAlarm)()
                        Dim ListNewDiveraAlarms As List(Of ESV1.Core.Model.Divera.DiveraAlarmGet) = objDiveraSchnittstelle.GetAlarms(Alarmweg)
                        Dim rs As OleDbDataReader = conn.ExecQuery($"SELECT * FROM ExterneAlarmierungen WHERE AlarmwegID IN ({String.Join(",", Alarmweg.IDs)})")
                        While rs.Read()
                            Dim DBAlarm As New DiveraSchnittstelle.DiveraDBAlarm
                            DBAlarm.alarm = New ESV1.Core.Model.Divera.DiveraAlarmGet()
                            DBAlarm.id = Convert.ToInt64(rs("ID"))
                            ' Divera alarm IDs are read as 32-bit values, while GroupAlarm IDs are
                            ' read as 64-bit values.
                            DBAlarm.alarm.Id = Convert.ToInt32(rs("AlarmID"))
                            NewExtAlarms.Add(DBAlarm)
                        End While
                        conn.FreeDB()
                        rs.Close()
                        'phase 01: Prüfung, ob Alarmierungen der Datenbank noch aktuell sind (In Schnittstelle vorhanden)
                        For Each DBAlarm In NewExtAlarms
                            DBAlarm.stillExists = ListNewDiveraAlarms.Exists(Function(Check) Check.Id = DBAlarm.alarm.Id)
                        Next
                        'phase 02: Aktualisierung der Datenbank
                        For Each oldAlarm In NewExtAlarms
                            If Not oldAlarm.stillExists Then
                                conn.ExecStatement($"DELETE FROM ExterneAlarmierungen WHERE ID = {oldAlarm.id}", True)
                                conn.FreeDB()
                            End If
                        Next
                    Case "PowerAlarm"
                    Case Else
                End Select
                ' The default instance would be this worker thread's own, never shown (and a form made on a
                ' worker leaves Mono's WinForms unable to finish the UI thread's next web request): the
                ' open list is refreshed on its own thread.
                For Each Dialog In Application.OpenForms.OfType(Of AlarmAusSchnittstelleDialog)().ToList()
                    ' BeginInvoke only queues the reload on the dialog's thread and returns
                    ' without waiting.
                    Dialog.BeginInvoke(New Action(AddressOf Dialog.offene_Alarme_laden))
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Asynchrone Prüfung, ob neue Alarme in der Datenbank vorhanden sind
    ''' </summary>
    ''' <returns></returns>
    Public Function CheckForOpenAlarms() As IAsyncResult
        ' Uses the same BeginInvoke/EndInvoke pattern as LoadOpenAlarmsToDB.
        Dim Zielaktion = New Action(AddressOf CheckForOpenAlarmsWorker)
        Return Zielaktion.BeginInvoke(AddressOf Zielaktion.EndInvoke, Nothing)
    End Function
    ''' <summary>
    ''' Worker-Thread zum Prüfen, ob neue Alarme in der Datenbank vorhanden sind
    ''' </summary>
    Private Sub CheckForOpenAlarmsWorker()
        Dim conn As DbHelper.DBConnection
        If Funkruf.con_text <> "" Then
            conn = New DbHelper.DBConnection
        Else
            Exit Sub
        End If
        'Prüfen, ob neue Alarmierungen vorhanden sind
        If Funkruf.LoadOpenAlarmsHandle IsNot Nothing Then
            If Funkruf.LoadOpenAlarmsHandle.IsCompleted() Then
                Dim rs As OleDbDataReader = conn.ExecQuery("SELECT COUNT(*) AS cnt FROM ExterneAlarmierungen WHERE Ignored = 0")
                rs.Read()
                ' Any row not marked as ignored sets the flag; for example, a count of 3 gives
                ' True and 0 gives False.
                Dim AlarmCount As Integer = rs("cnt")
                If AlarmCount > 0 Then
                    Funkruf.ExterneAlarmierungenVerfügbar = True
                Else
                    Funkruf.ExterneAlarmierungenVerfügbar = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new External Alarm into the Database
    ''' </summary>
    ''' <param name="ID_Haupteinsatz"></param>
    ''' <param name="ENr"></param>
    ''' <param name="Alarm"></param>
    ''' <param name="ID_Alarm"></param>
    ''' <param name="EventID"></param>
    ''' <returns></returns>
    Public Function AlarmToDB(ID_Haupteinsatz As String, ENr As String, Alarm As Alarmierungen.GroupAlarmAlarmierung, ID_Alarm As Long, EventID As Long) As Boolean
        Dim conn = New DbHelper.DBConnection
        ' AlarmwegID, ENr and the incident ID go in unquoted, while EventID and AlarmID are quoted
        ' as text. The phase 02 count and closeEvents compare against that text form. The method
        ' returns True when at least one row was written.
        Dim Rows As Integer = conn.ExecStatement("INSERT INTO Alarmierungen (AlarmwegID,EventID,AlarmID,ESV_ENR,Offen,HaupteinsatzID) VALUES (" + Alarm.AlarmwegID + ",'" + EventID.ToString + "','" + ID_Alarm.ToString + "'," + Alarm.ENr + ",true," + ID_Haupteinsatz + ")", True)
        Return (Rows > 0)
    End Function

    ''' <summary>
    ''' Inserts a new External Alarm into the Database
    ''' </summary>
    ''' <param name="ID_Haupteinsatz"></param>
    ''' <param name="ENr"></param>
    ''' <param name="Alarm"></param>
    ''' <param name="ID_Alarm"></param>
    ''' <returns></returns>
    Public Function AlarmToDB(ID_Haupteinsatz As String, ENr As String, Alarm As Alarmierungen.DiveraAlarmierung, ID_Alarm As Integer) As Boolean
        Dim conn = New DbHelper.DBConnection
        ' No EventID is written here, so these rows are skipped by closeEvents, which selects only
        ' rows with EventID IS NOT NULL.
        Dim Rows As Integer = conn.ExecStatement("INSERT INTO Alarmierungen (AlarmwegID,AlarmID,ESV_ENR,Offen,HaupteinsatzID) VALUES (" + Alarm.AlarmwegID + ",'" + ID_Alarm.ToString + "'," + Alarm.ENr + ",true," + ID_Haupteinsatz + ")", True)
        Return (Rows > 0)
    End Function

    ''' <summary>
    ''' Inserts a new External Alarm into the Database
    ''' </summary>
    ''' <param name="ID_Haupteinsatz"></param>
    ''' <param name="ENr"></param>
    ''' <param name="Alarm"></param>
    ''' <param name="ID_Alarm"></param>
    ''' <returns></returns>
    Public Function AlarmToDB(ID_Haupteinsatz As String, ENr As String, Alarm As Alarmierungen.PoweralarmAlarmierung, ID_Alarm As Integer) As Boolean
        Dim conn = New DbHelper.DBConnection
        ' Writes the same columns as the Divera overload.
        Dim Rows As Integer = conn.ExecStatement("INSERT INTO Alarmierungen (AlarmwegID,AlarmID,ESV_ENR,Offen,HaupteinsatzID) VALUES (" + Alarm.AlarmwegID + ",'" + ID_Alarm.ToString + "'," + Alarm.ENr + ",true," + ID_Haupteinsatz + ")", True)
        Return (Rows > 0)
    End Function

    ''' <summary>
    ''' Returns APIResponse object after performing API request
    ''' </summary>
    ''' <param name="uri">API Endpoint</param>
    ''' <param name="jsonDataBytes">Data bytes to send (can be null)</param>
    ''' <param name="contentType">Content type (can be null)</param>
    ''' <param name="method">HTTP Method</param>
    ''' <param name="requestHeaders">Dictionary containing all attached HTTP-Headers</param>
    ''' <returns>APIResponse</returns>
    Public Function SendToAPI(uri As Uri, Optional jsonDataBytes As Byte() = Nothing, Optional contentType As String = Nothing, Optional method As String = "GET", Optional requestHeaders As Dictionary(Of String, String) = Nothing) As ESV1.Core.Response.APIResponse
        ' Every exception is caught, so callers always get an APIResponse: Success with the body,
        ' or Failed with the exception message.
        Dim apiResponse As New ESV1.Core.Response.APIResponse()

        Try
            Dim responseText As String
            Dim httpRequestHeader As KeyValuePair(Of String, String)

            ' Sets TLS 1.2 on ServicePointManager, which applies to every later request in the
            ' process.
            System.Net.ServicePointManager.SecurityProtocol = CType(SecurityProtocolType.Tls12, SecurityProtocolType)
            ' The comparison is case-sensitive, so "get" takes the request-stream path below.
            If method = "GET" Then
                ' Perform GET request to the API

                Dim webClient As New WebClient()

                If requestHeaders IsNot Nothing Then
                    For Each httpRequestHeader In requestHeaders
                        webClient.Headers.Add(httpRequestHeader.Key, httpRequestHeader.Value)
                    Next
                End If

                Dim responseBytes As Byte() = webClient.DownloadData(uri)

                ' The body is decoded as UTF-8 whatever charset the server declares.
                responseText = System.Text.Encoding.UTF8.GetString(responseBytes)
            Else
                ' Create an HttpWebRequest
                Dim request As WebRequest = HttpWebRequest.Create(uri)
                ' Non-GET calls need jsonDataBytes; passing Nothing throws here and ends as a
                ' Failed response.
                request.ContentLength = jsonDataBytes.Length
                request.ContentType = contentType
                request.Method = method

                If requestHeaders IsNot Nothing Then
                    For Each httpRequestHeader In requestHeaders
                        request.Headers.Add(httpRequestHeader.Key, httpRequestHeader.Value)
                    Next
                End If

                ' Write the JSON data to the request stream
                Using requestStream = request.GetRequestStream()
                    ' The body is written before GetResponse. An HTTP error status raises a
                    ' WebException, which the Catch turns into Failed.
                    requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                    requestStream.Close()
                    Using Stream As System.IO.Stream = request.GetResponse().GetResponseStream()
                        Using reader As New System.IO.StreamReader(Stream)
                            responseText = reader.ReadToEnd()
                        End Using
                    End Using
                End Using
            End If

            ' Success only means no exception occurred; the body's content is not examined.
            apiResponse.Status = ESV1.Core.Response.ResponseStatus.Success
            apiResponse.Result = responseText

            Return apiResponse
        Catch ex As Exception
            apiResponse.Status = ESV1.Core.Response.ResponseStatus.Failed
            apiResponse.Result = ex.Message

            Return apiResponse
        End Try
    End Function

    ''' <summary>
    ''' Closes the open alarms of the current incident (Variable.Einsatz_aktuell) and the given ENr
    ''' at their providers. It then returns True only if none of them is still marked open in the
    ''' database.
    ''' </summary>
    Public Function closeAlarms(ENr As String) As Boolean
        Dim conn = New DbHelper.DBConnection
        Dim conn2 = New DbHelper.DBConnection
        ' Once closeEvents reports success, it is not called again for later GroupAlarm rows. If
        ' it fails, the next GroupAlarm row calls it again.
        Dim EventsClosed As Boolean = False
        Dim rs As OleDbDataReader = conn.ExecQuery($"select * from Alarmierungen inner join Alarmweg ON Alarmierungen.AlarmwegID = Alarmweg.ID where Alarmierungen.HaupteinsatzID = {Variable.Einsatz_aktuell} and Alarmierungen.ESV_ENR = {ENr} AND Offen = true")
        While rs.Read()
            Dim AlarmID = rs("AlarmID").ToString
            Dim Offen As Boolean = rs("Offen")
            Dim Anbieter = rs("Anbieter").ToString
            Dim APIKey = rs("APIKey").ToString
            Dim LizenzID = rs("LizenzID").ToString
            Dim responseText As String
            Dim request As WebRequest
            Dim APIResp As New ESV1.Core.Response.APIResponse
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            If Anbieter = "GroupAlarm" And Not EventsClosed Then
                Dim closed As Boolean = closeEvents(ENr)
                If closed Then EventsClosed = True
            ElseIf Anbieter = "Divera24/7" Then
                Try
                    'Alarmierung archivieren
                    request = WebRequest.Create(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Divera", "https://app.divera247.com")}/api/v2/alarms/archive/{AlarmID}?accesskey={APIKey}"))
                    request.Method = "POST"
                    Dim closeResponse As DiveraCloseResponse

                    ' The archive call is a POST with an empty body; the stream is opened and
                    ' closed at once.
                    Using Stream As System.IO.Stream = request.GetRequestStream()
                        Stream.Close()
                        Using responseStream = request.GetResponse().GetResponseStream()
                            Using reader = New System.IO.StreamReader(responseStream)
                                responseText = reader.ReadToEnd
                            End Using
                        End Using
                    End Using
                    APIResp.Status = ESV1.Core.Response.ResponseStatus.Success
                    APIResp.Result = responseText
                    closeResponse = JsonSerializer.Deserialize(Of DiveraCloseResponse)(APIResp.Result)
                    ' Only a response whose Success is true marks the alarm closed; otherwise the
                    ' row stays open and counts in the final check.
                    If closeResponse.Success Then
                        ' Updates every Alarmierungen row with this AlarmID, whatever incident it
                        ' belongs to.
                        conn2.ExecStatement("update Alarmierungen set Offen=false where AlarmID = '" & AlarmID & "'", True)
                    End If
                Catch ex As Exception
                    ' A 404 is recognised only by this exact localised message text. It is treated
                    ' as already closed, so the row is marked closed after a warning.
                    If ex.Message = "Der Remoteserver hat einen Fehler zurückgegeben: (404) Nicht gefunden." Then
                        MsgBox($"Die Alarmierung mit der ID {AlarmID} konnte nicht geschlossen werden. Es ist ein Fehler aufgetreten: {vbCrLf}{ex.Message}{vbCrLf}Wurde die Alarmierung möglicherweise schon anderweitig beendet?{vbCrLf}Die Alarmierung wird als 'beendet' gespeichert, bitte Prüfen Sie den Status manuell.", MsgBoxStyle.Critical, "Warnung")
                        conn2.ExecStatement("update Alarmierungen set Offen=false where AlarmID = '" & AlarmID & "'", True)
                    Else
                        ' Other errors leave the row open, so the final count makes the method
                        ' return False.
                        MsgBox($"Die Alarmierung mit der ID {AlarmID} konnte nicht geschlossen werden. Es ist ein Fehler aufgetreten: {ex.Message}", MsgBoxStyle.Critical, "Warnung")
                        APIResp.Status = ESV1.Core.Response.ResponseStatus.Failed
                        APIResp.Result = ex.Message
                    End If
                End Try
            ElseIf Anbieter = "PowerAlarm" Then
            End If
        End While
        ' Closed when none of the incident's alarms is left open.
        rs = conn.ExecQuery($"select count(*) from Alarmierungen where HaupteinsatzID = {Variable.Einsatz_aktuell} and ESV_ENR = {ENr} AND Offen = true")
        rs.Read()
        ' For example, with two open rows of which only one was archived, the count is 1 and the
        ' result is False.
        Return CInt(rs(0)) = 0
    End Function

    ''' <summary>
    ''' Liefert den Text eines Wertes zur Verwendung innerhalb eines SQL-Textliterals
    ''' </summary>
    Private Shared Function SqlTextLiteral(value As Object) As String
        ' Nothing gives an empty string; otherwise each apostrophe is doubled, so "a'b" becomes
        ' "a''b".
        If value Is Nothing Then Return ""
        Return value.ToString().Replace("'", "''")
    End Function

    ''' <summary>
    ''' Closes each distinct GroupAlarm event of the current incident and ENr with a PATCH call,
    ''' then marks all rows of that event closed. It returns False if any event raised an exception,
    ''' including a 404 after which the rows were still marked closed. An unexpected success message
    ''' leaves the rows open but still returns True.
    ''' </summary>
    Public Function closeEvents(ENr As String) As Boolean
        'APIKey ermitteln
        Dim conn = New DbHelper.DBConnection
        Dim conn2 = New DbHelper.DBConnection
        ' The outer reader on conn is read through conn.Reader while conn2 runs the lookups and
        ' updates.
        conn.ExecQuery($"SELECT DISTINCT EventID FROM Alarmierungen WHERE HaupteinsatzID = {Variable.Einsatz_aktuell} AND ESV_ENR = {ENr} AND EventID IS NOT NULL")
        Dim err As Boolean = False
        While conn.Reader.Read
            conn2.ExecQuery($"SELECT * FROM Alarmierungen INNER JOIN Alarmweg ON Alarmierungen.AlarmwegID = Alarmweg.ID WHERE Alarmierungen.EventID = '{conn.Reader("EventID")}'")
            ' Only the first matching row supplies the API key and EventID.
            conn2.Reader.Read()
            Dim APIKey = conn2.Reader("APIKey").ToString
            Dim LizenzID = conn2.Reader("LizenzID").ToString
            Dim EventID = conn2.Reader("EventID").ToString
            ' Releases conn2 so that it can run the update statements below.
            conn2.FreeDB()

            'Event schließen
            Dim request As WebRequest
            Dim responseText As String
            Dim APIResp As New ESV1.Core.Response.APIResponse
            Dim closeResponse As ESV1.Core.Response.GroupAlarm.GroupAlarmCloseResponse
            System.Net.ServicePointManager.SecurityProtocol = CType(SecurityProtocolType.Tls12, SecurityProtocolType)
            Try
                ' Create an HttpWebRequest
                request = WebRequest.Create(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_GroupAlarm", "https://app.groupalarm.com")}/api/v1/event/{EventID}"))
                ' A PATCH with an empty body, authenticated through the API-TOKEN header.
                request.Method = "PATCH"
                request.Headers.Add("API-TOKEN", APIKey)

                Using Stream As System.IO.Stream = request.GetRequestStream()
                    Stream.Close()
                    Using responseStream = request.GetResponse().GetResponseStream()
                        Using reader = New System.IO.StreamReader(responseStream)
                            responseText = reader.ReadToEnd
                        End Using
                    End Using
                End Using
                APIResp.Status = ESV1.Core.Response.ResponseStatus.Success
                APIResp.Result = responseText
                closeResponse = JsonSerializer.Deserialize(Of ESV1.Core.Response.GroupAlarm.GroupAlarmCloseResponse)(APIResp.Result)
                ' Rows are closed only when the response message matches this text exactly.
                If closeResponse.message = "Ereignis erfolgreich geschlossen" Then
                    conn2.ExecStatement($"update Alarmierungen set Offen=false where EventID = '{EventID}'", True)
                End If
            Catch ex As Exception
                ' Uses the same localised 404 text check as closeAlarms; err is set in both
                ' branches.
                If ex.Message = "Der Remoteserver hat einen Fehler zurückgegeben: (404) Nicht gefunden." Then
                    MsgBox($"Das Event mit der ID {EventID} konnte nicht geschlossen werden. Es ist ein Fehler aufgetreten: {vbCrLf}{ex.Message}{vbCrLf}Wurde das Event möglicherweise schon anderweitig beendet?{vbCrLf}Das Event wird als 'beendet' gespeichert, bitte Prüfen Sie den Status manuell.", MsgBoxStyle.Critical, "Warnung")
                    conn2.ExecStatement($"update Alarmierungen set Offen=false where EventID = '{EventID}'", True)
                    err = True
                Else
                    MsgBox($"Das Event mit der ID {EventID} konnte nicht geschlossen werden. Es ist ein Fehler aufgetreten: {ex.Message}", MsgBoxStyle.Critical, "Warnung")
                    APIResp.Status = ESV1.Core.Response.ResponseStatus.Failed
                    APIResp.Result = ex.Message
                    err = True
                End If
            End Try
        End While
        If Not err Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
