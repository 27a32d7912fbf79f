' Keeps the KennworteFunk table in an Access-style OleDb database, listing each entry's name,
' Kürzel, 4Meter and 2Meter values and channels in the OrgaListe view. Selecting a row reloads
' that record into the text boxes. The Neu, Ändern and Löschen menu items set modus and show one
' shared panel, and its variabel button then runs the insert, update or delete that modus selects
' before reloading the list. Every query shares the single con/cmd pair, so db_connection must
' have copied Funkruf.con_text before any read. Load subscribes to two Funkruf events, and
' FormClosed removes them again.
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class Kennworte
    ''' <summary>
    ''' Holds one of "read", "New", "change" or "del": the menu clicks set it, variabel_Click
    ''' branches on it, and variabel_Click resets it to "read" once an action completes without an
    ''' early exit.
    ''' </summary>
    Private modus As String = "read"
    ''' <summary>
    ''' The connection and command are reused by every method, and each query closes con before
    ''' opening it, so a connection left open by an earlier aborted call does not make Open fail.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Private Sub Kennworte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Login changes and database path changes raised by Funkruf reach this open form through
        ' these handlers; FormClosed removes them so a closed instance is no longer called.
        AddHandler Funkruf.angemeldet_event, AddressOf anmelden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' db_connection has to run before lesen, or cmd would have no connection or connection
        ' string to execute with.
        db_connection()
        anmelden()
        lesen()
        Dim counter As Integer = 0
        For Each itm As ListViewItem In OrgaListe.Items
            If counter Mod 2 = 1 Then
                itm.SubItems(0).BackColor = Color.Orange
            Else
                itm.SubItems(0).BackColor = Color.Green
            End If
            counter += 1
        Next
        OrgaListe.Sort()
    End Sub
    Private Sub Kennworte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.angemeldet_event, AddressOf anmelden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Runs on load and on every update_DB_Pfad event. OleDbConnection only accepts a new
    ''' ConnectionString while closed, and every query here closes con when it finishes.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' Shows the menu strip only to logged-in users and enables mass deletion only for
    ''' Konfigurator, giving a tooltip reason otherwise.
    ''' </summary>
    Private Sub anmelden()
        If Funkruf.angemeldet = True Then
            OrgaMenüStrip.Visible = True
        Else
            OrgaMenüStrip.Visible = False
        End If
        If Funkruf.Konfigurator = True Then
            ALLEEinträgeLöschenToolStripMenuItem.Enabled = True
            ALLEEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            ALLEEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            ALLEEinträgeLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reloads the whole table into the list with six columns in a fixed order. The duplicate check
    ''' in variabel_Click depends on that order, because it reads SubItems(1) as the Kürzel.
    ''' </summary>
    Public Sub lesen()
        con.Close()
        Try
            con.Close()
            con.Open()
            cmd.CommandText = "select * from KennworteFunk"
            cmd.Parameters.Clear()
            reader = cmd.ExecuteReader
            ' The list is cleared only after the reader opened, so if opening or querying fails,
            ' the previous rows stay visible. Any error is swallowed, and colouring still runs.
            OrgaListe.Items.Clear()
            Do While reader.Read
                Dim elements As New ListViewItem(reader.Item("Name").ToString)
                elements.SubItems.Add(reader.Item("Kürzel").ToString)
                elements.SubItems.Add(reader.Item("4Meter").ToString)
                elements.SubItems.Add(reader.Item("Kanal4Meter").ToString)
                elements.SubItems.Add(reader.Item("2Meter").ToString)
                elements.SubItems.Add(reader.Item("Kanal2Meter").ToString)
                OrgaListe.Items.Add(elements)
            Loop
            reader.Close()
            con.Close()
        Catch

        End Try
        ' Colours only the first cell by read order: three rows at indices 0, 1 and 2 become
        ' green, orange, green. Sort runs afterwards, so the colours are assigned before any
        ' reordering.
        Dim counter As Integer = 0
        For Each itm As ListViewItem In OrgaListe.Items
            If counter Mod 2 = 1 Then
                itm.SubItems(0).BackColor = Color.Orange
            Else
                itm.SubItems(0).BackColor = Color.Green
            End If
            counter += 1
        Next
        OrgaListe.Sort()
    End Sub

    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        variabel.Text = "Hinzufügen"
        KennwortPanel.Visible = True
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        modus = "change"
        variabel.Text = "Ändern"
        KennwortPanel.Visible = True

    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        modus = "del"
        variabel.Text = "Löschen"
        KennwortPanel.Visible = True
    End Sub
    ''' <summary>
    ''' Fetches the selected record from the database by its Name instead of from the list cells. If
    ''' several rows share a name, the loop leaves the last row's values in the boxes.
    ''' </summary>
    Private Sub OrgaListe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OrgaListe.SelectedIndexChanged
        If OrgaListe.SelectedItems.Count > 0 Then
            Try
                ' OleDb binds "?" markers by position and ignores the names given to AddWithValue,
                ' so the order in which parameters are added is what counts, here and in every
                ' query below.
                cmd.CommandText = "select * from KennworteFunk where Name = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", OrgaListe.SelectedItems(0).Text)
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read
                    Nametxt.Text = reader.Item("Name").ToString
                    Kürzeltxt.Text = reader.Item("Kürzel").ToString
                    vierMtxt.Text = reader.Item("4Meter").ToString
                    Kanalviertxt.Text = reader.Item("Kanal4Meter").ToString
                    zweiMtxt.Text = reader.Item("2Meter").ToString
                    Kanalzweitxt.Text = reader.Item("Kanal2Meter").ToString

                Loop
                reader.Close()
                con.Close()
            Catch ex As Exception
                con.Close()
                If Funkruf.debug = True Then
                    MsgBox(ex.Message)
                End If
                'Netzwerkfehler
            End Try
        End If
        anmelden()
    End Sub

    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        KennwortPanel.Visible = False
    End Sub

    ''' <summary>
    ''' One button serves all three modes. Validation failures exit early, leaving the panel open
    ''' and modus unchanged.
    ''' </summary>
    Private Sub variabel_Click(sender As Object, e As EventArgs) Handles variabel.Click
        Dim ergebnis As Integer
        If modus = "New" Then
            ' Compares against the rows lesen loaded using exact, case-sensitive text: the name
            ' first, then the Kürzel.
            For Durchgang = 0 To OrgaListe.Items.Count - 1
                If OrgaListe.Items.Item(Durchgang).Text = Nametxt.Text Then
                    Dim info As New Info_Dialog("Organisation bereits Vorhanden", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            Next
            For Durchgang = 0 To OrgaListe.Items.Count - 1
                If OrgaListe.Items.Item(Durchgang).SubItems(1).Text = Kürzeltxt.Text Then
                    Dim info As New Info_Dialog("Kürzel bereits Vorhanden", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            Next
        End If
        If modus = "New" Then

                ' Only Name and Kürzel are required; the frequency and channel fields may be
                ' empty.
                If Nametxt.Text = "" Or Kürzeltxt.Text = "" Then
                    Dim info As New Info_Dialog("Eingaben überprüfen", Color.Red)
                info.Show()
                Exit Sub
                End If
                con.Close()
                con.Open()
                cmd.CommandText = "insert into KennworteFunk (Name, Kürzel, 4Meter, Kanal4Meter, 2Meter, Kanal2Meter) values (?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", Nametxt.Text)
                cmd.Parameters.AddWithValue("@Kuerzel", Kürzeltxt.Text)
                cmd.Parameters.AddWithValue("@4Meter", vierMtxt.Text)
                ' Channel values are trimmed on insert, while the update branch stores them
                ' exactly as typed.
                cmd.Parameters.AddWithValue("@Kanal4Meter", Trim(Kanalviertxt.Text))
                cmd.Parameters.AddWithValue("@2Meter", zweiMtxt.Text)
                cmd.Parameters.AddWithValue("@Kanal2Meter", Trim(Kanalzweitxt.Text))
                ergebnis = cmd.ExecuteNonQuery
                If ergebnis > 0 Then
                Dim info As New Info_Dialog("Datensatz erfolgreich eingefügt", Color.Green)
                info.Show()
                End If
            Log.Adminlog(Me.Name.ToString, "BOS Kennwort " & Nametxt.Text & " hinzugefügt")
            End If

            If modus = "change" Then

                If Nametxt.Text = "" Or Kürzeltxt.Text = "" Or OrgaListe.SelectedItems.Count = 0 Then
                Dim info As New Info_Dialog("Datensatz auswählen", Color.Red)
                info.Show()
                Exit Sub
                End If
                con.Close()
                con.Open()
                ' The WHERE clause matches the previously selected name, which lets a record be
                ' renamed. Selecting "A" and typing "B" turns row A into B.
                cmd.CommandText = "update  KennworteFunk set Name = ?, Kürzel = ?, 4Meter = ?, Kanal4Meter = ?, 2Meter = ?, Kanal2Meter = ? where Name = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", Nametxt.Text)
                cmd.Parameters.AddWithValue("@Kuerzel", Kürzeltxt.Text)
                cmd.Parameters.AddWithValue("@4Meter", vierMtxt.Text)
                cmd.Parameters.AddWithValue("@Kanal4Meter", Kanalviertxt.Text)
                cmd.Parameters.AddWithValue("@2Meter", zweiMtxt.Text)
                cmd.Parameters.AddWithValue("@Kanal2Meter", Kanalzweitxt.Text)
                ' The old name must be added last because it fills the seventh marker, the one in
                ' the WHERE clause.
                cmd.Parameters.AddWithValue("@AlterName", OrgaListe.SelectedItems(0).Text)
                ergebnis = cmd.ExecuteNonQuery
                If ergebnis > 0 Then
                Dim info As New Info_Dialog("Datensatz geändert", Color.Red)
                info.Show()
                End If
            ' SelectedItems(0) still shows the old name here, because lesen has not yet rebuilt
            ' the list.
            Log.Adminlog(Me.Name.ToString, "BOS Kennwort " & OrgaListe.SelectedItems(0).Text & " in " & Nametxt.Text & " geändert")
        End If

            If modus = "del" Then
                If Nametxt.Text = "" Or Kürzeltxt.Text = "" Or OrgaListe.SelectedItems.Count = 0 Then
                Dim info As New Info_Dialog("Datensatz auswählen", Color.Red)
                info.Show()
                Exit Sub
                End If
                ' Style 4 gives Yes/No buttons, and answering No leaves everything unchanged.
                If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", 4) = vbNo Then Exit Sub
                con.Close()
                con.Open()
                cmd.CommandText = "delete from KennworteFunk where Name = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", OrgaListe.SelectedItems(0).Text)
                ergebnis = cmd.ExecuteNonQuery
                If ergebnis > 0 Then
                Dim info As New Info_Dialog("Datensatz gelöscht", Color.Green)
                info.Show()
                End If
                con.Close()
            ' Logged before lesen clears the list, so the selected item still exists to supply the
            ' name.
            Log.Adminlog(Me.Name.ToString, "BOS Kennwort " & OrgaListe.SelectedItems(0).Text & " gelöscht")
            End If
        ' Reached only when no validation exit happened: the list is refreshed, then the mode is
        ' reset and the panel hidden.
        lesen()
        modus = "read"
            KennwortPanel.Visible = False
        End Sub

    ''' <summary>
    ''' Filters keystrokes in both channel boxes: digits, the upper-case letters G, U, W, O, the
    ''' slash, Backspace and Space pass; every other key is suppressed by setting Handled. Contains
    ''' is case-sensitive, so lower-case letters are rejected.
    ''' </summary>
    Private Sub Kanaltxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Kanalzweitxt.KeyPress, Kanalviertxt.KeyPress
        If Not "1234567890GUWO/".Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) And Not e.KeyChar = ChrW(Keys.Space) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ALLEEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALLEEinträgeLöschenToolStripMenuItem.Click
        ' The confirmation defaults to No through Button2, so pressing Enter does not start the
        ' deletion.
        If MessageBox.Show("Wollen Sie ALLE Einträge der BOS Kennwörter wirklich löschen?", "BOS Kennwörter löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = vbYes Then
            Dim konfig_clear As Anmelden
            ' A second confirmation through the Anmelden dialog for "Konfigurator"; only the
            ' string result "False" cancels the deletion.
            konfig_clear = New Anmelden("Konfigurator", 0)
            konfig_clear.ShowDialog()
            If konfig_clear.Result = "False" Then
                Dim info As New Info_Dialog("Löschen aller BOS Kennwörter ist nicht möglich", Color.Red)
                info.Show()
                Exit Sub
            End If
            Try
                Dim ergebnis As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from KennworteFunk"
                cmd.Parameters.Clear()
                ergebnis = cmd.ExecuteNonQuery
                ' The message, the log entry and the reload happen only when at least one row was
                ' removed; an already empty table produces no feedback.
                If ergebnis > 0 Then
                    Dim info As New Info_Dialog("Es wurden " & ergebnis & " BOS Kennwörter gelöscht", Color.Red)
                    info.Show()
                    Log.Adminlog(Me.Name.ToString, "Alle BOS Kennwörter gelöscht")
                    lesen()
                End If
                con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' Whatever the answer above, an existing Konfiguration form is asked to recompute its
        ' statistics.
        If Konfiguration.Created = True Then
            Konfiguration.statistik_auslesen()
            modus = "read"
        End If
    End Sub
End Class
