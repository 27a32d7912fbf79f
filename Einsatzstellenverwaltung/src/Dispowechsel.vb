' Lets the user pick the active dispatcher (Disponent) and function, and add, change or delete
' Disponent rows in an OLE DB database. Load wires two Funkruf events, sets the connection string,
' adjusts the menu to the login state and calls lesen to fill the grid and combo boxes. The string
' field modus ("read", "New", "change") decides what the shared button variabel does and whether
' selecting a row loads that dispatcher's last function. Every query shares one connection and
' command, each closed and reopened around its step. A finished selection stores the name and sets
' the result to "ok", which the caller reads through Dispo and Result.
Imports System.Data.OleDb
Public Class Dispowechsel

    'Modus zum auswählen Disponent / neuen Disponenten anlegen / ändern / löschen
    Dim modus As String = "read"
    ''' <summary>
    ''' Connection, command and reader are shared by every query in the form; each step calls Close
    ''' before Open, so the connection's earlier state does not matter.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    ''' <summary>
    ''' Stays "exit" unless Auswählen_Click gets past all its checks, so closing the form any other
    ''' way reports "exit" through Result.
    ''' </summary>
    Private formResult As String = "exit"
    ''' <summary>
    ''' Name of the chosen dispatcher (grid column 1), set only in Auswählen_Click.
    ''' </summary>
    Dim _Dispo As String = ""

    Public Function Dispo() As String
        Return _Dispo
    End Function

    Public Function Result() As String
        Return formResult
    End Function
    ''' <summary>
    ''' The connection string must be set by db_connection before lesen opens the connection, so
    ''' this order is required.
    ''' </summary>
    Private Sub Dispowechsel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Filter_CB)
        ' Keeps the open form in step with login changes and database path changes; FormClosed
        ' removes both handlers again.
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        angemeldet()
        ' Mono's DataGridView does not size rows for AutoSizeRowsMode.AllCells and draws no text
        ' that is higher than the row: the rows get the height of the 12 pt cell font.
        Disponenten_DGV.RowTemplate.Height = Disponenten_DGV.DefaultCellStyle.Font.Height + 8
        lesen()
    End Sub

    Private Sub Dispowechsel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Without this, Funkruf would keep calling into the closed form on later events.
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    ''' <summary>
    ''' Copies the current database path into the shared connection; the next Open then uses the new
    ''' database.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    ''' <summary>
    ''' The menu strip appears only while someone is logged in, and "delete all" is enabled only for
    ''' a Konfigurator; otherwise it is disabled and its tooltip explains why.
    ''' </summary>
    Private Sub angemeldet()
        If Funkruf.angemeldet = True Then
            DispoMenüStrip.Visible = True
            If Funkruf.Konfigurator = True Then
                Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = True
                Me.AlleEinträgeLöschenToolStripMenuItem.ToolTipText = Nothing
            Else
                Me.AlleEinträgeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
                Me.AlleEinträgeLöschenToolStripMenuItem.Enabled = False
            End If
        Else
            DispoMenüStrip.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles both add and change; in "read" mode neither branch runs and only the common reset at
    ''' the end executes.
    ''' </summary>
    Private Sub variabel_Click(sender As Object, e As EventArgs) Handles variabel.Click
        Dim passwort As String = ""
        'Prüfen ob Disponent bereits vorhanden bei Modus = hinzufügen
        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Name from Disponent "
            reader = cmd.ExecuteReader
            ' The typed name is compared against every stored name; the first match shows an error
            ' and stops.
            Do While reader.Read()
                If Nametxt.Text = reader("Name").ToString Then
                    Dim Info_Dialog As New Info_Dialog("Name in Datenbank bereits vorhanden", Color.Red)
                    Info_Dialog.Show()
                    Exit Sub
                End If
            Loop
            reader.Close()
            con.Close()
        End If

        '#########################################################
        '###################################################### Hinzufügen
        '#########################################################

        If modus = "New" Then
            ' Kürzel uniqueness is checked against the grid (column 2), i.e. the data from the
            ' last lesen call; for example, entering "ext" while the default row exists shows
            ' "Siehe: externer Disponent".
            For i As Integer = 0 To Disponenten_DGV.Rows.Count() - 1
                If Kürzeltxt.Text <> Nothing Then
                    If Disponenten_DGV.Rows(i).Cells(2).Value.ToString() = Kürzeltxt.Text Then
                        Dim Info_Dialog As New Info_Dialog("Kürzel bereits vorhanden." + vbNewLine + "Siehe: " + Disponenten_DGV.Rows(i).Cells(1).Value.ToString(), Color.Red)
                        Info_Dialog.Show()
                        Exit Sub
                    End If
                End If
            Next


            ' Name and Kürzel are required, Funktion may stay empty.
            If Nametxt.Text = "" Or Kürzeltxt.Text = "" Then
                Dim Info_Dialog As New Info_Dialog("Bitte Name / Kürzel eintragen", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If
            Try
                con.Close()
                con.Open()
                ' OLE DB parameters are positional "?" markers, so the AddWithValue order must
                ' match the column order; the parameter names are not used for matching. No
                ' password is written, so a new row has none from this form.
                Using insertCmd As New OleDbCommand("insert into Disponent (Funktion, Name, Kürzel) values (?, ?, ?)", con)
                    insertCmd.Parameters.AddWithValue("@Funktion", Funktiontxt.Text)
                    insertCmd.Parameters.AddWithValue("@Name", Nametxt.Text)
                    insertCmd.Parameters.AddWithValue("@Kuerzel", Kürzeltxt.Text)
                    insertCmd.ExecuteNonQuery()
                End Using
                Dim Info_Dialog1 As New Info_Dialog("Disponent erfolgreich hinzugefügt", Color.Green)
                Info_Dialog1.Show()
                Log.Adminlog(Me.Name.ToString, "Disponent " & Nametxt.Text & " hinzugefügt")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        '#########################################################
        '###################################################### ändern
        '#########################################################

        If modus = "change" Then
            'Zeile ausgewählt ???
            If Disponenten_DGV.SelectedRows.Count() = 0 Then
                Dim Info_Dialog As New Info_Dialog("Bitte einen Datensatz auswählen", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If

            If Nametxt.Text = "" Then
                Dim Info_Dialog As New Info_Dialog("Bitte Namen eingeben", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If

            If Kürzeltxt.Text = "" Then
                Dim Info_Dialog As New Info_Dialog("Bitte Kürzel eingeben", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If

            ' A Kürzel used by another row is rejected unless it is the selected row's own
            ' unchanged Kürzel: selected "AB" with text "AB" passes, text "CD" while another row
            ' holds "CD" fails.
            For i As Integer = 0 To Disponenten_DGV.Rows.Count() - 1
                If Kürzeltxt.Text <> Nothing Then
                    If Disponenten_DGV.Rows(i).Cells(2).Value.ToString() = Kürzeltxt.Text And Disponenten_DGV.SelectedRows(0).Cells(2).Value.ToString() <> Kürzeltxt.Text Then
                        Dim Info_Dialog As New Info_Dialog("Kürzel bereits vorhanden." + vbNewLine + "Siehe: " + Disponenten_DGV.Rows(i).Cells(1).Value.ToString(), Color.Red)
                        Info_Dialog.Show()
                        Exit Sub
                    End If
                End If
            Next

            ' Same rule for the name, using grid column 1.
            For i As Integer = 0 To Disponenten_DGV.Rows.Count() - 1
                If Nametxt.Text <> Nothing Then
                    If Disponenten_DGV.Rows(i).Cells(1).Value.ToString() = Nametxt.Text And Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString() <> Nametxt.Text Then
                        Dim Info_Dialog As New Info_Dialog("Disponent bereits Vorhanden", Color.Red)
                        Info_Dialog.Show()
                        Exit Sub
                    End If
                End If
            Next

            ' A ticked checkbox writes an empty password; otherwise the stored password is read
            ' again, so the update below keeps it unchanged.
            If Passwort_löschen_CB.Checked = True Then
                passwort = ""
            Else
                cmd.CommandText = "select * from Disponent where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString() & ""
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read()
                    passwort = reader("Passwort").ToString
                Loop
                reader.Close()
                con.Close()
            End If

            con.Close()
            con.Open()
            ' The row is identified by the ID in grid column 0, which lesen fills from the ID
            ' field.
            Using updateCmd As New OleDbCommand("update Disponent set Funktion = ?, Name = ?, Kürzel = ?, Passwort = ? where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString() & "", con)
                updateCmd.Parameters.AddWithValue("@Funktion", Funktiontxt.Text)
                updateCmd.Parameters.AddWithValue("@Name", Nametxt.Text)
                updateCmd.Parameters.AddWithValue("@Kuerzel", Kürzeltxt.Text)
                updateCmd.Parameters.AddWithValue("@Passwort", passwort)
                updateCmd.ExecuteNonQuery()
            End Using
            Dim Info_Dialog2 As New Info_Dialog("Disponent erfolgreich geändert", Color.Green)
            Info_Dialog2.Show()
            ' The old name still comes from the grid, because lesen has not reloaded it yet.
            Log.Adminlog(Me.Name.ToString, "Disponent " & Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString & " geändert in " & Nametxt.Text & "")
        End If
        ' Common reset for every mode: reload the data, return to "read", re-enable grid and
        ' panel, hide the edit panel and refresh the statistics in Konfiguration if that form
        ' exists.
        con.Close()
        lesen()
        modus = "read"
        Disponenten_DGV.Enabled = True
        Dispoverwaltung_PN.Enabled = True
        Me.Dispoverwaltung_PNL.Visible = False
        If Konfiguration.Created = True Then
            Konfiguration.statistik_auslesen()
        End If
    End Sub
    ''' <summary>
    ''' Fills the edit fields from the selected row; the password label and delete checkbox are
    ''' shown only when a password is stored. The grid is disabled afterwards, so the selected row
    ''' cannot change while editing.
    ''' </summary>
    Private Sub ändern_löschen_Daten()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Disponent where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString()
        cmd.ExecuteNonQuery()
        reader = cmd.ExecuteReader
        Do While reader.Read
            Nametxt.Text = reader("Name").ToString
            Kürzeltxt.Text = reader("Kürzel").ToString
            Funktiontxt.Text = reader("Funktion").ToString
            If reader("Passwort").ToString = "" Then
                Passwort_LBL.Text = "Kein Passwort vorhanden"
                Passwort_LBL.Visible = False
                Passwort_löschen_CB.Visible = False
            Else
                Passwort_LBL.Text = "Passwort vorhanden"
                Passwort_LBL.Visible = True
                Passwort_löschen_CB.Visible = True
            End If
        Loop
        reader.Close()
        con.Close()

        Disponenten_DGV.Enabled = False

    End Sub

    ''' <summary>
    ''' Leaves edit mode without saving and clears the grid selection.
    ''' </summary>
    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        Me.Dispoverwaltung_PNL.Visible = False
        modus = "read"
        Dispoverwaltung_PN.Enabled = True
        Disponenten_DGV.Enabled = True
        Disponenten_DGV.ClearSelection()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid with columns ID, Name, Kürzel, Funktion, Passwort (indexes 0 to 4 are used
    ''' throughout the form). Funktiontxt gets the functions used by dispatchers plus a fixed list,
    ''' Funktion_CB the Funktion table and Filter_CB all names.
    ''' </summary>
    Sub lesen()
        Me.Disponenten_DGV.Rows.Clear()
        Me.Funktiontxt.Items.Clear()
        Filter_CB.Items.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Disponent order by Name"
        reader = cmd.ExecuteReader()
        Do While reader.Read
            Me.Disponenten_DGV.Rows.Add(reader("ID").ToString(), reader("Name").ToString(), reader("Kürzel").ToString(), reader("Funktion").ToString(), reader("Passwort").ToString())
            If reader("Funktion").ToString <> "" Then
                Funktiontxt.Items.Add(reader("Funktion").ToString)
            End If
            Filter_CB.Items.Add(reader("Name").ToString)
        Loop
        reader.Close()
        con.Close()
        Funktion_CB.Items.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select Funktion from Funktion"
        reader = cmd.ExecuteReader()
        Do While reader.Read
            Funktion_CB.Items.Add(reader("Funktion").ToString)
        Loop
        reader.Close()
        con.Close()
        Disponenten_DGV.ClearSelection()

        ' The fixed names are appended after the database values and then deduplicated, so values
        ' from the database keep their place ahead of them.
        Funktiontxt.Items.Add("Leiter")
        Funktiontxt.Items.Add("Sichter")
        Funktiontxt.Items.Add("S1")
        Funktiontxt.Items.Add("S2")
        Funktiontxt.Items.Add("S3")
        Funktiontxt.Items.Add("S4")
        Funktiontxt.Items.Add("S5")
        Funktiontxt.Items.Add("S6")
        Funktiontxt.Items.Add("S7")

        'doppelte Einträge löschen
        With Funktiontxt.Items
            ' The array gets .Count elements; with an empty list the bound is -1, which yields an
            ' empty array.
            Dim str(.Count - 1) As String
            .CopyTo(str, 0)
            .Clear()
            .AddRange(DestinctArray(str))
        End With

        'doppelte Einträge löschen
        With Funktion_CB.Items
            Dim str(.Count - 1) As String
            .CopyTo(str, 0)
            .Clear()
            .AddRange(DestinctArray(str))
        End With
        ' If the table is empty, a placeholder "externer Disponent" / "ext" is inserted and lesen
        ' runs again; the second pass finds that row and stops. This also applies after deleting
        ' the last or all dispatchers.
        If Disponenten_DGV.RowCount = 0 Then
            con.Close()
            con.Open()
            cmd.CommandText = "insert into Disponent (Funktion, Name, Kürzel) values ('','externer Disponent', 'ext')"
            cmd.ExecuteNonQuery()
            con.Close()
            lesen()
        End If
    End Sub

    ''' <summary>
    ''' New rows never have a password, so the password controls are hidden.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        Dispoverwaltung_PN.Enabled = False
        variabel.Text = "Hinzufügen"
        Me.Dispoverwaltung_PNL.Visible = True
        'Panel mit Namen und Kürzel sichtbar machen
        Nametxt.Text = ""
        Kürzeltxt.Text = ""
        Funktiontxt.Text = ""
        Passwort_löschen_CB.Visible = False
        Passwort_LBL.Visible = False
    End Sub

    ''' <summary>
    ''' Auswählen_BTN stays disabled while editing and is enabled again by Dispo_ausgewählt when a
    ''' row is selected.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        'Errormessage wenn kein Disponent ausgewählt
        If Disponenten_DGV.SelectedRows.Count() = 0 Then
            Dim Info_Dialog As New Info_Dialog("Erst Disponent wählen und dann auf ""ändern""", Color.Red)
            Info_Dialog.Show()
        Else
            modus = "change"
            Dispoverwaltung_PN.Enabled = False
            variabel.Text = "Ändern"
            Me.Dispoverwaltung_PNL.Visible = True
            'Panel mit Namen und Kürzel sichtbar machen
            Auswählen_BTN.Enabled = False

            Passwort_LBL.Visible = False
            ändern_löschen_Daten()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected row after a Yes/No prompt. The log still reads the name from the grid,
    ''' because lesen runs only afterwards.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click

        'Errormessage wenn kein Disponent ausgewählt
        If Disponenten_DGV.SelectedRows.Count() = 0 Then
            Dim Info_Dialog As New Info_Dialog("Erst Disponent wählen und dann auf ""löschen""", Color.Red)
            Info_Dialog.Show()
        Else
            'Sicherheitsabfrage
            If MsgBox("Wollen Sie den ausgewählten Disponenten " & Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString() & " wirklich löschen?", vbYesNo) = vbNo Then Exit Sub
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Disponent where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString() & ""
            cmd.ExecuteNonQuery()
            Dim Info_Dialog2 As New Info_Dialog("Disponent gelöscht", Color.Green)
            Info_Dialog2.Show()
            con.Close()
            Log.Adminlog(Me.Name.ToString, "Disponent " & Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString & " gelöscht")
            lesen()
        End If
    End Sub

    ''' <summary>
    ''' Enables and focuses Auswählen_BTN. In "read" mode it also preloads Funktion_CB with the
    ''' letzte_Funktion stored for the selected ID; if several rows are returned, the last one read
    ''' wins.
    ''' </summary>
    Private Sub Dispo_ausgewählt()
        If Disponenten_DGV.SelectedRows.Count > 0 Then
            'Button zum übernehmen des Disponenten enable
            Auswählen_BTN.Enabled = True
            Auswählen_BTN.Select()
            'letzte Funktion des Disponenten auswählen
            If modus = "read" Then
                cmd.CommandText = "select letzte_Funktion from Disponent where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString()
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read()
                    Funktion_CB.Text = reader("letzte_Funktion").ToString()
                Loop
                reader.Close()
                con.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a mouse-up in the grid and the Enter search in Filter_CB call Dispo_ausgewählt.
    ''' </summary>
    Private Sub Disponenten_DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles Disponenten_DGV.MouseUp
        Call Dispo_ausgewählt()
    End Sub

    ''' <summary>
    ''' Needs a Yes on a prompt that defaults to No and then a passing Anmelden dialog for
    ''' "Konfigurator"; a Result of "False" aborts.
    ''' </summary>
    Private Sub AlleEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleEinträgeLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Disponenten wirklich löschen?", "Disponenten löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim konfig As New Anmelden("Konfigurator", 0)
            konfig.ShowDialog()

            If konfig.Result = "False" Then
                Dim Info_Dialog As New Info_Dialog("Das Löschen aller Disponenten ist nicht möglich", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If

            Try
                Dim emptyrowcount As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Disponent"
                ' ExecuteNonQuery returns the number of deleted rows; the message, log and reload
                ' happen only when it is above zero, and lesen then reinserts the placeholder row.
                emptyrowcount = cmd.ExecuteNonQuery
                If emptyrowcount > 0 Then
                    Dim Info_Dialog2 As New Info_Dialog("Es wurden " & emptyrowcount & " Disponenten gelöscht", Color.Green)
                    Info_Dialog2.Show()
                    Log.Adminlog("Disponentenübersicht", "Alle Disponenten gelöscht")
                    lesen()

                End If
                con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        ' Runs whether or not the deletion was confirmed.
        If Konfiguration.Created = True Then
            Konfiguration.statistik_auslesen()
            modus = "read"
        End If
    End Sub

    ''' <summary>
    ''' Checks the function, the selection and that something changes, asks for the password if
    ''' needed, then stores the result. It saves letzte_Funktion, adds an unknown function to the
    ''' Funktion table, records a handover if a dispatcher was active and closes the form.
    ''' </summary>
    Private Sub Auswählen_Click(sender As Object, e As EventArgs) Handles Auswählen_BTN.Click
        ' LEITER: : sperre aufheben wenn Dispo wechselt
        Dim funktion_schon_vorhanden As Boolean
        Dim übergabe_dispo As Boolean
        ' A single space counts as empty; the yellow background marks the field until one of the
        ' two Funktion_CB handlers clears it.
        If Funktion_CB.Text = "" Or Funktion_CB.Text = " " Then
            Dim Info_Dialog As New Info_Dialog("Funktion wählen", Color.Red)
            Info_Dialog.Show()
            Funktion_CB.BackColor = Color.Yellow
            Exit Sub
        ElseIf Disponenten_DGV.SelectedRows.Count() = 0 Then
            Dim Info_Dialog As New Info_Dialog("Erst Disponent wählen und dann auf ""Auswählen""", Color.Red)
            Info_Dialog.Show()
        Else

            ' With a current "Meier" / "S2", selecting Meier with S2 aborts, while Meier with S3
            ' or another dispatcher with S2 continues.
            If Funkruf.Dispo_Name = Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString() And Funkruf.Dispo_Funktion = Funktion_CB.Text Then
                Dim Info_Dialog As New Info_Dialog("Neuer und alter Disponent / Funktion gleich" + vbNewLine + "Vorgang abgebrochen", Color.Red)
                Info_Dialog.Show()
                Exit Sub
            End If

            ' Column 4 holds the password; Dispologin is shown only for rows where it is not
            ' empty, and a false Result aborts before anything is stored.
            If Me.Disponenten_DGV.SelectedRows(0).Cells(4).Value.ToString <> "" Then
                Dim passwort As New Dispologin(Me.Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString)
                passwort.ShowDialog(Me)
                If passwort.Result = False Then
                    Exit Sub
                End If
            End If

            formResult = "ok"
            _Dispo = Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString()

            con.Close()
            con.Open()
            Using updateCmd As New OleDbCommand("update Disponent set letzte_Funktion = ? where ID = " & Disponenten_DGV.SelectedRows(0).Cells(0).Value.ToString() & "", con)
                updateCmd.Parameters.AddWithValue("@letzte_Funktion", Funktion_CB.Text)
                updateCmd.ExecuteNonQuery()
            End Using
            con.Close()

            ' A function typed by hand that is not yet in the Funktion table is inserted, so lesen
            ' lists it in Funktion_CB next time.
            funktion_schon_vorhanden = False
            con.Close()
            con.Open()
            cmd.CommandText = "select Funktion from Funktion"
            reader = cmd.ExecuteReader()
            Do While reader.Read
                If Funktion_CB.Text = reader("Funktion").ToString() Then funktion_schon_vorhanden = True
            Loop
            reader.Close()
            con.Close()
            If funktion_schon_vorhanden = False Then
                con.Close()
                con.Open()
                Using insertCmd As New OleDbCommand("insert into Funktion (Funktion) values (?)", con)
                    insertCmd.Parameters.AddWithValue("@Funktion", Funktion_CB.Text)
                    insertCmd.ExecuteNonQuery()
                End Using
                con.Close()
            End If
            'Sperre für einsatzstelle entfernen, da nueuer Disponent / Funktion
            übergabe_dispo = False

            ' Only a handover from an active dispatcher removes that name's locks, writes the
            ' handover message to the radio log and shows the notice; a first selection skips all
            ' of this.
            If Funkruf.Dispo_Name <> "" Then
                gesperrte_Einträge.Sperre_entfernen_Name(Funkruf.Dispo_Name)
                übergabe_dispo = True

                meldungen.Meldung_Funkptrotokoll_eintragen("", "", Funkruf.Dispo_Name & " ( " & Funkruf.Dispo_Funktion & " ) übergibt Protokollierung an " & Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString() & " ( " & Funktion_CB.Text & " )", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")

                Funkruf.DB_Update_Senden("meldungenlesen")
                Funkruf.DB_Update_Senden("funkprotokoll")


                Funkruf.db_disconnect()

                Dim Info_Dialog As New Info_Dialog(Funkruf.Dispo_Name & " übergibt Protokollierung an " & Disponenten_DGV.SelectedRows(0).Cells(1).Value.ToString(), Color.Black)
                Info_Dialog.Show()


            End If

            ' The label shows the new dispatcher's Kürzel (column 2), not the name.
            Funkruf.Dispo_LBL.Text = "Dispo: " & Disponenten_DGV.SelectedRows(0).Cells(2).Value.ToString()

            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Both this and the TextChanged handler reset the yellow marker once a function is chosen or
    ''' typed.
    ''' </summary>
    Private Sub Funktion_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Funktion_CB.SelectedIndexChanged
        If Funktion_CB.Text <> "" And Funktion_CB.BackColor = Color.Yellow Then
            Funktion_CB.BackColor = SystemColors.Window
        End If

    End Sub

    Private Sub Funktion_CB_TextChanged(sender As Object, e As EventArgs) Handles Funktion_CB.TextChanged
        If Funktion_CB.Text <> "" And Funktion_CB.BackColor = Color.Yellow Then
            Funktion_CB.BackColor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Keeps the first occurrence of each item in its original order, using List.Contains for
    ''' equality; {"S1","Leiter","S1"} gives {"S1","Leiter"}.
    ''' </summary>
    Private Function DestinctArray(Of T)(ByVal arr() As T) As T()
        Dim lst As New List(Of T)

        For Each item As T In arr
            If Not lst.Contains(item) Then lst.Add(item)
        Next

        Return lst.ToArray
    End Function
    'Suchfunktion und Sprung zum Disponent
    Private Sub Filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_CB.KeyDown
        ' Enter with text selects the row whose name equals the text, scrolls it to the top and
        ' runs Dispo_ausgewählt. The text is cleared on the first match, so later rows are
        ' compared against empty text.
        If e.KeyCode = Keys.Enter And Filter_CB.Text <> "" Then
            For Each row As DataGridViewRow In Disponenten_DGV.Rows
                If row.Cells(1).Value.ToString = Filter_CB.Text Then
                    Disponenten_DGV.ClearSelection()
                    Disponenten_DGV.Rows(row.Index).Selected = True
                    Disponenten_DGV.FirstDisplayedScrollingRowIndex = row.Index
                    Call Dispo_ausgewählt()
                    Filter_CB.Text = ""
                End If
            Next
        End If

        ' Escape only clears the search text and leaves the selection as it is.
        If e.KeyCode = Keys.Escape Then
            Filter_CB.Text = ""
        End If
    End Sub
End Class
