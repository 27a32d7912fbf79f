' Shows the radio log of the current incident in Meldungen_DGV and lets the dispatcher add,
' change, retime and soft-delete messages. Loading happens in two passes. funkprotokoll_auslesen
' starts LoadEtbToObjectWorker on a pool thread to fill ETB, then a one-shot timer re-enters it on
' the UI thread once a second until the worker has completed. On that pass the grid is rebuilt,
' coloured and given day-change separator rows. New and changed messages are written through
' meldungen.Meldung_Funkptrotokoll_eintragen, followed by a stamp on the old row and a call to
' Funkruf.DB_Update_Senden. The shared con, cmd and reader fields serve every UI-thread query, and
' Funkruf's events drive reloads from Load until Disposed.
Imports System.ComponentModel
Imports System.Timers

Public Class Funkprotokoll
#Region "Declarations"

    ''' <summary>
    ''' con and cmd are shared by every UI-thread query on this form. Each step closes con and
    ''' clears cmd.Parameters itself, so no step relies on state another step left behind.
    ''' </summary>
    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Reassigned by each query and closed before con is closed.
    ''' </summary>
    Dim reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Read from the incident's Checklist row on each render. The labels, Ctrl+M and the row
    ''' colouring all use it, so until the first render has read it, it holds Nothing.
    ''' </summary>
    Dim ELFZ As String

    ''' <summary>
    ''' Filled by the background worker and read by the UI thread. funkprotokoll_auslesen starts a
    ''' new worker and renders this list only when the previous worker has completed.
    ''' </summary>
    Dim ETB As New List(Of EtbEntry)
    ''' <summary>
    ''' Nothing until the first load starts. Its IsCompleted flag is what every timer pass polls.
    ''' </summary>
    Dim LoadToEtbHandle As System.IAsyncResult

    ''' <summary>
    ''' True from the start of a load until its rows have been rendered. This keeps a finished but
    ''' not yet rendered load from being replaced by a new one.
    ''' </summary>
    Dim EtbLoadQueed As Boolean = False
    ''' <summary>
    ''' A fresh one-shot timer is created for each poll.
    ''' </summary>
    Dim EtbLoadTimer As System.Timers.Timer
#End Region
#Region "Initiate"
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    ''' <summary>
    ''' The Funkruf events are hooked first, so update notices arriving while the tab is open
    ''' trigger reloads. db_connection must run before the two loads because both open con. Vehicle
    ''' and Sanitätswachdienst updates both refill the combo boxes, since both sources feed them.
    ''' </summary>
    Private Sub Funkprotokoll_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddHandler Funkruf.Update_Event_Funkprotokoll, AddressOf funkprotokoll_auslesen
        AddHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeuge_laden
        AddHandler Funkruf.Update_Sanitätswachdienst, AddressOf Fahrzeuge_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        funkprotokoll_auslesen()
        Fahrzeuge_laden()
    End Sub
    ''' <summary>
    ''' A closed tab leaves Funkruf's events, as the other modules do: its disposed grid would throw on the next
    ''' update and stop the tab opened after it from being updated.
    ''' </summary>
    Private Sub Funkprotokoll_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Funkprotokoll, AddressOf funkprotokoll_auslesen
        RemoveHandler Funkruf.Update_Fahrzeug, AddressOf Fahrzeuge_laden
        RemoveHandler Funkruf.Update_Sanitätswachdienst, AddressOf Fahrzeuge_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Runs at load and whenever Funkruf raises update_DB_Pfad. Later opens of con then use the
    ''' current Funkruf.con_text.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
#End Region
#Region "Fahrzeugeladen"
    ''' <summary>
    ''' Fills rufvon_CB and rufan_CB with the same list. First come the distinct Funkruf values from
    ''' the incident's vehicle table, then the distinct Rufname values from San_UHS_EVT for this
    ''' incident, then Leitstelle and Einsatzleiter. Each database block has its own Try, so a
    ''' failure shows its message while the other block and the fixed entries still load.
    ''' </summary>
    Sub Fahrzeuge_laden(Optional Fahrzeug As String = "")
        'Fahrzeuge
        Try
            rufvon_CB.Items.Clear()
            rufan_CB.Items.Clear()

            con.Close()
            con.Open()

            cmd.Parameters.Clear()
            ' With Funkruf.örtlich set, only vehicles whose Stadt equals the Stadt value read by
            ' XML_Verarbeitung are listed. The checkbox additionally drops vehicles with Status 2
            ' or 6. The four queries cover each combination of these two switches.
            If Funkruf.örtlich Then
                If CBX_Status_ungleich_2_6.Checked Then
                    ' The table name is Einsatz_aktuell with "_Fahrzeuge" appended, so each
                    ' incident has its own vehicle table. Only the Stadt value goes through a
                    ' parameter.
                    cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge  where Stadt = ? and Status <> '2' and Status <> '6' order by Funkruf "
                Else
                    cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge  where Stadt = ? order by Funkruf "
                End If
                ' OleDb binds "?" placeholders by position, so "@Stadt" is only a label and the
                ' parameter count must match the placeholders.
                cmd.Parameters.AddWithValue("@Stadt", XML_Verarbeitung.XML_lesen("Stadt", False))
            Else
                If CBX_Status_ungleich_2_6.Checked Then
                    cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge where Status <> '2' and Status <> '6'  order by Funkruf "
                Else
                    cmd.CommandText = "select distinct Funkruf from " & Einsatz_aktuell & "_Fahrzeuge  order by Funkruf "
                End If
            End If
            reader = cmd.ExecuteReader
            Do While reader.Read
                rufan_CB.Items.Add(reader("Funkruf").ToString)
                rufvon_CB.Items.Add(reader("Funkruf").ToString)
            Loop
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'San-Wachdienst
        Try
            con.Close()
            con.Open()

            cmd.Parameters.Clear()
            ' Here Einsatz_aktuell is a value for Einsatz_ID, while most other queries use it as a
            ' table name.
            cmd.CommandText = "select distinct Rufname from San_UHS_EVT where Einsatz_ID = ?"
            cmd.Parameters.AddWithValue("@Einsatz_ID", Einsatz_aktuell)
            reader = cmd.ExecuteReader
            Do While reader.Read
                rufan_CB.Items.Add(reader("Rufname").ToString)
                rufvon_CB.Items.Add(reader("Rufname").ToString)
            Loop
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Appended after the query results, so these two sit at the end of both lists and are
        ' present even if both queries failed.
        rufan_CB.Items.Add("Leitstelle")
        rufan_CB.Items.Add("Einsatzleiter")
        rufvon_CB.Items.Add("Leitstelle")
        rufvon_CB.Items.Add("Einsatzleiter")
    End Sub
#End Region
#Region "Meldung erstellen, löschen und ändern"
    ''' <summary>
    ''' Handles MouseDown. The context menu is attached only for a right click on a selection, and
    ''' Löschen is disabled when the row's del cell (8) already holds a stamp.
    ''' </summary>
    Private Sub Meldungen_DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles Meldungen_DGV.MouseDown
        If Meldungen_DGV.SelectedRows.Count > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Meldungen_DGV.ContextMenuStrip = Einsatzmeldungenstrip
                If Meldungen_DGV.SelectedRows(0).Cells(8).Value IsNot Nothing Then
                    If Meldungen_DGV.SelectedRows(0).Cells(8).Value.ToString <> "" Then
                        MeldungLöschenToolStripMenuItem.Enabled = False
                    Else
                        MeldungLöschenToolStripMenuItem.Enabled = True
                    End If
                Else
                    MeldungLöschenToolStripMenuItem.Enabled = True
                End If
            End If
            ' Day separator rows are inserted with only three cell values, so their ID cell (4) is
            ' Nothing. Such rows get no context menu whichever button was pressed.
            If Meldungen_DGV.SelectedRows(0).Cells(4).Value Is Nothing Then
                Meldungen_DGV.ContextMenuStrip = Nothing
            End If
        Else
            Meldungen_DGV.ContextMenuStrip = Nothing
        End If

    End Sub
    Private Sub MeldungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MeldungLöschenToolStripMenuItem.Click
        If Meldungen_DGV.SelectedRows.Count = 1 Then
            Dim result As DialogResult = MessageBox.Show("Meldung wirklich löschen?", "Meldung Löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' Deletion is soft: del receives the dispatcher short code, "@" and the current
                ' time, and the row stays in the table. A later render strikes it out.
                cmd.CommandText = "Update " & Einsatz_aktuell & " set del=? where ID = " & Meldungen_DGV.SelectedRows(0).Cells(4).Value.ToString
                cmd.Parameters.AddWithValue("@del", Funkruf.Dispo_Kürzel & "@" & Date.Now)
                Dim count = cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

                ' count is the number of updated rows. Only on a hit are the inputs reset and the
                ' grid row given the same stamp and a struck-out font in place, so the change
                ' shows without waiting for a reload.
                If count <> 0 Then
                    rufvon_CB.Text = ""
                    rufan_CB.Text = ""
                    Funkspruch.Text = ""
                    Zeit_TXT.Text = "_:_:_"
                    EinsatzmeldungändernBTN.Visible = False
                    EinsatzmeldungändernabbrechenBTN.Visible = False
                    Meldungen_DGV.SelectedRows(0).Cells(8).Value = Funkruf.Dispo_Kürzel & "@" & Date.Now
                    Meldungen_DGV.SelectedRows(0).DefaultCellStyle.Font = New Font(Meldungen_DGV.DefaultCellStyle.Font.FontFamily, Meldungen_DGV.DefaultCellStyle.Font.Size, FontStyle.Strikeout)

                    Dim Info_Dialog As New Info_Dialog("Meldung erfolgreich gelöscht", Color.Green)
                    Info_Dialog.Show()
                End If

                ' Selecting the last row moves the selection off the deleted row.
                If Meldungen_DGV.RowCount > 0 Then
                    Meldungen_DGV.Rows(Meldungen_DGV.RowCount - 1).Selected = True
                End If

                ' Sent once the user confirmed, whether or not a row was updated.
                Funkruf.DB_Update_Senden("funkprotokoll")
            End If
        End If
    End Sub
    Private Sub MeldungÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MeldungÄndernToolStripMenuItem.Click
        If Meldungen_DGV.SelectedRows.Count = 1 Then
            con.Close()
            con.Open()
            ' Only rows whose editable column is true may be changed. A false value lists the
            ' protected system entry kinds and leaves the form as it was.
            cmd.CommandText = "select editable from " & Einsatz_aktuell & " where ID = " & Meldungen_DGV.SelectedRows(0).Cells(4).Value.ToString
            If CType(cmd.ExecuteScalar(), Boolean) = False Then
                MessageBox.Show("Folgende Systemeinträge " & vbNewLine & vbNewLine & "- Status" & vbNewLine & "- Besatzung" & vbNewLine & "- Standort" & vbNewLine & "- Alarmierung" & vbNewLine & vbNewLine & "dürfen nicht geändert werden!", " Systemeinträge dürfen nicht geändert werden", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                con.Close()
                Exit Sub
            End If
            con.Close()


            ' Copies the row into the input fields and shows the edit buttons. A visible
            ' EinsatzmeldungändernBTN is what makes Enter in the inputs save a change instead of
            ' creating a new message.
            rufvon_CB.Text = Meldungen_DGV.SelectedRows(0).Cells(0).Value.ToString
            rufan_CB.Text = Meldungen_DGV.SelectedRows(0).Cells(1).Value.ToString
            Funkspruch.Text = Meldungen_DGV.SelectedRows(0).Cells(2).Value.ToString
            Zeit_TXT.Text = Meldungen_DGV.SelectedRows(0).Cells(3).Value.ToString
            DatumTXT.Text = Meldungen_DGV.SelectedRows(0).Cells(6).Value.ToString
            EinsatzmeldungändernBTN.Visible = True
            ' Tag keeps the original "Datum Zeit" text, which Meldung_aendern passes on as the
            ' reference to the message being changed.
            EinsatzmeldungändernBTN.Tag = Meldungen_DGV.SelectedRows(0).Cells(6).Value.ToString & " " & Meldungen_DGV.SelectedRows(0).Cells(3).Value.ToString
            EinsatzmeldungändernabbrechenBTN.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Builds the detail text from cells 6 and 3 (reported time), cells 9 and 5 (creation time and
    ''' dispatcher), cell 7 (edit stamp) and cell 8 (del stamp). The box appears only if at least
    ''' one part applied.
    ''' </summary>
    Private Sub DetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsToolStripMenuItem.Click
        If Meldungen_DGV.SelectedRows.Count = 1 Then
            Dim Meldungstmp As String = ""
            With Meldungen_DGV.SelectedRows(0)
                If .Cells(3).Value IsNot Nothing And .Cells(6).Value IsNot Nothing And .Cells(5).Value IsNot Nothing Then
                    Meldungstmp = Meldungstmp & "Meldungszeit: " & .Cells(6).Value.ToString & " " & .Cells(3).Value.ToString
                End If
                If .Cells(9).Value IsNot Nothing Then
                    If .Cells(9).Value.ToString <> "" Then
                        Meldungstmp = Meldungstmp & vbNewLine & "Meldung erstellt: " & .Cells(9).Value.ToString & " (" & .Cells(5).Value.ToString & ")"
                    End If
                End If
                If .Cells(7).Value IsNot Nothing Then
                    If .Cells(7).Value.ToString <> "" Then
                        ' Stamps have the form "code@time", so part 1 is the time and part 0 the
                        ' short code. For example, "AB@<time>" is shown as "<time> (AB)".
                        Meldungstmp = Meldungstmp & vbNewLine & "Meldung geändert: " & .Cells(7).Value.ToString.Split("@"c)(1) & " (" & .Cells(7).Value.ToString.Split("@"c)(0) & ")"
                    End If
                End If
                If .Cells(8).Value IsNot Nothing Then
                    If .Cells(8).Value.ToString <> "" Then
                        Meldungstmp = Meldungstmp & vbNewLine & "Meldung gelöscht: " & .Cells(8).Value.ToString.Split("@"c)(1) & " (" & .Cells(8).Value.ToString.Split("@"c)(0) & ")"
                    End If
                End If
            End With
            If Meldungstmp <> "" Then
                MessageBox.Show(Meldungstmp)
            End If
        End If
    End Sub

    Private Sub EinsatzmeldungändernBTN_Click(sender As Object, e As EventArgs) Handles EinsatzmeldungändernBTN.Click
        Meldung_aendern(False)
    End Sub

    ''' <summary>
    ''' With cancle True, only the closing reset runs. Otherwise the inputs are validated like in
    ''' meldung, and on the first failed rule the method returns with the inputs left intact for
    ''' correction. On success, the change is written before the same reset.
    ''' </summary>
    Public Sub Meldung_aendern(cancle As Boolean)
        If Not cancle Then
            ' A checked Notiz_CB relaxes the Von/An rules, allowing them to be empty or equal. The
            ' placeholder words Von, An and Meldung count as empty in every case.
            If rufvon_CB.Text = rufan_CB.Text And Notiz_CB.Checked = False Then
                Dim Info_Dialog As New Info_Dialog("""Von"" und ""An"" identisch", Color.Red)
                Info_Dialog.Show()
                Exit Sub

            ElseIf (rufvon_CB.Text = "" And Notiz_CB.Checked = False) Or rufvon_CB.Text = "Von" Then
                Dim Info_Dialog As New Info_Dialog("""Von"" eintragen", Color.Red)
                Info_Dialog.Show()
                Exit Sub

            ElseIf (rufan_CB.Text = "" And Notiz_CB.Checked = False) Or rufan_CB.Text = "An" Then
                Dim Info_Dialog As New Info_Dialog("""An"" eintragen", Color.Red)
                Info_Dialog.Show()
                Exit Sub

            ElseIf Funkspruch.Text = "" Or Funkspruch.Text = "Meldung" Then
                Dim Info_Dialog As New Info_Dialog("Meldung eintragen", Color.Red)
                Info_Dialog.Show()
                Exit Sub

            Else

                ' A string assigned to a Date is converted by the current culture. VB renders a
                ' Date with no date part as time only and a Date at midnight as date only, so
                ' Datumtmp & " " & Zeittmp yields "date time".
                Dim Zeittmp As Date = Date.Now.ToString("HH:mm:ss")
                ' MaskFull means every mask position is filled. MaskCompleted without MaskFull
                ' means only the required ones are, and "00" is appended to complete the time
                ' text. Otherwise the current time stays.
                If Zeit_TXT.MaskFull Then
                    Zeittmp = Zeit_TXT.Text
                ElseIf Zeit_TXT.MaskCompleted And Not Zeit_TXT.MaskFull Then
                    Zeittmp = Zeit_TXT.Text & "00"
                End If
                Dim Datumtmp As Date = Date.Now.ToString("dd.MM.yyyy")
                ' An incomplete date entry falls back to today.
                If DatumTXT.MaskFull Then
                    Datumtmp = CType(DatumTXT.Text, Date)
                End If


                ' Passes Von, An, text, the "date time" string, the dispatcher code, the type
                ' "Meldung", the result of Fahrzeuge.get_FZ_ENR_from_Funkruf for Von, True, the
                ' original timestamp from Tag, and an empty string.
                meldungen.Meldung_Funkptrotokoll_eintragen(rufvon_CB.Text, rufan_CB.Text, Funkspruch.Text, Datumtmp & " " & Zeittmp, Funkruf.Dispo_Kürzel, "Meldung", Fahrzeuge.get_FZ_ENR_from_Funkruf(rufvon_CB.Text), True, EinsatzmeldungändernBTN.Tag.ToString, "")


                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                ' The ID is read from the row selected now, so the selection must still be on the
                ' row whose edit began. The edit stamp uses the same "code@time" form as del.
                cmd.CommandText = "Update " & Einsatz_aktuell & " set edit=? where ID = " & Meldungen_DGV.SelectedRows(0).Cells(4).Value.ToString
                cmd.Parameters.AddWithValue("@edit", Funkruf.Dispo_Kürzel & "@" & Date.Now)
                Dim count As Integer = cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                If count <> 0 Then
                    rufvon_CB.Text = ""
                    rufan_CB.Text = ""
                    Funkspruch.Text = ""
                    Zeit_TXT.Clear()
                    DatumTXT.Clear()
                    EinsatzmeldungändernBTN.Visible = False
                    EinsatzmeldungändernabbrechenBTN.Visible = False

                    Dim Info_Dialog As New Info_Dialog("Meldung erfolgreich geändert", Color.Green)
                    Info_Dialog.Show()
                    Funkruf.DB_Update_Senden("funkprotokoll")
                End If
            End If
        End If
        ' Reached after a cancel, a saved change, and a save whose update hit no row alike. Only
        ' validation failures skip it.
        EinsatzmeldungändernBTN.Visible = False
        EinsatzmeldungändernabbrechenBTN.Visible = False
        rufan_CB.Text = ""
        rufvon_CB.Text = ""
        Notiz_CB.Checked = False
        Funkspruch.Clear()
        Funkspruch.SelectionStart = 0
        Zeit_TXT.Clear()
        DatumTXT.Clear()
        rufvon_CB.Focus()

    End Sub

    ''' <summary>
    ''' Unlike Escape, which resets without asking, this button asks first. On Yes it clears the
    ''' inputs and selects the last grid row, which needs at least one row.
    ''' </summary>
    Private Sub abbrechenBTN_Click(sender As Object, e As EventArgs) Handles EinsatzmeldungändernabbrechenBTN.Click
        Dim result As DialogResult = MessageBox.Show("Ändern wirklich abbrechen ?", "Änderung abbrechen?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            rufvon_CB.Text = ""
            rufan_CB.Text = ""
            Funkspruch.Text = ""
            Zeit_TXT.Clear()
            DatumTXT.Clear()
            EinsatzmeldungändernBTN.Visible = False
            EinsatzmeldungändernabbrechenBTN.Visible = False
            Meldungen_DGV.Rows(Meldungen_DGV.RowCount - 1).Selected = True
        End If
    End Sub
#End Region
#Region "Meldungen Combobox"
    ''' <summary>
    ''' Clicking either label, or pressing Ctrl+M in its combo box, fills in ELFZ, which each render
    ''' also writes into both labels.
    ''' </summary>
    Private Sub rufvonLBL_Click(sender As Object, e As EventArgs) Handles rufvonLBL.Click
        rufvon_CB.Text = ELFZ
    End Sub
    Private Sub rufanLBL_Click(sender As Object, e As EventArgs) Handles rufanLBL.Click
        rufan_CB.Text = ELFZ
    End Sub

    Private Sub rufvon_keydown(sender As Object, e As KeyEventArgs) Handles rufvon_CB.KeyDown
        If e.Control = True And e.KeyCode = Keys.M Then
            rufvon_CB.Text = ELFZ
        End If
        ' Escape empties the combo box text.
        If e.KeyCode = Keys.Escape Then
            rufvon_CB.Text = Nothing
        End If
    End Sub
    Private Sub rufan_keydown(sender As Object, e As KeyEventArgs) Handles rufan_CB.KeyDown
        If e.Control = True And e.KeyCode = Keys.M Then
            rufan_CB.Text = ELFZ
        End If

        If e.KeyCode = Keys.Escape Then 'ESC-Taste
            rufan_CB.Text = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Double-click retimes a message. The Uhrzeit dialog opens with the row's time and date. Its
    ''' Datum and fv must parse exactly as "dd.MM.yyyy HH:mm:ss" in German culture, or nothing
    ''' changes.
    ''' </summary>
    Private Sub Meldungen_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Meldungen_DGV.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If Meldungen_DGV.SelectedRows.Count > 0 AndAlso Meldungen_DGV.SelectedRows(0).Cells(4).Value IsNot Nothing Then
                Dim rufvon, rufan, meldung, zeit, ID As String
                rufvon = Meldungen_DGV.SelectedRows(0).Cells(0).Value.ToString
                rufan = Meldungen_DGV.SelectedRows(0).Cells(1).Value.ToString
                meldung = Meldungen_DGV.SelectedRows(0).Cells(2).Value.ToString
                ID = Meldungen_DGV.SelectedRows(0).Cells(4).Value.ToString
                ' zeit keeps the original "date time" text, passed as the reference just like Tag
                ' in Meldung_aendern.
                zeit = Meldungen_DGV.SelectedRows(0).Cells(6).Value.ToString & " " & Meldungen_DGV.SelectedRows(0).Cells(3).Value.ToString

                Dim Uhrzeit As New Uhrzeit(Meldungen_DGV.SelectedRows(0).Cells(3).Value.ToString, Meldungen_DGV.SelectedRows(0).Cells(6).Value.ToString, True)
                Uhrzeit.ShowDialog()
                Dim dateValue As DateTime
                If Not DateTime.TryParseExact(Uhrzeit.Datum & " " & Uhrzeit.fv, "dd.MM.yyyy HH:mm:ss", New Globalization.CultureInfo("de-DE"), Globalization.DateTimeStyles.None, dateValue) Then
                    Exit Sub
                End If
                ' The same Von, An and text are written again with only the chosen time changed.
                meldungen.Meldung_Funkptrotokoll_eintragen(rufvon, rufan, meldung, dateValue.ToString("dd.MM.yyyy HH:mm:ss"), Funkruf.Dispo_Kürzel, "Meldung", Fahrzeuge.get_FZ_ENR_from_Funkruf(rufvon), True, zeit, "")
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "Update " & Einsatz_aktuell & " set edit=? where ID = " & ID
                cmd.Parameters.AddWithValue("@edit", Funkruf.Dispo_Kürzel & "@" & Date.Now)
                Dim count As Integer = cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                ' The reload goes through Funkruf.funkprotokoll_auslesen rather than
                ' DB_Update_Senden as in delete and change.
                Funkruf.funkprotokoll_auslesen()
            End If
        End If
    End Sub

