' Adds handlers to the Konfiguration form that keep two lookup tables, Funktion and Verbrauch, in
' step with their grids and edit panels, plus helpers that pick an external .mdb file and preview
' or copy its tables. Database work goes through the shared fields con and cmd for the main
' database and con2 and cmd2 for the chosen file, together with the shared reader field and the
' modus string. Each table follows one cycle: a Neu or Ändern menu item sets modus to "New" or
' "change" and shows the edit panel, the save button branches on modus to insert or update, and
' afterwards modus returns to "read" and the load routine refills grid and drop-down.
' Datenbank_wählen must succeed before an import preview, since it points con2 at the file and
' records the path that the export button checks.
Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any value other than "aktivieren" takes the else branch, which leaves Modulverwaltung_CB
    ''' as it was.
    ''' </summary>
    Private Sub Module_freigeben_sperren(ByRef Status As String)
        ' Sets all seventeen listed check boxes, Modulverwaltung_CB included; the test is on the
        ' exact text "aktivieren". Status is only read here, so passing it ByRef changes nothing
        ' for the caller.
        If Status = "aktivieren" Then
            Modulverwaltung_CB.Checked = True
            Fahrzeugübersicht_CB.Checked = True
            Funkprotokoll_CB.Checked = True
            Einsatzübersicht_CB.Checked = True
            Modul_verbrauch_CB.Checked = True
            Einsatzkräfte_Registrierung_CB.Checked = True
            Alarmierung_CB.Checked = True
            Durchsagen_CB.Checked = True
            Atemschutzüberwachung_CB.Checked = True
            Patienetendokumentation_CB.Checked = True
            Betroffenendokumentation_CB.Checked = True
            Hunde_CB.Checked = True
            Objektverzeichnis_CB.Checked = True
            Nachrichtenverlauf_CB.Checked = True
            Lagekarte_CB.Checked = True
            Wecker_CB.Checked = True
            Taucher_CB.Checked = True
        Else
            ' Clears the other sixteen boxes listed in the first branch.
            Fahrzeugübersicht_CB.Checked = False
            Funkprotokoll_CB.Checked = False
            Einsatzübersicht_CB.Checked = False
            Einsatzkräfte_Registrierung_CB.Checked = False
            Modul_verbrauch_CB.Checked = False
            Alarmierung_CB.Checked = False
            Durchsagen_CB.Checked = False
            Atemschutzüberwachung_CB.Checked = False
            Patienetendokumentation_CB.Checked = False
            Betroffenendokumentation_CB.Checked = False
            Hunde_CB.Checked = False
            Objektverzeichnis_CB.Checked = False
            Nachrichtenverlauf_CB.Checked = False
            Lagekarte_CB.Checked = False
            Wecker_CB.Checked = False
            Taucher_CB.Checked = False
        End If
    End Sub

