' Sends alarms to the Divera 24/7 web API and reads current alarms back from it. Both
' CreateDiveraAlarm overloads build a DiveraAlarmInput, serialize it to JSON and POST it through
' AlarmSchnittstelle. The target URL is built from a configurable base address and the alarm's
' access key. On success, an overload stores the returned alarm id and writes one radio-log entry
' per vehicle; on failure it writes failure entries. Either way it then pushes the "funkprotokoll"
' table once and informs the user. GetAlarms polls the same endpoint with GET and retries when a
' request fails.
Imports System.Globalization
Imports System.Text
Imports System.Text.Json
Imports ESV1.Core.Model.Divera
Imports ESV1.Core.Response.Divera


Public Class DiveraSchnittstelle
    ''' <summary>
    ''' Returns True only when the API answered with Status 0 and the response reports Success.
    ''' Every other outcome, including no internet connection, returns False after showing a message
    ''' box.
    ''' </summary>
    Public Function CreateDiveraAlarm(enr As String, stichwort As String, adresse As String, prio As String, sonderrechte As Boolean, fahrzeuge As String, bemerkung As String, lat As String, lng As String, alarmierung As Alarmierungen.DiveraAlarmierung) As Boolean
        If Netzwerk.internet(True) = True Then
            Try
                ' The JA/NEIN wording appears only in Text; Priority receives the Boolean itself.
                Dim srechte As String = ""
                If sonderrechte = True Then
                    srechte = "JA"
                Else
                    srechte = "NEIN"
                End If

                Dim f As New DiveraAlarmInput()

                ' The foreign id joins the current operation and the entry number; for example,
                ' operation 12 and entry 3 give "12-3".
                f.Alarm.ForeignID = $"{Variable.Einsatz_aktuell}-{enr}"
                f.Alarm.Title = $"{stichwort} / ESV-ENR: {Variable.Einsatz_aktuell}-{enr}"
                f.Alarm.Text = $"{stichwort}, Adresse: {adresse}, Prio: {prio}, Meldung: {bemerkung}, Sonderrechte: {srechte}"
                f.Alarm.Address = adresse
                f.Alarm.Priority = sonderrechte
                ' A decimal comma is turned into a dot and parsed with the invariant culture, so
                ' "48,137" becomes 48.137. A null or empty value sends 0.0, while text that is not
                ' a number throws and ends in the Catch block.
                If Not String.IsNullOrEmpty(lat) Then f.Alarm.Latitude = Convert.ToDouble(lat.Replace(",", "."), CultureInfo.InvariantCulture) Else f.Alarm.Latitude = 0.0
                If Not String.IsNullOrEmpty(lng) Then f.Alarm.Longitude = Convert.ToDouble(lng.Replace(",", "."), CultureInfo.InvariantCulture) Else f.Alarm.Longitude = 0.0
                ' Report repeats Text without the Sonderrechte part.
                f.Alarm.Report = $"{stichwort}, Adresse: {adresse}, Prio: {prio}, Meldung: {bemerkung}"

                f.Alarm.Group = New List(Of String)

                ' Every RIC of the alarm configuration goes into Group, in its listed order.
                For Each ric As String In alarmierung.RICS
                    f.Alarm.Group.Add(ric)
                Next

                ' The names are trimmed and empty entries dropped: "LF1, RW1" gives "LF1" and "RW1",
                ' and an empty string gives no vehicle.
                Dim iEinheiten As String() = fahrzeuge.Split(","c)
                Dim lEinheiten As List(Of String) = iEinheiten.Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0).ToList

                f.Alarm.Vehicle = lEinheiten

                ' The JSON is sent as UTF-8 bytes with content type application/json.
                Dim jsonString As String = JsonSerializer.Serialize(f)
                Dim postData As Byte() = Encoding.UTF8.GetBytes(jsonString)

                Dim conn As New AlarmSchnittstelle
                ' The base address is read from the "URL_Divera" setting, falling back to the
                ' public Divera host. The access key is passed as a query parameter.
                Dim response As ESV1.Core.Response.APIResponse = conn.SendToAPI(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Divera", "https://app.divera247.com")}/api/v2/alarms?accesskey={alarmierung.AccessKey}"), postData, "application/json", "POST", Nothing)

                Dim errorJson As Boolean = False
                Dim deserialized As DiveraAlarmResponse

                ' Status 0 counts as a completed request, and only then is the body parsed. The
                ' deserialized object is therefore assigned only on this path, and it is read only
                ' when errorJson stays False.
                If response.Status = 0 Then
                    deserialized = JsonSerializer.Deserialize(Of DiveraAlarmResponse)(response.Result)
                    If deserialized.Success = True Then
                        errorJson = False
                    Else
                        errorJson = True
                    End If
                Else
                    errorJson = True
                End If

                If errorJson = False Then
                    ' The id Divera assigned to the new alarm is stored together with the alarm
                    ' configuration.
                    conn.AlarmToDB(Variable.Einsatz_aktuell, alarmierung.ENr, alarmierung, deserialized.Data.Id)

                    For Each fw As Vehicle In alarmierung.Vehicles
                        ' The RICs are joined with ", " and no separator after the last, so "A",
                        ' "B", "C" gives "Gruppen-RICs: A, B, C".
                        Dim adresstitel As New StringBuilder($"Gruppen-RICs: ")
                        Dim i As Integer = 0

                        For Each ric As String In fw.Alarmwege
                            If i < fw.Alarmwege.Count - 1 Then adresstitel.Append(ric & ", ") Else adresstitel.Append(ric)
                            i = i + 1
                        Next

                        ' On success the log entry is written under the vehicle's own radio call
                        ' sign, one entry per vehicle.
                        meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", fw.Funkruf, $"{alarmierung.Bezeichnung} - Alarmierung erfolgreich! {adresstitel}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next

                    ' The log table is pushed once after all entries rather than once per vehicle.
                    Funkruf.DB_Update_Senden("funkprotokoll")
                    Dim dialog As New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    dialog.Show()
                    Return True
                Else
                    For Each fw As Vehicle In alarmierung.Vehicles
                        Dim adresstitel As New StringBuilder($"Gruppen-RICs: ")
                        Dim i As Integer = 0

                        For Each ric As String In fw.Alarmwege
                            If i < fw.Alarmwege.Count - 1 Then adresstitel.Append(ric & ", ") Else adresstitel.Append(ric)
                            i = i + 1
                        Next

                        ' On failure the entries carry the dispatcher's code as sender and name
                        ' the vehicle in the text instead.
                        meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung von {fw.Funkruf} fehlgeschlagen! {adresstitel}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next

                    Funkruf.DB_Update_Senden("funkprotokoll")
                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If

            Catch ex As Exception
                ' One entry is written here no matter how many vehicles the alarm has, with the
                ' exception message as the reason.
                meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung fehlgeschlagen! Grund: {ex.Message}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                Funkruf.DB_Update_Senden("funkprotokoll")
                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            ' Without a connection nothing is sent and nothing is logged.
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Achtung")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same flow as the other overload, but the caller supplies the complete alarm text. No Report
    ''' is set, and priority and remark are not separate parameters.
    ''' </summary>
    Public Function CreateDiveraAlarm(alarmtext As String, enr As String, stichwort As String, adresse As String, sonderrechte As Boolean, fahrzeuge As String, lat As String, lng As String, alarmierung As Alarmierungen.DiveraAlarmierung) As Boolean
        If Netzwerk.internet(True) = True Then
            Try
                Dim f As New DiveraAlarmInput()

                f.Alarm.ForeignID = $"{Variable.Einsatz_aktuell}-{enr}"
                f.Alarm.Title = $"{stichwort} / ESV-ENR: {Variable.Einsatz_aktuell}-{enr}"
                f.Alarm.Text = alarmtext
                f.Alarm.Address = adresse
                f.Alarm.Priority = sonderrechte
                ' Coordinates are handled as in the other overload: comma to dot, invariant
                ' parsing, and 0.0 when empty.
                If Not String.IsNullOrEmpty(lat) Then f.Alarm.Latitude = Convert.ToDouble(lat.Replace(",", "."), CultureInfo.InvariantCulture) Else f.Alarm.Latitude = 0.0
                If Not String.IsNullOrEmpty(lng) Then f.Alarm.Longitude = Convert.ToDouble(lng.Replace(",", "."), CultureInfo.InvariantCulture) Else f.Alarm.Longitude = 0.0

                f.Alarm.Group = New List(Of String)

                For Each ric As String In alarmierung.RICS
                    f.Alarm.Group.Add(ric)
                Next

                ' Vehicle names are split on commas, trimmed, and empty pieces are dropped, as in
                ' the first overload.
                Dim iEinheiten As String() = fahrzeuge.Split(","c)
                Dim lEinheiten As List(Of String) = iEinheiten.Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0).ToList

                f.Alarm.Vehicle = lEinheiten

                Dim jsonString As String = JsonSerializer.Serialize(f)
                Dim postData As Byte() = Encoding.UTF8.GetBytes(jsonString)

                Dim conn As New AlarmSchnittstelle
                ' The request goes to the same endpoint, with the same access key and POST method,
                ' as the first overload.
                Dim response As ESV1.Core.Response.APIResponse = conn.SendToAPI(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Divera", "https://app.divera247.com")}/api/v2/alarms?accesskey={alarmierung.AccessKey}"), postData, "application/json", "POST", Nothing)

                Dim errorJson As Boolean = False
                Dim deserialized As DiveraAlarmResponse

                If response.Status = 0 Then
                    deserialized = JsonSerializer.Deserialize(Of DiveraAlarmResponse)(response.Result)
                    If deserialized.Success = True Then
                        errorJson = False
                    Else
                        errorJson = True
                    End If
                Else
                    errorJson = True
                End If

                If errorJson = False Then
                    ' Success handling matches the first overload: store the id, log per vehicle,
                    ' push the log once.
                    conn.AlarmToDB(Variable.Einsatz_aktuell, alarmierung.ENr, alarmierung, deserialized.Data.Id)

                    For Each fw As Vehicle In alarmierung.Vehicles
                        Dim adresstitel As New StringBuilder($"Gruppen-RICs: ")
                        Dim i As Integer = 0

                        For Each ric As String In fw.Alarmwege
                            If i < fw.Alarmwege.Count - 1 Then adresstitel.Append(ric & ", ") Else adresstitel.Append(ric)
                            i = i + 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", fw.Funkruf, $"{alarmierung.Bezeichnung} - Alarmierung erfolgreich! {adresstitel}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next

                    Funkruf.DB_Update_Senden("funkprotokoll")
                    Dim dialog As New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    dialog.Show()
                    Return True
                Else
                    For Each fw As Vehicle In alarmierung.Vehicles
                        Dim adresstitel As New StringBuilder($"Gruppen-RICs: ")
                        Dim i As Integer = 0

                        For Each ric As String In fw.Alarmwege
                            If i < fw.Alarmwege.Count - 1 Then adresstitel.Append(ric & ", ") Else adresstitel.Append(ric)
                            i = i + 1
                        Next

                        meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung von {fw.Funkruf} fehlgeschlagen! {adresstitel}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                    Next

                    Funkruf.DB_Update_Senden("funkprotokoll")
                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If

            Catch ex As Exception
                meldungen.Meldung_Funkptrotokoll_eintragen("Divera 24/7", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung fehlgeschlagen! Grund: {ex.Message}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False, "", "")
                Funkruf.DB_Update_Senden("funkprotokoll")
                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Achtung")
            Return False

        End If
    End Function

    ''' <summary>
    ''' Returns the alarms visible to this Alarmweg's API key. A request that keeps failing yields
    ''' an empty list. An exception or a missing connection yields Nothing, so callers must handle
    ''' both.
    ''' </summary>
    Public Function GetAlarms(Aw As Alarmweg) As List(Of DiveraAlarmGet)
        If Netzwerk.internet(True) = True Then
            Try
                Dim Result As New List(Of DiveraAlarmGet)
                Dim response As ESV1.Core.Response.APIResponse

                Dim deserialized As New DiveraGetAlarmResponse
                Dim i As Integer = 0
                Dim conn As New AlarmSchnittstelle
                Dim ItemsReceived As Boolean
                Dim JsonOK As Boolean

                ' The loop ends at the first request with Status 0; any other status repeats the
                ' request immediately.
                Do
                    response = conn.SendToAPI(New Uri($"{XML_Verarbeitung.XML_lesen_Standard("URL_Divera", "https://app.divera247.com")}/api/v2/alarms?accesskey={Aw.APIKey}"), Nothing, Nothing, "GET", Nothing)

                    ItemsReceived = False
                    JsonOK = False

                    If response.Status = 0 Then
                        JsonOK = True
                        i = 0

                        ' An empty items array is not deserialized; an empty response object is
                        ' built instead. Items is read as string-keyed pairs, which a JSON array
                        ' does not match.
                        If response.Result.Contains("""items"":[]") = False Then deserialized = JsonSerializer.Deserialize(Of DiveraGetAlarmResponse)(response.Result) Else deserialized = New DiveraGetAlarmResponse With {.Data = New DiveraGetAlarmResponseData}
                        ' When Items is Nothing, ItemsReceived stays False and the method returns
                        ' an empty list.
                        If deserialized.Data.Items IsNot Nothing Then ItemsReceived = True Else ItemsReceived = False
                        Exit Do
                    Else
                        JsonOK = False
                    End If

                    ' The check comes before the increment, so failures at i = 0 through 5 make
                    ' six requests in all. Only then is an admin-log entry written and the loop
                    ' left.
                    If i = 5 Then
                        Dim log As New LoggingHelper
                        log.SaveToAdminLog("Divera-Schnittstelle", $"Zu viele Fehlversuche auf der Divera-Schnittstelle: {Aw.Bezeichnung}", Funkruf.Dispo_Kürzel)
                        Exit Do
                    End If

                    i = i + 1
                Loop

                If ItemsReceived = True Then

                    ' Only the alarm objects are kept; the keys of Items are dropped.
                    For Each a As KeyValuePair(Of String, DiveraAlarmGet) In deserialized.Data.Items
                        Result.Add(a.Value)
                    Next

                End If

                Return Result

            Catch ex As Exception
                ' The message is shown and Nothing is returned, which is distinct from the empty
                ' list of a failed poll.
                MsgBox(ex.Message)
                Return Nothing
            End Try
        Else
            MsgBox("Abruf der Schnittstelle ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Achtung")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Plain holder with public fields: a Long id, one DiveraAlarmGet as produced by GetAlarms, and
    ''' a Boolean flag. Nothing in this class sets or reads it.
    ''' </summary>
    Public Class DiveraDBAlarm
        Public id As Long
        Public alarm As ESV1.Core.Model.Divera.DiveraAlarmGet
        Public stillExists As Boolean
    End Class
End Class