#End Region
#Region "Meldung_KeyDown"

    ''' <summary>
    ''' Shared by the text, time and date inputs. Enter without Ctrl creates a message, or saves a
    ''' change while the edit button is visible, and SuppressKeyPress keeps that Enter from reaching
    ''' the control. Escape takes the cancel path, and Ctrl+Enter is left to the control.
    ''' </summary>
    Private Sub Funkspruch_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkspruch.KeyDown, Zeit_TXT.KeyDown, DatumTXT.KeyDown
        If e.KeyCode = Keys.Return And e.Control = False And EinsatzmeldungändernBTN.Visible = False Then
            e.SuppressKeyPress = True
            meldung()
        ElseIf e.KeyCode = Keys.Return And e.Control = False And EinsatzmeldungändernBTN.Visible Then
            e.SuppressKeyPress = True
            Meldung_aendern(False)
        ElseIf e.KeyCode = Keys.Escape Then
            Meldung_aendern(True)
        ElseIf e.KeyCode = Keys.Return And e.Control = True Then
            'Enter mit Strgtaste gedrückt
        End If
    End Sub
#End Region

#Region "Funkprotokoll Laden"
    ''' <summary>
    ''' Runs LoadEtbToObjectWorker on a pool thread through delegate BeginInvoke, with EndInvoke as
    ''' the callback that ends the call once it finishes. The returned IAsyncResult is what
    ''' funkprotokoll_auslesen polls.
    ''' </summary>
    Private Function LoadEtbToObject() As IAsyncResult
        Dim DelInstance As Action = AddressOf LoadEtbToObjectWorker
        Return DelInstance.BeginInvoke(AddressOf DelInstance.EndInvoke, Nothing)
    End Function
    ''' <summary>
    ''' Uses its own DbHelper.DBConnection, so the pool thread never touches the form's con and cmd.
    ''' </summary>
    Private Sub LoadEtbToObjectWorker()
        Dim db As New DbHelper.DBConnection
        ' The text returned by Funkruf.Meldungen_aussortieren for the filter checkboxes sits
        ' between the table name and ORDER BY. Order_datum is order_zeit when set and zeit
        ' otherwise, and edited is 1 exactly when order_zeit is set. Sorting on that expression,
        ' then on zeit, puts retimed messages at their new position.
        Dim reader = db.ExecQuery("SELECT Von, An, Meldung, Zeit, ID, Disponent, edit, del, Verweis, created,IIf(IsNull([order_zeit]),[zeit],[order_zeit]) as Order_datum ,IIf(IsNull([order_zeit]),0,1) as edited FROM " & Einsatz_aktuell & " " & Funkruf.Meldungen_aussortieren(Stärke_CB.Checked, Status_CB.Checked, Standort_CB.Checked, ASÜ_CB.Checked, Einsatz_CB.Checked, Hunde_CB.Checked, Taucher_CB.Checked, Info_CB.Checked, Alarmierung_CB.Checked) & " ORDER BY IIf(IsNull([order_zeit]),[zeit],[order_zeit]),zeit;")
        ' Cleared and refilled on every run, so ETB always reflects one complete query.
        ETB.Clear()
        While reader.Read
            ETB.Add(New EtbEntry(
                                    reader("Von").ToString,
                                    reader("An").ToString,
                                    reader("Meldung").ToString,
                                    CType(reader("Zeit"), Date).ToString("HH:mm:ss"),
                                    reader("ID").ToString,
                                    reader("Disponent").ToString,
                                    CType(reader("Zeit"), Date).ToString("dd.MM.yyyy"),
                                    reader("edit").ToString,
                                    reader("del").ToString,
                                    reader("created").ToString,
                                    CType(reader("order_datum"), Date),
                                    CType(reader("edited"), Boolean),
                                    reader("Verweis").ToString
                                    ))
        End While
        reader.Close()
        db.FreeDB()
    End Sub
    ''' <summary>
    ''' Elapsed fires on a pool thread. Invoke runs funkprotokoll_auslesen on the UI thread, where
    ''' con and cmd live, and waits until it returns.
    ''' </summary>
    Private Sub ReadEtb(ByVal source As Object, ByVal e As ElapsedEventArgs)
        Me.Invoke(New Action(AddressOf funkprotokoll_auslesen))
    End Sub
    ''' <summary>
    ''' This and the helpers below check InvokeRequired and call themselves again through Invoke, so
    ''' they can be used from any thread.
    ''' </summary>
    Private Sub EtbAddRows(entry As EtbEntry)
        If Me.InvokeRequired Then
            Dim d As New Action(Of EtbEntry)(AddressOf EtbAddRows)
            Me.Invoke(d, New Object() {entry})
        Else
            ' Column order is 0 Von, 1 An, 2 Meldung, 3 Zeit, 4 ID, 5 Disponent, 6 Datum, 7 edit,
            ' 8 del, 9 created, 10 order_datum, 11 edited, 12 Verweis. Every cell index used on
            ' this form relies on it.
            Meldungen_DGV.Rows.Add(entry.Von, entry.An, entry.Meldung, entry.Zeit, entry.ID, entry.Disponent, entry.Datum, entry.edit, entry.del, entry.created, entry.order_datum, entry.edited, entry.Verweis)
        End If
    End Sub

    ''' <summary>
    ''' The Action(Of String, String, String, String) binds to the String overload, so an off-thread
    ''' call passes the index as text and CInt converts it back there. Only the first three cells
    ''' receive values.
    ''' </summary>
    Private Sub DGV_InsertRow(index As Integer, p1 As String, p2 As String, p3 As String)
        If Me.InvokeRequired Then
            Dim d As New Action(Of String, String, String, String)(AddressOf DGV_InsertRow)
            Me.Invoke(d, New String() {index.ToString, p1, p2, p3})
        Else
            Meldungen_DGV.Rows.Insert(index, New Object() {p1, p2, p3})
        End If
    End Sub

    Private Sub DGV_InsertRow(index As String, p1 As String, p2 As String, p3 As String)
        If Me.InvokeRequired Then
            Dim d As New Action(Of String, String, String, String)(AddressOf DGV_InsertRow)
            Me.Invoke(d, New String() {index.ToString, p1, p2, p3})
        Else
            Meldungen_DGV.Rows.Insert(CInt(index), New Object() {p1, p2, p3})
        End If
    End Sub
    Private Sub DGV_Clear()
        If Me.InvokeRequired Then
            Dim d As New Action(AddressOf DGV_Clear)
            Me.Invoke(d)
        Else
            Meldungen_DGV.Rows.Clear()
        End If
    End Sub
    Private Sub DGV_SetRowIndex(i As Integer, dgv As DataGridView)
        If Me.InvokeRequired Then
            Dim d As New Action(Of Integer, DataGridView)(AddressOf DGV_SetRowIndex)
            Me.Invoke(d, New Object() {i, dgv})
        Else
            ' Indexes below 1 are ignored, so a grid with zero or one row is not scrolled.
            If Not i >= 1 Then Exit Sub
            dgv.FirstDisplayedScrollingRowIndex = i
        End If
    End Sub
    Private Sub setLblVon(p1 As String)
        If Me.InvokeRequired Then
            Dim d As New Action(Of String)(AddressOf setLblVon)
            Me.Invoke(d, New Object() {p1})
        Else
            rufvonLBL.Text = p1
        End If
    End Sub
    Private Sub setLblAn(p1 As String)
        If Me.InvokeRequired Then
            Dim d As New Action(Of String)(AddressOf setLblAn)
            Me.Invoke(d, New Object() {p1})
        Else
            rufanLBL.Text = p1
        End If
    End Sub
    Private Sub DGI_ChangeFont(font As Font, dgi As DataGridViewRow)
        If Me.InvokeRequired Then
            Dim d As New Action(Of Font, DataGridViewRow)(AddressOf DGI_ChangeFont)
            Me.Invoke(d, New Object() {font, dgi})
        Else
            ' Assigning replaces the row's earlier font, so the last call for a row wins.
            dgi.DefaultCellStyle.Font = font
        End If
    End Sub
    Private Sub DGI_ChangeCellColor(clr As Color, dgi As DataGridViewRow)
        If Me.InvokeRequired Then
            Dim d As New Action(Of Color, DataGridViewRow)(AddressOf DGI_ChangeCellColor)
            Me.Invoke(d, New Object() {clr, dgi})
        Else
            dgi.DefaultCellStyle.ForeColor = clr
        End If
    End Sub

    ''' <summary>
    ''' Each call lands in one of three cases: start a load, wait for the running load, or render
    ''' the finished one.
    ''' </summary>
    Public Sub funkprotokoll_auslesen()
        ' AndAlso binds tighter than OrElse. A new load starts when none was ever started, or when
        ' the last one finished and was rendered. A call while a finished load is still queued
        ' goes straight to rendering.
        If LoadToEtbHandle Is Nothing OrElse LoadToEtbHandle.IsCompleted AndAlso Not EtbLoadQueed Then
            LoadToEtbHandle = LoadEtbToObject()
            EtbLoadQueed = True

            ' One-shot timer. After a second, ReadEtb calls this method again, marshalled to
            ' the UI thread so con and cmd are only used there.
            EtbLoadTimer = New System.Timers.Timer(1000)
            AddHandler EtbLoadTimer.Elapsed, AddressOf ReadEtb
            EtbLoadTimer.Enabled = True
            EtbLoadTimer.AutoReset = False
        Else
            ' The worker is still running, so another one-shot timer checks again in one second.
            If Not LoadToEtbHandle.IsCompleted Then
                EtbLoadTimer = New System.Timers.Timer(1000)
                AddHandler EtbLoadTimer.Elapsed, AddressOf ReadEtb
                EtbLoadTimer.Enabled = True
                EtbLoadTimer.AutoReset = False
            Else
                ' Rendering rebuilds the grid entirely from ETB.
                DGV_Clear()

                For Each entry In ETB
                    EtbAddRows(entry)
                Next

                ' Closing first keeps Open from throwing if the shared connection was left open.
                con.Close()
                con.Open()
                ' Einsatz_aktuell is used as the Checklist ID. If several rows match, the last
                ' one's values win. If none match, farbig stays False and ELFZ keeps its earlier
                ' value.
                cmd.CommandText = "select * from Checklist where ID = " & Einsatz_aktuell
                reader = cmd.ExecuteReader
                Dim farbig As Boolean

                Do While reader.Read
                    farbig = CType(reader("farbig"), Boolean)
                    ELFZ = reader("ELFZ").ToString
                Loop
                reader.Close()
                con.Close()

                Dim Datum As String = ""
                Dim tage As String = ""

                ' Mono's row collection refuses to go on after the day rows were inserted: the rows are walked as a list.
                For Each row As DataGridViewRow In Meldungen_DGV.Rows.Cast(Of DataGridViewRow).ToList()

                    ' Background rules apply in order, each later match overriding: Von equal to
                    ' ELFZ gives Bisque, An equal to ELFZ gives LightBlue, and An equal to the
                    ' dispatcher code, "Alle" or "alle" gives LightCyan. For example, a row from
                    ' ELFZ to "Alle" ends LightCyan.
                    If farbig And Not ELFZ = Nothing Then
                        If row.Cells(0).Value.ToString = ELFZ Then
                            row.DefaultCellStyle.BackColor = Color.Bisque
                        End If
                        If row.Cells(1).Value.ToString = ELFZ Then
                            row.DefaultCellStyle.BackColor = Color.LightBlue
                        End If
                        If row.Cells(1).Value.ToString = Funkruf.Dispo_Kürzel Or row.Cells(1).Value.ToString = "Alle".ToString Or row.Cells(1).Value.ToString = "alle" Then
                            row.DefaultCellStyle.BackColor = Color.LightCyan
                        End If

                    End If

                    ' The first dated row only sets Datum. On a later change, three rows go in
                    ' above the current one. For a row at index 5, the first insert at 5 moves it
                    ' to 6, the second at 6 moves it to 7, and the third at 7 moves it to 8. That
                    ' leaves blank, text and blank at 5, 6 and 7, which are Index - 3 to Index -
                    ' 1.
                    If row.Cells(10).Value IsNot Nothing Then
                        tage = CType(row.Cells(10).Value.ToString, Date).ToString("dd.MM.yyyy")
                        If tage <> Datum Then
                            If Datum = "" Then
                                Datum = tage
                            Else
                                DGV_InsertRow(row.Index, "", "", "")
                                ' Weekday names come from the "dddd" format of the current
                                ' culture.
                                DGV_InsertRow(row.Index, "", "", "Tageswechsel " & Datum & " (" & CType(Datum, Date).ToString("dddd") & ")" & " -> " & tage & " (" & CType(tage, Date).ToString("dddd") & ")")
                                DGV_InsertRow(row.Index, "", "", "")
                                Meldungen_DGV.Rows(row.Index - 3).DefaultCellStyle.BackColor = Color.LightGray
                                Meldungen_DGV.Rows(row.Index - 2).DefaultCellStyle.BackColor = Color.LightGray
                                Meldungen_DGV.Rows(row.Index - 1).DefaultCellStyle.BackColor = Color.LightGray
                                Datum = tage

                            End If
                        End If
                    End If

                    ' Text styling applies in order. Retimed rows turn green. A set edit stamp
                    ' turns the text red and italic, overriding the green. A set del stamp gives a
                    ' struck-out font that replaces the italic one.
                    If row.Cells(11).Value IsNot Nothing Then
                        If CType(row.Cells(11).Value, Boolean) Then
                            DGI_ChangeCellColor(Color.Green, row)
                        End If
                    End If

                    'Meldung editiert
                    If row.Cells(7).Value IsNot Nothing Then
                        If row.Cells(7).Value.ToString <> "" Then
                            DGI_ChangeCellColor(Color.Red, row)
                            DGI_ChangeFont(New Font(Meldungen_DGV.DefaultCellStyle.Font.FontFamily, Meldungen_DGV.DefaultCellStyle.Font.Size, FontStyle.Italic), row)
                        End If
                    End If

                    'Meldung löschen
                    If row.Cells(8).Value IsNot Nothing Then
                        If row.Cells(8).Value.ToString <> "" Then
                            DGI_ChangeFont(New Font(Meldungen_DGV.DefaultCellStyle.Font.FontFamily, Meldungen_DGV.DefaultCellStyle.Font.Size, FontStyle.Strikeout), row)
                        End If
                    End If
                Next

                ' Both labels show the ELFZ just read.
                setLblAn(ELFZ)
                setLblVon(ELFZ)
                ' Scrolls to the last row, and any error there is ignored.
                Try
                    DGV_SetRowIndex(Meldungen_DGV.RowCount - 1, Meldungen_DGV)
                Catch
                End Try
                ' Cleared only after the render, so the next call may start a fresh load.
                EtbLoadQueed = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the last row in view on resize once the grid has at least three rows.
    ''' </summary>
    Private Sub Meldungen_DGV_Resize(sender As Object, e As EventArgs) Handles Meldungen_DGV.Resize
        If Meldungen_DGV.RowCount - 1 > 1 Then
            Meldungen_DGV.FirstDisplayedScrollingRowIndex = Meldungen_DGV.RowCount - 1
        End If
    End Sub


#End Region

#Region "Meldung"
    ''' <summary>
    ''' Validates like Meldung_aendern, except that equal Von and An are refused only when Von is
    ''' not empty. On success it writes a new message with an empty reference, resets the inputs,
    ''' focuses Von and calls DB_Update_Senden. On failure the inputs keep their values.
    ''' </summary>
    Sub meldung()
        If rufvon_CB.Text <> Nothing And rufvon_CB.Text = rufan_CB.Text And Notiz_CB.Checked = False Then
            Dim Info_Dialog As New Info_Dialog("""Von"" und ""An"" identisch", Color.Red)
            Info_Dialog.Show()

        ElseIf (rufvon_CB.Text = "" And Notiz_CB.Checked = False) Or rufvon_CB.Text = "Von" Then
            Dim Info_Dialog As New Info_Dialog("""Von"" eintragen", Color.Red)
            Info_Dialog.Show()

        ElseIf (rufan_CB.Text = "" And Notiz_CB.Checked = False) Or rufan_CB.Text = "An" Then
            Dim Info_Dialog As New Info_Dialog("""An"" eintragen", Color.Red)
            Info_Dialog.Show()

        ElseIf Funkspruch.Text = "" Or Funkspruch.Text = "Meldung" Then
            Dim Info_Dialog As New Info_Dialog("Meldung eintragen", Color.Red)
            Info_Dialog.Show()

        Else

            Dim Zeittmp As Date = Date.Now.ToString("HH:mm:ss")
            If Zeit_TXT.MaskFull Then
                Zeittmp = Zeit_TXT.Text
            ElseIf Zeit_TXT.MaskCompleted And Not Zeit_TXT.MaskFull Then
                Zeittmp = Zeit_TXT.Text & "00"
            End If

            Dim Datumtmp As Date = Date.Now.ToString("dd.MM.yyyy")
            If DatumTXT.MaskFull Then
                Datumtmp = CType(DatumTXT.Text, Date)
            End If
            meldungen.Meldung_Funkptrotokoll_eintragen(rufvon_CB.Text, rufan_CB.Text, Funkspruch.Text, Datumtmp & " " & Zeittmp, Funkruf.Dispo_Kürzel, "Meldung", Fahrzeuge.get_FZ_ENR_from_Funkruf(rufvon_CB.Text), True, "", "")

            rufan_CB.Text = ""
            rufvon_CB.Text = ""
            Notiz_CB.Checked = False
            Funkspruch.Clear()
            Funkspruch.SelectionStart = 0
            Zeit_TXT.Text = ""
            DatumTXT.Clear()
            rufvon_CB.Focus()

            Funkruf.DB_Update_Senden("funkprotokoll")
        End If

    End Sub
#End Region

#Region "Protokoll ausblenden"
    ''' <summary>
    ''' Hiding the filter panel reloads the log with the current checkbox filters. Showing it writes
    ''' per-Typ counts into the checkbox captions.
    ''' </summary>
    Private Sub BTN_Meldungen_ausblenden_Click(sender As Object, e As EventArgs) Handles BTN_Meldungen_ausblenden.Click
        Ansicht_PNL.Visible = Not Ansicht_PNL.Visible

        If Ansicht_PNL.Visible = False Then
            funkprotokoll_auslesen()
        Else

            con.Close()
            con.Open()
            ' Every count reuses cmd with new CommandText on the one open connection, and CStr
            ' turns the scalar into caption text.
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Standort'"
            Standort_CB.Text = "Standort ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Stärke'"
            Stärke_CB.Text = "Stärke ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Status'"
            Status_CB.Text = "Status ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Atemschutzüberwachung'"
            ASÜ_CB.Text = "Atemschutzü. ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Einsatzmeldung'"
            Einsatz_CB.Text = "Einsatz ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Hunde'"
            Hunde_CB.Text = "Hunde ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Taucher'"
            Taucher_CB.Text = "Taucher ( " & CStr(cmd.ExecuteScalar) & " )"
            cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & " WHERE Typ = 'Info'"
            Info_CB.Text = "Sonstiges ( " & CStr(cmd.ExecuteScalar) & " )"
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' The vehicle lists reload whenever the status filter is toggled.
    ''' </summary>
    Private Sub CBX_Status_ungleich_2_6_CheckedChanged(sender As Object, e As EventArgs) Handles CBX_Status_ungleich_2_6.CheckedChanged
        Fahrzeuge_laden()
    End Sub

    ''' <summary>
    ''' Each marker word found in cell 12 opens its view through Verweis_ausführen with a lowercase
    ''' key, a title, a Funkruf menu item, the text with the marker removed, and the full text. The
    ''' checks are independent, so a text holding two markers triggers both. A selected row is
    ''' required.
    ''' </summary>
    Private Sub VerweisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerweisToolStripMenuItem.Click
        If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString <> "" Then
            If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Contains("Atemschutzüberwachung") Then
                Verweis_ausführen("atemschutzüberwachung", "Atemschutzüberwachung", Funkruf.ASÜ_TSMI, Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Replace("Atemschutzüberwachung", ""), Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString)
            End If
            If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Contains("Hundeübersicht") Then
                Verweis_ausführen("hunde", "Hunde", Funkruf.Hunde_TSMI, Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Replace("Hundeübersicht", ""), Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString)
            End If
            ' The match tests for Taucher, while the text removed is Taucherübersicht.
            If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Contains("Taucher") Then
                Verweis_ausführen("taucher", "Taucher", Funkruf.TaucherToolStripMenuItem, Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Replace("Taucherübersicht", ""), Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString)
            End If
            If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Contains("Einsatzbearbeitung") Then
                Verweis_ausführen("einsatzübersicht", "Einsatzübersicht", Funkruf.Einsatzübersicht_TSMI, Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Replace("Einsatzbearbeitung", ""), Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString)
            End If
            If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Contains("Lagemeldung") Then
                Verweis_ausführen("lagemeldung", "Lagemeldung", Funkruf.LagemeldungendungToolStripMenuItem, Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString.Replace("Lagemeldung", ""), Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the Verweis item only when the selected row's cell 12 is not empty, which needs a
    ''' selected row.
    ''' </summary>
    Private Sub Einsatzmeldungenstrip_Opening(sender As Object, e As CancelEventArgs) Handles Einsatzmeldungenstrip.Opening
        If Meldungen_DGV.SelectedRows(0).Cells(12).Value.ToString <> "" Then
            VerweisToolStripMenuItem.Visible = True
        Else
            VerweisToolStripMenuItem.Visible = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Holds one message as read by the worker, with text fields already formatted for display.
    ''' order_datum and edited keep their types for the day separators and colouring.
    ''' </summary>
    Public Class EtbEntry
        Property Von As String
        Property An As String
        Property Meldung As String
        Property Zeit As String
        Property ID As String
        Property Disponent As String
        Property Datum As String
        Property edit As String
        Property del As String
        Property created As String
        Property order_datum As Date
        Property edited As Boolean
        Property Verweis As String
        Public Sub New(Von As String, An As String, Meldung As String, Zeit As String, ID As String, Disponent As String, Datum As String, edit As String, del As String, created As String, order_datum As Date, edited As Boolean, Verweis As String)
            Me.Von = Von
            Me.An = An
            Me.Meldung = Meldung
            Me.Zeit = Zeit
            Me.ID = ID
            Me.Disponent = Disponent
            Me.Datum = Datum
            Me.edit = edit
            Me.del = del
            Me.created = created
            Me.order_datum = order_datum
            Me.edited = edited
            Me.Verweis = Verweis
        End Sub
    End Class
End Class
