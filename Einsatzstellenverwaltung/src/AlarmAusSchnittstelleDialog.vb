Imports System.Data.OleDb
Imports Einsatzstellenverwaltung.GeocodingAPI

Public Class AlarmAusSchnittstelleDialog

    Public con As New OleDbConnection
    Public cmd As New OleDbCommand
    Public reader As OleDbDataReader


    Private Sub AlarmAusSchnittstelleDialog_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing 'das kommt nach dem Schließen des Dialogs, damit es tatsächlich das Häkchen entfernt
        Dim AlarmSchnittstelle_obj = New AlarmSchnittstelle 'AlarmSchnittstelle-Klasse wird als Objekt zugewiesen
        Funkruf.CheckOpenAlarmsHandle = AlarmSchnittstelle_obj.CheckForOpenAlarms() 'zum Z1 das Häkchen entfernen und timer einlesen
    End Sub

    Private Sub AlarmAusSchnittstelleDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection 'das ganze ist notwendig, damit auch nichtgeladenen Forms mitgeteilt wird, wenn sich der Pfad der DB ändert
        db_connection() 'auf DB verbinden, damit Daten geladen werden können
        offene_Alarme_laden() 'Laden
        bearbeitete_Alarme_laden()

    End Sub

    Private Sub AlarmAusSchnittstelleDialog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    Private Sub db_connection() 'auf Datenbank verbinden

        con.ConnectionString = Funkruf.con_text 'Verbinden mit dem Pfad in con-Text; hier wird übergeben, welchen Provider für die Datenbank verwendet wird und in welchem Pfad die MDB liegt.
        cmd.Connection = con 'dem Befehl wird mitgegeben, wo die zu öffnende Datenbank liegt

    End Sub


    Public Sub offene_Alarme_laden()
        Dim db = New DbHelper.DBConnection
        Dim list_group_dictionary As New Dictionary(Of String, ListViewGroup) 'Dictionary initialisieren, in dem gemerkt wird, welche Gruppe zu welchem API gehört
        Dim tz = TimeZone.CurrentTimeZone 'abfragen, welche Zeitzone eingestellt ist für die Konvertierung der Daten aus der API
        Dim ausgewählter_Alarm As String = Nothing 'vorher kann es keinen ausgewählten Alarm geben

        If offene_Alarmierungen_LV.SelectedItems.Count > 0 Then ausgewählter_Alarm = offene_Alarmierungen_LV.SelectedItems.Item(0).Text 'wenn ein Eintrag aus der Alarm-Schnittstelle bereits ausgewählt ist, wird er gemerkt


        offene_Alarmierungen_LV.Items.Clear() 'wird durchgeführt, weil alle Elemente aus der Listview entfernt werden sollen
        offene_Alarmierungen_LV.Groups.Clear() 'Alle Gruppen werden entfernt.


        Try
            'Alle Alarmwege abfragen
            Dim print_stichwoerter As New Dictionary(Of String, String)
            Dim dbreader = db.ExecQuery("select * from Alarmweg")

            While dbreader.Read = True

                If Not print_stichwoerter.ContainsKey(dbreader.Item("APIKey").ToString) Then
                    print_stichwoerter.Add(dbreader.Item("APIKey").ToString, dbreader.Item("Bezeichnung").ToString)
                Else
                    print_stichwoerter(dbreader.Item("APIKey").ToString) = print_stichwoerter(dbreader.Item("APIKey").ToString).ToString & " & " & dbreader.Item("Bezeichnung").ToString
                End If

            End While

            For Each api_bezeichnung In print_stichwoerter.Values
                Dim gruppe_gefunden As Boolean = False
                For Each gruppe As ListViewGroup In offene_Alarmierungen_LV.Groups
                    If gruppe.Header = api_bezeichnung Then
                        gruppe_gefunden = True
                        Exit For
                    End If
                Next

                If Not gruppe_gefunden Then
                    offene_Alarmierungen_LV.Groups.Add(New ListViewGroup(api_bezeichnung, api_bezeichnung)) 'hier wird die API-Bezeichnung als GruppenID und Name festgesetzt
                End If
            Next

            dbreader.Close()
            db.FreeDB()


            'Alarme aus der Datenbank laden
            For index As Integer = 0 To offene_Alarmierungen_LV.Groups.Count - 1
                list_group_dictionary.Add(offene_Alarmierungen_LV.Groups(index).Header.ToString, offene_Alarmierungen_LV.Groups(index))
            Next

            dbreader = db.ExecQuery("SELECT * FROM ExterneAlarmierungen AS ea INNER JOIN Alarmweg AS aw ON ea.AlarmwegID = aw.ID WHERE ea.Ignored = 0 ORDER BY ea.StartDate ASC")
            Dim alarmID_dictionary As New HashSet(Of KeyValuePair(Of String, String)) 'Menge der Paare wird initialisiert, um festzustellen, ob sowohl AlarmID als auch APIKey übereinstimmen
            While dbreader.Read = True
                Dim incoming_date = tz.ToLocalTime(Date.Parse(dbreader.Item("StartDate").ToString()))
                Dim api_bezeichnung As String = dbreader.Item("Bezeichnung").ToString
                Dim api_key = dbreader.Item("APIKey").ToString
                Dim alarm_id = dbreader.Item("AlarmID").ToString
                Dim alarmadressen = dbreader.Item("Alarmadressen").ToString
                Dim date_as_string = incoming_date.ToString("yyyy-MM-dd")
                Dim time_as_string = incoming_date.ToString("HH: mm:ss (UTCzz)")
                Dim alarm_stichwort = dbreader.Item("Alarmmeldung").ToString
                Dim einsatz_ort = dbreader.Item("EO").ToString 'hier wird als Einsatzort der Koordinatenstring verwendet


                If Not alarmID_dictionary.Contains(New KeyValuePair(Of String, String)(alarm_id, api_key)) Then 'wird geprüft, ob das Paar Alarm-ID UND APIKey schon vorhanden ist
                    Dim item = New ListViewItem(alarm_id, list_group_dictionary(print_stichwoerter(api_key)))
                    item.SubItems.Add(alarmadressen)
                    item.SubItems.Add(date_as_string)
                    item.SubItems.Add(time_as_string)
                    item.SubItems.Add(alarm_stichwort)
                    item.SubItems.Add(einsatz_ort)
                    item.Tag = api_key 'der APIKey unterscheidet gleiche Alarm-IDs verschiedener Dienste bei der Übernahme
                    offene_Alarmierungen_LV.Items.Add(item) 'hier wird der Eintrag in die Listview eingespeist
                    alarmID_dictionary.Add(New KeyValuePair(Of String, String)(alarm_id, api_key))
                End If


            End While


            dbreader.Close()
            db.FreeDB()

            Alarm_ausblenden_BTN.Enabled = False
            Einsatz_uebernahme_BTN.Enabled = False

            'ggf. vorher ausgewählten Alarm wieder auswählen
            If ausgewählter_Alarm IsNot Nothing Then
                If offene_Alarmierungen_LV.FindItemWithText(ausgewählter_Alarm) IsNot Nothing Then
                    Dim index = offene_Alarmierungen_LV.FindItemWithText(ausgewählter_Alarm).Index
                    If index <> -1 Then
                        offene_Alarmierungen_LV.Items(index).Selected = True
                        Alarm_ausblenden_BTN.Enabled = True
                        Einsatz_uebernahme_BTN.Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub bearbeitete_Alarme_laden()
        Dim db = New DbHelper.DBConnection
        Dim list_group_dictionary As New Dictionary(Of String, ListViewGroup) 'Dictionary initialisieren, in dem gemerkt wird, welche Gruppe zu welchem API gehört
        Dim tz = TimeZone.CurrentTimeZone 'abfragen, welche Zeitzone eingestellt ist für die Konvertierung der Daten aus der API
        Dim ausgewählter_Alarm As String = Nothing 'vorher kann es keinen ausgewählten Alarm geben

        If bearbeitete_Alarmierungen_LV.SelectedItems.Count > 0 Then ausgewählter_Alarm = bearbeitete_Alarmierungen_LV.SelectedItems.Item(0).Text 'wenn ein Eintrag aus der Alarm-Schnittstelle bereits ausgewählt ist, wird er gemerkt


        bearbeitete_Alarmierungen_LV.Items.Clear() 'wird durchgeführt, weil alle Elemente aus der Listview entfernt werden sollen
        bearbeitete_Alarmierungen_LV.Groups.Clear() 'Alle Gruppen werden entfernt.


        Try
            'Alle Alarmwege abfragen
            Dim print_stichwoerter As New Dictionary(Of String, String)
            Dim dbreader = db.ExecQuery("select * from Alarmweg")

            While dbreader.Read = True

                If Not print_stichwoerter.ContainsKey(dbreader.Item("APIKey").ToString) Then
                    print_stichwoerter.Add(dbreader.Item("APIKey").ToString, dbreader.Item("Bezeichnung").ToString)
                Else
                    print_stichwoerter(dbreader.Item("APIKey").ToString) = print_stichwoerter(dbreader.Item("APIKey").ToString).ToString & " & " & dbreader.Item("Bezeichnung").ToString
                End If

            End While

            For Each api_bezeichnung In print_stichwoerter.Values
                Dim gruppe_gefunden As Boolean = False
                For Each gruppe As ListViewGroup In bearbeitete_Alarmierungen_LV.Groups
                    If gruppe.Header = api_bezeichnung Then
                        gruppe_gefunden = True
                        Exit For
                    End If
                Next

                If Not gruppe_gefunden Then
                    bearbeitete_Alarmierungen_LV.Groups.Add(New ListViewGroup(api_bezeichnung, api_bezeichnung)) 'hier wird die API-Bezeichnung als GruppenID und Name festgesetzt
                End If
            Next

            dbreader.Close()
            db.FreeDB()


            'Alarme aus der Datenbank laden
            For index As Integer = 0 To bearbeitete_Alarmierungen_LV.Groups.Count - 1
                list_group_dictionary.Add(bearbeitete_Alarmierungen_LV.Groups(index).Header.ToString, bearbeitete_Alarmierungen_LV.Groups(index))
            Next

            dbreader = db.ExecQuery("SELECT * FROM ExterneAlarmierungen AS ea INNER JOIN Alarmweg AS aw ON ea.AlarmwegID = aw.ID WHERE ea.Ignored = true ORDER BY ea.StartDate ASC")
            Dim alarmID_dictionary As New HashSet(Of KeyValuePair(Of String, String)) 'Menge der Paare wird initialisiert, um festzustellen, ob sowohl AlarmID als auch APIKey übereinstimmen
            While dbreader.Read = True
                Dim incoming_date = tz.ToLocalTime(Date.Parse(dbreader.Item("StartDate").ToString()))
                Dim api_bezeichnung As String = dbreader.Item("Bezeichnung").ToString
                Dim api_key = dbreader.Item("APIKey").ToString
                Dim alarm_id = dbreader.Item("AlarmID").ToString
                Dim alarmadressen = dbreader.Item("Alarmadressen").ToString
                Dim date_as_string = incoming_date.ToString("yyyy-MM-dd")
                Dim time_as_string = incoming_date.ToString("HH: mm:ss (UTCzz)")
                Dim alarm_stichwort = dbreader.Item("Alarmmeldung").ToString
                Dim einsatz_ort = dbreader.Item("EO").ToString 'hier wird als Einsatzort der Koordinatenstring verwendet
                Dim geändert_von = dbreader.Item("Ignoredby").ToString
                Dim änderungs_grund = dbreader.Item("Grund").ToString
                Dim änderungs_zeit = dbreader.Item("Ignoredate").ToString


                If Not alarmID_dictionary.Contains(New KeyValuePair(Of String, String)(alarm_id, api_key)) Then 'wird geprüft, ob das Paar Alarm-ID UND APIKey schon vorhanden ist
                    Dim item = New ListViewItem(alarm_id, list_group_dictionary(print_stichwoerter(api_key)))
                    item.SubItems.Add(alarmadressen)
                    item.SubItems.Add(date_as_string)
                    item.SubItems.Add(time_as_string)
                    item.SubItems.Add(alarm_stichwort)
                    item.SubItems.Add(geändert_von)
                    item.SubItems.Add(änderungs_grund)
                    item.SubItems.Add(änderungs_zeit)
                    bearbeitete_Alarmierungen_LV.Items.Add(item) 'hier wird der Eintrag in die Listview eingespeist
                    alarmID_dictionary.Add(New KeyValuePair(Of String, String)(alarm_id, api_key))
                End If


            End While


            dbreader.Close()
            db.FreeDB()

            'ggf. vorher ausgewählten Alarm wieder auswählen
            If ausgewählter_Alarm IsNot Nothing Then
                If bearbeitete_Alarmierungen_LV.FindItemWithText(ausgewählter_Alarm) IsNot Nothing Then
                    Dim index = bearbeitete_Alarmierungen_LV.FindItemWithText(ausgewählter_Alarm).Index
                    If index <> -1 Then
                        bearbeitete_Alarmierungen_LV.Items(index).Selected = True
                        Alarm_einblenden_BTN.Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If bearbeitete_Alarmierungen_LV.SelectedItems.Count <> 1 Then Alarm_einblenden_BTN.Enabled = False


    End Sub

    Public Function AlarmwegName_ueber_ID(ByVal ID_Alarmweg As Integer) As String
        Dim db = New DbHelper.DBConnection
        Dim Bezeichnung As String = ""
        db.ExecQuery("select * from Alarmweg where ID = " & ID_Alarmweg & "")
        While db.Reader.Read
            Bezeichnung = db.Reader.Item("Bezeichnung").ToString
        End While
        db.FreeDB()
        Return Bezeichnung
    End Function


    Private Sub Einsatz_uebernahme_BTN_Click(sender As Object, e As EventArgs) Handles Einsatz_uebernahme_BTN.Click
        Dim db = New DbHelper.DBConnection
        'Argument um GeocodingAPI zu starten
        Dim GeocodingAPI_obj As New GeocodingAPI()
        Dim tz = TimeZone.CurrentTimeZone 'abfragen, welche Zeitzone eingestellt ist für die Konvertierung der Daten aus der API
        Dim stadt As String = ""
        Dim strasse As String = ""
        Dim meldung As String = Nothing
        Dim ausgewaehlte_AlarmID As String = offene_Alarmierungen_LV.SelectedItems(0).Text
        Dim zeit As String
        Dim alarm_datum As String
        Dim EO As String
        Dim geo_location As GeocodingAPI.Location = Nothing
        Dim latitude As String = Nothing
        Dim longitude As String = Nothing
        Dim alarm_zeitpunkt As String = Nothing
        Dim dbreader As OleDbDataReader = db.ExecQuery("select * from ExterneAlarmierungen where Alarmid = '" & ausgewaehlte_AlarmID.Replace("'", "''") & "' and AlarmwegID in (select ID from Alarmweg where APIKey = ?)", offene_Alarmierungen_LV.SelectedItems(0).Tag)
        While dbreader.Read
            Dim incoming_date = tz.ToLocalTime(Date.Parse(dbreader.Item("StartDate").ToString()))
            alarm_datum = incoming_date.ToString("dd.MM.yyyy")
            zeit = incoming_date.ToString("HH:mm:ss")
            EO = dbreader.Item("EO").ToString  'hier wird als Einsatzort der Koordinatenstring verwendet
            If Netzwerk.internet(False) = True Then
                'Geocoding API starten
                geo_location = GeocodingAPI_obj.Search(EO) ' API nach einer Addresse zu diesem String suchen
            Else
                geo_location = Nothing
            End If


            If geo_location IsNot Nothing Then  ' wenn die API was gefunden hat
                stadt = geo_location.Address.GetCity()
                strasse = Trim(geo_location.Address.Street & " " & geo_location.Address.Housenumber)
            Else ' Fallback wenn für diese Koordinaten keine Adresse gefunden wurde.
                Dim ausgabe = EO.Split(","c)
                If ausgabe.Count = 3 Then
                    stadt = ausgabe(1) & ", " & ausgabe(2)
                ElseIf ausgabe.Count > 1 Then ' ohne Komma ist der ganze Ort die Straße
                    stadt = ausgabe(1)
                End If
                strasse = ausgabe(0)
                MsgBox("ACHTUNG: Die Adresse konnte nicht online verifiziert werden. Bitte manuell auf Korrektheit überprüfen", MsgBoxStyle.Exclamation, "Adresse konnte nicht verfiziert werden")
            End If

            latitude = dbreader.Item("Lat").ToString
            longitude = dbreader.Item("Lon").ToString
            meldung = dbreader.Item("Alarmmeldung").ToString 'Auszugebender String; somit können die Kommentarfelder direkt befüllt werden
            alarm_zeitpunkt = alarm_datum + " " + zeit
        End While
        db.FreeDB()

        'Index für nächsten Einsatz einlesen
        Dim Einsatz_NR As Integer = 1
        Try
            dbreader = db.ExecQuery("select max(ENR) from " & Einsatz_aktuell & "_Einsatz")
            dbreader.Read()
            Einsatz_NR = CInt(dbreader.Item(0)) + 1
            db.FreeDB()
        Catch ex As InvalidCastException
            Einsatz_NR = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If latitude = "" Or latitude Is Nothing Then 'falls von der Alarmschnittstelle keine Koordinaten geliefert wurden
            If geo_location IsNot Nothing Then
                latitude = geo_location.Latitude.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                longitude = geo_location.Longitude.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If
        End If

        Dim Neuer_Einsatz As New Einsatzbearbeitung(Einsatz_NR, True, "", "offen", "Einsatz", "", stadt, strasse, "", "", CDate(alarm_zeitpunkt), ausgewaehlte_AlarmID, latitude, longitude, meldung) 'Neuen Einsatz öffnen mit übergabe der Adresszeile
        Neuer_Einsatz.Show(Me)
    End Sub


    Private Sub Alarm_ausblenden_BTN_Click(sender As Object, e As EventArgs) Handles Alarm_ausblenden_BTN.Click
        Dim ausblendBestätigung As DialogResult = MessageBox.Show("Alarm ausblenden?" & vbNewLine & "Möchten Sie den Alarm " & offene_Alarmierungen_LV.SelectedItems.Item(0).Text _
                                                   & " dauerhaft ausblenden?", "Alarm ausblenden?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        'Abfrage, ob der Alarm ausgeblendet werden soll.

        If ausblendBestätigung = DialogResult.Yes Then

            If XML_lesen("alarmberechtigung", False) = "EL / Konfi" Then ' wenn eine Anmeldung erfordert wird
                Dim anmeldung As New Anmelden(Nothing, 0)
                anmeldung.ShowDialog()
                If anmeldung.Result() = "False" Then
                    MessageBox.Show("Ausblenden des Alarms nicht möglich!")
                    Exit Sub
                End If


            ElseIf XML_lesen("alarmberechtigung", False) = "Nur Konfi" Then ' wenn nur Konfis ausblenden dürfen
                Dim anmeldung As New Anmelden("Konfigurator", 0)
                anmeldung.ShowDialog()
                If anmeldung.Result() = "False" Then
                    MessageBox.Show("Ausblenden des Alarms nicht möglich!")
                    Exit Sub
                End If
            End If

            Externer_Alarm_ausblenden(offene_Alarmierungen_LV.SelectedItems.Item(0).Text, "manuelle Ausblendung") 'Aufruf des Unterprogramms, um Alarm aus der Schnittstelle auszublenden


            offene_Alarme_laden() 'Laden
            bearbeitete_Alarme_laden()

        End If
    End Sub

    Public Sub Externer_Alarm_ausblenden(ByVal AlarmID As String, ByVal Begründung As String)
        Dim db = New DbHelper.DBConnection
        db.ExecStatement("update ExterneAlarmierungen set IgnoreDate = '" & DateTime.Now & "', ignored = '1', Grund = '" & If(Begründung, "").Replace("'", "''") & "', Ignoredby = '" & If(Funkruf.Dispo_Name, "").Replace("'", "''") & "'  where Alarmid = '" & If(AlarmID, "").Replace("'", "''") & "'", True)
        db.FreeDB()
    End Sub

    Private Sub Alarmierungen_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles offene_Alarmierungen_LV.SelectedIndexChanged
        If offene_Alarmierungen_LV.SelectedItems.Count > 0 Then
            Einsatz_uebernahme_BTN.Enabled = True
            Alarm_ausblenden_BTN.Enabled = True
        Else
            Einsatz_uebernahme_BTN.Enabled = False
            Alarm_ausblenden_BTN.Enabled = False
        End If


    End Sub

    Private Sub Alarm_einblenden_BTN_Click(sender As Object, e As EventArgs) Handles Alarm_einblenden_BTN.Click
        Dim einblendBestätigung As DialogResult = MessageBox.Show("Alarm einblenden?" & vbNewLine & "Möchten Sie den Alarm " & bearbeitete_Alarmierungen_LV.SelectedItems.Item(0).Text _
                                                  & " wieder einblenden?", "Alarm einblenden?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        'Abfrage, ob der Alarm wieder eingeblendet werden soll.

        If einblendBestätigung = DialogResult.Yes Then
            Dim db = New DbHelper.DBConnection
            If XML_lesen("alarmberechtigung", False) = "EL / Konfi" Then ' wenn eine Anmeldung erfordert wird
                Dim anmeldung As New Anmelden(Nothing, 0)
                anmeldung.ShowDialog()
                If anmeldung.Result() = "False" Then
                    MessageBox.Show("Einblenden des Alarms nicht möglich!")
                    Exit Sub
                End If


            ElseIf XML_lesen("alarmberechtigung", False) = "Nur Konfi" Then ' wenn nur Konfis einblenden dürfen
                Dim anmeldung As New Anmelden("Konfigurator", 0)
                anmeldung.ShowDialog()
                If anmeldung.Result() = "False" Then
                    MessageBox.Show("Einblenden des Alarms nicht möglich!")
                    Exit Sub
                End If
            End If


            db.ExecStatement("update ExterneAlarmierungen set ignored = '0' where Alarmid = '" & bearbeitete_Alarmierungen_LV.SelectedItems.Item(0).Text.Replace("'", "''") & "'", True)
            db.FreeDB()
            offene_Alarme_laden()  'Laden
            bearbeitete_Alarme_laden()

        End If


    End Sub

    Private Sub bearbeitete_Alarmierungen_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles bearbeitete_Alarmierungen_LV.SelectedIndexChanged
        If bearbeitete_Alarmierungen_LV.SelectedItems.Count = 1 Then
            Alarm_einblenden_BTN.Enabled = True
        Else
            Alarm_einblenden_BTN.Enabled = False
        End If
    End Sub
End Class
