' Edits the core data of one Einsatz record. When Funkruf.angemeldet is True, it also lists the
' unlocked records so another one can be picked or one dropped. The constructor stores the record
' number in var. On Shown, the connection string is taken from Funkruf.con_text, the list and the
' Alarmstichworte combo are filled, and the fields are read for var. Selecting a list row replaces
' var and reloads the fields, so later saves and deletes act on that row. Saving updates both the
' per-number table named var & "_Einsatz" (row ENR = 0) and the shared Einsatz table; con, cmd and
' reader are shared by every method and reopened for each use.
Imports System.Data.OleDb
Imports System.Globalization

Public Class aendern
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' var is the number being edited; it is concatenated into table names such as 12_Einsatz and
    ''' into where clauses, and it is replaced by list selection and by Löschen_Click.
    ''' </summary>
    Dim var As Integer
    ''' <summary>
    ''' Bound to Einsatzliste in the constructor; its SortColumn and SortOrder persist between
    ''' column clicks, which is what lets a second click on the same column reverse the order.
    ''' </summary>
    Private cmpFileListViewComparer As ListViewComparer


    ''' <summary>
    ''' The start time must parse exactly as dd.MM.yyyy HH:mm, while the end time is optional; both
    ''' are written back reformatted in that same pattern, so a value missing its minutes fails and
    ''' nothing is saved.
    ''' </summary>
    Private Sub übernehmen_Click(sender As Object, e As EventArgs) Handles übernehmen.Click
        Dim beginn As DateTime
        Dim ende As DateTime
        Dim abeginn As String = ""
        Dim aende As String = ""
        ' Nothing as the DateTimeStyles argument means None; on failure a red dialog is shown, the
        ' field turns yellow and the save is skipped.
        If Not DateTime.TryParseExact(ebeginn.Text, "dd.MM.yyyy HH:mm", New CultureInfo("de-DE"), Nothing, beginn) Then
            Dim meldung As New Info_Dialog("Bitte eine vollständige Zeitangabe (Datum/Uhrzeit) Eingeben!", Color.Red)
            meldung.Show()
            ebeginn.BackColor = Color.Yellow
        Else
            abeginn = beginn.ToString("dd.MM.yyyy HH:mm")
            ' Parsing is skipped when the end field equals its blank layout of separators only,
            ' leaving aende empty, so an empty end string is written to both tables.
            If eende.Text <> "  .  .       :" Then
                If Not DateTime.TryParseExact(eende.Text, "dd.MM.yyyy HH:mm", New CultureInfo("de-DE"), Nothing, ende) Then
                    Dim meldung As New Info_Dialog("Bitte eine vollständige Zeitangabe (Datum/Uhrzeit) Eingeben!", Color.Red)
                    meldung.Show()
                    eende.BackColor = Color.Yellow
                    Exit Sub
                End If
                aende = ende.ToString("dd.MM.yyyy HH:mm")
            End If

            ' Close before Open avoids the exception Open throws if an earlier path left con open.
            con.Close()
            con.Open()
            Try
                ' OleDb parameters are positional ? markers, so the AddWithValue calls must follow
                ' the order of the ? marks; the names given are not used for matching.
                cmd.Parameters.Clear()
                ' Updates row ENR = 0 of the per-number table so it stays in step with the Einsatz
                ' row updated next; both times go in as text in dd.MM.yyyy HH:mm.
                cmd.CommandText = "update " & var & "_Einsatz set Straße = ?, Ort = ?, Alarmstichwort = ?, Anfang = '" & abeginn & "', Ende = '" & aende & "' where ENR = 0"
                cmd.Parameters.AddWithValue("@Straße", StraßeTXT.Text)
                cmd.Parameters.AddWithValue("@Ort", ort.Text)
                cmd.Parameters.AddWithValue("@Alarmstichwort", Stichwort.Text)
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                ' koord_abfrage receives the numeric CheckState value (0 unchecked, 1 checked, 2
                ' indeterminate) followed by a space inside the quotes.
                cmd.CommandText = "update Einsatz set straße = ?, ort = ?, Einsatzbeginn = '" & abeginn & "', Einsatzende = '" & aende & "', Einsatzleiter = ?, Witterung = ?, Alarmstichwort = ?, koord_abfrage = '" & Koordinaten_ermitteln_CB.CheckState & " ' where Einsatznummer = " & var & ""
                cmd.Parameters.AddWithValue("@Straße", StraßeTXT.Text)
                cmd.Parameters.AddWithValue("@Ort", ort.Text)
                cmd.Parameters.AddWithValue("@Einsatzleiter", EL.Text)
                cmd.Parameters.AddWithValue("@Witterung", Wetter.Text)
                cmd.Parameters.AddWithValue("@Alarmstichwort", Stichwort.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

                ' Reached only after both updates succeed; if either throws, control goes to Catch
                ' and the form stays open.
                Meldung_Funkptrotokoll_eintragen(Funkruf.Dispo_Kürzel, "", "Einsatzdaten geändert", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Meldung", "", False, "", "")
            Catch ex As Exception
                ' Failures are logged with method and form name; in debug mode the raw message is
                ' shown without line breaks.
                Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """") Else MsgBox("Fehler beim Speichern der Daten!")
                con.Close()
                Exit Sub
            End Try

            ' The main form's label is refreshed from the edited address before this form closes.
            Funkruf.EST_LBL.Text = "EST: " & StraßeTXT.Text & " " & ort.Text
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets typed input replace the old value; the handlers for EL,
    ''' eende and Wetter below follow the same pattern.
    ''' </summary>
    Private Sub ort_Enter(sender As Object, e As EventArgs) Handles ort.Enter
        ort.SelectAll()
    End Sub

    Private Sub EL_Enter(sender As Object, e As EventArgs) Handles EL.Enter
        EL.SelectAll()
    End Sub

    Private Sub eende_Enter(sender As Object, e As EventArgs) Handles eende.Enter
        eende.SelectAll()
    End Sub

    Private Sub Wetter_Enter(sender As Object, e As EventArgs) Handles Wetter.Enter
        Wetter.SelectAll()
    End Sub

    Private Sub abbrechen_Click(sender As Object, e As EventArgs) Handles abbrechen.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' ENR is the record to open; the comparer is created after InitializeComponent because it
    ''' needs the Einsatzliste control to exist.
    ''' </summary>
    Sub New(ByVal ENR As Integer)

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        cmpFileListViewComparer = New ListViewComparer(Einsatzliste)
        var = ENR
    End Sub
    Private Sub Einsatzliste_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles Einsatzliste.ColumnWidthChanged
        ' Column 3 holds the Einsatznummer that selection and Löschen read; forcing its width back
        ' to 0 keeps it hidden even if the user drags it open.
        If Einsatzliste.Columns(3).Width <> 0 Then Einsatzliste.Columns(3).Width = 0
    End Sub
    ''' <summary>
    ''' Enter in either address field runs the lookup with autocomplete, while a double-click runs
    ''' it without.
    ''' </summary>
    Private Sub ort_KeyDown(sender As Object, e As KeyEventArgs) Handles ort.KeyDown, StraßeTXT.KeyDown
        If e.KeyCode = Keys.Enter Then straßenverzeichnis_aufrufen(True)
    End Sub

    Private Sub Straße_Ort_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ort.MouseDoubleClick, StraßeTXT.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub
    Sub straßenverzeichnis_aufrufen(ByVal autocomplete As Boolean)
        Dim decodeForm As Straßenverzeichnis
        decodeForm = New Straßenverzeichnis
        decodeForm.Straße = StraßeTXT.Text
        decodeForm.Stadt = ort.Text

        ' And binds tighter than Or, so the dialog opens when autocomplete is False, or when it is
        ' True and Check_Autovervollständigung returns False; neither operator short-circuits, so
        ' the check runs in every case.
        If autocomplete And decodeForm.Check_Autovervollständigung() = False Or autocomplete = False Then decodeForm.ShowDialog(Me)
        ' Fields are overwritten only when both returned values are non-empty, so a lookup that
        ' yields an empty street or town leaves the text as it was.
        If decodeForm.Stadt <> "" And decodeForm.Straße <> "" Then
            ort.Text = decodeForm.Stadt
            StraßeTXT.Text = decodeForm.Straße
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
        decodeForm.Dispose()
    End Sub
    Private Sub Löschen_Click(sender As Object, e As EventArgs) Handles Löschen.Click
        Dim adresse As String = Nothing
        ' With exactly one row selected, the address and number come from that row, and var is
        ' replaced from hidden column 3; otherwise the form's own fields and the current var are
        ' used.
        If Einsatzliste.SelectedItems.Count = 1 Then
            adresse = Einsatzliste.SelectedItems(0).SubItems(0).Text & " " & Einsatzliste.SelectedItems(0).SubItems(1).Text
            var = Einsatzliste.SelectedItems(0).SubItems(3).Text
        Else
            adresse = StraßeTXT.Text & " " & ort.Text
        End If
        ' The No button is the default, so pressing Enter does not delete.
        Dim antwort As DialogResult = MessageBox.Show("Einsatz wirklich löschen?" & vbCrLf & adresse, "LÖSCHEN?", MessageBoxButtons.YesNo, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button2)
        If antwort = DialogResult.Yes Then
            Dim anmeldeDialog As New Anmelden(Nothing, 0)
            anmeldeDialog.ShowDialog()
            ' Only the exact string False blocks the deletion; any other Result lets it proceed.
            If anmeldeDialog.Result = "False" Then
                Dim meldung As New Info_Dialog("Das Löschen" & vbCrLf & adresse & vbCrLf & "ist nicht möglich", Color.Red)
                meldung.Show()
                Exit Sub
            End If


            Try
                Dim dbzugriff As New Datenbank
                ' The table named by the number is dropped through Datenbank.DropTable; the
                ' Einsatz row itself is not changed by this method.
                dbzugriff.DropTable(CStr(var))
                Dim meldung As New Info_Dialog("Einsatz gelöscht", Color.Green)
                meldung.Show()
                Adminlog("Einsatzdaten ändern", "Einsatz " & adresse & " gelöscht")
                ' If the dropped number is Einsatz_aktuell, that value is cleared, this form
                ' hides, and an Einsatz dialog is opened modally.
                If var = Einsatz_aktuell Then
                    Einsatz_aktuell = Nothing
                    Me.Hide()
                    Dim massnahmen As New Einsatz("", True)
                    massnahmen.ShowDialog()
                End If
            Catch ex As Exception
                Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """") Else MsgBox("Fehler beim Löschen des Einsatzes!")
            End Try

            ' The list is reloaded whether or not the drop succeeded.
            einsatzliste_Laden()
        End If
    End Sub

    Private Sub Einsatzliste_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles Einsatzliste.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = cmpFileListViewComparer.SortColumn Then
            ' Reverse the current sort direction for this column.
            If cmpFileListViewComparer.SortOrder = SortOrder.Ascending Then
                cmpFileListViewComparer.SortOrder = SortOrder.Descending
            Else
                cmpFileListViewComparer.SortOrder = SortOrder.Ascending
            End If
        Else
            ' Default to ascending.
            cmpFileListViewComparer.SortOrder = SortOrder.Ascending
        End If

        ' The new column is stored only after the comparison with the previous one, so the next
        ' click can detect a repeat.
        cmpFileListViewComparer.SortColumn = e.Column
        Einsatzliste.Sort()
    End Sub

    ''' <summary>
    ''' Repeats the load done in aendern_Shown for the newly selected number: the keyword first from
    ''' the per-number table, then the other fields from Einsatz.
    ''' </summary>
    Private Sub Einsatzliste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatzliste.SelectedIndexChanged
        If Einsatzliste.SelectedItems.Count > 0 Then
            var = Einsatzliste.SelectedItems(0).SubItems(3).Text

            con.Open()
            cmd.CommandText = "select Alarmstichwort from " & var & "_Einsatz where ENR = 0"
            reader = cmd.ExecuteReader()
            While (reader.Read())
                ' SelectedItem is matched against the items loaded from Alarmstichworte in
                ' aendern_Shown.
                Stichwort.SelectedItem = (reader("Alarmstichwort").ToString())
            End While
            con.Close()
            reader.Close()
            cmd.CommandText = "select * from Einsatz where Einsatznummer = " & var & ""

            Try
                con.Open()
                reader = cmd.ExecuteReader()

                While (reader.Read())
                    StraßeTXT.Text = reader("Straße").ToString
                    ort.Text = reader("ort").ToString
                    ebeginn.Text = reader("Einsatzbeginn").ToString
                    eende.Text = reader("Einsatzende").ToString
                    EL.Text = reader("Einsatzleiter").ToString
                    Wetter.Text = reader("Witterung").ToString
                    Erstellt_von_TXT.Text = reader("erstelltvon").ToString
                    ' The column value is converted implicitly to Boolean, so it must hold
                    ' something convertible.
                    Koordinaten_ermitteln_CB.Checked = reader("koord_abfrage")
                End While
                reader.Close()
                con.Close()

            Catch ex As Exception
                Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """") Else MsgBox("Fehler beim Laden des Einsatzes!")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' For angemeldet users the form grows to 500 high, shows Löschen and lists rows where gesperrt
    ''' = False; otherwise it shrinks to 350 high and hides Löschen.
    ''' </summary>
    Public Sub einsatzliste_Laden()
        If Funkruf.angemeldet = True Then
            Me.Size = New Size(518, 500)
            Löschen.Visible = True
            Try
                cmd.CommandText = "select Einsatznummer, Straße, ort, Einsatzbeginn from Einsatz where gesperrt = False"
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader()
                Einsatzliste.Items.Clear()
                While (reader.Read())
                    ' Column order is Straße, ort, start date, Einsatznummer; index 3 is relied on
                    ' by selection, deletion and the width lock.
                    Dim einsatzlist As ListViewItem = New ListViewItem(reader("Straße").ToString)
                    einsatzlist.SubItems.Add(reader("ort").ToString)
                    ' CDate throws on a null or unparseable Einsatzbeginn, which sends the load to
                    ' Catch with only the rows read so far in the list.
                    einsatzlist.SubItems.Add(CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy"))
                    einsatzlist.SubItems.Add(reader("Einsatznummer").ToString)
                    Einsatzliste.Items.Add(einsatzlist)
                End While
                reader.Close()
                con.Close()
            Catch ex As Exception
                Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
                If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """") Else MsgBox("Fehler beim Laden der Einsätze!")
                con.Close()
            End Try
        Else
            Me.Size = New Size(518, 350)
            Löschen.Visible = False
        End If
    End Sub

    Private Sub aendern_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The handler is attached before the first db_connection call so later path changes
        ' re-point con; it is removed again in FormClosed.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' db_connection must run before any query, since con has no connection string until then.
        db_connection()
        einsatzliste_Laden()
        Try
            con.Open()
            cmd.CommandText = "select Alarmstichwort from Alarmstichworte order by alarmstichwort"
            reader = cmd.ExecuteReader()
            Stichwort.Items.Clear()
            While (reader.Read())
                Stichwort.Items.Add(reader("Alarmstichwort").ToString())
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            con.Close()
            Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug Then MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod.Name & """") Else MsgBox("Fehler beim Laden der Alarmstichworte!")
            übernehmen.Enabled = False
        End Try

        ' Stichwort must already be filled above for the SelectedItem assignment to find a match.
        con.Open()
        cmd.CommandText = "select * from " & var & "_Einsatz where ENR = 0"
        reader = cmd.ExecuteReader()
        While (reader.Read())
            Stichwort.SelectedItem = (reader("Alarmstichwort").ToString())
        End While
        con.Close()
        reader.Close()
        cmd.CommandText = "select * from Einsatz where Einsatznummer = " & var & ""

        Try
            con.Open()
            reader = cmd.ExecuteReader()
            While (reader.Read())
                StraßeTXT.Text = reader("Straße").ToString
                ort.Text = reader("ort").ToString
                ebeginn.Text = reader("Einsatzbeginn").ToString
                eende.Text = reader("Einsatzende").ToString
                EL.Text = reader("Einsatzleiter").ToString
                Wetter.Text = reader("Witterung").ToString
                Erstellt_von_TXT.Text = reader("erstelltvon").ToString
                Koordinaten_ermitteln_CB.Checked = reader("koord_abfrage")
            End While
            reader.Close()
            con.Close()

        Catch ex As Exception
            con.Close()
            Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
            If Funkruf.debug Then MsgBox(ex.Message) Else MsgBox("Fehler beim Laden des Einsatzes!")
            übernehmen.Enabled = False
        End Try

    End Sub
    Private Sub db_connection()
        ' Re-run each time update_DB_Pfad is raised, so the next Open uses the new path.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

    End Sub
    Private Sub aendern_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Detaching stops the shared event from keeping this closed form alive and calling into
        ' it.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
End Class
