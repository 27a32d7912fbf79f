' Sends alarms to the GroupAlarm web API and reads alarms back from it, for the incidents managed
' here. Both CreateGroupAlarmAlarm overloads follow the same path: they collect the label IDs to
' alarm, look in the Alarmierungen table for an open GroupAlarm event of the same incident, and
' either attach to that event or describe a new one. They then post the JSON to the alarm endpoint
' through AlarmSchnittstelle.SendToAPI and, on a valid answer, store it with AlarmToDB. Each
' outcome is written to the radio log (Funkprotokoll) and shown to the user. GetAlarms pages
' through the alarm list of an organisation via GetAlarmsFromAPI, retrying failed calls, and
' returns everything it collected.
Imports ESV1.Core.Model.GroupAlarm
Imports ESV1.Core.Response.GroupAlarm
Imports ESV1.Core.Response
Imports System.Text
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml
Imports Newtonsoft.Json
Imports ESV1.Core.Model
Imports ESV1.Core.Converter

''' <summary>
''' Holds no state of its own; every call opens its own database connections and its own
''' AlarmSchnittstelle, so calls do not depend on each other.
''' </summary>
Public Class GroupAlarmSchnittstelle

    ''' <summary>
    ''' Alarm für einen bestimmten Einsatz an eine Alarmgruppe senden.
    ''' </summary>
    ''' <param name="enr">Einsatznummer, für die der Alarm gesendet werden soll</param>
    ''' <param name="stichwort"></param>
    ''' <param name="adresse"></param>
    ''' <param name="prio"></param>
    ''' <param name="sonderrechte"></param>
    ''' <param name="fahrzeuge"></param>
    ''' <param name="bemerkung"></param>
    ''' <param name="lat"></param>
    ''' <param name="lng"></param>
    ''' <returns></returns>
    Public Function CreateGroupAlarmAlarm(enr As String, stichwort As String, adresse As String, prio As String, sonderrechte As Boolean, fahrzeuge As String, bemerkung As String, lat As String, lng As String, alarmierung As Alarmierungen.GroupAlarmAlarmierung) As Boolean

        ' Returns True only when the API answered with an alarm ID of 1 or more and the result was
        ' stored and logged. No internet, a failed or invalid answer, or any exception shows a
        ' message box and returns False, and the last two also write radio log entries.
        If Netzwerk.internet(True) Then
            Try
                Dim sr As String = ""
                ' The special-rights flag is only spelled out as JA or NEIN for the alarm message
                ' text below.
                If sonderrechte = True Then
                    sr = "JA"
                Else
                    sr = "NEIN"
                End If

                Dim rq As New ESV1.Core.Model.GroupAlarm.GroupAlarmCreateAlarm()
                rq.AlarmResources.Labels = New List(Of ESV1.Core.Model.GroupAlarm.GroupAlarmLabel)()
                ' Every label in the alarmierung becomes one request label with amount -1; each ID
                ' must convert to Int32, otherwise the exception lands in the Catch and is logged.
                For Each id In alarmierung.LabelIDs
                    Dim item As New ESV1.Core.Model.GroupAlarm.GroupAlarmLabel()
                    item.LabelID = Convert.ToInt32(id)
                    item.Amount = Convert.ToInt32("-1")
                    rq.AlarmResources.Labels.Add(item)
                Next

                Dim GroupAlarmEventID As Long
                Dim dbCon As New DbHelper.DBConnection
                ' enr must be a whole number; text such as "12a" throws here and ends in the Catch
                ' block, before anything is sent.
                Dim enrNr As Long = Convert.ToInt64(enr)

                ' The number of open alarm rows with an EventID, for the current main incident and
                ' this ENR, chooses the event: 0 creates a new event, 1 reuses that event, more
                ' than 1 asks the user.
                dbCon.ExecQuery("SELECT COUNT(*) FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true")
                dbCon.Reader.Read()
                Dim setNeuesEvent As Integer = Convert.ToInt32(dbCon.Reader(0).ToString)

                ' With exactly one matching row, the first row read holds the event to reuse.
                If setNeuesEvent = 1 Then
                    dbCon.ExecQuery("SELECT ID, EventID FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true ORDER BY ID")
                    dbCon.Reader.Read()
                    GroupAlarmEventID = Convert.ToInt64(dbCon.Reader("EventID"))
                ElseIf setNeuesEvent > 1 Then
                    ' OK takes the newest event, Cancel aborts the whole alarm.
                    Dim result = MessageBox.Show("Es ist mehr als ein GroupAlarm-Event für diesen Einsatz vorhanden!" & vbNewLine &
                                                 "Soll das neuste Event verwendet werden?" & vbNewLine &
                                                 "Wenn sie abbrechen wird kein Alarm erzeugt!", "Mehr als ein Event vorhanden!", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

                    If result = System.Windows.Forms.DialogResult.OK Then
                        dbCon.ExecQuery("SELECT ID, EventID FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true ORDER BY ID")
                        ' Rows come back ordered by ID, so reading count rows stops on the last
                        ' one, the highest ID. Example: count 3 reads rows 1, 2 and 3 and keeps
                        ' the EventID of row 3.
                        For i = 0 To setNeuesEvent - 1
                            dbCon.Reader.Read()
                        Next
                        GroupAlarmEventID = Convert.ToInt64(dbCon.Reader("EventID"))
                    Else
                        ' Thrown on purpose so the Catch logs the cancellation in the radio log
                        ' with this text and returns False.
                        Throw New Exception("Mehrere GroupAlarm-Events für Einsatz, Abbruch durch Anwender")
                    End If
                Else
                    ' -1 marks that no open event exists, and the next block tests for it.
                    GroupAlarmEventID = -1
                End If

                ' A new event needs a name, external ID and address; an existing event is named
                ' only by its EventID.
                If GroupAlarmEventID = -1 Then
                    rq.EventName = stichwort & " / ESV-ENR: " & Variable.Einsatz_aktuell & "-" & enr
                    rq.EventExternalID = enr
                    rq.OptionalContent.Address = adresse
                Else
                    rq.EventID = GroupAlarmEventID
                End If

                ' The API's other mode is guaranteed, as the trailing note says.
                rq.Mode = "best-effort" '"best-effort or guaranteed

                ' Example: stichwort "B2", prio "1", sonderrechte True gives "B2, Adresse: …,
                ' Prio: 1, Meldung: …, Sonderrechte: JA, Fahrzeuge: …".
                rq.Message = stichwort & ", Adresse: " & adresse & ", Prio: " & prio & ", Meldung: " & bemerkung & ", Sonderrechte: " & sr & ", Fahrzeuge: " & fahrzeuge
                ' Runs for every request, so it replaces the event name built in the new-event
                ' branch, which also held the current main incident number.
                rq.EventName = stichwort & " / ESV-ENR: " & enr

                ' Empty or Nothing coordinates are sent as 0.0. CDbl parses with the current
                ' culture, so the decimal separator in lat and lng must match the system locale or
                ' a conversion error reaches the Catch.
                If Not String.IsNullOrEmpty(lat) Then
                    rq.OptionalContent.Latitude = Newtonsoft.Json.Linq.JToken.FromObject(CDbl(lat))
                Else
                    rq.OptionalContent.Latitude = Newtonsoft.Json.Linq.JToken.FromObject(0.0)
                End If
                If Not String.IsNullOrEmpty(lng) Then
                    rq.OptionalContent.Longitude = Newtonsoft.Json.Linq.JToken.FromObject(CDbl(lng))
                Else
                    rq.OptionalContent.Longitude = Newtonsoft.Json.Linq.JToken.FromObject(0.0)
                End If

                ' The whole request goes out as UTF-8 JSON, and the API key travels only in the
                ' API-TOKEN header.
                Dim jdata = JsonConvert.SerializeObject(rq)
                Dim hdr As New Dictionary(Of String, String)

                hdr.Add("API-TOKEN", alarmierung.APIKey)
                Dim d = Encoding.UTF8.GetBytes(jdata)

                ' Post the data
                Dim ES As New AlarmSchnittstelle()
                ' The base address is read from the XML settings key URL_GroupAlarm and falls back
                ' to the default given in the call; the alarm path is appended to it.
                Dim APi_Response As APIResponse = ES.SendToAPI(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_GroupAlarm", "https://app.groupalarm.com") & "/api/v1/alarm"), d, "application/json", "POST", hdr)

                Dim apiAnswerBad As Boolean = False

                Dim gaResponse As GroupAlarmAlarmResponse

                ' An answer counts as valid only when the transport status is 0 and the returned
                ' alarm has an ID of at least 1; anything else follows the failure branch.
                If APi_Response.Status = 0 Then 'Answer received
                    gaResponse = JsonConvert.DeserializeObject(Of GroupAlarmAlarmResponse)(APi_Response.Result)

                    If gaResponse.Id < 1 Then ' no ID set --> invalid response
                        apiAnswerBad = True
                    Else
                        apiAnswerBad = False
                    End If
                Else
                    apiAnswerBad = True
                End If

                ' The alarm ID and event ID from the answer are stored, and the event ID is what
                ' later calls find when they look for an open event.
                If apiAnswerBad = False Then
                    ' save to DB 
                    ES.AlarmToDB(Einsatz_aktuell, alarmierung.ENr, alarmierung, gaResponse.Id, gaResponse.Event.ID)

                    ' save to Funkprotokoll
                    For Each veh In alarmierung.Vehicles
                        ' Lists the vehicle's alarm paths separated by commas with no trailing
                        ' comma. Example: Alarmwege 3, 7, 9 gives "LabelIDs: 3, 7, 9", and an
                        ' empty list gives just "LabelIDs: ".
                        Dim strb As New StringBuilder("LabelIDs: ")

                        Dim c As Integer = 0
                        For Each lid In veh.Alarmwege
                            If c < veh.Alarmwege.Count - 1 Then
                                strb.Append(lid & ", ")
                            Else
                                strb.Append(lid)
                            End If
                            c += 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", veh.Funkruf, alarmierung.Bezeichnung & " - Alarmierung erfolgreich! " & strb.ToString, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next
                    ' Entries are collected for all vehicles first and the radio log is pushed
                    ' once afterwards.
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    'show success info
                    Dim infoBox = New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    ' Show is non-modal, so True is returned while the info dialog is still open.
                    infoBox.Show()
                    Return True
                Else

                    ' On failure each vehicle gets its own entry, with the dispatcher code as
                    ' sender and the vehicle's call sign in the text.
                    For Each veh In alarmierung.Vehicles
                        Dim strb As New StringBuilder("LabelIDs: ")

                        Dim c As Integer = 0
                        For Each lid In veh.Alarmwege
                            If c < veh.Alarmwege.Count - 1 Then
                                strb.Append(lid & ", ")
                            Else
                                strb.Append(lid)
                            End If
                            c += 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", Funkruf.Dispo_Kürzel, alarmierung.Bezeichnung & " - Alarmierung von " & veh.Funkruf & " fehlgeschlagen! " & strb.ToString, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    ' Modal, so the method returns False only after the user has acknowledged the
                    ' message.
                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If

            Catch ex As Exception
                'add info to funkprotokoll
                meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", Funkruf.Dispo_Kürzel, alarmierung.Bezeichnung & " - Alarmierung fehlgeschlagen! Grund: " & ex.Message, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")

                ' Also catches the user's cancel from the multi-event dialog and any conversion
                ' error, and logs a single entry with the exception message instead of one per
                ' vehicle.
                Funkruf.DB_Update_Senden("funkprotokoll")
                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            ' Nothing is logged in this case; only the message box tells the user.
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation, "Achtung")
            Return False

        End If
    End Function

    ''' <summary>
    ''' Same flow as the first overload, but the message text is passed in ready-made, the
    ''' organisation ID and creator name are set, and the event name is not overwritten after the
    ''' new-event branch.
    ''' </summary>
    Public Function CreateGroupAlarmAlarm(alarmtext As String, enr As String, stichwort As String, adresse As String, lat As String, lng As String, alarmierung As Alarmierungen.GroupAlarmAlarmierung) As Boolean
        If Netzwerk.internet(True) Then
            Try

                Dim rq As New ESV1.Core.Model.GroupAlarm.GroupAlarmCreateAlarm()
                rq.AlarmResources.Labels = New List(Of ESV1.Core.Model.GroupAlarm.GroupAlarmLabel)()
                For Each id In alarmierung.LabelIDs
                    Dim item As New ESV1.Core.Model.GroupAlarm.GroupAlarmLabel()
                    item.LabelID = Convert.ToInt32(id)
                    item.Amount = Convert.ToInt32("-1")
                    rq.AlarmResources.Labels.Add(item)
                Next

                Dim GroupAlarmEventID As Long
                Dim dbCon As New DbHelper.DBConnection
                ' The count is read through dbCon, and the event rows are read through dbCon2.
                Dim dbCon2 As New DbHelper.DBConnection
                Dim enrNr As Long = Convert.ToInt64(enr)

                dbCon.ExecQuery("SELECT COUNT(*) FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true")
                dbCon.Reader.Read()
                Dim setNeuesEvent As Integer = Convert.ToInt32(dbCon.Reader(0).ToString)

                If setNeuesEvent = 1 Then
                    dbCon2.ExecQuery("SELECT ID, EventID FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true ORDER BY ID")
                    dbCon2.Reader.Read()
                    GroupAlarmEventID = Convert.ToInt64(dbCon2.Reader("EventID"))
                ElseIf setNeuesEvent > 1 Then
                    Dim result = MessageBox.Show("Es ist mehr als ein GroupAlarm-Event für diesen Einsatz vorhanden!" & vbNewLine &
                                                 "Soll das neuste Event verwendet werden?" & vbNewLine &
                                                 "Wenn sie abbrechen wird kein Alarm erzeugt!", "Mehr als ein Event vorhanden!", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

                    If result = System.Windows.Forms.DialogResult.OK Then
                        Dim i As Integer = 0
                        dbCon2.ExecQuery("SELECT ID, EventID FROM Alarmierungen WHERE Alarmierungen.HaupteinsatzID = " & Variable.Einsatz_aktuell & " AND Alarmierungen.ESV_ENR = " & enrNr & " AND Alarmierungen.EventID is NOT NULL AND Offen = true ORDER BY ID")
                        ' Reads as many rows as were counted, so it stops on the row with the
                        ' highest ID, the newest event.
                        Do While i < setNeuesEvent
                            dbCon2.Reader.Read()
                            i = i + 1
                        Loop
                        GroupAlarmEventID = Convert.ToInt64(dbCon2.Reader("EventID"))
                    Else
                        Throw New Exception("Mehrere GroupAlarm-Events für Einsatz, Abbruch durch Anwender")
                    End If
                Else
                    GroupAlarmEventID = -1
                End If
                

                ' create a new event for the incident
                If GroupAlarmEventID = -1 Then
                    ' Here the external event ID holds both the current main incident number and
                    ' the ENR, for example "5-12".
                    rq.EventName = stichwort & " / ESV-ENR: " & Variable.Einsatz_aktuell & "-" & enr
                    rq.EventExternalID = Variable.Einsatz_aktuell & "-" & enr
                    rq.OptionalContent.Address = adresse

                    rq.CreatorName = "Einsatzstellenverwaltung"
                    rq.EventExternalID = Variable.Einsatz_aktuell & "-" & enr

                Else
                    ' When an event is reused, only its ID and the creator name identify the
                    ' request.
                    rq.EventID = GroupAlarmEventID
                    rq.CreatorName = "Einsatzstellenverwaltung"
                End If

                rq.Mode = "best-effort"

                ' In VB a Nothing string compares equal to "", so both Nothing and an empty text
                ' send "-" as the message.
                If alarmtext <> "" Then
                    rq.Message = alarmtext
                Else
                    rq.Message = "-"
                End If

                ' OrgaID must convert to Int32, otherwise the Catch reports the failure.
                rq.OrganizationID = Convert.ToInt32(alarmierung.OrgaID)
                If Not String.IsNullOrEmpty(lat) Then
                    rq.OptionalContent.Latitude = Newtonsoft.Json.Linq.JToken.FromObject(CDbl(lat))
                Else
                    rq.OptionalContent.Latitude = Newtonsoft.Json.Linq.JToken.FromObject(0.0)
                End If
                If Not String.IsNullOrEmpty(lng) Then
                    rq.OptionalContent.Longitude = Newtonsoft.Json.Linq.JToken.FromObject(CDbl(lng))
                Else
                    rq.OptionalContent.Longitude = Newtonsoft.Json.Linq.JToken.FromObject(0.0)
                End If

                Dim jdata = JsonConvert.SerializeObject(rq)
                Dim hdr As New Dictionary(Of String, String)

                hdr.Add("API-TOKEN", alarmierung.APIKey)

                Dim d = Encoding.UTF8.GetBytes(jdata)

                ' Post the data
                Dim ES As New AlarmSchnittstelle()
                Dim APi_Response As APIResponse = ES.SendToAPI(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_GroupAlarm", "https://app.groupalarm.com") & "/api/v1/alarm"), d, "application/json", "POST", hdr)


                Dim apiAnswerBad As Boolean = False

                Dim gaResponse As GroupAlarmAlarmResponse

                If APi_Response.Status = 0 Then 'Answer received
                    gaResponse = JsonConvert.DeserializeObject(Of GroupAlarmAlarmResponse)(APi_Response.Result)

                    If gaResponse.Id < 1 Then ' no ID set --> invalid response
                        apiAnswerBad = True
                    Else
                        apiAnswerBad = False
                    End If
                Else
                    apiAnswerBad = True
                End If

                If apiAnswerBad = False Then
                    ' save to DB 
                    ES.AlarmToDB(Einsatz_aktuell, alarmierung.ENr, alarmierung, gaResponse.Id, gaResponse.Event.ID)

                    ' save to Funkprotokoll
                    For Each veh In alarmierung.Vehicles
                        Dim strb As New StringBuilder("LabelIDs: ")

                        Dim c As Integer = 0
                        For Each lid In veh.Alarmwege
                            If c < veh.Alarmwege.Count - 1 Then
                                strb.Append(lid & ", ")
                            Else
                                strb.Append(lid)
                            End If
                            c += 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", veh.Funkruf, alarmierung.Bezeichnung & " - Alarmierung erfolgreich! " & strb.ToString, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    'show success info
                    Dim infoBox = New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    infoBox.Show()

                    Return True
                Else
                    ' save to Funkprotokoll
                    For Each veh In alarmierung.Vehicles
                        Dim strb As New StringBuilder("LabelIDs: ")

                        Dim c As Integer = 0
                        For Each lid In veh.Alarmwege
                            If c < veh.Alarmwege.Count - 1 Then
                                strb.Append(lid & ", ")
                            Else
                                strb.Append(lid)
                            End If
                            c += 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", Funkruf.Dispo_Kürzel, alarmierung.Bezeichnung & " - Alarmierung von " & veh.Funkruf & " fehlgeschlagen! " & strb.ToString, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If
            Catch ex As Exception
                'add info to funkprotokoll
                meldungen.Meldung_Funkptrotokoll_eintragen("GroupAlarm", Funkruf.Dispo_Kürzel, alarmierung.Bezeichnung & " - Alarmierung fehlgeschlagen! Grund: " & ex.Message, DateTime.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")

                Funkruf.DB_Update_Senden("funkprotokoll")
                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation, "Achtung")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Bei Groupalarm ALARME abrufen
    ''' </summary>
    ''' <param name="abfrage"></param>
    ''' <param name="APIKey"></param>
    ''' <returns></returns>
    Private Function GetAlarmsFromAPI(abfrage As GroupAlarmGetAlarms, APIKey As String) As APIResponse
        ' Builds the header with the API key. The query travels only in the URL, and the call is a
        ' GET with no body and no content type.
        Dim jdata = JsonConvert.SerializeObject(abfrage)
        Dim hdr As New Dictionary(Of String, String)

        hdr.Add("API-TOKEN", APIKey)
        Dim d = Encoding.UTF8.GetBytes(jdata)
        ' Post the data
        Dim ES As New AlarmSchnittstelle()

        ' Organisation, page size and offset go as query parameters to the alarms endpoint under
        ' the configured base URL.
        Dim APi_Response As APIResponse = ES.SendToAPI(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_GroupAlarm", "https://app.groupalarm.com") & "/api/v1/alarms?organization=" & abfrage.OrganizationID & "&limit=" & abfrage.Limit & "&offset=" & abfrage.Offset), Nothing, Nothing, "GET", hdr)
        Return APi_Response
    End Function

    ''' <summary>
    ''' Bei Groupalarm ALARM abfragen
    ''' </summary>
    ''' <param name="Aw" ></param>
    ''' <returns></returns>
    Public Function GetAlarms(Aw As Alarmweg) As List(Of GroupAlarmAlarm)
        ' Returns the collected alarms, an empty list when the organisation has none, or Nothing
        ' after no internet, repeated API failures or an exception; callers must tell Nothing
        ' apart from an empty list.
        If Netzwerk.internet(True) Then
            Try
                Dim rq As New ESV1.Core.Model.GroupAlarm.GroupAlarmGetAlarms()
                Dim alarms As New List(Of GroupAlarmAlarm)
                Dim response As APIResponse
                Dim resp As New GroupAlarmGetAlarmsResponse
                Dim c = 0
                Dim tries = 0

                Do
                    ' LizenzID must convert to Int32, otherwise the Catch shows the message and
                    ' returns Nothing.
                    rq.OrganizationID = Convert.ToInt32(Aw.LizenzID) 'can become unstable --> option strict!
                    rq.Limit = 50
                    ' The offset is the page counter c itself, so the requests use offsets 0, 1, 2
                    ' and so on, with a limit of 50 each.
                    rq.Offset = 0 + c

                    Dim apiAnswerBad As Boolean
                    Dim valid As Boolean
                    ' Retries the same page immediately with no delay. tries is 0 to 5 before a
                    ' failure raises it, so at most six failed calls in a row end the loop with
                    ' valid False.
                    While True
                        response = GetAlarmsFromAPI(rq, Aw.APIKey)
                        apiAnswerBad = False
                        valid = False
                        If response.Status = 0 Then 'Answer received
                            valid = True
                            ' Any success resets the failure count, so each page gets a fresh set
                            ' of retries.
                            tries = 0
                            resp = JsonConvert.DeserializeObject(Of GroupAlarmGetAlarmsResponse)(response.Result)

                            ' The flag is True when the answer reports at least one alarm, and
                            ' only then are the alarms of the page added below.
                            If resp.TotalAlarms < 1 Then ' no alarms present
                                apiAnswerBad = False
                            Else
                                apiAnswerBad = True
                            End If
                            Exit While
                        Else
                            valid = False
                            If tries < 5 Then
                                tries = tries + 1
                            Else
                                Exit While
                            End If
                        End If
                    End While

                    ' When all attempts fail the admin log gets an entry and Nothing is returned.
                    If valid = False Then
                        ' Alarms already collected from earlier pages are dropped, because Nothing
                        ' is returned.
                        Dim log As New LoggingHelper
                        log.SaveToAdminLog("GroupAlarm-Schnittstelle", "Zu viele Fehlversuche auf der GroupAlarm-Schnittstelle: " & Aw.Bezeichnung, Funkruf.Dispo_Kürzel)
                        Return Nothing
                    End If

                    ' With a total of 0 nothing is added, and the loop condition below then ends
                    ' the loop after this first page.
                    If apiAnswerBad = True Then
                        For Each l In resp.Alarms
                            alarms.Add(l)
                        Next
                    End If

                    ' Pages are counted up to Ceiling(total / 50). Example: 120 alarms gives 3, so
                    ' c runs 1, 2, 3 and the loop makes three requests. 0 alarms gives 0 - 1,
                    ' which ends the loop at once.
                    c = c + 1
                Loop While Math.Ceiling(resp.TotalAlarms / 50) - c > 0

                ' The alarms come back in the order the pages were received.
                Return alarms
            Catch ex As Exception
                ' Shows only the exception text, with no log entry, and returns Nothing.
                MsgBox(ex.Message)
                Return Nothing
            End Try
        Else
            MsgBox("Abruf der Schnittstelle ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation, "Achtung")
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Pairs an alarm from the API with a numeric id and a stillExists flag; none of its fields are
    ''' set inside this class.
    ''' </summary>
    Public Class GroupAlarmDBAlarm
        Public id As Long
        Public alarm As ESV1.Core.Model.GroupAlarm.GroupAlarmAlarm
        Public stillExists As Boolean
    End Class
End Class
