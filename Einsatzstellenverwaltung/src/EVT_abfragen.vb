' Keeps the EVT lists of the current incident table (named Einsatz_aktuell plus "_Einsatz") and
' the San_UHS_EVT status table in step over OLE DB. Assigning an EVT adds it to the
' comma-separated EVT column of the chosen incident and of the ENR 0 row. Removing it moves it
' from EVT into alteEVT, both in the incident it sits in and in the 'Haupteinsatz' row.
' EVT_statusändern turns a status report into an assign or remove call, a log entry and a stored
' status and standort, then sends refresh messages through Funkruf. EVT_Frei, EVT_zuordnen and
' EVT_entfernen share the module-level connection and command, opening and closing the connection
' around their statements.
Imports System.Data.OleDb
Module EVT_abfragen
    ''' <summary>
    ''' Shared by EVT_Frei, EVT_zuordnen and EVT_entfernen, so a reader must be closed before the
    ''' next command runs on cmd.
    ''' </summary>
    Dim reader As OleDbDataReader
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Rebuilds the shared connection from Funkruf.con_text; it is also attached to
    ''' Funkruf.update_DB_Pfad so that a path change reaches the shared connection.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' OLE DB binds "?" placeholders by position, so werte must come in the same order as the "?"
    ''' marks in text; a Nothing value is sent as an empty string. Clearing first is needed because
    ''' the same command object is reused and old parameters would otherwise shift the new ones.
    ''' </summary>
    Private Sub befehl_setzen(befehl As OleDbCommand, text As String, ParamArray werte() As String)
        befehl.Parameters.Clear()
        befehl.CommandText = text
        For Each wert As String In werte
            befehl.Parameters.AddWithValue("?", If(wert, ""))
        Next
    End Sub

    Public Function EVT_Frei(EVT As String) As String ' Gibt einen string zurück, wenn ein EVT bereits zugewiesen wurde" & ENR & " " & Straße & " " & Ort etc..
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        EVT_Frei = ""
        ' The LIKE pattern wraps the EVT in %, so any open or running incident whose EVT list
        ' contains the text as a substring matches; when several rows match, the loop keeps the
        ' last one.
        befehl_setzen(cmd, "select * from " & Einsatz_aktuell & "_Einsatz where EVT like ? and ( " & "status = 'offen' or " & "status = 'läuft' )", "%" & EVT & "%")
        ' Closing first keeps Open from failing when an earlier call left the shared connection
        ' open; Close on a closed connection does nothing.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            EVT_Frei = (reader.Item("ENR").ToString & " " & reader.Item("Straße").ToString & " " & reader.Item("Ort").ToString & " " & reader.Item("Aufgabe").ToString)
        Loop
        reader.Close()
        con.Close()
    End Function

    Public Function EVT_zuordnen(EVT As String, Optional update As Boolean = True, Optional ENR_NEU As String = "", Optional igno_vorhanden As Boolean = False, Optional status As String = "") As String 'Ruf wird ENR zugeordnet -> einsatzlist muss upgedatet werden 
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        Dim ENR_ALT As String = ""
        Dim EVT_neu As String = ""
        Dim EVT_haupt_neu As String = ""
        Dim EVT_haupt As String = ""
        Dim st As String = ""
        Dim Einsatz_ALT As String = ""
        Dim StreetName As String = ""
        Dim auto As Boolean = False

        '############## Überprüfen, welchem Einsatz das Fahrzeug momentan zugewiesen ist ##############
        Einsatz_ALT = EVT_Frei(EVT)
        If Einsatz_ALT <> "" Then
            ' The ENR is the first space-separated word, because EVT_Frei builds its text as ENR,
            ' Straße, Ort, Aufgabe joined by spaces.
            ENR_ALT = Einsatz_ALT.Split(" ")(0)
        End If
        If igno_vorhanden = False Then
            If ENR_ALT = ENR_NEU Then
                MessageBox.Show(EVT & " ist diesem Einsatz bereits zugeordnet!")
                Return "-1"
            End If
        End If
        '############# Status abfragen #############
        befehl_setzen(cmd, "select * from San_UHS_EVT where Rufname = ? and Einsatz_ID ='" & Einsatz_aktuell & "'", EVT)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            If status = "" Then status = reader("Status").ToString
        Loop
        reader.Close()
        con.Close()

        If status = "6" Then
            ' Status 6 needs an explicit Yes; the default button is No, and No ends the call with
            ' "-1".
            If MessageBox.Show("Das EVT " & EVT & " (EVT)" & vbNewLine & "befindet sich im Status 6 (Nicht Einsatzbereit)" & vbNewLine & "Wollen Sie es trotzdem dem Einsatz zuteilen?", EVT & " Nicht Einsatzbereit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return "-1"
        End If

        ' An EVT with no current incident and no target that reports status 3 or 4 gets a chooser
        ' dialog; a Result of "False" means cancel, and für_alle_übernehmen decides later whether
        ' the chosen ENR is returned.
        If ENR_NEU = "" And Einsatz_ALT = "" And (status = "3" Or status = "4") Then

            con.Close()
            con.Open()
            befehl_setzen(cmd, "SELECT count(*) FROM " & Einsatz_aktuell & "_Einsatz where status = 'offen' or status = 'läuft';")
            Dim i As Integer = cmd.ExecuteScalar
            con.Close()

            Dim ds As New Einsatz_wahl(Nothing, False, "", EVT, "")
            ds.ShowDialog()
            If ds.Result <> "False" Then
                ENR_NEU = ds.Result
                auto = ds.für_alle_übernehmen
            Else
                Return "-1"
            End If

        ElseIf ENR_ALT <> "" And ENR_NEU = "" Then
            ' Without a new target, an EVT that is already assigned stays on its old ENR.
            ENR_NEU = ENR_ALT
        End If

        If ENR_NEU <> "" Then
            befehl_setzen(cmd, "select * from " & Einsatz_aktuell & "_Einsatz where ENR = " & ENR_NEU & "")
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                ' Built in the same format as EVT_Frei's text, so comparing it with Einsatz_ALT
                ' below shows whether the target is the incident the EVT already sits in; st keeps
                ' that incident's status for the activation prompt.
                StreetName = ENR_NEU & " " & reader.Item("Straße").ToString & " " & reader.Item("Ort").ToString & " " & reader.Item("Aufgabe").ToString
                st = reader.Item("Status").ToString
            Loop
            reader.Close()
            con.Close()

        End If

        ' Moving to a different incident other than ENR 0 asks first, then takes the EVT off its
        ' old incident without a refresh broadcast, since one follows after the new assignment.
        If Einsatz_ALT <> StreetName And ENR_NEU <> "0" And Einsatz_ALT <> "" Then ' Einsatz anders? Rauswerfen!
            If MessageBox.Show("Das EVT" & vbNewLine & EVT & vbNewLine & "ist momentan dem Einsatz" & vbNewLine & Einsatz_ALT & vbNewLine & "zugeordnet." & vbNewLine & "Möchten sie es dem Einsatz" & vbNewLine & StreetName & vbNewLine & "zuordnen?", "EVT umordnen?", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Return "-1"
            End If
            EVT_entfernen(EVT, False, "")
        ElseIf Einsatz_ALT = StreetName And igno_vorhanden = False Then
            MessageBox.Show(EVT & " ist diesem Einsatz bereits zugeordnet!")
            Return "-1"
        End If

        ' Appends the EVT to the target's comma list unless it is already there, for example "A"
        ' plus B gives "A,B" and an empty list gives "B".
        If ENR_NEU <> "" And ENR_NEU <> "0" Then
            befehl_setzen(cmd, "select EVT from " & Einsatz_aktuell & "_Einsatz where ENR = " & ENR_NEU & "")
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                EVT_neu = reader.Item("EVT").ToString
            Loop
            reader.Close()
            If EVT_neu = "" Then
                EVT_neu = EVT
            ElseIf EVT_neu <> "" And Not EVT_neu.Contains(EVT) Then

                EVT_neu = EVT_neu & "," & EVT
            End If
            befehl_setzen(cmd, "update " & Einsatz_aktuell & "_Einsatz set EVT = ? where ENR = " & ENR_NEU & "", EVT_neu)
            cmd.ExecuteNonQuery()
            con.Close()
        End If

        ' Every assignment also adds the EVT to the ENR 0 row, whatever the target incident is.
        befehl_setzen(cmd, "select EVT from " & Einsatz_aktuell & "_Einsatz where ENR = 0")
        con.Close()

        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            EVT_haupt_neu = reader.Item("EVT").ToString
        Loop
        reader.Close()
        ' In Visual Basic a String compared with Nothing is equal when it is empty, so this branch
        ' also catches an empty EVT column.
        If EVT_haupt_neu = Nothing Then
            EVT_haupt_neu = EVT
        ElseIf EVT_haupt_neu <> Nothing And Not EVT_haupt_neu.Contains(EVT) Then
            EVT_haupt_neu = EVT_haupt_neu & "," & EVT
        End If
        con.Close()
        con.Open()
        befehl_setzen(cmd, "update " & Einsatz_aktuell & "_Einsatz set EVT = ? where ENR = 0", EVT_haupt_neu)
        cmd.ExecuteNonQuery()
        con.Close()
        If update Then Funkruf.DB_Update_Senden("einsatzlisteladen")

        ' When an incident that is still 'offen' gets an EVT in status 3 or 4, the user may switch
        ' it to läuft.
        If st = "offen" And (status = "3" Or status = "4") Then
            If MessageBox.Show("EVT " & EVT & "  mit Status 3 / 4 im Einsatz." & vbNewLine & "Soll der Einsatz " & ENR_NEU & " aktiviert werden?", "Einsatz starten?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                If ENR_NEU <> "" Then
                    Dim os As New Einsätze
                    os.einsatz_bearbeitung(ENR_NEU, Einsätze.einsatzstatus.läuft)
                Else
                    Dim tu As New Einsätze
                    tu.einsatz_bearbeitung(ENR_ALT, Einsätze.einsatzstatus.läuft)
                End If
            End If
        End If
        ' The chosen ENR is returned only when the dialog asked for it to be applied to all; every
        ' other path, successful or cancelled, returns "-1".
        If auto Then
            Return ENR_NEU
        End If
        Return "-1"
    End Function

    Public Sub EVT_entfernen(EVT As String, Optional update As Boolean = True, Optional _ENR As String = "") 'Ruf wird von Einsatz abgemeldet -> einsatzlist muss upgedatet werden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        Dim ENR As String = ""
        Dim EVT_neu As String = ""
        Dim EVT_haupt As String = ""
        Dim ALT_EVT_haupt_neu As String = ""
        Dim ALT_EVT_neu As String = ""
        Dim st As String = ""

        con.Close()
        con.Open()
        ' With an explicit _ENR the row is read by number; otherwise the last open or running
        ' incident whose EVT list contains the EVT is used.
        If _ENR = "" Then
            befehl_setzen(cmd, "select ENR, EVT, alteEVT from " & Einsatz_aktuell & "_Einsatz where EVT like ? and ( " & "status = 'offen' or " & "status = 'läuft' )", "%" & EVT & "%")
        Else
            befehl_setzen(cmd, "select ENR, EVT, alteEVT from " & Einsatz_aktuell & "_Einsatz where enr =" & _ENR & ";")
        End If
        reader = cmd.ExecuteReader

        Do While reader.Read
            ENR = reader.Item("ENR").ToString
            EVT_neu = reader.Item("EVT").ToString
            ALT_EVT_neu = reader.Item("alteEVT").ToString
        Loop
        reader.Close()
        con.Close()


        ' The 'Haupteinsatz' row is read by status here but written back by ENR 0 below.
        befehl_setzen(cmd, "select EVT, alteEVT from " & Einsatz_aktuell & "_Einsatz where EVT like ? and status = 'Haupteinsatz'", "%" & EVT & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            EVT_haupt = reader.Item("EVT").ToString
            ALT_EVT_haupt_neu = reader.Item("alteEVT").ToString
        Loop
        reader.Close()
        con.Close()
        If EVT_haupt <> "" Then
            ' Only exact list entries are removed (as in FZentfernen), and Trim strips a leftover
            ' edge comma. Example: "A,B,C" minus B gives "A,C"; minus C gives "A,B".
            EVT_haupt = FZ_aus_Liste(EVT_haupt, EVT)
            ' The removed EVT is appended to alteEVT, so the row keeps a record of every EVT it
            ' has had; Trim then drops the leading comma when alteEVT was empty.
            ALT_EVT_haupt_neu = ALT_EVT_haupt_neu & "," & EVT

            EVT_haupt = EVT_haupt.Trim(",")
            ALT_EVT_haupt_neu = ALT_EVT_haupt_neu.Trim(",")

            con.Open()
            befehl_setzen(cmd, "update " & Einsatz_aktuell & "_Einsatz set EVT = ?,alteEVT = ?  where ENR = 0", EVT_haupt, ALT_EVT_haupt_neu)
            cmd.ExecuteNonQuery()
            con.Close()
        End If

        ' Runs only when an incident row was found and still lists EVTs.
        If ENR <> Nothing And EVT_neu <> "" Then
            EVT_neu = FZ_aus_Liste(EVT_neu, EVT)
            ALT_EVT_neu = ALT_EVT_neu & "," & EVT
            EVT_neu = EVT_neu.Trim(",")
            ALT_EVT_neu = ALT_EVT_neu.Trim(",")
            con.Open()
            befehl_setzen(cmd, "update " & Einsatz_aktuell & "_Einsatz set EVT = ? where ENR = " & ENR & "", EVT_neu)
            cmd.ExecuteNonQuery()
            cmd.ExecuteNonQuery()
            befehl_setzen(cmd, "update " & Einsatz_aktuell & "_Einsatz set alteEVT = ? where ENR = " & ENR & "", ALT_EVT_neu)
            cmd.ExecuteNonQuery()
            con.Close()

            befehl_setzen(cmd, "select Fahrzeuge from " & Einsatz_aktuell & "_Einsatz where ENR = " & ENR & "")
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                st = reader.Item("Fahrzeuge").ToString
            Loop
            reader.Close()
            con.Close()

            ' The closing prompt appears only when neither EVTs nor Fahrzeuge remain on the
            ' incident.
            If EVT_neu = "" And st = "" Then
                If MessageBox.Show("Alle EVT aus Einsatz entfernt." & vbNewLine & "Soll der Einsatz " & ENR & " abgeschlossen werden?", "Einsatz abschließen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Dim xr As New Einsätze
                    xr.einsatz_bearbeitung(ENR, Einsätze.einsatzstatus.abgeschlossen)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses its own connection and command, so it can be called between uses of the shared ones.
    ''' Rows are sorted by ENR and the last one is kept, so an EVT listed in rows 0 and 5 returns
    ''' "5"; no match returns "".
    ''' </summary>
    Public Function get_EVT_ENR_from_Funkruf(Funkrufname As String) As String
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader
        Dim ENR As String = ""
        befehl_setzen(cmd, "select ENR from " & Einsatz_aktuell & "_Einsatz where EVT like ? and status <> 'abgeschlossen' order by ENR", "%" & Funkrufname & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            ENR = reader.Item("ENR").ToString
        Loop
        reader.Close()
        con.Close()
        Return ENR
    End Function

    Public Sub EVT_statusändern(EVT As String, status As Integer, id As Integer)
        Dim verbindung As New OleDbConnection
        Dim befehl As New OleDbCommand
        verbindung.ConnectionString = Funkruf.con_text
        befehl.Connection = verbindung
        Dim zeit As String = Date.Now.ToString
        Dim ENR As String = ""
        con.Close()
        Dim standort As String = ""
        Dim kürzel As String = Funkruf.Dispo_Kürzel
        ' Status 0 opens the emergency form with the sender and time. Statuses 1 and 2 read the
        ' ENR before removal, because once the EVT leaves the lists the lookup at the end would
        ' find nothing. Statuses 3 and 4 assign with the duplicate check off and pass the new
        ' status in, so the stored one is not used. For status 4 the standort becomes "EST 7" when
        ' the EVT sits in incident 7.
        Select Case status
            Case 0
                Notruf.Show()
                Notruf.Meldungvontxt.Text = EVT
                Notruf.Meldungzeit.Text = Date.Now.ToString
            Case 1
                ENR = get_EVT_ENR_from_Funkruf(EVT)
                EVT_entfernen(EVT, False, "")
            Case 2
                ENR = get_EVT_ENR_from_Funkruf(EVT)
                standort = "Wache"
                EVT_entfernen(EVT, False, "")
            Case 3, 4
                EVT_zuordnen(EVT, True, "", True, status.ToString)
                If status = 4 Then standort = "EST " & get_EVT_ENR_from_Funkruf(EVT)
            Case 8
                standort = "Ziel an"
        End Select
        ' Covers the statuses whose branch did not set an ENR, so both the log entry and the
        ' status row carry the current incident.
        If ENR = "" Then ENR = get_EVT_ENR_from_Funkruf(EVT)
        If status < 10 Then
            meldungen.Meldung_Funkptrotokoll_eintragen(EVT, "Leitstelle", EVT & " sendet Status " & CStr(status), zeit, kürzel, "Status", ENR, False, "", "")
            verbindung.Close()
            verbindung.Open()
            ' The time is parsed back from the same string that was logged and stored as hours and
            ' minutes, for example "14:05".
            befehl_setzen(befehl, "insert into " & Einsatz_aktuell & "_Status (Funkrufname, Status, Uhrzeit, ENR) values (?, ?, ?, ?)", EVT, CStr(status), CDate(zeit).ToString("HH:mm"), ENR)
            befehl.ExecuteNonQuery()
            verbindung.Close()
            ' A standort entry is logged only for statuses that set one: 2, 4 and 8.
            If standort <> "" Then meldungen.Meldung_Funkptrotokoll_eintragen(EVT, "Leitstelle", EVT & " sendet Standort " & standort, zeit, kürzel, "Standort", ENR, False, "", "")
        End If
        ' Status 5 changes nothing in San_UHS_EVT. Status 2 writes the fixed standort 'Wache', and
        ' statuses 0 and 6 keep the stored standort. Statuses 1, 3, 4, 7, 8 and 9 write the
        ' standort variable, which is empty for 1, 7 and 9 and so clears the stored value.
        If Not status = 5 Then
            verbindung.Close()
            verbindung.Open()
            Select Case status
                Case 2
                    befehl_setzen(befehl, "update San_UHS_EVT set Status = '2', Standort = 'Wache' where ID = " & CStr(id))
                Case 0, 6
                    befehl_setzen(befehl, "update San_UHS_EVT set Status = '" & CStr(status) & "' where ID = " & CStr(id))
                Case 1, 3, 4, 7, 8, 9
                    befehl_setzen(befehl, "update San_UHS_EVT set Status = '" & CStr(status) & "', Standort = ?  where ID = " & CStr(id), standort)
            End Select
            befehl.ExecuteNonQuery()
            verbindung.Close()
        End If
        ' The map refresh is sent only for 1 to 4, the statuses that change an assignment or the
        ' Wache standort; the other three refreshes go out for every status.
        If status = 1 Or status = 2 Or status = 3 Or status = 4 Then Funkruf.DB_Update_Senden("Lagekarte")
        Funkruf.DB_Update_Senden("Sanitätswachdienst")
        Funkruf.DB_Update_Senden("einsatzlisteladen")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

    ''' <summary>
    ''' Sets the standort by record ID on a private connection, then logs it against the EVT's
    ''' current incident (as found by get_EVT_ENR_from_Funkruf) and refreshes the two views that
    ''' show it.
    ''' </summary>
    Public Sub EVT_standort_ändern(funkrufname As String, standort As String, ID As Integer)
        Dim verbindung As New OleDbConnection
        Dim befehl As New OleDbCommand
        verbindung.ConnectionString = Funkruf.con_text
        befehl.Connection = verbindung
        verbindung.Open()
        befehl_setzen(befehl, "update San_UHS_EVT set Standort = ? where ID = " & CStr(ID), standort)
        befehl.ExecuteNonQuery()
        verbindung.Close()
        verbindung.Dispose()
        befehl.Dispose()
        meldungen.Meldung_Funkptrotokoll_eintragen(funkrufname, "Leitstelle", funkrufname & " sendet Standort " & standort, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Standort", get_EVT_ENR_from_Funkruf(funkrufname), False, "", "")
        Funkruf.DB_Update_Senden("Sanitätswachdienst")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

End Module
