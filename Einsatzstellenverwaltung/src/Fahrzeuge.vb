' Manages vehicles, identified by call sign, for the incident database of the current operation.
' It assigns them to operations, removes them, records status changes, crew strength and location,
' and opens the related dialogs. Each operation row keeps its vehicles as a comma-separated string
' in Fahrzeuge, and the row with ENR 0 collects every vehicle that FZzuordnen assigns. The first
' few methods share the module-level connection, command and reader and re-point them through
' db_connection, while later methods create their own connection per call. statusändern is the
' main entry point: depending on the status code it calls FZentfernen, FZzuordnen or
' Patientenendzeit, then writes the status log and the vehicle row and broadcasts refresh messages
' through Funkruf.DB_Update_Senden.
Imports System.Data.OleDb
Imports System.Windows.Forms
Module Fahrzeuge
    ''' <summary>
    ''' Shared reader that each query using the module-level connection overwrites; it must be
    ''' closed before the next ExecuteReader, and Besatzung_ändern also uses it with its own local
    ''' connection.
    ''' </summary>
    Dim reader As OleDbDataReader
    'Color variables
    Dim Status1, Status2, Status3, Status4, Status6, Status7, Status8, Status9, Status0 As Color

    ''' <summary>
    ''' FZ_Frei, FZzuordnen, FZentfernen and Patientenendzeit share this connection; because
    ''' FZzuordnen calls FZ_Frei and FZentfernen on the same objects, every query first closes and
    ''' reopens it.
    ''' </summary>
    Private con As New OleDbConnection
    ''' <summary>
    ''' Shared command: after a nested call returns, its CommandText and parameters are replaced,
    ''' which is why the callers set both again before each query.
    ''' </summary>
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' Copies the current connection string from Funkruf.con_text and binds the command to it;
    ''' OleDb only accepts a new ConnectionString while the connection is closed, so the methods
    ''' close con after their queries.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Removes only entries that equal FZ exactly, so removing "HLF1" leaves "HLF10" in place; for
    ''' example "A,B,A" minus "A" gives "B", and entries with surrounding spaces do not match.
    ''' </summary>
    Function FZ_aus_Liste(ByVal liste As String, ByVal FZ As String) As String
        ' An empty list splits into one empty entry, so the joined result is an empty string
        ' again.
        Dim teile As New List(Of String)(liste.Split(","c))
        teile.RemoveAll(Function(t) t = FZ)
        Return String.Join(",", teile.ToArray())
    End Function
    ''' <summary>
    ''' Returns "ENR Straße Ort Aufgabe" for the open or running operation whose Fahrzeuge contains
    ''' fz; callers take the first space-separated token as the operation number, and an empty
    ''' result means the vehicle is not assigned.
    ''' </summary>
    Function FZ_Frei(ByVal fz As String) As String
        ' Removing and then adding keeps exactly one subscription to the path-change event no
        ' matter how often this runs, because RemoveHandler for a delegate that is not attached
        ' does nothing.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        FZ_Frei = ""
        ' The LIKE pattern is a substring match, so "HLF1" also finds a row listing "HLF10"; when
        ' several rows match, the last one read wins.
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and ( status = 'offen' or status = 'läuft' )"
        cmd.Parameters.Clear()
        ' OleDb binds "?" placeholders by position, so the order of AddWithValue calls must follow
        ' the order of the placeholders in the SQL.
        cmd.Parameters.AddWithValue("?", "%" & fz & "%")
        ' Closing an already closed connection has no effect, so Close before Open keeps Open from
        ' failing when a previous step left it open.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            FZ_Frei = reader("ENR").ToString & " " & reader("Straße").ToString & " " & reader("Ort").ToString & " " & reader("Aufgabe").ToString
        Loop
        reader.Close()
        con.Close()

    End Function


    ''' <summary>
    ''' Set by statusändern to record whether a radio-log entry was written during the current call,
    ''' and read at the end of that call to decide whether "funkprotokoll" is broadcast.
    ''' </summary>
    Dim aktualisieren As Boolean = False
    ''' <summary>
    ''' Assigns FZ to operation ENR_NEU, to its current operation, or to one chosen in the
    ''' Einsatz_wahl dialog, adds it to the ENR 0 collection row and may offer to start the
    ''' operation. It returns ENR_NEU only when the dialog was used with für_alle_übernehmen ticked;
    ''' every other path, including a completed assignment, returns "-1". igno_vorhanden skips the
    ''' "already assigned" checks, and a non-empty status overrides the one stored for the vehicle.
    ''' </summary>
    Function FZzuordnen(ByVal FZ As String, Optional ByVal update As Boolean = True, Optional ByVal ENR_NEU As String = "", Optional ByVal igno_vorhanden As Boolean = False, Optional ByVal status As String = "", Optional ByVal FMS As Boolean = False, Optional ByVal FMSAuswertung As String = "") As String
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        'Gibt Einsatznummer des zuzuordnenden Einsatzes zurück
        Dim alt_ENR As String = ""
        Dim alt_FZ As String = ""

        Dim neu_FZ As String = ""
        Dim Typ As String = "" 'Fahrzeugtyp zur Statusprüfung
        Dim FZ_Status As String = ""

        Dim vorhaneneteinsatz As String = "" 'Aktuell bearbeiteter Einsatz

        Dim Zuteilen As Boolean = False

        '---Frage ob schon zugeteilt eine Fahrzeugs
        vorhaneneteinsatz = FZ_Frei(FZ)
        ' alt_ENR is the operation the vehicle is on now, taken from the first token of the
        ' FZ_Frei description.
        If vorhaneneteinsatz <> "" Then
            alt_ENR = vorhaneneteinsatz.Split(" ")(0)
        End If

        If Not igno_vorhanden Then
            ' Two empty strings also count as equal, so with igno_vorhanden False an unassigned
            ' vehicle called with an empty ENR_NEU stops here with "-1".
            If alt_ENR = ENR_NEU Then
                MessageBox.Show(FZ & " ist diesem Einsatz bereits zugeordnet!")
                Return "-1"
            End If
        End If

        '-----Get FZ-Type+Status
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
        ' Reads the vehicle's stored status only when the caller passed none; Typ is used only in
        ' the status-6 prompt.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", FZ)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            If status = "" Then status = reader("Status").ToString
            Typ = reader("Typ").ToString
        Loop
        reader.Close()
        con.Close()
        ' Status 6 needs explicit confirmation, and the default button is No, so pressing Enter
        ' cancels the assignment.
        If status = "6" Then
            'FZ Außer Dienst
            Dim kr = MessageBox.Show("Das Fahrzeug " & FZ & " (" & Typ & ")" & vbNewLine & "befindet sich im Status 6 (Nicht Einsatzbereit)" & vbNewLine & "Wollen Sie es trotzdem dem Einsatz zuteilen?", FZ & " Nicht Einsatzbereit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If kr = Windows.Forms.DialogResult.No Then
                Return "-1"
            End If
        End If

        '----- Einsatzauswahl
        If ENR_NEU = "" And vorhaneneteinsatz = "" Then

            ' With no target and no current operation, only status 3 or 4 leads to a selection;
            ' for other statuses ENR_NEU stays empty and the vehicle is only added to the ENR 0
            ' row.
            If (status = "3" Or status = "4") Then
                con.Close()
                con.Open()
                ' The count query takes no parameters, and clearing them keeps values from the
                ' previous query from being sent with it.
                cmd.CommandText = "SELECT count(*) FROM " & Variable.Einsatz_aktuell & "_Einsatz where status = 'offen' or status = 'läuft';"
                cmd.Parameters.Clear()

                Dim anz As Integer
                ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
                anz = cmd.ExecuteScalar
                con.Close()

                ' The dialog opens when at least one open or running operation exists, or for an
                ' FMS message from a vehicle whose flag is "Fragen" even when none exist.
                If anz > 0 Or (FMS And FMS_Auswertung(FZ) = "Fragen") Then
                    'Insert Combobox Einsatzauswahl - Wenn Status 3/4, dann FZ in Einsatz eintragen

                    Dim wahl As New Einsatz_wahl(FZ, FMS, FMSAuswertung, "", "")
                    wahl.ShowDialog()
                    ' A result of "False" means the dialog was cancelled, and the assignment is
                    ' abandoned.
                    If wahl.Result() <> "False" Then
                        ENR_NEU = wahl.Result()
                        Zuteilen = wahl.für_alle_übernehmen

                    Else

                        'Programm aussetzen und Fahrzeuge nicht zuordnen

                        Return "-1"


                    End If

                End If
            End If

        ElseIf alt_ENR <> "" And ENR_NEU = "" Then
            ' A vehicle that is already assigned and has no target keeps its current operation;
            ' the description built below then equals vorhaneneteinsatz, so without igno_vorhanden
            ' it ends at the "already assigned" message.
            ENR_NEU = alt_ENR
        End If

        Dim einsatzinformation As String = ""
        Dim ESTAlt As String = ""

        ' Builds the target description in the same "ENR Straße Ort Aufgabe" format as FZ_Frei so
        ' the two strings can be compared; ESTAlt keeps the target's status for the start prompt,
        ' and both stay empty when the ENR does not exist.
        If ENR_NEU <> "" Then

            'Einsatzdaten ermitteln

            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz where ENR = ?"
            ' Example: current "12 Hauptstr Ort Aufgabe" with ENR_NEU "12" gives the same string,
            ' which counts as the same operation, while ENR_NEU "15" gives a different string and
            ' triggers the move prompt.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", ENR_NEU)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                einsatzinformation = ENR_NEU & " " & reader("Straße").ToString & " " & reader("Ort").ToString & " " & reader("Aufgabe").ToString
                ESTAlt = reader("Status").ToString
            Loop
            reader.Close()
            con.Close()
        End If

        '----- Bei Einsatz abfrage ob umgeordnet werden soll

        If vorhaneneteinsatz <> einsatzinformation And ENR_NEU <> "0" And vorhaneneteinsatz <> "" Then
            ' Moving to a different operation (not ENR 0) is confirmed first, with No as the
            ' default; the answer No leaves everything unchanged.
            Dim kr = MessageBox.Show("Das Fahrzeug" & vbNewLine & FZ & vbNewLine & "ist momentan dem Einsatz" & vbNewLine & vorhaneneteinsatz & vbNewLine & "zugeordnet." & vbNewLine & "Möchten sie es dem Einsatz" & vbNewLine & einsatzinformation & vbNewLine & "zuordnen?", "Fahrzeug umordnen?", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2)
            If kr = DialogResult.No Then
                Return "-1"
            End If

            ' Removes the vehicle from its current operation, found again by the LIKE match
            ' because no ENR is passed, before it is added to the new one.
            FZentfernen(FZ, False, "")
            'Einsatzinfos müssen angefordert werden!

        ElseIf vorhaneneteinsatz = einsatzinformation And Not igno_vorhanden Then
            ' Also reached when the vehicle is unassigned and the given ENR_NEU matches no row,
            ' because both descriptions are then empty.
            MessageBox.Show(FZ & " ist diesem Einsatz bereits zugeordnet!")
            Return "-1"
        End If

        'einsatzinfos und Stärke updaten
        If ENR_NEU <> "" And ENR_NEU <> "0" Then
            'nicht gefundene oder 0, also Wache

            cmd.CommandText = "select Fahrzeuge from " & Variable.Einsatz_aktuell & "_Einsatz where ENR = ?"
            ' Appends FZ to the target's comma list, so "A,B" becomes "A,B,C"; Contains is a
            ' substring test, so with "HLF10" listed, "HLF1" counts as present and is not
            ' appended.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", ENR_NEU)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader
            Do While reader.Read
                alt_FZ = reader("Fahrzeuge").ToString
            Loop
            reader.Close()
            ' Only the reader is closed here; the connection stays open for the update that
            ' follows.
            If alt_FZ = "" Then
                alt_FZ = FZ
            ElseIf alt_FZ <> "" And Not alt_FZ.Contains(FZ) Then
                alt_FZ = alt_FZ & "," & FZ
            End If
            ' The whole list string is written back, replacing the stored value of Fahrzeuge for
            ' that ENR.
            cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set Fahrzeuge = ? where ENR = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", alt_FZ)
            cmd.Parameters.AddWithValue("?", ENR_NEU)
            cmd.ExecuteNonQuery()
            con.Close()
        End If

        '---------------neues Fahrzeug in Einsatz 0 (sämtliche FZ eintragen)------------------------------------------------------------------------------------------------------
        Dim altefahrzeuge As String = ""
        'alle
        cmd.CommandText = "select Fahrzeuge from " & Variable.Einsatz_aktuell & "_Einsatz where ENR = 0"
        ' Runs for every assignment, including one without a target, so the ENR 0 row gathers each
        ' vehicle that has passed through FZzuordnen.
        cmd.Parameters.Clear()
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            altefahrzeuge = reader("Fahrzeuge").ToString
        Loop
        reader.Close()

        ' In Visual Basic, comparing a String with Nothing using = treats Nothing as "", so an
        ' empty field also takes the first branch.
        If altefahrzeuge = Nothing Then
            'Nur neues Fahrzeug eintragen
            altefahrzeuge = FZ
        ElseIf altefahrzeuge <> Nothing And Not altefahrzeuge.Contains(FZ) Then
            'Neues Fahrzeug hinzufügen (Wenn nicht schon vorhanden)
            altefahrzeuge = altefahrzeuge & "," & FZ
        End If

        con.Close()
        con.Open()
        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set Fahrzeuge = ? where ENR = 0"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", altefahrzeuge)
        cmd.ExecuteNonQuery()
        con.Close()

        ' Sets the vehicle's FMS flag to "ja"; statusändern logs FMS statuses for vehicles with
        ' this flag, and FZentfernen later restores the value from the Funkruf table.
        FMS_Auswertung_ändern(FZ, "ja")


        ' The refresh broadcast follows the database writes, so receivers reload the operation
        ' list with the new assignment.
        If update Then Funkruf.DB_Update_Senden("einsatzlisteladen")

        'Einsatz starten!
        If ESTAlt = "offen" And (status = "3" Or status = "4") Then
            ' Offered only when the target is still "offen" and the vehicle reports 3 or 4; Yes
            ' switches the target to läuft through Einsätze.einsatz_bearbeitung.
            Dim kr = MessageBox.Show("Fahrzeug " & FZ & "  mit Status 3 / 4 im Einsatz." & vbNewLine & "Soll der Einsatz " & ENR_NEU & " aktiviert werden?", "Einsatz starten?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If kr = DialogResult.Yes Then
                If ENR_NEU <> "" Then
                    Dim _Einsätze As New Einsätze
                    _Einsätze.einsatz_bearbeitung(ENR_NEU, Einsätze.einsatzstatus.läuft)
                Else
                    Dim _Einsätze As New Einsätze
                    _Einsätze.einsatz_bearbeitung(alt_ENR, Einsätze.einsatzstatus.läuft)
                End If

            End If
        End If

        ' Zuteilen is set only by the selection dialog, so assignments to a given or current
        ' operation return "-1".
        If Zuteilen Then

            Return ENR_NEU

        Else
            Return "-1"
        End If



    End Function

    ''' <summary>
    ''' Removes FZ from its open or running operation (or from operation _ENR if one is given) and
    ''' from the row whose status is 'Haupteinsatz', appends FZ to each row's altefz list, offers to
    ''' close the operation when it is left empty, and finally resets the vehicle's FMS flag from
    ''' the Funkruf table.
    ''' </summary>
    Sub FZentfernen(ByVal FZ As String, Optional ByVal update As Boolean = True, Optional ByVal _ENR As String = "")

        ' Re-registers the path-change handler and refreshes the connection string, as the other
        ' shared-connection methods do.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' Variablen aller gefundenen Einsätze des FZ
        Dim alt_ENR As String = ""
        Dim alt_FZ As String = ""
        Dim alteFZalt As String = ""

        ' Variablen des Haupteinsatzes
        Dim alt_FZh As String = ""
        Dim alteFZaltH As String = ""

        ' --- Einsatznummer von Fahrzeug herausfinden
        con.Close()
        con.Open()
        ' Without _ENR the vehicle is found by substring match among open or running operations,
        ' and the last match wins; with _ENR that row is read whatever its status.
        If _ENR = "" Then
            cmd.CommandText = "select ENR, Fahrzeuge, altefz from " & Variable.Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and ( status = 'offen' or status = 'läuft' )"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", "%" & FZ & "%")
        Else
            ' The trailing semicolon ends the statement and does not change the query.
            cmd.CommandText = "select ENR, Fahrzeuge, altefz from " & Variable.Einsatz_aktuell & "_Einsatz where enr = ?;"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", _ENR)
        End If

        reader = cmd.ExecuteReader
        Do While reader.Read
            'Fahrzeuge aus Einsatz entfernen indem aktuelles FZ aus dem Feld entfernt wird
            alt_ENR = reader("ENR").ToString
            alt_FZ = reader("Fahrzeuge").ToString
            alteFZalt = reader("altefz").ToString
        Loop
        reader.Close()
        con.Close()

        ' Looks for FZ in the row marked 'Haupteinsatz'; if no row matches, alt_FZh stays empty
        ' and the first update below is skipped.
        cmd.CommandText = "select Fahrzeuge, altefz from " & Variable.Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status = 'Haupteinsatz'"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", "%" & FZ & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            alt_FZh = reader("Fahrzeuge").ToString
            alteFZaltH = reader("altefz").ToString
        Loop
        reader.Close()
        con.Close()

        'FZ aus Haupteinsatz entfernen und in altefz eintragen
        If alt_FZh = "" Then
            'OK UNTER UMSTÄNDEN

        Else
            ' Only exact list entries are removed, and Trim drops a leftover edge
            ' comma. Removing B from "A,B,C" gives "A,C". Removing C gives "A,B".
            ' An empty altefz becomes ",C" and then "C".
            alt_FZh = FZ_aus_Liste(alt_FZh, FZ)
            alteFZaltH = alteFZaltH & "," & FZ

            alt_FZh = alt_FZh.Trim(",")
            alteFZaltH = alteFZaltH.Trim(",")

            ' The connection was closed after the lookup, so it is opened again for the update.
            con.Open()
            ' The new lists are written to the row with ENR 0, with the remaining vehicles in
            ' Fahrzeuge and the removed vehicle appended to altefz.
            cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set Fahrzeuge = ?,altefz = ?  where ENR = 0"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", alt_FZh)
            cmd.Parameters.AddWithValue("?", alteFZaltH)
            cmd.ExecuteNonQuery()
            con.Close()

        End If
        'Fahrzeug aus alltem Einsatz entfernen und aktuelles FZ in altefz eintragen
        If alt_ENR <> Nothing And alt_FZ <> "" Then

            ' Example: Fahrzeuge "A,B" and altefz "" with FZ "B" become "A" and "B" once the edge
            ' commas are trimmed.
            alt_FZ = FZ_aus_Liste(alt_FZ, FZ)
            alteFZalt = alteFZalt & "," & FZ

            alt_FZ = alt_FZ.Trim(",")
            alteFZalt = alteFZalt.Trim(",")

            ' The vehicle list and the altefz history are written in two separate updates, both
            ' keyed by the ENR found in the first lookup.
            con.Open()
            cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set Fahrzeuge = ? where ENR = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", alt_FZ)
            cmd.Parameters.AddWithValue("?", alt_ENR)
            cmd.ExecuteNonQuery()
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Einsatz set altefz = ? where ENR = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", alteFZalt)
            cmd.Parameters.AddWithValue("?", alt_ENR)
            cmd.ExecuteNonQuery()
            con.Close()

            ' Einsatz abschließen, wenn keine FZ darauf
            cmd.CommandText = "select EVT from " & Variable.Einsatz_aktuell & "_Einsatz where ENR = ?"
            ' EVT is read only for the check below: the operation is offered for closing only when
            ' its vehicle list is now empty and EVT is empty.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", alt_ENR)

            Dim EVT As String = ""
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            Do While reader.Read
                EVT = reader("EVT").ToString
            Loop
            reader.Close()
            con.Close()
            ' Yes closes the operation through Einsätze with status abgeschlossen; No leaves it
            ' open with no vehicles.
            If alt_FZ = "" And EVT = "" Then
                'AbF
                Dim kr = MessageBox.Show("Alle Fahrzeuge aus Einsatz entfernt." & vbNewLine & "Soll der Einsatz " & alt_ENR & " abgeschlossen werden?", "Einsatz abschließen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If kr = DialogResult.Yes Then

                    Dim _Einsätze As New Einsätze

                    _Einsätze.einsatz_bearbeitung(alt_ENR, Einsätze.einsatzstatus.abgeschlossen)
                End If
            End If
        End If
        '---------------------------------------------------------------------
        'SONDERFÄLLE:
        'vor allem Fahrzeugabmeldungen aus dem Haupteinsatz müssen abgefangen werden:
        'Situation: SEG 13 Abmelden im Haupteinsatz
        'Einsatz ist als andere Einsatzart als Haupteinsatz gespeichert ( zB mit TF3,SEG1 )
        'hier werden dann Status und Standort auf Haupteinsatz geändert!
        'bei Leitstelle wird das dann abgefangen
        '---------------------------------------------------------------------

        Dim fms_auswertung As String = ""

        con.Close()
        con.Open()
        ' Reads FMSAuswertung from the Funkruf table, with no incident prefix, by substring match,
        ' and the last match wins; if nothing matches, an empty flag is written to the vehicle.
        cmd.CommandText = "select FMSAuswertung from Funkruf where Funkruf like ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", "%" & FZ & "%")
        reader = cmd.ExecuteReader
        Do While reader.Read
            fms_auswertung = reader("FMSAuswertung").ToString
        Loop
        reader.Close()
        con.Close()
        ' Overwrites the "ja" that FZzuordnen set, so after removal the vehicle's FMS handling
        ' follows the value in the Funkruf table again.
        FMS_Auswertung_ändern(FZ, fms_auswertung)

    End Sub

    ''' <summary>
    ''' Used for status 7: collects the patient IDs of the vehicle's transport operation and stamps
    ''' the current time as end time on each patient record that has none yet.
    ''' </summary>
    Sub Patientenendzeit(ByVal funkrufname As String)
        Dim patienten As String = ""
        Dim endzeit As String = ""
        ' Uses the operation that get_FZ_ENR_from_Funkruf picks, meaning the last non-closed match
        ' in ENR order; an empty result skips all work apart from clearing the list.
        Dim ENR As String = get_FZ_ENR_from_Funkruf(funkrufname)
        ' Abfragen ob es Patienten gibt, aus Klasse löschen, in Datenbank neue Endzeit eintragen

        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' The list is module-level and cleared on each call, so it only holds this vehicle's
        ' patients.
        Pat_Transport.Clear()
        If ENR <> "" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz where ENR = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", ENR)
            reader = cmd.ExecuteReader
            While reader.Read
                patienten = reader("Patienten").ToString

                ' Only operations of type "Transportauftrag" contribute patients; for other types
                ' the list stays empty and no end times are written.
                If reader("Einsatzart").ToString = "Transportauftrag" Then
                    ' Patient IDs are separated by "§"; for example "§12§15§" splits into "",
                    ' "12", "15", "" and yields the two IDs 12 and 15.
                    Dim pat_arr As String() = Split(patienten, "§")
                    Dim ved As Integer = -1
                    For i As Integer = 0 To pat_arr.Length - 1
                        ' Empty entries come from leading, trailing or doubled separators and are
                        ' skipped.
                        If pat_arr(i) <> "" Then
                            Dim neuerpatient As New Transportierte_Patienten
                            neuerpatient.ID = pat_arr(i)
                            Pat_Transport.Add(neuerpatient)
                            ved = ved + 1
                            pat_arr(ved) = pat_arr(i)
                        End If
                    Next


                End If
            End While
            con.Close()
            reader.Close()

            If Pat_Transport.Count > 0 Then
                For Each p As Transportierte_Patienten In Pat_Transport
                    ' Endzeit in DB eintragen
                    con.Close()
                    con.Open()
                    ' Each ID is checked on its own, with the connection reopened for every
                    ' patient.
                    cmd.CommandText = "select Ende from " & Variable.Einsatz_aktuell & "_Patientendokumentation where ID = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("?", p.ID)
                    reader = cmd.ExecuteReader
                    ' Reads only the first row; each ID taken from the operation needs a matching
                    ' record, because reading Ende with no current row throws.
                    reader.Read()
                    endzeit = reader("Ende").ToString
                    ' Only blank end times are filled in, so a patient who already has an end time
                    ' keeps it.
                    If endzeit = "" Then
                        con.Close()
                        con.Open()
                        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Patientendokumentation set Ende = ? where ID = ?"
                        cmd.Parameters.Clear()
                        ' The end time is stored as text in "dd.MM.yyyy HH:mm" form, using the
                        ' time of the status-7 message.
                        cmd.Parameters.AddWithValue("?", DateTime.Now.ToString("dd.MM.yyyy HH:mm"))
                        cmd.Parameters.AddWithValue("?", p.ID)
                        cmd.ExecuteNonQuery()
                        con.Close()
                        ' Public flag that is set when at least one end time was written; it is
                        ' not reset in this module.
                        patienten_aktualisieren = True


                    End If
                    con.Close()
                    reader.Close()


                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Central handler for a status message: it runs the status-specific action, logs status and
    ''' location to the radio log and the _Status table when allowed, updates the vehicle row and
    ''' broadcasts refresh messages. FMS marks messages from the radio data system, and updaten
    ''' controls the final broadcasts.
    ''' </summary>
    Sub statusändern(ByVal funkrufname As String, ByVal status As Integer, Optional ByVal FMS As Boolean = False, Optional ByVal updaten As Boolean = True)

        ' Local connection, command and reader shadow the module fields, so the nested FZzuordnen
        ' and FZentfernen calls, which use the module objects, cannot disturb the queries in this
        ' method.
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader

        Dim Zeit As String = Date.Now.ToString
        Dim ENR As String = ""
        ' Closes the shared module connection before nested calls reuse it.
        Fahrzeuge.con.Close()

        Dim Standort As String = ""
        ' Dispo is the dispatcher abbreviation written to the log, or "FMS" for messages from the
        ' radio data system.
        Dim Dispo As String = Funkruf.Dispo_Kürzel
        If FMS = True Then Dispo = "FMS"

        'FMS Einfangen!
        If FMS = True And FMS_Auswertung(funkrufname) = "Fragen" And get_FZ_ENR_from_Funkruf(funkrufname) = "" And status.ToString <> "3" And status.ToString <> "4" And status.ToString <> "1" And status.ToString <> "2" Then

            ' For an FMS status other than 1 to 4 from an unassigned vehicle whose flag is
            ' "Fragen", a modal question dialog runs before the status is processed.
            Dim Auswertung As New FMS_Auswertung_Frage(funkrufname, status.ToString)
            Auswertung.ShowDialog()

        End If


        ' Status 0 alarms, 1 and 2 remove the vehicle, 3 and 4 assign it, 5 is only broadcast, 7
        ' closes patient transports and 8 sets the location; 6 and 9 only go through the common
        ' logging and update below.
        Select Case status
            Case 0
                'Notruf --- Acknowledge!

                If FMS = True Then My.Computer.Audio.Play(My.Resources.Status0, AudioPlayMode.Background)

                Notruf.Show()
                Notruf.Meldungvontxt.Text = funkrufname
                Notruf.Meldungzeit.Text = Date.Now.ToString

                'Zahl ändern (geht automatisch über das einpflegen des Funkrufes in die DB)
            Case 1
                'Status 1
                ENR = get_FZ_ENR_from_Funkruf(funkrufname)
                ' ENR is captured before the removal so the log entry still carries the operation
                ' the vehicle was on.
                FZentfernen(funkrufname, False, "")

            Case 2
                'Status 2
                ENR = get_FZ_ENR_from_Funkruf(funkrufname)
                ' Status 2 also logs the location "Wache"; the vehicle row is set to Wache
                ' separately below.
                Standort = "Wache"
                FZentfernen(funkrufname, False, "")

            ' And binds tighter than Or, so manual entries always assign, while FMS messages
            ' assign unless the vehicle's flag is "nein".
            Case 3, 4
                'Status 3/4 Treffpunkt

                'BEI FMS AUF FRAGE AUFZEICHNEN!!!
                If FMS And FMS_Auswertung(funkrufname) <> "nein" Or Dispo <> "FMS" Then

                    ' The second argument is FZzuordnen's update flag, so only FMS calls broadcast
                    ' from inside it; igno_vorhanden True suppresses the "already assigned"
                    ' messages, and the return value is not used.
                    FZzuordnen(funkrufname, FMS, "", True, status.ToString, FMS, FMS_Auswertung(funkrufname))
                    ' Read after the assignment, so the location names the new operation; without
                    ' one it becomes "EST " followed by nothing.
                    If status = 4 Then Standort = "EST " & get_FZ_ENR_from_Funkruf(funkrufname)

                    con.Close()
                    con.Open()
                    cmd.CommandText = "select Typ from " & Variable.Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("?", funkrufname)
                    reader = cmd.ExecuteReader

                    Do While reader.Read
                        ' A vehicle whose type contains "WLF" opens a WLF window in "AB" mode for
                        ' each matching row.
                        If reader("TYP").ToString.Contains("WLF") = True Then
                            Dim _WLF As New WLF(funkrufname & " | " & reader("TYP").ToString, "", "AB", False, True, True)
                            _WLF.Show()
                        End If
                    Loop
                    reader.Close()
                    con.Close()

                    'testen ob fahrzeug ein Trägerfahrzeug ist
                    con.Close()
                    con.Open()
                    cmd.CommandText = "select TrägerfahrzeugAnhänger, Typ from " & Variable.Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("?", funkrufname)
                    reader = cmd.ExecuteReader

                    Do While reader.Read
                        ' The flag is read as text and converted with CBool, so the field needs to
                        ' read as a Boolean such as "True" or "False".
                        If CBool(reader("TrägerfahrzeugAnhänger").ToString) = True Then
                            Dim _WLF As New WLF(funkrufname & " | " & reader("TYP").ToString, "", "sonstige", False, True, True)
                            _WLF.Show()
                        End If
                    Loop
                    reader.Close()
                    con.Close()
                End If

            Case 5
                'raus mit stärke!


                Funkruf.DB_Update_Senden("Status5" & "$" & funkrufname & "$" & FMS & "$" & DateTime.Now.ToString("HH:mm"))
            Case 6

            Case 7
                ' Status 7 closes patient transports through Patientenendzeit before the status
                ' itself is recorded.
                Patientenendzeit(funkrufname)
            Case 8
                'Standort änder
                Standort = "Ziel an"
            Case 9

        End Select
        ' The fallback lookup runs after the action, so for 3 and 4 it gives the newly assigned
        ' operation, and for 1 and 2 the value captured beforehand is kept.
        If ENR = "" Then
            ENR = get_FZ_ENR_from_Funkruf(funkrufname)
        End If
        ' Codes of 10 and above skip logging, the vehicle update and all broadcasts.
        If status < 10 Then
            ' Logged when entered manually, when the FMS flag is "ja", or when the vehicle is on
            ' an operation; for example, an FMS status 6 from an unassigned vehicle with the flag
            ' "Fragen" is not logged.
            If (Dispo = "FMS" And FMS_Auswertung(funkrufname) = "ja") Or Dispo <> "FMS" Or ENR <> "" Then

                aktualisieren = True

                meldungen.Meldung_Funkptrotokoll_eintragen(funkrufname, "Leitstelle", funkrufname & " sendet Status " & status, Zeit, Dispo, "Status", ENR, False, "", "")

                'Status-Log
                con.Close()
                con.Open()
                cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & "_Status (Funkrufname, Status, Uhrzeit, ENR) values (?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", funkrufname)
                cmd.Parameters.AddWithValue("?", CStr(status))
                ' Zeit was made with Date.Now.ToString in the current culture, and CDate parses it
                ' back in the same culture, so only the HH:mm part is stored.
                cmd.Parameters.AddWithValue("?", CDate(Zeit).ToString("HH:mm"))
                cmd.Parameters.AddWithValue("?", ENR)
                cmd.ExecuteNonQuery()
                con.Close()

                ' The location is logged as a separate "Standort" entry and only when this status
                ' set one (2, 4 or 8).
                If Not Standort = "" Then meldungen.Meldung_Funkptrotokoll_eintragen(funkrufname, "Leitstelle", funkrufname & " sendet Standort " & Standort, Zeit, Dispo, "Standort", ENR, False, "", "")
            Else
                aktualisieren = False
            End If
            ' Status 5 leaves the vehicle row untouched; it is only broadcast.
            If status <> 5 Then


                'Status-Anzeige in Fahrzeug-Datenbank ändern
                con.Close()
                con.Open()
                Select Case status
                    Case 2
                        ' Status 2 clears the crew and writes the fixed location Wache, so a later
                        ' crew entry starts from zero.
                        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Fahrzeuge set Status = '2', " & " Besatzung ='', Standort = 'Wache' where funkruf = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("?", funkrufname)
                    ' Status 0 and 6 change only the status and keep the stored location.
                    Case 0, 6

                        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Fahrzeuge set Status = ? where Funkruf = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("?", CStr(status))
                        cmd.Parameters.AddWithValue("?", funkrufname)
                    ' The location is always written here, so 1, 3, 7 and 9, which leave Standort
                    ' empty, clear it; status 4 writes "EST n" only when the assignment branch
                    ' ran.
                    Case 1, 3, 4, 7, 8, 9
                        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Fahrzeuge  set Status = ?, Standort = ?  where Funkruf = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("?", CStr(status))
                        cmd.Parameters.AddWithValue("?", Standort)
                        cmd.Parameters.AddWithValue("?", funkrufname)
                End Select

                cmd.ExecuteNonQuery()
                con.Close()
            End If
            'an allen Umgebungen darauf reagieren
            If status = 1 Or status = 2 Or status = 3 Or status = 4 Then Funkruf.DB_Update_Senden("Lagekarte")

            ' The vehicle and operation-list refreshes depend on updaten, and the radio-log
            ' refresh is sent only when an entry was written.
            If updaten = True Then
                'An Funkruf alle Senden
                Funkruf.DB_Update_Senden("Fahrzeug$" & funkrufname)

                Funkruf.DB_Update_Senden("einsatzlisteladen")
                If aktualisieren = True Then
                    Funkruf.DB_Update_Senden("funkprotokoll")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes only the location of one vehicle, using a connection created and disposed within the
    ''' call.
    ''' </summary>
    Sub standort_ändern(ByVal funkrufname As String, ByVal standort As String)
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        'update standort
        con.Open()
        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Fahrzeuge  set Standort = ? where funkruf = ?"
        cmd.Parameters.AddWithValue("?", standort)
        cmd.Parameters.AddWithValue("?", funkrufname)
        cmd.ExecuteNonQuery()

        con.Close()
        con.Dispose()
        cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Holds only the patient record ID that Patientenendzeit reads from the operation's Patienten
    ''' field.
    ''' </summary>
    Public Class Transportierte_Patienten
        Public ID As String
    End Class
    ''' <summary>
    ''' Filled by Patientenendzeit and cleared at the start of each call.
    ''' </summary>
    Dim Pat_Transport As New List(Of Transportierte_Patienten)  'Patienten die der Status auf 7 geändert wird hier aufzählen und hier abarbeiten
    ''' <summary>
    ''' Set to True whenever Patientenendzeit writes an end time.
    ''' </summary>
    Public patienten_aktualisieren As Boolean = False
    ''' <summary>
    ''' Stores the new crew, then adds to the stored total strength. Crew strings are read as single
    ''' digits at positions 0, 4 and 8, matching "a / b / c", so each part must stay below 10.
    ''' </summary>
    Sub Besatzung_ändern(ByVal funkrufname As String, ByVal Besatzung As String)
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim altebesatzung As String = ""
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        'altwerte auslesen

        con.Close()

        con.Open()
        cmd.CommandText = "Select Besatzung from " & Variable.Einsatz_aktuell & "_Fahrzeuge where funkruf = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", funkrufname)
        ' Uses the module-level reader field on this method's own connection.
        reader = cmd.ExecuteReader
        Do While reader.Read
            altebesatzung = reader("Besatzung").ToString
        Loop
        reader.Close()
        con.Close()
        'AB werte updaten
        con.Open()
        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Fahrzeuge set Besatzung = ? where funkruf = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", Besatzung)
        cmd.Parameters.AddWithValue("?", funkrufname)
        cmd.ExecuteNonQuery()
        con.Close()
        'Einsatz.Gesamtstärke updaten
        If Besatzung IsNot "" Then 'Keine Abgangsmeldung
            ' For each part that grew, the new value is added, not the difference; for example,
            ' old "0 / 1 / 3" and new "1 / 1 / 5" add 1 + 5 = 6.
            Dim renewgestärke As Integer = 0

            If altebesatzung <> "" Then
                If CInt(Besatzung.Substring(0, 1)) > CInt(altebesatzung.Substring(0, 1)) Then
                    renewgestärke = renewgestärke + CInt(Besatzung.Substring(0, 1))
                End If
                If CInt(Besatzung.Substring(4, 1)) > CInt(altebesatzung.Substring(4, 1)) Then
                    renewgestärke = renewgestärke + CInt(Besatzung.Substring(4, 1))
                End If
                If CInt(Besatzung.Substring(8, 1)) > CInt(altebesatzung.Substring(8, 1)) Then
                    renewgestärke = renewgestärke + CInt(Besatzung.Substring(8, 1))
                End If

            Else
                ' Without a previous crew, all three parts are added, so "1 / 2 / 6" adds 9.
                renewgestärke = renewgestärke + CInt(Besatzung.Substring(0, 1))
                renewgestärke = renewgestärke + CInt(Besatzung.Substring(4, 1))
                renewgestärke = renewgestärke + CInt(Besatzung.Substring(8, 1))
            End If

            con.Open()
            ' The total lives in the Einsatz table, which has no incident prefix, in the row whose
            ' Einsatznummer is the current incident.
            cmd.CommandText = "update Einsatz set Gesamtstärke = ?  where Einsatznummer = ?"
            cmd.Parameters.Clear()
            ' Gesamtstärke_anzeigen returns "0" when no total is stored yet, so CInt does not get
            ' an empty string.
            cmd.Parameters.AddWithValue("?", CStr(renewgestärke + CInt(Gesamtstärke_anzeigen)))
            cmd.Parameters.AddWithValue("?", Einsatz_aktuell)
            cmd.ExecuteNonQuery()
            con.Close()
        End If


        con.Dispose()
        cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the status of the last vehicle whose call sign contains Funkrufname, or "" when none
    ''' matches.
    ''' </summary>
    Function get_FZ_Status(ByVal Funkrufname As String) As String
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader
        get_FZ_Status = ""
        ' The substring match means a short call sign can match several vehicles, and the last row
        ' read wins.
        cmd.CommandText = "select Status from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf like ?"
        cmd.Parameters.AddWithValue("?", "%" & Funkrufname & "%")
        con.Open()
        reader = cmd.ExecuteReader()
        Do While reader.Read
            get_FZ_Status = reader("Status").ToString
        Loop
        reader.Close()
        con.Close()
    End Function
    ''' <summary>
    ''' Returns the ENR of the vehicle's last non-closed operation in ENR order, or "" when there is
    ''' none; the ENR 0 row also qualifies when its status is not 'abgeschlossen'.
    ''' </summary>
    Function get_FZ_ENR_from_Funkruf(ByVal Funkrufname As String) As String
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader
        get_FZ_ENR_from_Funkruf = ""

        cmd.CommandText = "select ENR from " & Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status <> 'abgeschlossen' order by ENR"
        cmd.Parameters.AddWithValue("?", "%" & Funkrufname & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        Do While reader.Read
            ' The loop keeps overwriting the result, so the value that remains comes from the
            ' final row of the ordered result.
            get_FZ_ENR_from_Funkruf = reader("ENR").ToString 'Standardmäßig oberste öffnen
        Loop
        reader.Close()
        con.Close()
    End Function
    'AKTUELLE Stärke anzeigen
    Function aktuelle_Stärke_anzeigen() As String
        ' Adds up all vehicle crews part by part and returns "a/b/c [ total ] "; for example, "1 /
        ' 2 / 6" and "0 / 1 / 3" give "1/3/9 [ 13 ] ".
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader
        Dim anzeigen As String
        Dim fank As Integer = 0
        Dim fin As Integer = 0
        Dim nina As Integer = 0

        con.Close()
        con.Open()
        'Aktuelle Stärkemeldung aus allen Fahrzeugen generieren
        cmd.CommandText = "SELECT Besatzung FROM " & Variable.Einsatz_aktuell & "_Fahrzeuge where Besatzung <> ''"
        ' SQL comparison with NULL is never true, so rows with a NULL crew are excluded along with
        ' empty ones.
        reader = cmd.ExecuteReader

        Do While reader.Read
            If Not IsDBNull(reader("Besatzung").ToString) = True Then
                ' Splits on " / ", so each crew string needs exactly that separator and at least
                ' three numeric parts, which may be more than one digit here.
                Dim teile() As String = Split(reader("Besatzung").ToString, " / ")
                'Teilen Zeichen für Zeichen nach einzelner stärke zusammenrechnen
                fank = fank + CInt(teile(0).Trim)
                fin = fin + CInt(teile(1).Trim)
                nina = nina + CInt(teile(2).Trim)
            End If

        Loop
        ' The sum of the three parts appears in brackets after the split figures.
        anzeigen = CStr(fank + fin + nina) & " "
        'Errechnete Stärke in Text verwandeln
        con.Close()
        reader.Close()

        'An Ende Text Anzeigen
        Return CStr(fank) & "/" & CStr(fin) & "/" & CStr(nina) & " [ " & anzeigen & " ] "

    End Function

    ''' <summary>
    ''' Reads the stored total strength of the current incident from the Einsatz table and returns
    ''' "0" when it is missing or empty.
    ''' </summary>
    Function Gesamtstärke_anzeigen() As String
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim reader As OleDbDataReader
        Dim Gesamtstärke As String = ""

        con.Open()
        cmd.CommandText = "select Gesamtstärke from Einsatz where Einsatznummer = ?"
        cmd.Parameters.AddWithValue("?", Einsatz_aktuell)
        reader = cmd.ExecuteReader
        Do While reader.Read
            Gesamtstärke = reader("Gesamtstärke").ToString
        Loop
        con.Close()
        reader.Close()

        con.Dispose()
        cmd.Dispose()

        ' An empty string compares equal to Nothing here, so an empty field also returns "0".
        If Gesamtstärke = Nothing Then
            Gesamtstärke_anzeigen = "0"
        Else
            Return Gesamtstärke
        End If
    End Function

    ''' <summary>
    ''' Adds the full crew to the stored total with no comparison to an earlier crew; for example,
    ''' "1 / 2 / 6" with a stored 20 gives 29.
    ''' </summary>
    Sub gesamtstärke_ändern(ByVal besatzung As String)
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        'einsatz.Gesamtstärke updaten
        con.Open()
        cmd.CommandText = "update Einsatz set Gesamtstärke = ?  where Einsatznummer = ?"
        ' Digits are taken from positions 0, 4 and 8, so the crew string must use the "a / b / c"
        ' layout with single digits.
        cmd.Parameters.AddWithValue("?", CStr(CInt(besatzung.Substring(0, 1)) + CInt(besatzung.Substring(4, 1)) + CInt(besatzung.Substring(8, 1)) + CInt(Gesamtstärke_anzeigen)))
        cmd.Parameters.AddWithValue("?", Einsatz_aktuell)
        cmd.ExecuteNonQuery()
        con.Close()

        con.Dispose()
        cmd.Dispose()

    End Sub
    ''' <summary>
    ''' Finds the operation the vehicle is reporting from and opens a Lagemeldung window for it, or
    ''' shows an info dialog when none is found.
    ''' </summary>
    Sub Lagemeldung(ByVal FZ As String)

        Dim _status As String = Nothing
        Dim _enr As String = Nothing
        Dim _ort As String = Nothing
        Dim _aufgabe As String = Nothing

        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim reader As OleDbDataReader
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        'alt status abfragen (!! einsatz abfragen)  für welchen Einsatz hat er die Lagemeldung abgegeben, wenn mehrere --> nochmals Nachfragen

        cmd.CommandText = "select ENR, status, Ort, Aufgabe  from " & Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status <> 'abgeschlossen' and ENR = 0"
        ' The first query looks only at the ENR 0 row, so that row is used when the vehicle is on
        ' no other operation.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", "%" & FZ.ToString & "%")

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read

            _enr = reader("ENR").ToString
            _status = reader("Status").ToString

        Loop
        reader.Close()
        con.Close()

        ' The second query covers all other non-closed operations and overwrites the first result
        ' when it finds a match; among several, the last row read wins.
        cmd.CommandText = "select ENR, status, Ort, Aufgabe  from " & Einsatz_aktuell & "_Einsatz where Fahrzeuge like ? and status <> 'abgeschlossen' and enr <> 0"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", "%" & FZ.ToString & "%")
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        'Hier fehler über alle Einsätze ausgeben!
        Do While reader.Read
            _enr = reader("ENR").ToString
            _status = reader("Status").ToString
        Loop
        reader.Close()
        con.Close()

        ' Unset values and empty strings both count as Nothing, so a row with an empty status also
        ' leads to the error dialog.
        If _status = Nothing Or _enr = Nothing Then
            'Fehlermeldung ausgeben
            Dim fehlermeldung As New Info_Dialog("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Color.Black)
            fehlermeldung.Show()
        Else
            Dim lagemeldungsfenster As New Lagemeldung(CInt(_enr), FZ.ToString)
            lagemeldungsfenster.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens the pre-announcement form for the vehicle without blocking.
    ''' </summary>
    Sub Voranmeldung(ByVal Fahrzeug As String)
        Dim _Voran As New Voranmeldung(Fahrzeug)
        _Voran.Show()
    End Sub

    ''' <summary>
    ''' Opens the feedback form without blocking; the number and the call flag are passed through
    ''' unchanged.
    ''' </summary>
    Sub Rückmeldung(ByVal Fahrzeug As String, Optional ByVal Angerufende_Nummer As String = "", Optional ByVal Telefonat As Boolean = False)
        Dim _Rück As New Rückmeldung(Fahrzeug, Angerufende_Nummer, Telefonat)
        _Rück.Show()
    End Sub

    ''' <summary>
    ''' Builds a colour from the integer ARGB value stored in the XML setting named after the
    ''' status; any other code returns the default Color, which is Color.Empty.
    ''' </summary>
    Function get_farbe(ByVal status As String) As Color
        Dim farbe As Color
        Select Case status
            Case "1"
                farbe = Color.FromArgb(CInt(XML_lesen("Status1", False)))
            Case "2"
                farbe = Color.FromArgb(CInt(XML_lesen("Status2", False)))
            Case "3"
                farbe = Color.FromArgb(CInt(XML_lesen("Status3", False)))
            Case "4"
                farbe = Color.FromArgb(CInt(XML_lesen("Status4", False)))
            Case "5"
                farbe = Color.FromArgb(CInt(XML_lesen("Status5", False)))
            Case "6"
                farbe = Color.FromArgb(CInt(XML_lesen("Status6", False)))
            Case "7"
                farbe = Color.FromArgb(CInt(XML_lesen("Status7", False)))
            Case "8"
                farbe = Color.FromArgb(CInt(XML_lesen("Status8", False)))
            Case "9"
                farbe = Color.FromArgb(CInt(XML_lesen("Status9", False)))
            Case "0"
                farbe = Color.FromArgb(CInt(XML_lesen("Status0", False)))
        End Select
        ' Each setting must hold integer text, because CInt throws on anything else.
        Return farbe
    End Function

    ''' <summary>
    ''' Reloads the cached status colours; status 5 has no cache field and is always read through
    ''' get_farbe.
    ''' </summary>
    Sub farbe_neu_laden()
        Status1 = get_farbe("1")
        Status2 = get_farbe("2")
        Status3 = get_farbe("3")
        Status4 = get_farbe("4")
        Status6 = get_farbe("6")
        Status7 = get_farbe("7")
        Status8 = get_farbe("8")
        Status9 = get_farbe("9")
        Status0 = get_farbe("0")
    End Sub

    ''' <summary>
    ''' Returns the vehicle's FMS flag, or "" if the call sign is not found; this module checks the
    ''' values "ja", "nein" and "Fragen".
    ''' </summary>
    Function FMS_Auswertung(ByVal Funkrufname As String) As String
        '->Auf Anfrage von Statusmeldung muss hier nicht nachgefragt werden (kann gemacht werden)
        '->Auf Anfrage von Einsatzstelle muss nicht nachgefragt werden

        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        Dim FMSAuswertung As String = ""

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        con.Close()
        con.Open()

        ' Exact match on the call sign, unlike the substring lookups used elsewhere in this
        ' module.
        cmd.CommandText = "select FMSAuswertung from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
        cmd.Parameters.AddWithValue("?", Funkrufname)
        reader = cmd.ExecuteReader
        Do While reader.Read
            FMSAuswertung = reader("FMSAuswertung").ToString
        Loop
        reader.Close()
        con.Close()
        Return FMSAuswertung

    End Function

    ''' <summary>
    ''' Writes one vehicle's FMS flag; FZzuordnen sets "ja", and FZentfernen restores the value from
    ''' the Funkruf table.
    ''' </summary>
    Sub FMS_Auswertung_ändern(ByRef Funkrufname As String, ByVal Auswerten As String)


        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

        con.Close()
        con.Open()

        cmd.CommandText = "update " & Einsatz_aktuell & "_Fahrzeuge set FMSAuswertung =  ? where Funkruf = ?"
        cmd.Parameters.AddWithValue("?", Auswerten)
        cmd.Parameters.AddWithValue("?", Funkrufname)
        cmd.ExecuteNonQuery()

        con.Close()

    End Sub

    ''' <summary>
    ''' Opens the edit window for the operation that get_FZ_ENR_from_Funkruf picks, or shows a red
    ''' info dialog when the vehicle has none.
    ''' </summary>
    Public Sub Einsatz_öffnen(ByVal FZ As String)
        Dim ENR As String = get_FZ_ENR_from_Funkruf(FZ)
        If ENR = Nothing Then
            'Meldung ausgeben!
            Dim Fehlermeldungsfenster As New Info_Dialog("Fahrzeug nicht eingeteilt oder Einsatz abgeschlossen", Color.Red)
            Fehlermeldungsfenster.Show()
        Else

            ' CInt requires the stored ENR to be numeric text; the remaining arguments are passed
            ' as empty or default values.
            Dim _Einsatzbearbeitung As New Einsatzbearbeitung(CInt(ENR.ToString), False, "", "", "", "", "", "", "", "", Date.MinValue, "", Nothing, Nothing, Nothing)
            _Einsatzbearbeitung.Show()

        End If

    End Sub

End Module
