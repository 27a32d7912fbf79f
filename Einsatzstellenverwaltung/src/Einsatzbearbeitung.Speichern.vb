' Validates the edit form for an incident record, saves it to the table named from
' Variable.Einsatz_aktuell plus "_Einsatz", and handles closing the form. speichern works in a
' fixed order. It checks required fields, reads the stored address and may geocode the new one. It
' then builds comma-joined vehicle and EVT lists and settles the end time. A new record is
' inserted, an existing one updated, and then vehicles are linked, status changes logged, the lock
' released and refresh messages broadcast. The shared con, cmd and reader fields serve every
' query, so each block reopens the connection and clears parameters first. abbrechenB and
' gesperrt_id link speichern with Form_closing and close_form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Einsatzstellenverwaltung.Funkruf
Imports System.Globalization
Imports AlarmSchnittstelle
Imports GMap.NET
Imports System.Text.Json

Partial Public Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the insert or update path runs to its end. It returns False on failed
    ''' validation, a declined dialog, a duplicate number or a "0" number replaced outside a
    ''' Haupteinsatz. When close is False the form stays open after saving, so the caller can keep
    ''' editing.
    ''' </summary>
    Public Function speichern(Optional close As Boolean = True) As Boolean

        ' The four strings hold comma-separated ID lists. The new lists come from the assigned
        ' grid and the old ones from alte_fz and alte_EVT. Each starts empty so the trimming below
        ' works even when a grid or list has no entries.
        Dim alte_fzString, neue_fzString, neue_evtString, alte_evtString As String

        alte_fzString = ""
        neue_fzString = ""
        neue_evtString = ""
        alte_evtString = ""


        'Pflichtfeldabfrage
        If Einsatzart_CB.Text <> "Einsatz" Then
            ' Types other than "Einsatz" need no priority or keyword. A "Transportauftrag" also
            ' needs all three destination fields, for example destination, town and street, or the
            ' save stops here.
            If Einsatznummer_TXT.Text = "" Or Einsatzort_txt.Text = "" Or Straße_TXT.Text = "" Or DateTime.TryParse(Anfang_MB.Text, Nothing) = False Or Einsatzstatus_CB.Text = "" Or Einsatzart_CB.Text = "" Or (Einsatzart_CB.Text = "Transportauftrag" And (Transportziel_CB.Text = "" Or Transportziel_Ort_CB.Text = "" Or Transportziel_Straße_CB.Text = "")) Then
                'Pflichtfeldhinweis farblich darstellen/ Pflichtfelder ausfüllen
                Dim n As New Info_Dialog("Bitte Eingaben überprüfen", Color.Red)
                ' The dialog only tells the user. The red colouring below marks each empty field
                ' one by one, and the method then returns False without touching the database.
                n.Show()

                If Einsatznummer_TXT.Text = "" Then
                    Einsatznummer_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Einsatzort_txt.Text = "" Then
                    Einsatzort_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Straße_TXT.Text = "" Then
                    Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If DateTime.TryParse(Anfang_MB.Text, Nothing) = False Then
                    Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Einsatzstatus_CB.Text = "" Then
                    Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Einsatzart_CB.Text = "Transportauftrag" Then
                    If Transportziel_CB.Text = "" Then
                        Transportziel_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                    End If
                    If Transportziel_Straße_CB.Text = "" Then
                        Transportziel_Straße_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                    End If
                    If Transportziel_Ort_CB.Text = "" Then
                        Transportziel_Ort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                    End If
                End If
                Return False
            End If
            ' A running ("läuft") record needs at least one row in either the vehicle grid or the
            ' Bereitschaft grid. Both grids empty means rejection, and each empty grid is coloured
            ' red.
            If Einsatzstatus_CB.Text = "läuft" And Fahrzeuge_zugeteilt_DGV.RowCount = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
                Dim Dialog As New Info_Dialog("Bitte Fahrzeuge überprüfen", Color.Red)
                Dialog.Show()

                If Fahrzeuge_zugeteilt_DGV.RowCount = 0 Then
                    Fahrzeuge_zugeteilt_DGV.BackgroundColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
                    Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                Return False
            End If
        Else
            'Pflichtfeldabfrage
            If Einsatznummer_TXT.Text = "" Or Einsatzort_txt.Text = "" Or Straße_TXT.Text = "" Or Prio_CB.Text = "" Or DateTime.TryParse(Anfang_MB.Text, Nothing) = False Or Einsatzstatus_CB.Text = "" Or Alarmstichwort_CB.Text = "" Or Einsatzart_CB.Text = "" Then
                'Pflichtfeldhinweis farblich darstellen/ Pflichtfelder ausfüllen
                Dim n As New Info_Dialog("Bitte Eingaben überprüfen", Color.Red)
                n.Show()

                If Einsatznummer_TXT.Text = "" Then
                    Einsatznummer_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Einsatzort_txt.Text = "" Then
                    Einsatzort_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Straße_TXT.Text = "" Then
                    Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Prio_CB.Text = "" Then
                    Prio_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If DateTime.TryParse(Anfang_MB.Text, Nothing) = False Then
                    Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                If Einsatzstatus_CB.Text = "" Then
                    Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                ' Comparing a String to Nothing in VB is the same as comparing it to "", so this
                ' marks an empty keyword just like the other checks.
                If Alarmstichwort_CB.Text = Nothing Then
                    Alarmstichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                Return False
            End If
            If Einsatzstatus_CB.Text = "läuft" And Fahrzeuge_zugeteilt_DGV.RowCount = 0 And Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
                Dim Dialog As New Info_Dialog("Bitte Fahrzeuge überprüfen", Color.Red)
                Dialog.Show()

                If Fahrzeuge_zugeteilt_DGV.RowCount = 0 Then
                    Fahrzeuge_zugeteilt_DGV.BackgroundColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If Zugeteilt_Bereitschaft_DGV.Rows.Count = 0 Then
                    Zugeteilt_Bereitschaft_DGV.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                Return False
            End If

            ' Items.Contains needs an exact match to a list entry, so free text typed into the
            ' combo box is rejected even when it looks like an existing keyword.
            If Not Alarmstichwort_CB.Items.Contains(Alarmstichwort_CB.Text) Then
                Dim n As New Info_Dialog("Bitte ein vorgegebenes Alarmstichwort auswählen!", Color.Red)
                n.Show()
                Alarmstichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Return False
            End If
        End If

        ' Without a comma in both values, both coordinate fields are cleared. Dot-separated input
        ' such as "52.5" is therefore dropped and, if the lookup box is checked, replaced by a
        ' fresh geocode below.
        If Lat_TXT.Text.Contains(",") = False Or Lng_TXT.Text.Contains(",") = False Then
            Lat_TXT.Text = ""
            Lng_TXT.Text = ""
        End If

        Dim alteEST_Straße, alteEST_Ort, lat_, lng_ As String

        alteEST_Straße = ""
        alteEST_Ort = ""
        lat_ = ""
        lng_ = ""

        'Abfragen und Standardwerte setzen
        con.Close()
        ' Close before Open lets the shared connection be reused whatever state an earlier block
        ' left it in. Closing an ADO.NET connection that is already closed does nothing.
        con.Open()

        'alte Adresse des aktuellen Einsatzes abfragen
        cmd.CommandText = "select * from  " & Variable.Einsatz_aktuell & "_Einsatz where  Enr = @enr"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@enr", Einsatznummer_TXT.Text)
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            alteEST_Straße = reader.Item("Straße").ToString
            alteEST_Ort = reader.Item("Ort").ToString
        Loop
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()


        'externe Koordinaten eintragen (falls vorhanden)
        If Lat_TXT.Text <> "" And Lng_TXT.Text <> "" Then
            lat_ = Lat_TXT.Text
            lng_ = Lng_TXT.Text
        End If

        'Koordinaten ermitteln, wenn sie noch nicht ermittelt wurden oder sich Adressdaten geändert haben
        If (lat_ = "" Or lng_ = "" Or alteEST_Straße <> Straße_TXT.Text Or alteEST_Ort <> Einsatzort_txt.Text) And Koordinaten_ermitteln_CB.Checked = True Then
            Dim geo As New GeocodingAPI()
            Dim result As GeocodingAPI.Location = geo.Search(Straße_TXT.Text & "," & Einsatzort_txt.Text)
            ' With no result, lat_ and lng_ keep what they had, which is either the typed
            ' coordinates or empty strings, and the save goes on.
            If result IsNot Nothing Then
                ' The geocoder returns dot-separated numbers. These are converted to the current
                ' culture's separator, so under de-DE "52.52" becomes "52,52", matching the check
                ' above.
                lat_ = result.Latitude.Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                lng_ = result.Longitude.Replace(".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If

        End If


        For Each Zeile1 As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
            ' Column 10 holds the row type and column 0 the ID. Rows of type "EVT" go to
            ' neue_evtString, rows of type "Fahrzeug" go to neue_fzString, and other types are
            ' left out of both lists.
            If Zeile1.Cells(10).Value.ToString = "EVT" Then
                'Liste aus DataGrindView schreiben, welche Fahrzeuge genutzt werden
                neue_evtString = neue_evtString & Zeile1.Cells(0).Value.ToString & ","

            End If
            If Zeile1.Cells(10).Value.ToString = "Fahrzeug" Then
                'Liste aus DataGrindView schreiben, welche Fahrzeuge genutzt werden
                neue_fzString = neue_fzString & Zeile1.Cells(0).Value.ToString & ","


            End If
        Next

        'letztes , in stringliste entfernen
        neue_fzString = neue_fzString.Trim(","c)


        ' Each old entry gets a leading comma, which Trim then removes. Example: {"A","B"} builds
        ' ",A,B" and is stored as "A,B". Trim also drops commas at the very end left by empty IDs.
        For Each f As String In alte_fz
            alte_fzString = alte_fzString & "," & f
        Next

        'letztes , in stringliste entfernen
        alte_fzString = alte_fzString.Trim(","c)


        neue_evtString = neue_evtString.Trim(","c)

        For Each f As String In alte_EVT
            alte_evtString = alte_evtString & "," & f
        Next

        alte_evtString = alte_evtString.Trim(","c)

        ' And binds tighter than Or, so the prompt shows in two cases. One is statusöffnen
        ' "abgeschlossen" with the new status "offen". The other is status "läuft" while the end
        ' field holds anything other than the placeholder text "  .  .       :".
        If statusöffnen = "abgeschlossen" And Einsatzstatus_CB.Text = "offen" Or (Einsatzstatus_CB.Text = "läuft" And Ende_MB.Text <> "  .  .       :") Then

            Dim l As DialogResult = MessageBox.Show("Wollen Sie den Einsatz wieder aktivieren?" & vbNewLine & "Die bisherige Endzeit wird dadurch gelöscht!", "Einsatz reaktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If l = DialogResult.Yes Then
                ' The cleared end field no longer parses, so Endzeit stays empty and the stored
                ' end time is erased by the insert or update.
                Ende_MB.Text = ""
            Else
                Return False
            End If

        ElseIf Einsatzstatus_CB.Text = "abgeschlossen" And DateTime.TryParse(Ende_MB.Text, Nothing) = False Then

            ' Answering Yes means the user wants to type the time, so the field is marked and the
            ' save stops. No fills in the current time as "dd.MM.yyyy HH:mm".
            Dim l As DialogResult = MessageBox.Show("Keine Endzeit des Einsatzes angegeben. Uhrzeit manuell eingeben, ansonsten wird die aktuelle Systemzeit (" & Date.Now.ToString("HH:mm") & ") verwenden?", "Endzeit des Einsatzes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If l = DialogResult.Yes Then
                Ende_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Ende_MB.Focus()
                Return False
            Else
                Ende_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If
        ElseIf Einsatznummer_TXT.Text = "0" And Einsatzstatus_CB.Text = "Haupteinsatz" And Ende_MB.Text <> "  .  .       :" And DateTime.TryParseExact(Ende_MB.Text, "dd.MM.yyyy HH:mm", New System.Globalization.CultureInfo("de-DE"), System.Globalization.DateTimeStyles.None, Nothing) = False Then
            Dim n As New Info_Dialog("Bitte eine vollständige Endzeitangabe (Datum/Uhrzeit) eingeben oder Feld leeren", Color.Red)
            n.Show()
            Return False
        End If

        Dim Startzeit, Endzeit As String
        Startzeit = ""
        Endzeit = ""

        Dim st_Sondersignal As String = ""
        If Sondersignal_CB.Checked = True Then
            st_Sondersignal = "mit Sondersignal"
        Else
            st_Sondersignal = "ohne Sondersignal"
        End If

        Dim beginn, ende As Date

        ' Only text matching exactly "dd.MM.yyyy HH:mm" under de-DE becomes Startzeit or Endzeit.
        ' Anything else, including text the looser TryParse checks above accepted, is saved as an
        ' empty string.
        If DateTime.TryParseExact(Anfang_MB.Text, "dd.MM.yyyy HH:mm", New System.Globalization.CultureInfo("de-DE"), System.Globalization.DateTimeStyles.None, beginn) Then
            Startzeit = beginn.ToString("dd.MM.yyyy HH:mm")
        End If

        If DateTime.TryParseExact(Ende_MB.Text, "dd.MM.yyyy HH:mm", New System.Globalization.CultureInfo("de-DE"), System.Globalization.DateTimeStyles.None, ende) Then
            Endzeit = ende.ToString("dd.MM.yyyy HH:mm")
        End If

        Dim pats As String
        pats = ""
        For Each zeile As DataGridViewRow In Patienten_DGV.Rows
            ' Patient IDs from column 0 are joined with "§". Example: rows "P1" and "P2" give
            ' "P1§P2" once the trailing "§" is trimmed.
            pats = pats & zeile.Cells(0).Value.ToString & "§"
        Next
        pats = pats.Trim("§"c)


        'Einsatznummer "0" nur für Haupteinsatz erlaubt
        If Einsatznummer_TXT.Text = "0" And Einsatzstatus_CB.Text <> "Haupteinsatz" Then
            'Meldung über geänderte Einsatznummer
            Dim n As New Info_Dialog("Einsatznummer ""0"" ist nur für den Haupteinsatz !" & vbNewLine & "Einsatznummer wird auf  " & EinsatzNR & "  gesetzt.", Color.Red)
            n.Show()

            ' Nothing is saved in this branch. The If block ends, the function reaches End
            ' Function and returns False, so the user has to save again with the replacement
            ' number.
            Einsatznummer_TXT.Text = EinsatzNR
        Else
            'neuer Einsatz soll angelegt werden
            If neuereinsatz = True And EinsatzNR > 0 Then

                'Prüfen ob Einsatznummer bereits vorhanden
                con.Close()
                con.Open()
                cmd.CommandText = "SELECT count(*) FROM " & Variable.Einsatz_aktuell & "_Einsatz WHERE ENR = @enr;"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@enr", Einsatznummer_TXT.Text)
                ' ExecuteScalar returns the row count for this number. Any value other than zero
                ' means the number is already taken.
                Dim anzahl As Integer = CInt(cmd.ExecuteScalar())
                cmd.Parameters.Clear()
                If anzahl <> 0 Then
                    Dim n As New Info_Dialog("Einsatznummer bereits vorhanden" & vbNewLine & vbNewLine & "Einsatznummer wird auf  " & EinsatzNR & "  gesetzt.", Color.Red)
                    n.Show()

                    Einsatznummer_TXT.Text = EinsatzNR

                    ' Exit Function returns the Boolean default False without inserting. The
                    ' replacement number is now in the text box for the next try.
                    Exit Function
                End If

                ' The lock key is the form name followed by the record number. It is written to
                ' the protocol entry, inserted as a lock below, and removed again on close.
                gesperrt_id = Me.Name & Einsatznummer_TXT.Text

                con.Close()
                con.Open()
                cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & "_Einsatz (ENR,Straße, Ort, Priorität, Aufgabe, Alarmstichwort, Fahrzeuge, Anfang, Ende, Status, Bemerkungen, erstelltvon, Melder, Telefonnummer, Abschnittsleiter, Sosi, altefz, lat, lng, Einsatzart, Transportziel, Zielort, Zielstraße, PersonName, Geschlecht, PatAlter, Suchgrund, Medis, Anzahlvermisste, Patienten, evt, alteevt, koord_abfrage) values (@enr, @strasse, @ort, @prio, @aufgabe, @alarmstichwort, @fahrzeuge, @anfang, @ende, @status, @bemerkungen, @erstelltvon, @melder, @telefonnummer, @abschnittsleiter, @sosi, @altefz, @lat, @lng, @einsatzart, @transportziel, @zielort, @zielstrasse, @personname, @geschlecht, @patalter, @suchgrund, @medis, @anzahlvermisste, @patienten, @evt, @alteevt, @koord_abfrage)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@enr", Einsatznummer_TXT.Text)
                cmd.Parameters.AddWithValue("@strasse", Straße_TXT.Text)
                cmd.Parameters.AddWithValue("@ort", Einsatzort_txt.Text)
                cmd.Parameters.AddWithValue("@prio", Prio_CB.Text)
                cmd.Parameters.AddWithValue("@aufgabe", Aufgabe_txt.Text)
                cmd.Parameters.AddWithValue("@alarmstichwort", Alarmstichwort_CB.Text)
                cmd.Parameters.AddWithValue("@fahrzeuge", neue_fzString)
                cmd.Parameters.AddWithValue("@anfang", Startzeit)
                cmd.Parameters.AddWithValue("@ende", Endzeit)
                cmd.Parameters.AddWithValue("@status", Einsatzstatus_CB.Text)
                cmd.Parameters.AddWithValue("@bemerkungen", Bemerkungen_RTB.Text)
                cmd.Parameters.AddWithValue("@erstelltvon", Dispo_cb.Text)
                cmd.Parameters.AddWithValue("@melder", Melder_TXT.Text)
                cmd.Parameters.AddWithValue("@telefonnummer", Telefonnummer_TXT.Text)
                cmd.Parameters.AddWithValue("@abschnittsleiter", Abschnittsleiter_TXT.Text)
                ' CInt(True) is -1 in VB, so a checked box is stored as "-1" and an unchecked one
                ' as "0". koord_abfrage below passes the Boolean itself instead.
                cmd.Parameters.AddWithValue("@sosi", CStr(CInt(Sondersignal_CB.Checked)))
                cmd.Parameters.AddWithValue("@altefz", alte_fzString.ToString())
                cmd.Parameters.AddWithValue("@lat", lat_)
                cmd.Parameters.AddWithValue("@lng", lng_)
                cmd.Parameters.AddWithValue("@einsatzart", Einsatzart_CB.Text)
                cmd.Parameters.AddWithValue("@transportziel", Transportziel_CB.Text)
                cmd.Parameters.AddWithValue("@zielort", Transportziel_Ort_CB.Text)
                cmd.Parameters.AddWithValue("@zielstrasse", Transportziel_Straße_CB.Text)
                cmd.Parameters.AddWithValue("@personname", Sucheinsatz_Name_TXT.Text)
                cmd.Parameters.AddWithValue("@geschlecht", Sucheinsatz_geschlecht_CB.Text)
                cmd.Parameters.AddWithValue("@patalter", Sucheinsatz_Alter_TXT.Text)
                cmd.Parameters.AddWithValue("@suchgrund", Sucheinsatz_Suchgrund_CB.Text)
                cmd.Parameters.AddWithValue("@medis", Sucheinsatz_Medis_RTB.Text)
                cmd.Parameters.AddWithValue("@anzahlvermisste", Sucheinsatz_Anzahlvermisste_TXT.Text)
                cmd.Parameters.AddWithValue("@patienten", pats)
                cmd.Parameters.AddWithValue("@evt", neue_evtString)
                cmd.Parameters.AddWithValue("@alteevt", alte_evtString)
                cmd.Parameters.AddWithValue("@koord_abfrage", Koordinaten_ermitteln_CB.Checked)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

                If Einsatzart_CB.Text = "Einsatz" Then
                    ' The protocol line reads like "Einsatz: 12, Town Street ( Keyword), Status:
                    ' läuft, Priorität: 1, mit Sondersignal angelegt". The other branch puts the
                    ' Einsatzart text in place of the "Einsatz" prefix.
                    meldungen.Meldung_Funkptrotokoll_eintragen("", "", "Einsatz: " & Einsatznummer_TXT.Text & ", " & Einsatzort_txt.Text & " " & Straße_TXT.Text & " ( " & Alarmstichwort_CB.Text & "), Status: " & Einsatzstatus_CB.Text & ", Priorität: " & Prio_CB.Text & ", " & st_Sondersignal & " angelegt", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Einsatzmeldung", Einsatznummer_TXT.Text, False, "", gesperrt_id)
                Else
                    meldungen.Meldung_Funkptrotokoll_eintragen("", "", Einsatzart_CB.Text & ": " & Einsatznummer_TXT.Text & ", " & Einsatzort_txt.Text & " " & Straße_TXT.Text & " ( " & Alarmstichwort_CB.Text & "), Status: " & Einsatzstatus_CB.Text & ", Priorität: " & Prio_CB.Text & ", " & st_Sondersignal & " angelegt", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Einsatzmeldung", Einsatznummer_TXT.Text, False, "", gesperrt_id)
                End If
                ' Einsatz sperren
                gesperrte_Einträge.DB_insert(gesperrt_id)


            Else
                'Datensatz updaten
                con.Close()
                con.Open()
                ' ENR is the key and is not changed. erstelltvon is only written by the insert, so
                ' the creator stays as first saved, and every other column is overwritten with the
                ' form's current values.
                cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set Straße = @strasse, " &
                                        "Ort = @ort, " &
                                        "Priorität = @prio, " &
                                        "Aufgabe = @aufgabe, " &
                                        "Alarmstichwort = @alarmstichwort, " &
                                        "Fahrzeuge = @fahrzeuge, " &
                                        "Anfang = @anfang, " &
                                        "Ende = @ende, " &
                                        "Status = @status, " &
                                        "SoSi = @sosi, " &
                                        "Bemerkungen = @bemerkungen, " &
                                        " Melder = @melder , " &
                                        " Telefonnummer = @telefonnummer , " &
                                        " Abschnittsleiter = @abschnittsleiter , " &
                                        " altefz = @altefz , " &
                                        " lat = @lat, lng = @lng, " &
                                        " Einsatzart = @einsatzart , " &
                                        " Transportziel = @transportziel, " &
                                        " Zielort = @zielort, " &
                                        " Zielstraße = @zielstrasse, " &
                                        " PersonName = @personname, " &
                                        " Geschlecht = @geschlecht, " &
                                        " PatAlter = @patalter, " &
                                        " Suchgrund = @suchgrund, " &
                                        " Medis = @medis , " &
                                        " Anzahlvermisste = @anzahlvermisste, " &
                                        " Patienten = @patienten, " &
                                        " EVT = @evt, " &
                                        " alteEVT = @alteevt, " &
                                        " koord_abfrage = @koord_abfrage" &
                                        " where ENR = @enr"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@strasse", Straße_TXT.Text)
                cmd.Parameters.AddWithValue("@ort", Einsatzort_txt.Text)
                cmd.Parameters.AddWithValue("@prio", Prio_CB.Text)
                cmd.Parameters.AddWithValue("@aufgabe", Aufgabe_txt.Text)
                cmd.Parameters.AddWithValue("@alarmstichwort", Alarmstichwort_CB.Text)
                cmd.Parameters.AddWithValue("@fahrzeuge", neue_fzString)
                cmd.Parameters.AddWithValue("@anfang", Startzeit)
                cmd.Parameters.AddWithValue("@ende", Endzeit)
                cmd.Parameters.AddWithValue("@status", Einsatzstatus_CB.Text)
                cmd.Parameters.AddWithValue("@sosi", CStr(CInt(Sondersignal_CB.Checked)))
                cmd.Parameters.AddWithValue("@bemerkungen", Bemerkungen_RTB.Text)
                cmd.Parameters.AddWithValue("@melder", Melder_TXT.Text)
                cmd.Parameters.AddWithValue("@telefonnummer", Telefonnummer_TXT.Text)
                cmd.Parameters.AddWithValue("@abschnittsleiter", Abschnittsleiter_TXT.Text)
                cmd.Parameters.AddWithValue("@altefz", alte_fzString.ToString())
                cmd.Parameters.AddWithValue("@lat", lat_)
                cmd.Parameters.AddWithValue("@lng", lng_)
                cmd.Parameters.AddWithValue("@einsatzart", Einsatzart_CB.Text)
                cmd.Parameters.AddWithValue("@transportziel", Transportziel_CB.Text)
                cmd.Parameters.AddWithValue("@zielort", Transportziel_Ort_CB.Text)
                cmd.Parameters.AddWithValue("@zielstrasse", Transportziel_Straße_CB.Text)
                cmd.Parameters.AddWithValue("@personname", Sucheinsatz_Name_TXT.Text)
                cmd.Parameters.AddWithValue("@geschlecht", Sucheinsatz_geschlecht_CB.Text)
                cmd.Parameters.AddWithValue("@patalter", Sucheinsatz_Alter_TXT.Text)
                cmd.Parameters.AddWithValue("@suchgrund", Sucheinsatz_Suchgrund_CB.Text)
                cmd.Parameters.AddWithValue("@medis", Sucheinsatz_Medis_RTB.Text)
                cmd.Parameters.AddWithValue("@anzahlvermisste", Sucheinsatz_Anzahlvermisste_TXT.Text)
                cmd.Parameters.AddWithValue("@patienten", pats)
                cmd.Parameters.AddWithValue("@evt", neue_evtString)
                cmd.Parameters.AddWithValue("@alteevt", alte_evtString)
                cmd.Parameters.AddWithValue("@koord_abfrage", Koordinaten_ermitteln_CB.Checked)
                cmd.Parameters.AddWithValue("@enr", Einsatznummer_TXT.Text)

                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

                ' The String is converted for the numeric compare. Only number 0 also updates the
                ' row in the Einsatz table whose Einsatznummer equals Variable.Einsatz_aktuell,
                ' and it refreshes the EST label on Funkruf with the new address.
                If Einsatznummer_TXT.Text = 0 Then
                    'für den Haupteinsatz neben Dispoportal auch Einsatz.dbo.Einsatz bearbeiten

                    con.Close()
                    con.Open()
                    cmd.CommandText = ("update Einsatz set Straße = @strasse, ort = @ort, Einsatzbeginn = @anfang, Einsatzende = @ende, Alarmstichwort = @alarmstichwort where Einsatznummer = " & Variable.Einsatz_aktuell & "")
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@strasse", Straße_TXT.Text)
                    cmd.Parameters.AddWithValue("@ort", Einsatzort_txt.Text)
                    cmd.Parameters.AddWithValue("@anfang", Startzeit)
                    cmd.Parameters.AddWithValue("@ende", Endzeit)
                    cmd.Parameters.AddWithValue("@alarmstichwort", Alarmstichwort_CB.Text.ToString)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()

                    Funkruf.EST_LBL.Text = "EST: " & Straße_TXT.Text & " " & Einsatzort_txt.Text
                End If
            End If

            ' Fahrzeuge mit Einsatz verknüpfen
            For Each Zeile1 As DataGridViewRow In Fahrzeuge_zugeteilt_DGV.Rows
                ' Both the insert and update paths reach this loop, and every row is assigned
                ' again on each save. Rows of type "Fahrzeug" go to FZzuordnen, and every other
                ' row type, not only "EVT", goes to EVT_zuordnen.
                If Zeile1.Cells(10).Value.ToString = "Fahrzeug" Then
                    'Liste aus DataGrindView schreiben, welche Fahrzeuge genutzt werden
                    Fahrzeuge.FZzuordnen(Zeile1.Cells(0).Value.ToString, False, Einsatznummer_TXT.Text, True, "", False, "")
                Else
                    EVT_abfragen.EVT_zuordnen(Zeile1.Cells(0).Value.ToString, False, Einsatznummer_TXT.Text, True, "")
                End If
            Next

            'Statusänderung in Funkprotokoll eintragen
            If EStatus <> Einsatzstatus_CB.Text Then
                ' Like with no wildcards acts as an equality test here. Only a change to
                ' "abgeschlossen" offers to close the interface alarms, and a status change is
                ' logged whatever the user answers.
                If Einsatzstatus_CB.Text Like "abgeschlossen" Then
                    ' Abfrage, ob Schnittstellen-Alarmierungen abgeschlossen werden sollen
                    Dim alleabschließen As DialogResult = MessageBox.Show("Wollen Sie alle zu diesem Einsatz gehörenden, über die Schnittstellen erzeugten Alarmierungen abschließen?", "Schnittstellen-Alarmierungen abschließen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If alleabschließen = DialogResult.Yes Then
                        Dim Alarmschnittstelle_abschließen = New AlarmSchnittstelle()
                        ' closeAlarms receives the record number. The success dialog appears only
                        ' when it returns True, and a False result is passed over silently.
                        Dim result As Boolean = Alarmschnittstelle_abschließen.closeAlarms(Einsatznummer_TXT.Text)

                        If result = True Then
                            Dim info As New Info_Dialog("Schnittstellen-Alarmierungen abgeschlossen", Color.Red)
                            info.Show()
                        End If
                    End If

                End If
                meldungen.Meldung_Funkptrotokoll_eintragen("", "", Einsatzart_CB.Text & ": " & Einsatznummer_TXT.Text & " Einsatzstatus auf " & Einsatzstatus_CB.Text & " gesetzt", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Einsatzmeldung", Einsatznummer_TXT.Text, False, "", gesperrt_id)
            End If


            ' falls Alarm_Id vorhanden ist -> Alarm schließen
            If neuereinsatz = True And Not Alarm_ID_aus_Schnittstelle = "" Then
                ' Alarm schließen
                AlarmAusSchnittstelleDialog.Externer_Alarm_ausblenden(Alarm_ID_aus_Schnittstelle, "Erstellung Einsatz Nr. " & Variable.Einsatz_aktuell & " - " & Einsatznummer_TXT.Text)

                AlarmAusSchnittstelleDialog.Close()

            End If

            ' abbrechenB is set before Me.Close so Form_closing skips its "Abbrechen?" prompt. The
            ' lock is removed only when gesperrt_status is False.
            If close Then

                ' close connection for DB
                con.Close()

                ' flag for close event
                abbrechenB = True

                ' Einsatz entsperren
                If Not gesperrt_status Then
                    gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                End If

                ' Formular schließen
                Me.Close()
            End If

            ' The three refresh messages and the True result follow whether or not the form was
            ' closed above.
            Funkruf.DB_Update_Senden("einsatzlisteladen")

            Funkruf.DB_Update_Senden("funkprotokoll")

            Funkruf.DB_Update_Senden("Lagekarte")

            Return True

        End If

    End Function

    ' Ausgabe, das noch nicht gespeichert wurde
    Public Sub Form_closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user before any save or confirmed cancel asks for confirmation.
        ' Closes started by speichern or close_form already have abbrechenB set and pass straight
        ' through.
        If e.CloseReason = CloseReason.UserClosing And abbrechenB = False Then
            ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter keeps the
            ' form open with its changes.
            Dim l As DialogResult = MessageBox.Show("Abbrechen?" & vbNewLine & "Alle Änderungen gehen verloren", "Abbrechen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If l = DialogResult.Yes Then
                ' Einsatz entsperren
                If Not gesperrt_status Then
                    gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                End If

                abbrechenB = True
                ' abbrechenB is set first, so the nested close started here passes the check above
                ' instead of asking again.
                Me.Close()
            Else
                ' Cancel keeps the form open, and with it the lock and all unsaved input.
                e.Cancel = True
            End If
        End If
    End Sub

    Public Sub close_form()

        ' This cancel path always asks, whatever abbrechenB is. Answering No does nothing, so the
        ' form, the lock and the edits stay as they were.
        Dim l As DialogResult = MessageBox.Show("Abbrechen?" & vbNewLine & "Alle Änderungen gehen verloren", "Abbrechen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If l = DialogResult.Yes Then

            'Einsatz entsperren
            If gesperrt_status = False Then
                ' As in the other exit paths, the lock is kept when gesperrt_status is True.
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
            End If

            ' Set only once confirmed, so the close started here does not ask again.
            abbrechenB = True
            Me.Close()
        End If

    End Sub


End Class
