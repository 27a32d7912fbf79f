''' <summary>
''' Sends an alarm to the PowerAlarm service and records the outcome in the radio log
''' (Funkprotokoll). Both overloads follow the same path: check connectivity, build a
''' PowerAlarmAlarm from the alarmierung's API key, group shortname, a message text and coordinates,
''' serialize it to UTF-8 JSON, POST it through AlarmSchnittstelle.SendToAPI, then parse the reply.
''' They differ only in where the text comes from: the first overload composes it from incident
''' fields, the second takes it ready-made. Success, rejection and exceptions each write a log
''' entry, push the "funkprotokoll" table via Funkruf.DB_Update_Senden and notify the user, and the
''' Boolean result reports whether the service accepted the alarm.
''' </summary>
Public Class PowerAlarmSchnittstelle


    ''' <summary>
    ''' Returns True only when the transport succeeded and the parsed reply has Success = True.
    ''' Every other path, including a missing internet connection, returns False after telling the
    ''' user.
    ''' </summary>
    Public Function CreatePowerAlarmAlarm(ByVal enr As String, ByVal stichwort As String, ByVal adresse As String, ByVal prio As String, ByVal sonderrechte As Boolean, ByVal fahrzeuge As String, ByVal bemerkung As String, ByVal lat As String, ByVal lng As String, ByVal alarmierung As Alarmierungen.PoweralarmAlarmierung) As Boolean

        ' Without connectivity nothing is logged and no request is built; the user only sees a
        ' message box.
        If Netzwerk.internet(True) Then

            Try

                ' Turns the flag into the German text that appears in the alarm message, so True
                ' gives "JA" and False gives "NEIN".
                Dim sonderrechte_str = ""
                If sonderrechte = True Then
                    sonderrechte_str = "JA"
                Else
                    sonderrechte_str = "NEIN"
                End If

                ' For example, stichwort "B2", adresse "Hauptstr. 1", prio "1", bemerkung "Rauch"
                ' and sonderrechte True produce "B2, Adresse: Hauptstr. 1, Prio: 1, Meldung:
                ' Rauch, Sonderrechte: JA".
                Dim _pwalarm As New ESV1.Core.Model.PowerAlarm.PowerAlarmAlarm With {
                        .APIKey = alarmierung.APIKey,
                        .GroupShortname = alarmierung.GroupShortname,
                        .Text = $"{stichwort}, Adresse: {adresse}, Prio: {prio}, Meldung: {bemerkung}, Sonderrechte: {sonderrechte_str}"
                    }

                ' A null or empty coordinate becomes 0 instead of causing an error.
                If Not String.IsNullOrEmpty(lat) Then
                    ' Accepts German decimal commas: "53,5511" becomes "53.5511", which parses as
                    ' 53.5511 under the invariant culture. A value with thousands separators, such
                    ' as "1.234,5", turns into "1.234.5" and throws, which ends in the Catch
                    ' block.
                    _pwalarm.Latitude = Convert.ToDecimal(lat.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    _pwalarm.Latitude = 0
                End If

                If Not String.IsNullOrEmpty(lng) Then
                    _pwalarm.Longitude = Convert.ToDecimal(lng.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    _pwalarm.Longitude = 0
                End If

                ' The serialized object's property names become the JSON field names, and the
                ' resulting text is sent as UTF-8 bytes.
                Dim _json As String = System.Text.Json.JsonSerializer.Serialize(_pwalarm)
                Dim _requestBytes As Byte() = Text.Encoding.UTF8.GetBytes(_json)

                Dim _apirequest As New AlarmSchnittstelle
                ' The endpoint is read from the XML setting URL_PowerAlarm, and the second
                ' argument serves as the default value. Headers are passed as Nothing, so
                ' authentication relies only on the APIKey inside the body.
                Dim _apiResponse As ESV1.Core.Response.APIResponse = _apirequest.SendToAPI(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_PowerAlarm", "https://www.poweralarm.de/api/custom/")), _requestBytes, "application/json", "POST", Nothing)

                Dim _powerAlarmResponse As New ESV1.Core.Response.PowerAlarm.PowerAlarmAlarmResponse
                Dim _error As Boolean = False

                ' Uses a two-stage check: the transport status must be Success and the parsed body
                ' must also report Success. If either check fails, the alarm counts as failed.
                If _apiResponse.Status = ESV1.Core.Response.ResponseStatus.Success Then
                    ' An unparsable body throws a JsonException, and a null result fails on the
                    ' Success access. Both cases are handled by the Catch block.
                    _powerAlarmResponse = System.Text.Json.JsonSerializer.Deserialize(Of ESV1.Core.Response.PowerAlarm.PowerAlarmAlarmResponse)(_apiResponse.Result)

                    If _powerAlarmResponse.Success = True Then
                        _error = False
                    Else
                        _error = True
                    End If
                Else
                    _error = True
                End If


                If _error = False Then


                    Dim FZ_ENR = Einsatzstellenverwaltung.Fahrzeuge.get_FZ_ENR_from_Funkruf(alarmierung.Fahrzeug)
                    Dim EVT_ENR = EVT_abfragen.get_EVT_ENR_from_Funkruf(alarmierung.Fahrzeug)
                    Dim Filter_Suche_ENR = FZ_ENR & EVT_ENR
                    ' A successful alarm is logged under the vehicle's call sign, using the
                    ' timestamp format "dd.MM.yyyy  HH:mm:ss" (with two spaces) and the incident
                    ' number enr.
                    meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", alarmierung.Fahrzeug, $"{alarmierung.Bezeichnung} - Alarmierung erfolgreich! Gruppenkürzel: {alarmierung.GroupShortname}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                    ' Each log entry in this class is immediately followed by this update of the
                    ' funkprotokoll table.
                    Funkruf.DB_Update_Senden("funkprotokoll")
                    Dim dialog As New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    dialog.Show()

                    Return True
                Else
                    ' A failed alarm is logged under the dispatcher code instead. If the transport
                    ' itself failed, no body was parsed, so ErrorText is taken from the
                    ' default-constructed response object.
                    meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung von {alarmierung.Fahrzeug} fehlgeschlagen! Grund: {_powerAlarmResponse.ErrorText} - Gruppenkürzel: {alarmierung.GroupShortname}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If

            Catch ex As Exception

                ' Covers parse errors, invalid coordinates, a malformed URL setting and any
                ' exception from SendToAPI. The exception message becomes the logged reason.
                meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", Funkruf.Dispo_Kürzel, $"PowerAlarm - Alarmierung fehlgeschlagen! Grund: {ex.Message}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                Funkruf.DB_Update_Senden("funkprotokoll")

                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            ' Returns False here with no log entry, unlike the other failure paths.
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation, "Achtung")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Follows the same flow as the overload above, but the alarm text arrives complete. No
    ''' Sonderrechte mapping or field formatting is applied, and the caller decides the whole
    ''' message content.
    ''' </summary>
    Public Function CreatePowerAlarmAlarm(ByVal alarmtext As String, ByVal enr As String, ByVal lat As String, ByVal lng As String, ByVal alarmierung As Alarmierungen.PoweralarmAlarmierung) As Boolean

        If Netzwerk.internet(True) Then

            Try

                Dim _pwalarm As New ESV1.Core.Model.PowerAlarm.PowerAlarmAlarm With {
                        .APIKey = alarmierung.APIKey,
                        .GroupShortname = alarmierung.GroupShortname,
                        .Text = alarmtext
                    }
                ' Uses the same coordinate rules as the first overload: an empty value means 0,
                ' and commas become dots before invariant-culture parsing.
                If Not String.IsNullOrEmpty(lat) Then
                    _pwalarm.Latitude = Convert.ToDecimal(lat.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    _pwalarm.Latitude = 0
                End If

                If Not String.IsNullOrEmpty(lng) Then
                    _pwalarm.Longitude = Convert.ToDecimal(lng.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    _pwalarm.Longitude = 0
                End If

                Dim _json As String = System.Text.Json.JsonSerializer.Serialize(_pwalarm)
                Dim _requestBytes As Byte() = Text.Encoding.UTF8.GetBytes(_json)

                Dim _apirequest As New AlarmSchnittstelle
                ' Uses the same endpoint setting and request shape as the first overload.
                Dim _apiResponse As ESV1.Core.Response.APIResponse = _apirequest.SendToAPI(New Uri(XML_Verarbeitung.XML_lesen_Standard("URL_PowerAlarm", "https://www.poweralarm.de/api/custom/")), _requestBytes, "application/json", "POST", Nothing)

                Dim _powerAlarmResponse As New ESV1.Core.Response.PowerAlarm.PowerAlarmAlarmResponse
                Dim _error As Boolean = False

                ' Applies the same two-stage success check: transport status first, then the
                ' Success flag in the body.
                If _apiResponse.Status = ESV1.Core.Response.ResponseStatus.Success Then
                    _powerAlarmResponse = System.Text.Json.JsonSerializer.Deserialize(Of ESV1.Core.Response.PowerAlarm.PowerAlarmAlarmResponse)(_apiResponse.Result)

                    If _powerAlarmResponse.Success = True Then
                        _error = False
                    Else
                        _error = True
                    End If
                Else
                    _error = True
                End If


                If _error = False Then


                    Dim FZ_ENR = Fahrzeuge.get_FZ_ENR_from_Funkruf(alarmierung.Fahrzeug)
                    Dim EVT_ENR = EVT_abfragen.get_EVT_ENR_from_Funkruf(alarmierung.Fahrzeug)
                    Dim Filter_Suche_ENR = FZ_ENR & EVT_ENR
                    meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", alarmierung.Fahrzeug, $"{alarmierung.Bezeichnung} - Alarmierung erfolgreich! Gruppenkürzel: {alarmierung.GroupShortname}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                    Funkruf.DB_Update_Senden("funkprotokoll")
                    Dim dialog As New Info_Dialog("Alarmierung erfolgreich übergeben!", Color.Green)
                    dialog.Show()

                    Return True
                Else
                    ' The reason text follows the same rules as the first overload; a transport
                    ' failure leaves ErrorText from the default object.
                    meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", Funkruf.Dispo_Kürzel, $"{alarmierung.Bezeichnung} - Alarmierung von {alarmierung.Fahrzeug} fehlgeschlagen! Grund: {_powerAlarmResponse.ErrorText} - Gruppenkürzel: {alarmierung.GroupShortname}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                    Funkruf.DB_Update_Senden("funkprotokoll")

                    MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                    Return False
                End If

            Catch ex As Exception

                ' Any exception is logged with its message under the dispatcher code and reported
                ' as a failure.
                meldungen.Meldung_Funkptrotokoll_eintragen("PowerAlarm", Funkruf.Dispo_Kürzel, $"PowerAlarm - Alarmierung fehlgeschlagen! Grund: {ex.Message}", Date.Now.ToString("dd.MM.yyyy  HH:mm:ss"), Funkruf.Dispo_Kürzel, "Alarmierung", enr, False)
                Funkruf.DB_Update_Senden("funkprotokoll")

                MsgBox("ACHTUNG: Die Alarmierung ist fehlgeschlagen, Details siehe Funkprotokoll!", MsgBoxStyle.Critical, "Warnung")
                Return False
            End Try
        Else
            ' As in the first overload, a missing connection only shows a message and logs
            ' nothing.
            MsgBox("Alarmierung ist ist nicht möglich, fehlende Internetverbindung!", MsgBoxStyle.Exclamation, "Achtung")
            Return False
        End If

    End Function

End Class
