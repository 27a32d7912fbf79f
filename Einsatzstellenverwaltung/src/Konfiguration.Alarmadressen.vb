' Manages the alarm address list on the configuration form: toolbar items switch the edit fields
' into add or change mode, a grid click loads one address from the Alarmadresse table, and
' choosing an alarm route relabels the trigger field for its provider. Deleting first scans the
' Funkruf and San_UHS_EVT tables for entries whose "$"-separated address list holds the chosen ID.
' It stages each rewritten list in a second grid, asks for confirmation, then deletes the address
' and writes the staged lists back. Every query goes through the shared con, cmd and reader
' fields, so each step closes the connection and clears parameters before the next query reuses
' them.
Imports System.Data.OleDb
Imports System.Text.Json.Serialization

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    'Verbindungen

    Private Sub Alarmadressen_TSM_NEU_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_NEU.Click

        ' Starts add mode; the fields are cleared first so nothing from a previously clicked row
        ' is carried into the new entry.
        Alarmadressen_leeren()

        Alarmadressen_speichern_BTN.Visible = True
        Alarmadressen_abbruch_BTN.Visible = True

        Alarmadresse_Alarmweg_CB.Enabled = True
        Alarmadresse_Bezeichnung_TXT.Enabled = True
        Alarmadresse_Ausloesung_TXT.Enabled = True
        AlarmAbfrage_CB.Enabled = True

        Alarmadresse_Ausloesen_LBL.Visible = True

        Alarmadressen_speichern_BTN.Text = "Hinzufügen"
        ' The grid is locked so the selection cannot change while a new address is being entered.
        Alarmadresse_DGV.Enabled = False
        ' modus tells this add apart from the "Change" set by the edit handler.
        modus = "New"

    End Sub

    Private Sub Alarmadressen_TSM_AENDERN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_AENDERN.Click


        ' Edit mode is only entered with a selected row; otherwise the click does nothing and the
        ' fields stay locked.
        If Alarmadresse_DGV.SelectedRows.Count > 0 Then
            'Inhalte zeigen:
            Alarmadressen_speichern_BTN.Visible = True
            Alarmadressen_abbruch_BTN.Visible = True

            Alarmadresse_Alarmweg_CB.Enabled = True
            Alarmadresse_Bezeichnung_TXT.Enabled = True
            Alarmadresse_Ausloesung_TXT.Enabled = True
            AlarmAbfrage_CB.Enabled = True

            Alarmadresse_Ausloesen_LBL.Visible = True

            Alarmadressen_speichern_BTN.Text = "Ändern"
            modus = "Change"

            ' The selected row stays the edit target because the grid and Löschen are locked
            ' until save or cancel.
            Alarmadresse_DGV.Enabled = False
            Alarmadressen_TSM_LOESCHEN.Enabled = False

        End If
    End Sub

    Private Sub Alarmadressen_TSM_LOESCHEN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_TSM_LOESCHEN.Click

        Dim Einsatzstellenadresse As String = ""
        Dim Rufname As String = ""
        Dim Adresse_neu As String = ""
        Dim EVT_ID As Integer
        Dim Genutzte_Stellen As String = ""

        ' Deletion requires exactly one selected row; Cells(0) holds the address ID and Cells(1)
        ' its display name. The staging grid is emptied so rows from an earlier delete are not
        ' applied again.
        If Alarmadresse_DGV.SelectedRows.Count = 1 Then
            Alarmadresse_loeschen_DGV.Rows.Clear()
            If MsgBox("Wollen Sie die ausgewählte Alarmadresse  " & Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString & " wirklich löschen?", vbYesNo) = vbNo Then Exit Sub

            'Alarmadresse überall entfernen

            'Fahrzeugtabelle bearbeiten
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "Select * from Funkruf where Alarmadresse Like ?"
            ' Address lists are stored as "$"-separated segments, so the LIKE pattern "%$" & ID &
            ' "%" only finds candidates; for ID 3 it matches "$3$12" but also "$31", which is why
            ' each segment is compared exactly below.
            cmd.Parameters.AddWithValue("@Alarmadresse", "%$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "%")

            reader = cmd.ExecuteReader
            cmd.Parameters.Clear()
            While reader.Read
                Einsatzstellenadresse = reader!Alarmadresse.ToString
                Rufname = reader!Funkruf.ToString
                Dim _a As String
                ' Splitting "$3$12" yields "", "3" and "12"; the empty leading segment is skipped,
                ' and only a segment exactly equal to the selected ID stages a row.
                For Each _a In Split(Einsatzstellenadresse, "$")
                    If _a = "" Then Continue For
                    Select Case Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString = _a.ToString
                        Case True
                            ' The new list drops every segment equal to the ID and rejoins the
                            ' rest: removing 3 from "$3$12" leaves "" and "12", which join back to
                            ' "$12".
                            Adresse_neu = Join(Split(Einsatzstellenadresse, "$").Where(Function(teil) teil <> Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString).ToArray, "$")
                            ' Staged row layout is type marker, key, rewritten list;
                            ' Alarmadresse_löschen reads these three cells, and the "FZ" marker
                            ' makes it update Funkruf by call sign.
                            Alarmadresse_loeschen_DGV.Rows.Add({"FZ", Rufname, Adresse_neu})
                            ' Genutzte_Stellen collects one line per staged usage for the second
                            ' confirmation message.
                            If Genutzte_Stellen = "" Then
                                Genutzte_Stellen = "Fahrzeug: " & Rufname & ""
                            Else
                                Genutzte_Stellen = Genutzte_Stellen & vbNewLine & "Fahrzeug: " & Rufname & ""
                            End If
                    End Select
                Next
            End While
            con.Close()
            reader.Close()

            'Einsatztabelle bearbeiten
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "Select * from San_UHS_EVT where Alarmadresse Like ?"
            cmd.Parameters.AddWithValue("@Alarmadresse", "%$" & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & "%")

            reader = cmd.ExecuteReader
            cmd.Parameters.Clear()
            While reader.Read
                Einsatzstellenadresse = reader!Alarmadresse.ToString
                ' Operations are keyed by their numeric ID, so the ID goes into the staged row
                ' while Rufname is only shown in the message.
                EVT_ID = reader!ID.ToString
                Rufname = reader!Rufname.ToString
                Dim _a As String
                For Each _a In Split(Einsatzstellenadresse, "$")
                    If _a = "" Then Continue For
                    Select Case Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString = _a.ToString
                        Case True
                            Adresse_neu = Join(Split(Einsatzstellenadresse, "$").Where(Function(teil) teil <> Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString).ToArray, "$")
                            Alarmadresse_loeschen_DGV.Rows.Add({"EVT", EVT_ID, Adresse_neu})
                            If Genutzte_Stellen = "" Then
                                Genutzte_Stellen = "EVT: " & Rufname & ""
                            Else
                                Genutzte_Stellen = Genutzte_Stellen & vbNewLine & "EVT: " & Rufname & ""
                            End If
                    End Select
                Next
            End While
            con.Close()
            reader.Close()

            'Alarmadressentabelle bearbeiten
            If Genutzte_Stellen <> "" Then

                If MsgBox("Alarmadresse  " & Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString & vbNewLine & "wird bei folgenden Einträgen entfernt: " & vbNewLine & Genutzte_Stellen & vbNewLine & "wirklich löschen?", vbYesNo) = vbNo Then Exit Sub

                Alarmadresse_löschen(True)
            Else
                Alarmadresse_löschen(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected address by its ID, then, if it was in use, writes back each staged
    ''' list: rows marked "FZ" update Funkruf by call sign and all others update San_UHS_EVT by ID.
    ''' The ID is read from the grid selection again, so it relies on the same row the caller
    ''' checked and staged.
    ''' </summary>
    Private Sub Alarmadresse_löschen(Alarmadresse_genutzt As Boolean)

        'Alarmadresse aus Tabelle der Alarmadressen löschen
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "delete from Alarmadresse where ID = ?"
        cmd.Parameters.AddWithValue("@ID", CInt(Alarmadresse_DGV.SelectedRows(0).Cells(0).Value))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()

        'Alarmadresse fahrzeuge und Einsatzstellen anpassen

        If Alarmadresse_genutzt = True Then
            For Each row As DataGridViewRow In Alarmadresse_loeschen_DGV.Rows
                If row.Cells(0).Value.ToString = "FZ" Then
                    con.Close()
                    con.Open()
                    cmd.Parameters.Clear()
                    cmd.CommandText = "update Funkruf set Alarmadresse = ? where funkruf = ?"
                    cmd.Parameters.AddWithValue("@Alarmadresse", row.Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@Funkruf", row.Cells(1).Value.ToString)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()
                Else
                    con.Close()
                    con.Open()
                    cmd.Parameters.Clear()
                    cmd.CommandText = "update San_UHS_EVT set Alarmadresse = ? Where ID = ?"
                    cmd.Parameters.AddWithValue("@Alarmadresse", row.Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@ID", CInt(row.Cells(1).Value))
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()
                End If
            Next
        End If

        ' The success dialog is shown before the list is reloaded so the grid reflects the
        ' deletion.
        Dim d As New Info_Dialog("Alarmadresse gelöscht", Color.Green)
        d.Show()
        Alarmadressen_Laden()

    End Sub

    Private Sub Alarmadresse_DGV_Click(sender As Object, e As EventArgs) Handles Alarmadresse_DGV.Click

        ' Only a single selected row is loaded; with none or several the fields keep their current
        ' contents.
        If Alarmadresse_DGV.SelectedRows.Count <> 1 Then Exit Sub

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "Select * from Alarmadresse where ID = ?"
        cmd.Parameters.AddWithValue("@ID", CInt(Alarmadresse_DGV.SelectedRows(0).Cells(0).Value))
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()
        Dim Alarmweg_ID As Integer
        ' ID is the key, so at most one row is expected; if none is found Alarmweg_ID stays 0 and
        ' the lookups below return empty strings unless a route with ID 0 exists.
        While reader.Read
            Alarmadresse_Bezeichnung_TXT.Text = reader!Bezeichnung.ToString
            Alarmadresse_Ausloesung_TXT.Text = reader!Alarmlabel.ToString
            AlarmAbfrage_CB.Checked = reader!ExterneAlarmierung
            Alarmweg_ID = reader!Alarmweg
        End While
        ' The reader is closed before the lookups because they reuse the same reader and command.
        reader.Close()
        con.Close()

        Alarmadresse_Alarmweg_CB.Text = AlarmwegBezeichnung_ueber_ID(Alarmweg_ID)

        ChangeFieldsAlarmadresse(AlarmwegAnbieter_ueber_ID(Alarmweg_ID))

    End Sub

    Private Sub Alarmadresse_Alarmweg_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alarmadresse_Alarmweg_CB.SelectedIndexChanged
        ' angebot stays empty if no route has the chosen name, and an empty provider leaves the
        ' labels as they were.
        Dim angebot As String = ""
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Alarmweg where Bezeichnung = ?"
        cmd.Parameters.AddWithValue("@Bezeichnung", Alarmadresse_Alarmweg_CB.Text)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()

        While reader.Read
            angebot = reader!Anbieter.ToString
        End While
        reader.Close()
        con.Close()

        ChangeFieldsAlarmadresse(angebot)
    End Sub

    ''' <summary>
    ''' Sets the hint and caption of the trigger field to what each provider expects; only
    ''' GroupAlarm shows the external-alarm checkbox. Any other provider name, including an empty
    ''' one, changes nothing.
    ''' </summary>
    Public Sub ChangeFieldsAlarmadresse(anbieter As String)

        If anbieter = "GroupAlarm" Then
            Alarmadresse_Ausloesen_LBL.Text = "LabelID eintragen."
            LabelAusloesen.Text = "LabelID:"
            AlarmAbfrage_CB.Visible = True
        ElseIf anbieter = "Divera24/7" Then
            Alarmadresse_Ausloesen_LBL.Text = "RIC der Gruppe eintragen."
            LabelAusloesen.Text = "Gruppen-RIC:"
            AlarmAbfrage_CB.Visible = False
        ElseIf anbieter = "PowerAlarm" Then
            Alarmadresse_Ausloesen_LBL.Text = "Kürzel der Gruppe eintragen."
            LabelAusloesen.Text = "Gruppenkürzel:"
            AlarmAbfrage_CB.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the ID of the route with the given name, the last one read if names repeat, or 0 if
    ''' none matches.
    ''' </summary>
    Public Function AlarmwegID_ueber_Bezeichnung(Bezeichnung_Alarmadresse As String)
        Dim ID_Alarmweg As Integer
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Alarmweg where Bezeichnung = ?"
        cmd.Parameters.AddWithValue("@Bezeichnung", Bezeichnung_Alarmadresse)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()

        While reader.Read
            ID_Alarmweg = reader!ID.ToString
        End While
        reader.Close()
        Return ID_Alarmweg
    End Function

    ''' <summary>
    ''' Same lookup keyed by ID; returns "" when no route has that ID, or the last name read
    ''' otherwise.
    ''' </summary>
    Public Function AlarmwegBezeichnung_ueber_ID(ID_Alarmweg As Integer) As String
        Dim AW As String = ""
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Alarmweg where ID = ?"
        cmd.Parameters.AddWithValue("@ID", ID_Alarmweg)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()

        While reader.Read
            AW = reader!Bezeichnung.ToString
        End While
        reader.Close()
        Return AW
    End Function

    ''' <summary>
    ''' Like the name lookup but returns the provider column, which ChangeFieldsAlarmadresse uses to
    ''' pick the labels.
    ''' </summary>
    Public Function AlarmwegAnbieter_ueber_ID(ID_Alarmweg As Integer) As String
        Dim AW As String = ""
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Alarmweg where ID = ?"
        cmd.Parameters.AddWithValue("@ID", ID_Alarmweg)
        reader = cmd.ExecuteReader
        cmd.Parameters.Clear()

        While reader.Read
            AW = reader!Anbieter.ToString
        End While
        reader.Close()
        Return AW
    End Function

    Private Sub Alarmtexteditor_BTN_Click(sender As Object, e As EventArgs) Handles Alarmweg_Alarmtexteditor_BTN.Click
        ' The editor receives this form and the current alarm text; Show opens it without
        ' blocking, so this handler returns at once.
        Dim Texteditor As New AlarmtextEditorDialog(Me, Alarmweg_Alarmtext_TXT.Text)
        Texteditor.Show()

    End Sub

    ''' <summary>
    ''' Plain data holder with two string properties, Organisation and Typ.
    ''' </summary>
    Public Class typen
        Public Property Organisation As String
        Public Property Typ As String
    End Class

End Class