#Region "Funktion"

    ''' <summary>
    ''' Refills both the Funktion grid (columns ID and name) and the Funktion_CB drop-down from the
    ''' table, sorted by name, and drops what they held before. The save, cancel and delete handlers
    ''' call this, so after each of them the grid mirrors the table.
    ''' </summary>
    Private Sub Funktion_laden()
        Funktion_DGV.Rows.Clear()
        Funktion_CB.Items.Clear()
        ' Closing before opening lets the shared connection be reopened whatever state an earlier
        ' handler left it in, because OleDbConnection.Open throws if the connection is already
        ' open.
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Funktion order by Funktion"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Funktion_CB.Items.Add(reader("Funktion"))
            Funktion_DGV.Rows.Add(reader("ID").ToString, reader("Funktion").ToString)
        Loop
        reader.Close()
        con.Close()
        ' Leaves no row preselected, so Ändern and löschen ask the user to choose a row until one
        ' is clicked.
        Funktion_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Saves the edit panel according to modus: "New" inserts the typed name, "change" renames the
    ''' selected grid row. Both paths end by resetting modus to "read", reloading the grid and
    ''' hiding the panel; the early Exit Sub returns skip that reset and leave the panel open so the
    ''' entry can be corrected.
    ''' </summary>
    Private Sub Funktion_var_BTN_Click(sender As Object, e As EventArgs) Handles Funktion_var_BTN.Click
        Dim r As Integer = 0

        If modus = "New" Then
            con.Close()
                con.Open()
                ' The duplicate check for a new name scans every stored name and stops at the
                ' first exact match; it runs before the empty-text check below.
                cmd.CommandText = "select Funktion from Funktion "
                reader = cmd.ExecuteReader
                Do While reader.Read = True
                    If Funktion_CB.Text = reader("Funktion").ToString Then
                        Dim In_Dia As New Info_Dialog("Funktion bereits vorhanden", Color.Red)
                        In_Dia.Show()
                        Exit Sub
                    End If
                Loop
            reader.Close()
            con.Close()
            If Funktion_CB.Text = "" Then
                Dim In_Dia As New Info_Dialog("Funktion eintragen", Color.Red)
                In_Dia.Show()
                Exit Sub
            End If
            con.Close()
                con.Open()

                ' OleDb binds "?" placeholders by position, so the "@Funktion" name is only a
                ' label; r receives the number of inserted rows, 1 on success.
                Using insertCmd As New OleDb.OleDbCommand("insert into Funktion (Funktion) values (?)", con)
                    insertCmd.Parameters.AddWithValue("@Funktion", Funktion_CB.Text)
                    r = insertCmd.ExecuteNonQuery
                End Using

            If r > 0 Then
                Dim In_Dia As New Info_Dialog("Funktion eingefügt", Color.Green)
                In_Dia.Show()
            End If

        End If

        If modus = "change" Then

            If Funktion_CB.Text = "" Then
                Dim In_Dia As New Info_Dialog("Funktion eintragen", Color.Red)
                In_Dia.Show()
                Exit Sub
            End If
            ' A name clashes only if another row already holds it, since the second condition
            ' exempts the selected row's own name. Example: selected row "Fahrer", typed "Fahrer",
            ' no clash and the same text is rewritten; typed "Maschinist" while another row holds
            ' "Maschinist", clash and exit. Both sides of And are evaluated, so SelectedRows(0)
            ' must exist, which holds because Ändern checked for a selection and then disabled the
            ' grid.
            For i As Integer = 0 To Funktion_DGV.Rows.Count - 1
                If Funktion_CB.Text = Nothing Then
                Else
                    If Funktion_DGV.Rows(i).Cells(1).Value.ToString = Funktion_CB.Text And Funktion_DGV.SelectedRows(0).Cells(1).Value.ToString <> Funktion_CB.Text Then
                        Dim In_Dia As New Info_Dialog("Funktion bereits vorhanden", Color.Red)
                        In_Dia.Show()
                        Exit Sub
                    End If
                End If
            Next
            Try
                con.Close()
                con.Open()
                ' The row is found by the ID in the selected row's first cell; the new name goes
                ' in as a positional parameter.
                Using updateCmd As New OleDb.OleDbCommand("update Funktion set Funktion = ? where ID = " & Funktion_DGV.SelectedRows(0).Cells(0).Value.ToString & "", con)
                    updateCmd.Parameters.AddWithValue("@Funktion", Funktion_CB.Text)
                    r = updateCmd.ExecuteNonQuery
                End Using

                If r > 0 Then
                    Dim In_Dia As New Info_Dialog("Funktion geändert", Color.Red)
                    In_Dia.Show()
                End If
            Catch ex As Exception
                ' Failures are written to the error log with method and form name; a message box
                ' appears only when the debug flag on the Funkruf form is set. Execution then goes
                ' on to the reset below.
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If My.Forms.Funkruf.debug Then
                    MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
                End If
            End Try
        End If
        con.Close()

        modus = "read"
        Funktion_laden()
        Funktion_bearbeiten_PNL.Visible = False
        Funktion_CB.Text = ""
        Funktion_DGV.Enabled = True
        Funktion_löschen_TSM.Enabled = True
    End Sub

    ''' <summary>
    ''' Discards the edit without writing: the same reset as after a save, with the grid reloaded
    ''' and left unselected.
    ''' </summary>
    Private Sub Funktion_Abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Funktion_Abbrechen_BTN.Click
        con.Close()
        modus = "read"
        Funktion_laden()

        Funktion_bearbeiten_PNL.Visible = False
        Funktion_CB.Text = ""
        Funktion_DGV.Enabled = True
        Funktion_löschen_TSM.Enabled = True
        Funktion_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Only sets modus and shows the panel; the grid stays enabled because an insert needs no
    ''' selected row.
    ''' </summary>
    Private Sub Funktion_Neu_TSM_Click(sender As Object, e As EventArgs) Handles Funktion_Neu_TSM.Click
        modus = "New"
        Funktion_bearbeiten_PNL.Visible = True
        Funktion_var_BTN.Text = "Hinzufügen"
    End Sub

    ''' <summary>
    ''' Requires a selected row, copies its name into the panel and disables the grid and the delete
    ''' item, so the selection whose ID the save button reads cannot change while editing.
    ''' </summary>
    Private Sub Funktion_Ändern_TSM_Click(sender As Object, e As EventArgs) Handles Funktion_Ändern_TSM.Click
        If Funktion_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Funktion auswählen und dann auf ""ändern"" klicken", Color.Red)
            In_Dia.Show()
        Else
            modus = "change"
            Funktion_bearbeiten_PNL.Visible = True
            Funktion_var_BTN.Text = "Ändern"
            Funktion_CB.Text = Funktion_DGV.SelectedRows(0).Cells(1).Value.ToString
            Funktion_DGV.Enabled = False
            Funktion_löschen_TSM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected row by its ID after a Yes/No confirmation, then reloads the grid and
    ''' calls statistik_auslesen.
    ''' </summary>
    Private Sub Funktion_löschen_TSM_Click(sender As Object, e As EventArgs) Handles Funktion_löschen_TSM.Click
        If Funktion_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Funktion auswählen und dann auf ""löschen"" klicken", Color.Red)
            In_Dia.Show()
        Else
            If MsgBox("Wollen Sie die ausgewählte Funktion wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Funktion where ID = " & Funktion_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            Dim In_Dia As New Info_Dialog("Funktion gelöscht", Color.Green)
            In_Dia.Show()
            cmd.ExecuteNonQuery()
            con.Close()
            Funktion_laden()

            statistik_auslesen()

        End If
    End Sub

    ''' <summary>
    ''' Deleting all Funktion rows takes two steps: a warning box whose default button is No, then
    ''' the Anmelden dialog for "Konfigurator"; a Result of "False" stops before anything is
    ''' deleted.
    ''' </summary>
    Private Sub Alle_Funktionen_löschen_TSM_Click(sender As Object, e As EventArgs) Handles Alle_Funktionen_löschen_TSM.Click

        If MessageBox.Show("Wollen Sie ALLE Funktionen wirklich löschen?", "Funktionen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim Anmeldefenster As New Anmelden("Konfigurator", 0)
            Anmeldefenster.ShowDialog()
            If Anmeldefenster.Result = "False" Then
                MessageBox.Show("Alle Funktionen löschen nicht möglich!")
                Exit Sub
            End If
            Try
                Dim r As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Funktion"
                ' r is the number of deleted rows; on an already empty table it is 0 and no
                ' message appears. Errors go to a message box and the grid is reloaded either way.
                r = cmd.ExecuteNonQuery

                If r > 0 Then
                    Dim In_Dia As New Info_Dialog("Es wurden " & r & " Funktionen gelöscht", Color.Green)
                    In_Dia.Show()
                End If
                con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Funktion_laden()
        End If
    End Sub

#End Region

#Region "Verbrauch"

    ''' <summary>
    ''' Refills the Verbrauch grid with five columns (ID, Name, Einheit, Patienten, Betroffene) and
    ''' builds both drop-downs from distinct, non-empty names and units. Example: three rows with
    ''' the units "Stück", "Stück" and "" add a single entry, "Stück", to Verbrauch_Einheit_CB.
    ''' </summary>
    Private Sub Verbrauch_laden()
        Verbrauch_DGV.Rows.Clear()
        Verbrauch_CB.Items.Clear()
        Verbrauch_Einheit_CB.Items.Clear()
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Verbrauch order by Name"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Verbrauch_DGV.Rows.Add(reader("ID").ToString, reader("Name").ToString, reader("Einheit").ToString, reader("Patienten").ToString, reader("Betroffene").ToString)
            If reader("Name").ToString <> "" And Not Verbrauch_CB.Items.Contains(reader("Name").ToString) Then
                Verbrauch_CB.Items.Add(reader("Name").ToString)
            End If
            If reader("Einheit").ToString <> "" And Not Verbrauch_Einheit_CB.Items.Contains(reader("Einheit").ToString) Then
                Verbrauch_Einheit_CB.Items.Add(reader("Einheit").ToString)
            End If

        Loop
        reader.Close()
        con.Close()
        Verbrauch_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Sets modus and shows the panel without locking the grid, since a new entry needs no
    ''' selection.
    ''' </summary>
    Private Sub Verbrauch_Neu_TSM_Click(sender As Object, e As EventArgs) Handles Verbrauch_Neu_TSM.Click
        modus = "New"
        Verbrauch_var_BTN.Text = "Hinzufügen"
        Verbrauch_bearbeitung_PNL.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the selected row into the panel and locks grid and delete item, because the save
    ''' button later reads the ID from SelectedRows(0). The two flag cells are converted implicitly
    ''' from text to Boolean, so they must hold text Visual Basic reads as a Boolean, such as "1",
    ''' "0", "True" or "False".
    ''' </summary>
    Private Sub Verbrauch_Ändern_TSM_Click(sender As Object, e As EventArgs) Handles Verbrauch_Ändern_TSM.Click
        If Verbrauch_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Verbrauch auswählen und dann auf ""ändern"" klicken", Color.Red)
            In_Dia.Show()
        Else
            Verbrauch_var_BTN.Text = "Ändern"
            Verbrauch_bearbeitung_PNL.Visible = True
            Verbrauch_CB.Text = Verbrauch_DGV.SelectedRows(0).Cells(1).Value.ToString
            Verbrauch_Einheit_CB.Text = Verbrauch_DGV.SelectedRows(0).Cells(2).Value.ToString
            Verbrauch_Patienten_CB.Checked = Verbrauch_DGV.SelectedRows(0).Cells(3).Value.ToString
            Verbrauch_Betroffene_CB.Checked = Verbrauch_DGV.SelectedRows(0).Cells(4).Value.ToString
            Verbrauch_DGV.Enabled = False
            Verbrauch_Löschen_TSM.Enabled = False
            modus = "change"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as deleting a Funktion: confirmation, delete by the ID in the first cell, reload,
    ''' then statistik_auslesen.
    ''' </summary>
    Private Sub Verbrauch_Löschen_TSM_Click(sender As Object, e As EventArgs) Handles Verbrauch_Löschen_TSM.Click
        If Verbrauch_DGV.SelectedRows.Count = 0 Then
            Dim In_Dia As New Info_Dialog("Verbrauch auswählen und dann auf ""löschen"" klicken", Color.Red)
            In_Dia.Show()
        Else

            If MsgBox("Wollen Sie den ausgewählten Verbrauch wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Verbrauch where ID = " & Verbrauch_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            cmd.ExecuteNonQuery()
            con.Close()
            Dim In_Dia As New Info_Dialog("Verbrauch gelöscht", Color.Green)
            In_Dia.Show()
            Verbrauch_laden()

            statistik_auslesen()

        End If
    End Sub

    ''' <summary>
    ''' Guarded like the Funktion variant by a warning box that defaults to No and by the Anmelden
    ''' dialog; r counts the deleted rows and the message appears only when it is above 0.
    ''' </summary>
    Private Sub Verbrauch_ALLE_Löschen_TSM_Click(sender As Object, e As EventArgs) Handles Verbrauch_ALLE_Löschen_TSM.Click
        If MessageBox.Show("Wollen Sie den gesamten Verbrauch wirklich löschen?", "Verbrauch löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim Anmeldefenster As New Anmelden("Konfigurator", 0)
            Anmeldefenster.ShowDialog()
            If Anmeldefenster.Result = "False" Then
                MessageBox.Show("gesamten Verbrauch löschen nicht möglich!")
                Exit Sub
            End If
            Dim r As Integer = 0
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Verbrauch"
            r = cmd.ExecuteNonQuery

            If r > 0 Then
                Dim In_Dia As New Info_Dialog("Es wurde " & r & " Verbrauch gelöscht", Color.Green)
                In_Dia.Show()
            End If
            con.Close()
            Verbrauch_laden()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Funktion save: "New" checks for an existing name, then for empty text, then
    ''' inserts; "change" rejects empty text and names used by another row, then updates by ID. Both
    ''' paths end in Verbrauch_leeren(True), which resets the panel and reloads the grid.
    ''' </summary>
    Private Sub Verbrauch_var_BTN_Click(sender As Object, e As EventArgs) Handles Verbrauch_var_BTN.Click
        Dim r As Integer = 0

        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Name from Verbrauch "
            reader = cmd.ExecuteReader
            Do While reader.Read = True
                If Verbrauch_CB.Text = reader("Name").ToString Then
                    Dim In_Dia As New Info_Dialog("Verbrauch bereits vorhanden", Color.Red)
                    In_Dia.Show()
                    Exit Sub
                End If
            Loop
            reader.Close()
            con.Close()
            If Verbrauch_CB.Text = "" Then
                Dim In_Dia As New Info_Dialog("Verbrauch eintragen", Color.Red)
                In_Dia.Show()
                Exit Sub
            End If
            con.Close()
            con.Open()


            ' Name and unit are positional parameters; the two flags go into the SQL as quoted
            ' CheckState numbers, so a checked box stores '1' and an unchecked one '0'.
            Using insertCmd As New OleDb.OleDbCommand("insert into Verbrauch (Name, Einheit, Patienten, Betroffene) values (?, ?, '" & Verbrauch_Patienten_CB.CheckState & "', '" & Verbrauch_Betroffene_CB.CheckState & "')", con)
                insertCmd.Parameters.AddWithValue("@Name", Verbrauch_CB.Text)
                insertCmd.Parameters.AddWithValue("@Einheit", Verbrauch_Einheit_CB.Text)
                r = insertCmd.ExecuteNonQuery
            End Using

            If r > 0 Then
                Dim In_Dia As New Info_Dialog("Verbrauch eingefügt", Color.Green)
                In_Dia.Show()
            End If
        End If

        If modus = "change" Then

            If Verbrauch_CB.Text = "" Then
                Dim In_Dia As New Info_Dialog("Verbrauch eintragen", Color.Red)
                In_Dia.Show()
                Exit Sub
            End If
            For i As Integer = 0 To Verbrauch_DGV.Rows.Count - 1
                If Verbrauch_CB.Text = Nothing Then
                Else
                    ' A clash needs a row with the typed name while the selected row's name
                    ' differs, so saving a row under its unchanged name passes.
                    If Verbrauch_DGV.Rows(i).Cells(1).Value.ToString = Verbrauch_CB.Text And Verbrauch_DGV.SelectedRows(0).Cells(1).Value.ToString <> Verbrauch_CB.Text Then
                        Dim In_Dia As New Info_Dialog("Verbrauch bereits Vorhanden", Color.Red)
                        In_Dia.Show()
                        Exit Sub
                    End If
                End If
            Next
            con.Close()
            con.Open()
            ' Updates by the ID in the selected row's first cell and writes the flags the same way
            ' as the insert does.
            Using updateCmd As New OleDb.OleDbCommand("update Verbrauch set Name = ?, Einheit = ?, Patienten = '" & Verbrauch_Patienten_CB.CheckState & "', Betroffene = '" & Verbrauch_Betroffene_CB.CheckState & "'  where ID = " & Verbrauch_DGV.SelectedRows(0).Cells(0).Value.ToString & "", con)
                updateCmd.Parameters.AddWithValue("@Name", Verbrauch_CB.Text)
                updateCmd.Parameters.AddWithValue("@Einheit", Verbrauch_Einheit_CB.Text)
                r = updateCmd.ExecuteNonQuery
            End Using

            If r > 0 Then
                Dim In_Dia As New Info_Dialog("Verbrauch geändert", Color.Green)
                In_Dia.Show()
            End If
        End If
        con.Close()
        Verbrauch_leeren(True)
    End Sub

    Private Sub Verbrauch_Abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Verbrauch_Abbrechen_BTN.Click
        con.Close()
        Verbrauch_leeren(False)
    End Sub

    ''' <summary>
    ''' Puts the Verbrauch area back into read mode: modus "read", empty panel fields, unchecked
    ''' flags, hidden panel, grid and delete item enabled. neuladen decides whether the grid is
    ''' reloaded; the cancel button passes False because nothing was written.
    ''' </summary>
    Private Sub Verbrauch_leeren(neuladen As Boolean)
        modus = "read"
        Verbrauch_CB.Text = ""
        Verbrauch_Einheit_CB.Text = ""
        Verbrauch_Patienten_CB.Checked = False
        Verbrauch_Betroffene_CB.Checked = False
        Verbrauch_bearbeitung_PNL.Visible = False
        Verbrauch_DGV.Enabled = True
        Verbrauch_Löschen_TSM.Enabled = True

        If neuladen Then
            Verbrauch_laden()
        End If

    End Sub

#End Region

#Region "DB Import - Export"

    ''' <summary>
    ''' Lets the user pick an .mdb file and lists its tables in DB_importieren_CB, but only while
    ''' each row of the file's System table carries a Version equal to Application.ProductVersion;
    ''' the first mismatch clears the list again and exits.
    ''' </summary>
    Private Sub DB_import_BTN_Click(sender As Object, e As EventArgs) Handles DB_import_BTN.Click
        DB_importieren_CB.Items.Clear()

        If Datenbank_wählen(True) = True Then
            con2.Close()
            con2.Open()

            Dim Tab_Liste As DataTable = con2.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' Rows.Add appends an empty row to the schema table; its TABLE_NAME becomes "" in the
            ' loop, and the Remove("") below takes it out again.
            Dim Tab_Name As DataRow = Tab_Liste.Rows.Add()

            For Each Tab_Name In Tab_Liste.Rows
                DB_importieren_CB.Items.Add(Tab_Name.Item("TABLE_NAME").ToString)
            Next
            DB_importieren_CB.Items.Remove("")
            ' System is hidden from the choice; it is read below for the version check.
            DB_importieren_CB.Items.Remove("System")
            If DB_importieren_CB.Items.Count = 0 Then
                Dim In_Dia As New Info_Dialog("Keine Tabellen verfügbar", Color.Red)
                In_Dia.Show()
            Else
                cmd2.CommandText = "select * from System"
                reader = cmd2.ExecuteReader
                Do While reader.Read = True
                    If reader("Version").ToString <> Application.ProductVersion.ToString Then
                        Dim In_Dia As New Info_Dialog("Datenbank und Softwareversion sind nicht gleich." & vbNewLine & " Abbruch", Color.Red)
                        In_Dia.Show()
                        DB_importieren_CB.Items.Clear()
                        Exit Sub
                    End If
                Loop

                Dim In_Dia2 As New Info_Dialog("Verfügbare Tabellen geladen", Color.Green)
                In_Dia2.Show()
            End If
        End If
        con2.Close()
        reader.Close()

    End Sub

    ''' <summary>
    ''' Shows the chosen table of the import file in DB_in_export_DGV through a DataTable filled by
    ''' an adapter on con2. A table and one of the two storage options, hinzufügen or überschreiben,
    ''' must be chosen first, and the table name is kept in DB_Tabelle.
    ''' </summary>
    Private Sub DB_Tabelle_importieren_BTN_Click(sender As Object, e As EventArgs) Handles DB_Tabelle_importieren_BTN.Click

        If DB_importieren_CB.Text = "" Then
            Dim In_Dia As New Info_Dialog("Eingaben überprüfen: " & vbNewLine & "Tabelle wählen", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If

        If DB_Tabelle_importieren_hinzufügen_RB.Checked = False And DB_Tabelle_importieren_überschreiben_RB.Checked = False Then
            Dim In_Dia As New Info_Dialog("Eingaben überprüfen: " & vbNewLine & "Speicherart wählen", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If


        DB_Tabelle = DB_importieren_CB.Text


        DB_Datenbankimport_Übersicht_PNL.Visible = True
        DB_Import_Export_info_LBL.Text = "Import"
        Dim NewBindingSource As New BindingSource
        Dim NewTable As New DataTable
        Dim NewDataSet As New DataSet
        ' DataAdapter.Fill opens a closed connection itself and closes it again afterwards, so
        ' con2 needs no explicit Open here.
        Dim dataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & DB_Tabelle, con2)
        dataAdapter.Fill(NewTable)
        NewBindingSource.DataSource = NewTable
        DB_in_export_DGV.DataSource = NewBindingSource
        DB_in_export_DGV.ClearSelection()

    End Sub

    ''' <summary>
    ''' Shows the row count of the selected import table; ExecuteScalar returns an Object, which
    ''' becomes the label text by implicit conversion.
    ''' </summary>
    Private Sub DB_importieren_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DB_importieren_CB.SelectedIndexChanged
        If DB_importieren_CB.Text <> "" Then
            con2.Close()
            con2.Open()
            cmd2.CommandText = "SELECT COUNT(*) FROM " & DB_importieren_CB.Text & ""
            DB_Import_Einträge_Anzahl_LBL.Text = cmd2.ExecuteScalar
            con2.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only selects the export target file; its path ends up in DB_export_Pfad, which the export
    ''' button requires.
    ''' </summary>
    Private Sub DB_export_BTN_Click(sender As Object, e As EventArgs) Handles DB_export_BTN.Click
        Datenbank_wählen(False)
    End Sub

    ''' <summary>
    ''' Repeats a file dialog until a chosen .mdb opens on con2 or the user picks Cancel in the
    ''' error box. A test Open and Close proves the file can be reached before the path is stored;
    ''' on failure the earlier connection string is restored so con2 still points at the previous
    ''' database. Closing the file dialog without a file also counts as failure and leads to the
    ''' Retry/Cancel prompt. import decides which path field and label are filled.
    ''' </summary>
    Public Function Datenbank_wählen(import As Boolean) As Boolean
        Dim dbOK As Boolean = False

        Dim temp_constr As String = con2.ConnectionString

        Do While dbOK = False
            Using dlg As New OpenFileDialog
                dlg.InitialDirectory = Application.StartupPath
                dlg.Filter = "Datenbank (*.mdb)|*.mdb"

                dlg.FilterIndex = 1
                dlg.Title = "Datenbank wählen"
                dlg.RestoreDirectory = True
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    con2.Close()
                    con2.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dlg.FileName & " ;Persist Security Info=False;Jet OLEDB:Database Password=<DB_PASSWORD>"

                    Try
                        con2.Open()
                        con2.Close()
                        cmd2.Connection = con2
                        If import = True Then
                            DB_import_Pfad = dlg.FileName

                            DB_Tabelle_importieren_Datei_LBL.Text = "ausgewählte Datei: " & dlg.SafeFileName
                        Else


                            DB_Tabelle_exportieren_Datei_LBL.Text = "ausgewählte Datei: " & dlg.SafeFileName
                            DB_export_Pfad = dlg.FileName
                        End If
                        dbOK = True

                    Catch ex As Exception
                        con2.Close()
                        con2.ConnectionString = temp_constr
                    End Try

                End If
            End Using
            If dbOK = True Then
                Return True
            Else
                If MessageBox.Show("Zugriff auf Datenbank nicht möglich.", "Datenbank-Fehler", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = DialogResult.Cancel Then
                    Return False
                End If
            End If
        Loop
    End Function

    ''' <summary>
    ''' Previews a table of the main database, read through con, in DB_in_export_DGV; an export file
    ''' must already have been chosen with Datenbank_wählen(False) and a table picked. The name is
    ''' stored in both TBL_Name and DB_Tabelle.
    ''' </summary>
    Private Sub DB_Tabelle_exportieren_BTN_Click(sender As Object, e As EventArgs) Handles DB_Tabelle_exportieren_BTN.Click

        If DB_export_Pfad = "" Then
            Dim In_Dia As New Info_Dialog("Datenbank wählen", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If
        If DB_exportieren_CB.Text = "" Then
            Dim In_Dia As New Info_Dialog("Eingaben überprüfen: " & vbNewLine & "Tabelle wählen", Color.Red)
            In_Dia.Show()
            Exit Sub
        End If
        TBL_Name = DB_exportieren_CB.Text
        DB_Tabelle = DB_exportieren_CB.Text

        DB_Datenbankimport_Übersicht_PNL.Visible = True
        DB_Import_Export_info_LBL.Text = "Export"
        Dim NewBindingSource As New BindingSource
        Dim NewTable As New DataTable
        Dim NewDataSet As New DataSet
        Dim dataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & DB_Tabelle, con)
        dataAdapter.Fill(NewTable)
        NewBindingSource.DataSource = NewTable
        DB_in_export_DGV.DataSource = NewBindingSource
        DB_in_export_DGV.ClearSelection()

    End Sub

    ''' <summary>
    ''' Drops TargetTableName on con2 if it is there, then creates it again in TargetDBName from
    ''' SourceTableName on con.
    ''' </summary>
    Public Function CopyDBTable(ByVal SourceDBName As String,
                       ByVal SourceTableName As String,
                       ByVal TargetDBName As String,
                       ByVal TargetTableName As String) As Boolean
        con2.Close()
        con2.Open()
        ' The Try swallows the error that COUNT raises when the target table does not exist, so in
        ' that case nothing is dropped and the copy goes ahead.
        Try
            cmd2.CommandText = "SELECT COUNT(*) FROM " & TargetTableName & ""
            ' The count only shows that the table is there (it throws otherwise): SELECT INTO below
            ' refuses an existing table, empty or not.
            If CInt(cmd2.ExecuteScalar) >= 0 Then
                cmd2.CommandText = " DROP TABLE " & TargetTableName & ""
                cmd2.ExecuteNonQuery()
            End If
        Catch ex As Exception

        End Try

        con2.Close()

        con.Close()
        con.Open()


        ' The bracketed prefix addresses the target file as an external database, so the query
        ' runs on con against the source table and creates TargetTableName inside TargetDBName
        ' with the source's columns and rows.
        Dim SQLString As String =
       "SELECT * INTO [;pwd=<DB_PASSWORD>;DATABASE=" & TargetDBName & "].[" & TargetTableName & "] " &
       " FROM  [" & SourceTableName & "];"

        'Note:  This call will create the table data in table target.

        cmd.CommandText = SQLString
        cmd.ExecuteNonQuery()
        con.Close()


        con2.Close()
        con2.Open()
        ' Deletes every row of TargetTableName through con2; when con2 is the target file, the
        ' call leaves the new table with the source's columns but no rows. True is returned
        ' whenever no exception escapes.
        cmd2.CommandText = "delete from " & TargetTableName & ""
        cmd2.ExecuteNonQuery()
        con2.Close()
        Return True

    End Function

#End Region

End Class
