' Shows the rows of the Funkschlüssel database table (a code and its meaning) in a list and lets
' the user add, change or delete one entry, or delete all entries. The menu items set modus and
' open the edit panel, and the single panel button variabel then runs the insert, update or delete
' branch that modus picks. Afterwards lesen reloads the list from the database. Selecting a row
' fills the two text boxes from the database. One connection and one command are shared by every
' method, and their connection string follows Funkruf whenever it raises update_DB_Pfad.
Imports System.Data.OleDb
Public Class Funkschlüssel
    ''' <summary>
    ''' Chooses which branch variabel_Click runs: "New", "change" or "del". The menu handlers set
    ''' it, and variabel_Click sets it back to "read" after a completed action.
    ''' </summary>
    Dim modus As String = "read" ' New, read, del, change
    'Datenbankvariablen
    Dim con As New OleDbConnection
    ''' <summary>
    ''' con and cmd are shared by all methods, so each use first clears cmd.Parameters and replaces
    ''' CommandText; otherwise parameters left from an earlier query would be bound again.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Kept as a field so the catch in Funkschlüssellist_SelectedIndexChanged can close a reader
    ''' left open by a failed read.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Copies the current connection string from Funkruf.con_text. It runs at load and whenever
    ''' Funkruf raises update_DB_Pfad, so later Open calls use the new path. OleDbConnection only
    ''' accepts a new ConnectionString while it is closed.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Funkschlüssel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These subscriptions are removed again in FormClosed; otherwise Funkruf would keep
        ' calling handlers of a closed form.
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        ' The connection string must be set before lesen opens the connection.
        Call db_connection()
        Call lesen()
        ' Mono's Form.OnLayout skips the docking while AutoSize is on and the size stays, so the
        ' list kept covering the menu strip shown here and the edit panel.
        AutoSize = False
        ' Applies the login state once at load; later changes arrive through angemeldet_event.
        Call angemeldet()

    End Sub
    Private Sub Funkschlüssel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Shows the menu strip once a user is logged in; nothing here hides it again. Delete-all is
    ''' enabled only for Konfigurator users, and otherwise its tooltip gives the reason.
    ''' </summary>
    Private Sub angemeldet()
        If Funkruf.angemeldet = True Then
            FunksschlüsselMenüStrip.Visible = True
        End If
        If Funkruf.Konfigurator Then
            AlleEinträgeLöschenToolStripMenuItem.Enabled = True
            AlleEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            AlleEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            AlleEinträgeLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The meaning of the button depends on modus. In "New" mode, duplicates are checked against
    ''' the items shown in the list, not the database: column 0 holds the code and subitem 1 the
    ''' meaning. For example, if "5" is already listed, entering code "5" stops with a message.
    ''' </summary>
    Private Sub variabel_Click(sender As Object, e As EventArgs) Handles variabel.Click
        FunkschlüsselPanel.Size = New Size(845, 0)
        Dim x As Integer
        Dim i As Integer

        If modus = "New" Then
            For i = 0 To Funkschlüssellist.Items.Count - 1
                If Funkschlüssellist.Items(i).Text = codetxt.Text Then
                    Dim ask = New Info_Dialog("Code bereits Vorhanden", Color.Red)
                    ask.Show()
                    Exit Sub
                End If
            Next
            For i = 0 To Funkschlüssellist.Items.Count - 1
                If Funkschlüssellist.Items(i).SubItems(1).Text = bedeutungtxt.Text Then
                    Dim ask = New Info_Dialog("Bedeutung bereits Vorhanden", Color.Red)
                    ask.Show()
                    Exit Sub
                End If
            Next

        End If
        If modus = "New" Then
            If bedeutungtxt.Text = "" Or codetxt.Text = "" Then
                Dim ask = New Info_Dialog("Eingaben überprüfen", Color.Red)
                ask.Show()
                Exit Sub
            End If
            ' Close before Open, because Open throws if con was left open, while Close on a closed
            ' connection does nothing.
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' OleDb binds "?" placeholders by position, so the AddWithValue calls must come in the
            ' order Code, then Bedeutung.
            cmd.CommandText = "insert into Funkschlüssel (Code, Bedeutung) values (?, ?)"
            cmd.Parameters.AddWithValue("?", codetxt.Text)
            cmd.Parameters.AddWithValue("?", bedeutungtxt.Text)
            x = cmd.ExecuteNonQuery()
            If x > 0 Then
                Dim ask = New Info_Dialog("Datensatz erfolgreich angelegt", Color.Green)
                ask.Show()
            End If
            Log.Adminlog(Name.ToString, "Funkschlüssel " & codetxt.Text & " hinzugefügt")
        End If
        If modus = "change" Then
            ' Changing needs a selected row as well as both fields filled.
            If bedeutungtxt.Text = "" Or codetxt.Text = "" Or Funkschlüssellist.SelectedItems.Count = 0 Then
                Dim ask = New Info_Dialog("Datensatz auswählen", Color.Red)
                ask.Show()
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' The third parameter is the selected row's old code, so the code itself can be
            ' renamed. For example, with "5" selected and codetxt set to "7", the row with code 5
            ' becomes code 7.
            cmd.CommandText = "update  Funkschlüssel set code = ?, Bedeutung = ? where code = ?"
            cmd.Parameters.AddWithValue("?", codetxt.Text)
            cmd.Parameters.AddWithValue("?", bedeutungtxt.Text)
            cmd.Parameters.AddWithValue("?", Funkschlüssellist.SelectedItems().Item(0).Text)
            x = cmd.ExecuteNonQuery
            If x > 0 Then
                Dim ask = New Info_Dialog("Datensatz geändert", Color.Red)
                ask.Show()
            End If
            Log.Adminlog(Name.ToString, "Funkschlüssel" & Funkschlüssellist.SelectedItems.Item(0).SubItems(0).Text & " in " & codetxt.Text & " geändert")
        End If
        If modus = "del" Then
            If bedeutungtxt.Text = "" Or codetxt.Text = "" Or Funkschlüssellist.SelectedItems.Count = 0 Then
                Dim ask = New Info_Dialog("Datensatz auswählen", Color.Red)
                ask.Show()
                Exit Sub
            End If
            ' Answering No leaves the panel open and modus unchanged.
            If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' Deletes by the selected row's code only; the text boxes only have to be non-empty.
            cmd.CommandText = "delete from Funkschlüssel where code = ?"
            cmd.Parameters.AddWithValue("?", Funkschlüssellist.SelectedItems().Item(0).Text)
            x = cmd.ExecuteNonQuery()
            If x > 0 Then
                Dim ask = New Info_Dialog("Datensatz gelöscht", Color.Green)
                ask.Show()
            End If
            con.Close()
            ' The selected item can still be read here because the list is not reloaded until
            ' lesen runs below.
            Log.Adminlog(Name.ToString, "Disponent " & Funkschlüssellist.SelectedItems.Item(0).Text & " gelöscht")
        End If
        ' Every mode ends here: the list is reloaded from the database, modus is reset and the
        ' panel is hidden. Statistics are refreshed only if the Konfiguration form has been
        ' created.
        con.Close()
        lesen()
        modus = "read"
        FunkschlüsselPanel.Visible = False
        If Konfiguration.Created Then
            Konfiguration.statistik_auslesen()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the whole table into the list. Items.Clear runs only after ExecuteReader succeeds,
    ''' so a failing query leaves the previous list in place. Errors are logged and reported, in
    ''' detail only in debug mode.
    ''' </summary>
    Sub lesen()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from Funkschlüssel"
        Dim x As Integer
        Try
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            Funkschlüssellist.Items.Clear()
            Do While reader.Read()
                ' ToString turns a DBNull column into an empty string.
                Dim item = New ListViewItem(reader("Code").ToString)
                item.SubItems.Add(reader("Bedeutung").ToString)
                Funkschlüssellist.Items.Add(item)
            Loop
            reader.Close()
            con.Close()
        Catch ex As Exception
            Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name, Name)
            If Funkruf.debug = True Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbCrLf, "") & """ in """ & System.Reflection.MethodInfo.GetCurrentMethod.Name & """")
            Else
                MsgBox("Fehler beim Lesen des Datensatzes!")
            End If
        End Try
        ' Colours the first column of the items in alternating stripes in read order, before
        ' sorting: index 0 gets InactiveBorder, index 1 Control, and so on.
        x = 0
        For Each itm As ListViewItem In Funkschlüssellist.Items
            If (x Mod 2 = 1) Then
                itm.SubItems.Item(0).BackColor = SystemColors.Control
            Else
                itm.SubItems.Item(0).BackColor = SystemColors.InactiveBorder
            End If
            x += 1
        Next
        ' Orders the items by their text, the code, as the list's sort settings define.
        Funkschlüssellist.Sort()
        Funkschlüssellist.Font = New Font("Arial", 12)
        Funkschlüssellist.Columns(1).Width = 400
        Funkschlüssellist.Columns(0).TextAlign = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Only "New" clears the fields; change and delete keep the values filled in by the selected
    ''' row.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        FunkschlüsselPanel.Visible = True
        variabel.Text = "Hinzufügen"
        Me.FunkschlüsselPanel.Size = New System.Drawing.Size(520, 72)
        codetxt.Text = ""
        bedeutungtxt.Text = ""
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        modus = "change"
        FunkschlüsselPanel.Visible = True
        variabel.Text = "Ändern"
        Me.FunkschlüsselPanel.Size = New System.Drawing.Size(520, 72)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        modus = "del"
        FunkschlüsselPanel.Visible = True
        variabel.Text = "Löschen"
        Me.FunkschlüsselPanel.Size = New System.Drawing.Size(520, 72)
    End Sub



    ''' <summary>
    ''' Re-reads the selected code from the database instead of using the list's subitems. If
    ''' several rows share that code, the last one read wins. Any exception closes the reader and
    ''' connection and clears both fields.
    ''' </summary>
    Private Sub Funkschlüssellist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Funkschlüssellist.SelectedIndexChanged
        If Funkschlüssellist.SelectedItems.Count > 0 Then
            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "select * from Funkschlüssel where Code = ?"
                cmd.Parameters.AddWithValue("?", Funkschlüssellist.SelectedItems().Item(0).Text)
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read()
                    codetxt.Text = reader.Item("code")
                    bedeutungtxt.Text = reader.Item("Bedeutung")
                Loop
                reader.Close()
                con.Close()
            Catch ex As Exception
                If reader IsNot Nothing Then reader.Close()
                con.Close()
                codetxt.Text = ""
                bedeutungtxt.Text = ""
                Log.Fehlerlog(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name, Name)
                If Funkruf.debug = True Then
                    MsgBox(ex.Message)
                Else
                    MsgBox("Fehler beim Lesen des Datensatzes!")
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Collapses the panel to height 0 but leaves Visible and modus unchanged.
    ''' </summary>
    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        FunkschlüsselPanel.Size = New Size(520, 0)
    End Sub

    ''' <summary>
    ''' Deletion needs a confirmation whose default button is No, followed by the Anmelden dialog
    ''' for "Konfigurator". Only a Result of exactly "False" stops the deletion.
    ''' </summary>
    Private Sub AlleEintrögeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleEinträgeLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Funkschlüssel wirklich löschen?", "Funkschlüssel löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim ask As New Anmelden("Konfigurator", 0)
            ask.ShowDialog()
            If ask.Result = "False" Then
                Dim message = New Info_Dialog("Das Löschen aller Funkschlüssel ist nicht möglich !", Color.Red)
                message.Show()
                Exit Sub
            End If
            Dim affectedRows = 0

            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "delete from Funkschlüssel"

            affectedRows = cmd.ExecuteNonQuery()
            ' The list is cleared only when rows were removed; if the table was already empty,
            ' nothing changes.
            If affectedRows > 0 Then
                Dim message = New Info_Dialog("Es wurden " & affectedRows & " Funkschlüssel gelöscht", Color.Green)
                message.Show()
                Funkschlüssellist.Items.Clear()
            End If
            con.Close()
            Log.Adminlog(Name.ToString, "Alle Funkschlüssel gelöscht")
        End If
        ' This runs even when the user answered No, and modus is reset only while Konfiguration
        ' exists.
        If Konfiguration.Created Then
            Konfiguration.statistik_auslesen()
            modus = "read"
        End If
    End Sub
End Class
