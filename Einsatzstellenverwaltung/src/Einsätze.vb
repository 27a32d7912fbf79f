' Changes the status of an Einsatz entry between offen, läuft and abgeschlossen in the OleDb table
' named by Einsatz_aktuell followed by _Einsatz. einsatz_bearbeitung connects, reads the stored
' status and compares it with the requested one. When they differ, it hands off to einsatz_offen,
' einsatz_läuft or einsatz_abgeschlossen and passes along the old status. Each of those writes the
' row, logs a radio-protocol entry through Eintrag_funkprotokoll and then sends the update
' messages einsatzlisteladen and funkprotokoll through Funkruf. All methods share one connection,
' command and reader, so the command text and parameters are reset before every query, and
' db_connection must have run first.
Imports System.Data.OleDb

Class Einsätze

    ''' <summary>
    ''' Shared by every method; each query calls Close before Open, because opening a connection
    ''' that is already open throws.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Points the shared command at the database path in Funkruf.con_text; it also serves as the
    ''' handler for Funkruf.update_DB_Pfad, so a path change during processing is picked up.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub ENR_Parameter_setzen(enr As String)
        ' OleDb binds ? placeholders by position, not by name, so ENR must be the only parameter;
        ' clearing removes the value left from the previous query.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ENR", enr)
    End Sub

    Sub einsatz_bearbeitung(enr As String, einsatzstatus_neu As einsatzstatus)
        ' The handler is attached only while a status change is being processed and is detached at
        ' the end of this method.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' Stays empty if no row matches the ENR; then none of the inner cases match and nothing is
        ' changed.
        Dim einsatzstatus_alt As String = ""

        'aktuellen Status des Eintrages abrufen
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where ENR = ?;"
        ENR_Parameter_setzen(enr)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        ' If several rows share the ENR, the status of the last row read is kept.
        While reader.Read
            einsatzstatus_alt = reader.Item("Status").ToString
        End While

        reader.Close()
        con.Close()

        ' For example, requesting läuft for an entry stored as abgeschlossen calls einsatz_läuft
        ' with abgeschlossen, which then asks before reactivating; requesting the status already
        ' stored only shows the Status unverändert notice.
        Select Case einsatzstatus_neu
            Case Einsätze.einsatzstatus.offen
                Select Case einsatzstatus_alt
                    Case "offen"
                        Dim dlgModusENDINFO As New Info_Dialog("Status unverändert", Color.Red)
                        dlgModusENDINFO.Show()
                    Case "läuft"
                        einsatz_offen(enr, einsatzstatus_alt)
                    Case "abgeschlossen"
                        einsatz_offen(enr, einsatzstatus_alt)
                End Select
            Case Einsätze.einsatzstatus.läuft
                Select Case einsatzstatus_alt
                    Case "offen"
                        einsatz_läuft(enr, einsatzstatus_alt)

                    Case "läuft"
                        Dim dlgModusENDINFO As New Info_Dialog("Status unverändert", Color.Red)
                        dlgModusENDINFO.Show()
                    Case "abgeschlossen"
                        einsatz_läuft(enr, einsatzstatus_alt)
                End Select
            Case Einsätze.einsatzstatus.abgeschlossen
                Select Case einsatzstatus_alt
                    Case "offen"
                        einsatz_abgeschlossen(enr, einsatzstatus_alt)
                    Case "läuft"
                        einsatz_abgeschlossen(enr, einsatzstatus_alt)
                    Case "abgeschlossen"
                        Dim dlgModusENDINFO As New Info_Dialog("Status unverändert", Color.Red)
                        dlgModusENDINFO.Show()
                End Select
        End Select
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection

    End Sub

    Sub einsatz_offen(enr As String, status_alt As String)
        ' Reopening a closed entry clears its end time, so the user must confirm first; coming
        ' from läuft, no question is asked.
        If status_alt = "abgeschlossen" Then
            If MessageBox.Show("Wollen Sie den Einsatz wieder aktivieren?" & vbNewLine & "Die bisherige Endzeit wird dadurch gelöscht!", "Einsatz reaktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        con.Close()
        con.Open()
        ' The status is stored as text that matches the enum names; Ende is set to an empty string
        ' rather than NULL.
        cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatz set Status = 'offen', Ende ='' where ENR = ?"
        ENR_Parameter_setzen(enr)
        cmd.ExecuteNonQuery()
        con.Close()

        ' The protocol entry and both update messages follow the write, so they go out only once
        ' the row holds the new status.
        Eintrag_funkprotokoll(enr, "offen")

        Funkruf.DB_Update_Senden("einsatzlisteladen")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

    Sub einsatz_läuft(enr As String, status_alt As String)
        ' These hold the comma-separated lists of assigned vehicles and EVT, read from the
        ' Fahrzeuge and EVT columns.
        Dim FZ_Zugeteilt As String = ""
        Dim EVT_zugeteilt As String = ""
        'überprüfen ob FZ dem einsatz zugeteilt sind.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz  where ENR = ?;"
        ENR_Parameter_setzen(enr)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            FZ_Zugeteilt = reader.Item("Fahrzeuge").ToString
            EVT_zugeteilt = reader.Item("EVT").ToString
        End While

        reader.Close()
        con.Close()
        ' An entry with neither vehicles nor EVT assigned cannot be set running.
        If FZ_Zugeteilt = "" And EVT_zugeteilt = "" Then
            MessageBox.Show("Vor dem Verschieben erst Fahrzeuge zuteilen")
            Exit Sub
        End If
        If status_alt = "abgeschlossen" Then
            If MessageBox.Show("Wollen Sie den Einsatz wieder aktivieren?" & vbNewLine & "Die bisherige Endzeit wird dadurch gelöscht!", "Einsatz reaktivieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            ' Splitting an empty list yields one empty entry, and that entry is still passed to
            ' FZ_Frei; the same holds for the EVT list below.
            Dim FZ_zuteilungsliste() As String = FZ_Zugeteilt.Split(",")
            For Each FZ As String In FZ_zuteilungsliste
                ' A non-empty result from FZ_Frei is shown as the Einsatz the vehicle is currently
                ' assigned to. Answering No aborts the whole reactivation, but vehicles removed
                ' earlier in the loop stay removed.
                If Fahrzeuge.FZ_Frei(FZ) <> "" Then
                    If MessageBox.Show("Fahrzeug " & FZ & " ist dem Einsatz" & vbNewLine & Fahrzeuge.FZ_Frei(FZ) & vbNewLine & "zugeteilt!" & vbNewLine & "Wollen Sie es aus diesem Einsatz entfernen?", "Fahrzeug aus Einsatz entfernen?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Fahrzeuge.FZentfernen(FZ, False, enr)
                    Else
                        Exit Sub
                    End If
                End If
            Next

            Dim EVT_zuteilungsliste() As String = EVT_zugeteilt.Split(",")
            For Each EVT As String In EVT_zuteilungsliste
                If EVT_abfragen.EVT_Frei(EVT) <> "" Then
                    If MessageBox.Show("EVT " & EVT & " ist dem Einsatz" & vbNewLine & EVT_abfragen.EVT_Frei(EVT) & vbNewLine & "zugeteilt!" & vbNewLine & "Wollen Sie es aus diesem Einsatz entfernen?", "EVT aus Einsatz entfernen?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        EVT_abfragen.EVT_entfernen(EVT, False, enr)
                    Else
                        Exit Sub
                    End If
                End If
            Next
        End If
        If FZ_Zugeteilt = "" And EVT_zugeteilt = "" Then
            MessageBox.Show("Vor dem Verschieben erst Fahrzeuge zuteilen")
        Else

            con.Close()
            con.Open()
            ' Ende is cleared here as well, so a reactivated entry loses its end time.
            cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatz set Status = 'läuft', Ende = '' where ENR = ?"
            ENR_Parameter_setzen(enr)
            cmd.ExecuteNonQuery()
            con.Close()

            Eintrag_funkprotokoll(enr, "läuft")

            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
        End If
    End Sub

    Sub einsatz_abgeschlossen(enr As String, status_alt As String)
        ' endz holds the stored end time. sql_enter stays empty unless a new end time is chosen,
        ' and an empty sql_enter leads to the update below being skipped.
        Dim endz As String = ""
        Dim sql_enter As String = ""

        cmd.CommandText = "select Ende from " & Einsatz_aktuell & "_Einsatz where ENR = ?"
        ENR_Parameter_setzen(enr)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            endz = reader.Item("Ende").ToString
        End While
        ' Only an entry without an end time asks for one; the Uhrzeit dialog opens preset to the
        ' current time and date.
        If endz = "" Then
            Dim dtuhrzeit As New Uhrzeit(DateTime.Now.ToString("HH:mm"), DateTime.Now.ToString("dd.MM.yyyy"), False)
            dtuhrzeit.ShowDialog()
            Dim result As DateTime
            Dim cultureInfo As New System.Globalization.CultureInfo("de-DE")
            ' The Datum and fv values from the dialog are joined and parsed strictly as dd.MM.yyyy
            ' HH:mm with German culture. If parsing fails, the reader and connection are closed
            ' and nothing is written or logged.
            If DateTime.TryParseExact(dtuhrzeit.Datum & " " & dtuhrzeit.fv, "dd.MM.yyyy HH:mm", cultureInfo, Globalization.DateTimeStyles.None, result) = False Then
                reader.Close()
                con.Close()
                Exit Sub
            End If
            ' The end time is embedded as text in the SQL, taken from the parsed DateTime so it
            ' keeps the dd.MM.yyyy HH:mm shape; only ENR goes through a parameter.
            sql_enter = "update " & Einsatz_aktuell & "_Einsatz set Status = 'abgeschlossen', Ende = '" & result.ToString("dd.MM.yyyy HH:mm") & "' where ENR = ?"
        End If

        reader.Close()
        con.Close()
        If sql_enter IsNot "" Then
            con.Open()
            cmd.CommandText = sql_enter
            ENR_Parameter_setzen(enr)
            cmd.ExecuteNonQuery()
            con.Close()
        End If

        ' The protocol entry and update messages are also sent when Ende was already set and no
        ' update ran.
        Eintrag_funkprotokoll(enr, "abgeschlossen")

        Funkruf.DB_Update_Senden("einsatzlisteladen")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

    Private Sub Eintrag_funkprotokoll(enr As String, Meldung As String)
        ' Logs the text "Einsatz: <enr> Einsatzstatus auf <Meldung> gesetzt" with the current time
        ' and Funkruf.Dispo_Kürzel as an Einsatzmeldung, tagged with Einsatzbearbeitung followed
        ' by the ENR.
        Einsatzstellenverwaltung.meldungen.Meldung_Funkptrotokoll_eintragen("", "", "Einsatz: " & enr & " Einsatzstatus auf " & Meldung & " gesetzt", DateTime.Now.ToString, Funkruf.Dispo_Kürzel.ToString, "Einsatzmeldung", enr, False, "", "Einsatzbearbeitung" & enr)
    End Sub

    ''' <summary>
    ''' These are the requested statuses; the database stores the member names as text, so
    ''' einsatz_bearbeitung compares against those strings and not against the numbers.
    ''' </summary>
    Enum einsatzstatus
        offen = 1
        läuft = 2
        abgeschlossen = 3
    End Enum
End Class
