' Keeps the Marker table of an Access database, reached through OleDb, in step with the dgvMarker
' grid. The connection string comes from Funkruf.con_text and is set again whenever Funkruf raises
' update_DB_Pfad. One connection and one command are shared by all handlers. Each database action
' closes, opens, runs and closes again, and then DatenFuellen reloads the grid. Editing takes two
' steps: bearbeiten copies the selected row into the fields and locks the grid, and Speichern
' writes them back under that row's ID.
Imports System.Data.OleDb

Public Class textmarker
    'Verbindung zur MDB-Datei erstellen
    Dim con As New OleDbConnection
    'Anweisung, diese Anweisung wird später ausgeführt
    Dim cmd As New OleDbCommand
    'Eine Klasse um SQL-Anweisungen durchzuführen und die Ergebnisse durchzugehen
    Dim reader As OleDbDataReader


    ''' <summary>
    ''' Runs at load and on every update_DB_Pfad from Funkruf, so a changed database path applies to
    ''' the next query without reopening the form.
    ''' </summary>
    Private Sub db_connection()
        'Datenbankverbindung herstellen - Füllen der Verbindungszeichenfolge - Berechtigung JET4.OLEDB 
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub Textmarker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This subscription is removed again in FormClosed.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' Mono's TextBox brings its own ContextMenu (Undo, Cut, Paste …), and Mono shows that one
        ' before a ContextMenuStrip: without it a right click offers "Auf Koordinate warten".
        txtlat.ContextMenu = Nothing
        txtlng.ContextMenu = Nothing

        db_connection()
        ' Replaces the command from the field declaration with one bound to con, and all later
        ' handlers use this instance.
        cmd = con.CreateCommand
        DatenFuellen()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, one row per Marker record in ID order. Its cells are ID,
    ''' Name, Beschreibung, lat, lng and Bild, the indexes 0 to 5 that the other handlers read. It
    ''' opens con itself, so con must be closed when it is called.
    ''' </summary>
    Public Sub DatenFuellen()
        'Datenbankverbindung: Befehle

        con.Open()
        cmd.CommandText = "select * from Marker order by ID"
        'Die Abfrage reader als Response speichern und durchloopen
        reader = cmd.ExecuteReader()

        dgvMarker.Rows.Clear()
        While reader.Read()
            dgvMarker.Rows.Add(reader("ID").ToString, reader("Name").ToString, reader("Beschreibung").ToString, reader("lat").ToString, reader("lng").ToString, reader("Bild").ToString)
        End While
        reader.Close()
        con.Close()
        ' No row stays selected, so edit and delete remain off until a row is clicked again.
        dgvMarker.ClearSelection()
    End Sub
    Private Sub Felder_leeren_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Felder_leeren_BTN.Click
        Dim result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            leeren()
            MsgBox("Alle Felder wurden geleert")
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to entry mode: it shows Neu instead of Speichern, disables the row buttons
    ''' and unlocks the grid after an edit.
    ''' </summary>
    Private Sub leeren()
        txtBeschreibung.Text = ""
        txtlat.Text = ""
        txtlng.Text = ""
        Name_TXT.Text = ""
        Neu_BTN.Visible = True
        Speichern_BTN.Visible = False
        bearbeiten_BTN.Enabled = False
        Löschen_BTN.Enabled = False
        dgvMarker.Enabled = True
        dgvMarker.ClearSelection()

    End Sub

    Private Sub Löschen_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Löschen_BTN.Click
        Dim result As DialogResult = MessageBox.Show("Wollen Sie den ausgewählten Marker " & dgvMarker.SelectedRows(0).Cells(1).Value.ToString & "  wirklich löschen?", "Löschen", MessageBoxButtons.YesNo)
        If result = DialogResult.No Then
            Exit Sub
        End If

        ' Closing first keeps Open from failing on a connection left open; Close on a closed
        ' connection does nothing.
        con.Close()
        'Datenbankverbindung öffnen
        con.Open()
        ' OleDb binds ? placeholders by position, not by parameter name, so the parameters must be
        ' added in the order of the SQL.
        cmd.CommandText = "delete from Marker where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("ID", CInt(dgvMarker.SelectedRows(0).Cells(0).Value))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        'Datenbankverbindung schließen
        con.Close()

        ' The log runs before DatenFuellen because the reload clears the grid, and the selected
        ' row's Name and Beschreibung cells are read here.
        Adminlog(Me.Name.ToString, "Textmarker " & dgvMarker.SelectedRows(0).Cells(1).Value.ToString & " " & dgvMarker.SelectedRows(0).Cells(2).Value.ToString & " gelöscht")

        Löschen_BTN.Enabled = False
        bearbeiten_BTN.Enabled = False
        DatenFuellen()

    End Sub

    Private Sub Neu_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Neu_BTN.Click

        ' Name, lat and lng are required; Beschreibung may be empty.
        If Name_TXT.Text = "" Or txtlat.Text = "" Or txtlng.Text = "" Then
            MessageBox.Show("Eingaben überprüfen")
            Exit Sub
        End If

        ' Bild is inserted as an empty string, and the update in Speichern does not touch it.
        Dim pfad As String = ""

        con.Close()
        'Datenbankverbindung öffnen
        con.Open()
        cmd.CommandText = "Insert into Marker(lat, lng, Name, Beschreibung, Bild) values (?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("lat", txtlat.Text)
        cmd.Parameters.AddWithValue("lng", txtlng.Text)
        cmd.Parameters.AddWithValue("Name", Name_TXT.Text)
        cmd.Parameters.AddWithValue("Beschreibung", txtBeschreibung.Text)
        cmd.Parameters.AddWithValue("Bild", pfad.ToString)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        'Datenbankverbindung schließen
        con.Close()

        Adminlog(Me.Name.ToString, "Textmarker " & Name_TXT.Text & " " & txtBeschreibung.Text & " hinzugefügt")

        leeren()
        DatenFuellen()
    End Sub

    Private Sub AufKoordinateWartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufKoordinateWartenToolStripMenuItem.Click
        ' The handler flips the check itself, and the new state decides whether waiting for a
        ' coordinate starts or stops.
        AufKoordinateWartenToolStripMenuItem.Checked = Not AufKoordinateWartenToolStripMenuItem.Checked

        If AufKoordinateWartenToolStripMenuItem.Checked = True Then
            txtlat.BackColor = Color.Red
            txtlng.BackColor = Color.Red
            txtlat.Text = "warte auf Koordinate"
            txtlng.Text = "warte auf Koordinate"
            ' From here on, each Event_get_koordinate from Funkruf reaches get_koordinate until it
            ' takes a coordinate or the item is unchecked.
            AddHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate

        Else 'False
            txtlat.BackColor = SystemColors.Window
            txtlng.BackColor = SystemColors.Window
            txtlat.Text = ""
            txtlng.Text = ""
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate

        End If

    End Sub

    ''' <summary>
    ''' A call with an empty lat or lng is ignored, and the form keeps waiting; for example, lat ""
    ''' with lng "8.4" leaves both fields red. The first call with both values fills the fields,
    ''' restores their colour and unsubscribes, so one wait takes one coordinate. Setting Checked in
    ''' code does not raise Click, so the toggle handler does not run.
    ''' </summary>
    Sub get_koordinate(Optional ByVal lat As String = "", Optional ByVal lng As String = "")
        If lat <> "" And lng <> "" Then
            txtlat.Text = lat
            txtlng.Text = lng
            txtlat.BackColor = SystemColors.Window
            txtlng.BackColor = SystemColors.Window
            RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
            AufKoordinateWartenToolStripMenuItem.Checked = False
            Me.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies cells 1 to 4 into the fields and disables the grid, so the selection that Speichern
    ''' takes the ID from cannot change until leeren unlocks it.
    ''' </summary>
    Private Sub bearbeiten_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bearbeiten_BTN.Click

        bearbeiten_BTN.Enabled = True
        Name_TXT.Text = dgvMarker.SelectedRows(0).Cells(1).Value.ToString
        txtBeschreibung.Text = dgvMarker.SelectedRows(0).Cells(2).Value.ToString
        txtlat.Text = dgvMarker.SelectedRows(0).Cells(3).Value.ToString
        txtlng.Text = dgvMarker.SelectedRows(0).Cells(4).Value.ToString

        Neu_BTN.Visible = False
        Speichern_BTN.Visible = True
        bearbeiten_BTN.Enabled = False
        Löschen_BTN.Enabled = False
        dgvMarker.Enabled = False
    End Sub

    Private Sub Speichern_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Speichern_BTN.Click
        If Name_TXT.Text = "" Or txtlat.Text = "" Or txtlng.Text = "" Then
            MessageBox.Show("Eingaben überprüfen")
            Exit Sub
        End If

        con.Close()
        'Datenbankverbindung öffnen
        con.Open()
        ' ID fills the last placeholder, so its parameter is added last.
        cmd.CommandText = "update Marker set lat = ?,  lng = ?, Name = ?, Beschreibung = ? where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("lat", txtlat.Text)
        cmd.Parameters.AddWithValue("lng", txtlng.Text)
        cmd.Parameters.AddWithValue("Name", Name_TXT.Text)
        cmd.Parameters.AddWithValue("Beschreibung", txtBeschreibung.Text)
        cmd.Parameters.AddWithValue("ID", CInt(dgvMarker.SelectedRows(0).Cells(0).Value))
        cmd.ExecuteNonQuery()
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        'Datenbankverbindung schließen
        con.Close()
        Adminlog(Me.Name.ToString, "Textmarker " & Name_TXT.Text & " " & txtBeschreibung.Text & " geändert")

        leeren()
        DatenFuellen()
    End Sub

    Private Sub dgvMarker_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvMarker.MouseClick
        ' The row buttons are enabled only when exactly one row is selected and Funkruf.angemeldet
        ' is True; otherwise they keep their current state.
        If dgvMarker.SelectedRows.Count = 1 Then
            If Funkruf.angemeldet = True Then
                bearbeiten_BTN.Enabled = True
                Löschen_BTN.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both handlers are removed so Funkruf's events no longer call into the closed form; removing
    ''' a handler that was never added has no effect.
    ''' </summary>
    Private Sub Textmarker_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Event_get_koordinate, AddressOf get_koordinate
    End Sub

End Class
