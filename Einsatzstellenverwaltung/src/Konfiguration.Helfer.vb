Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
Imports DGV_gruppieren.DGV_Gruppieren
Imports updateSystemDotNet.Controller
Imports ESV1.Core
Imports Einsatzstellenverwaltung.Seriennummer
Imports System.Net
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    Private Sub Einzelbenutzer_Pfad_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Einzelbenutzer_Pfad_leeren_BTN.Click
        Dim dia As DialogResult = MessageBox.Show("Einzelbenutzer Datenbankpfad löschen ?", "Einzelbenutzer Datenbankpfad löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dia = DialogResult.Yes Then
            Einzelbenutzer_Pfad_DB_RTB.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the helper grid and the suggestion lists from the Helfer table, sorted by Name.
    ''' Grid cells are filled in the order ID, Name, Funktion, Organisation, BOSTyp. The edit,
    ''' delete and save handlers read cells 0 to 4 by these positions, so this Add call and those
    ''' indexes must change together.
    ''' </summary>
    Private Sub Helfer_laden()
        Helfer_DGV.Rows.Clear()
        ' Helfer_BOS_Typ_CB is not cleared here, so its entries stay across reloads. The Contains
        ' check below keeps them unique.
        Helfer_Name_CB.Items.Clear()
        Helfer_Funktion_CB.Items.Clear()


        ' Closing before opening lets the shared connection be reused whatever state an earlier
        ' handler left it in. Opening an OleDb connection that is already open throws.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Helfer order by Name"
        reader = cmd.ExecuteReader()
        While reader.Read = True
            Helfer_DGV.Rows.Add(reader("ID").ToString, reader("Name").ToString, reader("Funktion").ToString, reader("Organisation").ToString, reader("BOSTyp").ToString)
            ' Each suggestion list gets only distinct, non-empty values. For example, three
            ' helpers with the same Funktion add one entry, and a helper with an empty Funktion
            ' adds none.
            If reader("Name").ToString <> "" And Helfer_Name_CB.Items.Contains(reader("Name").ToString) = False Then Helfer_Name_CB.Items.Add(reader("Name").ToString)
            If reader("Funktion").ToString <> "" And Helfer_Funktion_CB.Items.Contains(reader("Funktion").ToString) = False Then Helfer_Funktion_CB.Items.Add(reader("Funktion").ToString)
            If reader("BOSTyp").ToString <> "" And Helfer_BOS_Typ_CB.Items.Contains(reader("BOSTyp").ToString) = False Then Helfer_BOS_Typ_CB.Items.Add(reader("BOSTyp").ToString)

        End While
        ' The reader must be closed before the shared command can run anything else on this
        ' connection.
        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' Sets the shared modus to "New", which Helfer_var_BTN_Click checks to choose an insert. The
    ''' panel fields keep whatever they held, and Helfer_leeren normally emptied them last.
    ''' </summary>
    Private Sub Helfer_Neu_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Helfer_Neu_ToolStripMenuItem.Click
        modus = "New"
        Helfer_var_BTN.Text = "Hinzufügen"
        Helfer_bearbeitung_PNL.Visible = True
    End Sub

    Private Sub Helfer_Ändern_ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles Helfer_Ändern_ToolStripMenuItem4.Click

        ' Without a selected row there is nothing to copy into the fields, so the handler stops
        ' with a red hint.
        If Helfer_DGV.SelectedRows.Count= 0 Then
            Dim infodia As New Info_Dialog("Helfer auswählen und dann auf ""ändern"" klicken", Color.Red)
            infodia.Show()
            Exit Sub
        End If

        ' The "change" mode tells Helfer_var_BTN_Click to update the row whose ID sits in cell 0
        ' of the selected row.
        modus = "change"
        Helfer_var_BTN.Text = "Ändern"
        Helfer_Name_CB.Text = Helfer_DGV.SelectedRows(0).Cells(1).Value.ToString
        Helfer_Funktion_CB.Text = Helfer_DGV.SelectedRows(0).Cells(2).Value.ToString
        Helfer_Organisation_CB.Text = Helfer_DGV.SelectedRows(0).Cells(3).Value.ToString
        Helfer_BOS_Typ_CB.Text = Helfer_DGV.SelectedRows(0).Cells(4).Value.ToString
        ' Locking the grid keeps the selection fixed while editing. The save handler reads both
        ' the ID and the original name from SelectedRows(0). Helfer_leeren unlocks it again.
        Helfer_DGV.Enabled = False
        Helfer_bearbeitung_PNL.Visible = True
    End Sub

    Private Sub Helfer_Löschen_ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles Helfer_Löschen_ToolStripMenuItem5.Click
        If Helfer_DGV.SelectedRows.Count= 0 Then
            Dim infodia As New Info_Dialog("Helfer auswählen und dann auf ""löschen"" klicken", Color.Red)
            infodia.Show()
            Exit Sub
        End If

        ' MsgBox with YesNo returns only Yes or No here, so anything but No goes on to delete.
        If MsgBox("Wollen Sie den / die ausgewählten Helfer(in) wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        con.Close()
        con.Open()
        ' Only the first selected row's ID is deleted, even if several rows are selected. The ID
        ' comes from grid cell 0, which Helfer_laden filled from the ID column.
        cmd.CommandText = "delete from Helfer where ID = " & Helfer_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
        cmd.ExecuteNonQuery()
        con.Close()

        Dim infodia2 As New Info_Dialog("Es wurde der / die Helfer(in) gelöscht", Color.Green)
        infodia2.Show()
        ' The grid is reloaded first, and then the edit panel is reset. Helfer_leeren also
        ' refreshes the statistics, so statistik_auslesen runs twice on this path.
        Helfer_laden()
        Helfer_leeren()
        statistik_auslesen()
    End Sub

    ''' <summary>
    ''' Returns the helper editor to its idle state. It sets modus to "read", empties the fields,
    ''' unlocks the grid, hides the panel and refreshes the statistics. Cancel, save and delete all
    ''' end here.
    ''' </summary>
    Private Sub Helfer_leeren()
        con.Close()
        ' With modus "read", a later click on the save button neither inserts nor updates. It only
        ' resets and reloads.
        modus = "read"

        Helfer_Name_CB.Text = ""
        Helfer_Funktion_CB.Text = ""
        Helfer_BOS_Typ_CB.Text = ""
        Helfer_Organisation_CB.Text = Nothing

        Helfer_DGV.Enabled = True
        Helfer_bearbeitung_PNL.Visible = False
        statistik_auslesen()
    End Sub

    Private Sub Helfer_Alle_Löschen_ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles Helfer_Alle_Löschen_ToolStripMenuItem6.Click

        ' Button2 is the default button, so pressing Enter answers No. The bulk delete runs only
        ' on an explicit Yes.
        If (MessageBox.Show("Wollen Sie ALLE Helfer wirklich löschen?", "Helfer löschen?",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                                            MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then

            ' A second confirmation goes through the Anmelden dialog. Only a Result string of
            ' exactly "False" aborts, and any other value lets the delete go ahead.
            Dim fm As New Anmelden("Konfigurator", 0)
            fm.ShowDialog()

            If fm.Result = "False" Then
                Dim infodia2 As New Info_Dialog("Alle Helfer löschen nicht möglich", Color.Red)
                infodia2.Show()
                Exit Sub
            End If

            Try
                Dim rowAffected As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Helfer"
                ' ExecuteNonQuery returns the number of deleted rows. For example, 12 stored
                ' helpers give "Es wurden 12 Helfer gelöscht". An empty table returns 0, and no
                ' message is shown.
                rowAffected = cmd.ExecuteNonQuery()
                If rowAffected > 0 Then
                    Dim infodia As New Info_Dialog("Es wurden " & rowAffected & " Helfer gelöscht", Color.Green)
                    infodia.Show()
                End If
                con.Close()

            Catch ex As Exception
                ' If the delete throws, the con.Close above is skipped. Later handlers cope
                ' because they always call Close before Open.
                MsgBox(ex.Message)
            End Try

            ' Reloads even after an error, so the grid shows what the database actually holds.
            Helfer_laden()
        End If

    End Sub

    Private Sub Helfer_abberechen_BTN_Click(sender As Object, e As EventArgs) Handles Helfer_abberechen_BTN.Click
        Helfer_leeren()
    End Sub

    ''' <summary>
    ''' Saves the editor fields according to modus. "New" checks the database for a duplicate name
    ''' and then inserts. "change" checks the grid for a duplicate and then updates the selected ID.
    ''' Both paths end by resetting the editor and reloading the grid.
    ''' </summary>
    Private Sub Helfer_var_BTN_Click(sender As Object, e As EventArgs) Handles Helfer_var_BTN.Click
        Dim anzahl As Integer = 0

        ' Name, Funktion and Organisation are required. The BOS type may stay empty and is stored
        ' as an empty string.
        If Helfer_Name_CB.Text = "" Or Helfer_Funktion_CB.Text = "" Or Helfer_Organisation_CB.Text="" Then
            Dim infodiag As New Info_Dialog("Name / Funktion / Organisation eintragen", Color.Red)
            infodiag.Show()
            Exit Sub
        End If

        If modus = "New" Then

            con.Close()
            con.Open()
            ' Reads every stored name and stops on the first one equal to the entered text. Reader
            ' and connection are closed before leaving, so the shared connection is not left busy.
            cmd.CommandText = "select Name from Helfer "
            reader = cmd.ExecuteReader()
            While reader.Read
                If Helfer_Name_CB.Text = reader("Name").ToString Then
                    Dim infodia2 As New Info_Dialog("Name in Datenbank bereits vorhanden", Color.Red)
                    infodia2.Show()
                    reader.Close()
                    con.Close()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            con.Close()
            con.Open()
            ' OleDb binds "?" markers by position, not by name. The AddWithValue calls must follow
            ' the column order Name, Funktion, Organisation, BOSTyp.
            cmd.CommandText = "insert into Helfer (Name, Funktion, Organisation, BOSTyp) values (?, ?, ?, ?)"
            ' The command object is shared, so leftover parameters from an earlier command would
            ' shift the positional binding. They are cleared before and after.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Helfer_Name_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_Funktion_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_Organisation_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_BOS_Typ_CB.Text)
            anzahl = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            ' A result of 1 means the row was inserted. The green hint is shown only then.
            If anzahl > 0 Then
                Dim infodiag2 As New Info_Dialog("Es wurde ein /eine Helfer(in) eingefügt", Color.Green)
                infodiag2.Show()
            End If
        End If

        If modus = "change" Then

            If Helfer_Name_CB.Text = "" Or Helfer_Funktion_CB.Text = "" Or Helfer_Organisation_CB.Text="" Then
                Dim infodiag As New Info_Dialog(" Name / Funktion / Organisation eintragen", Color.Red)
                infodiag.Show()
                Exit Sub
            End If

            ' A row is a duplicate only if another grid row already has the entered name and the
            ' name was actually changed. For example, renaming the selected "Alpha" to "Beta"
            ' while a "Beta" row exists aborts. Saving "Alpha" unchanged passes, because the
            ' second condition is false.
            For i = 0 To Helfer_DGV.Rows.Count - 1
                If Helfer_Name_CB.Text = Nothing Then
                ElseIf Helfer_DGV.Rows.Item(i).Cells(1).Value.ToString = Helfer_Name_CB.Text And Helfer_DGV.SelectedRows(0).Cells(1).Value.ToString <> Helfer_Name_CB.Text Then
                    Dim infodiag As New Info_Dialog("Helfer bereits vorhanden", Color.Red)
                    infodiag.Show()
                    Exit Sub
                End If

            Next
            con.Close()
            con.Open()
            ' Only the ID is put into the SQL text, taken from cell 0 of the row locked by the
            ' edit handler. The four field values go in as positional parameters, in the same
            ' order as the SET list.
            cmd.CommandText = "update Helfer set Name = ?, Funktion = ?, Organisation = ?, BOSTyp = ? where ID = " & Helfer_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Helfer_Name_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_Funktion_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_Organisation_CB.Text)
            cmd.Parameters.AddWithValue("?", Helfer_BOS_Typ_CB.Text)
            anzahl = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            If anzahl > 0 Then
                Dim infodiag2 As New Info_Dialog("Helfer geändert", Color.Green)
                infodiag2.Show()
            End If
        End If

        ' Resets the editor and then reloads the grid, after both insert and update. In "read"
        ' mode it only does this.
        Helfer_leeren()
        Helfer_laden()

    End Sub

    ''' <summary>
    ''' Fills the team grid (ID, Teamname, Hund, Hundeführer) sorted by team name, plus distinct dog
    ''' names for suggestions. A second query then lists helper names as handler choices, so that
    ''' list always follows the Helfer table.
    ''' </summary>
    Private Sub Hunde_laden()
        Hunde_DGV.Rows.Clear()
        Hund_Hundeführer_CB.Items.Clear()
        Hund_Hundename_TXT.Items.Clear()


        con.Close()
        con.Open()
        cmd.CommandText = "select * from Hunde order by Teamname"
        reader = cmd.ExecuteReader()
        While reader.Read = True
            Hunde_DGV.Rows.Add(reader("ID").ToString, reader("Teamname").ToString, reader("Hund").ToString, reader("Hundeführer").ToString)
            If reader("Hund").ToString <> "" And Hund_Hundename_TXT.Items.Contains(reader("Hund").ToString) = False Then Hund_Hundename_TXT.Items.Add(reader("Hund").ToString)

        End While
        reader.Close()
        con.Close()

        ' The first reader has to be closed before the second query can run on the shared command
        ' and connection.
        con.Close()
        con.Open()
        cmd.CommandText = "select Name from Helfer order by Name"
        reader = cmd.ExecuteReader()
        While reader.Read = True
            If reader("Name").ToString <> "" And Hund_Hundeführer_CB.Items.Contains(reader("Name").ToString) = False Then Hund_Hundeführer_CB.Items.Add(reader("Name").ToString)
        End While
        reader.Close()
        con.Close()

        ' Clearing the selection means no team is preselected after a reload. Change and delete
        ' then need the user to pick a row.
        Hunde_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Sets modus to "New" for Hunde_var_BTN_Click. The same shared field also drives the helper
    ''' editor.
    ''' </summary>
    Private Sub Hunde_Neu_TSMI_Click(sender As Object, e As EventArgs) Handles Hunde_Neu_TSMI.Click
        modus = "New"
        Hunde_var_BTN.Text = "Hinzufügen"
        Hundebearbeiten_PNL.Visible = True
    End Sub

    Private Sub Hunde_Ändern_TSMI_Click(sender As Object, e As EventArgs) Handles Hunde_Ändern_TSMI.Click
        If Hunde_DGV.SelectedRows.Count= 0 Then
            Dim infodia As New Info_Dialog("Team auswählen und dann auf ""ändern"" klicken ", Color.Red)
            infodia.Show()
            Exit Sub
        End If

        ' The grid is locked below, so cell 0 of the selected row stays the ID that the update
        ' will target.
        modus = "change"
        Hunde_var_BTN.Text = "Ändern"
        Hund_Teamname_TXT.Text = Hunde_DGV.SelectedRows(0).Cells(1).Value.ToString
        Hund_Hundename_TXT.Text = Hunde_DGV.SelectedRows(0).Cells(2).Value.ToString
        Hund_Hundeführer_CB.Text = Hunde_DGV.SelectedRows(0).Cells(3).Value.ToString
        Hunde_DGV.Enabled = False
        Hundebearbeiten_PNL.Visible = True
    End Sub

    Private Sub Hunde_Löschen_TSMI_Click(sender As Object, e As EventArgs) Handles Hunde_Löschen_TSMI.Click
        If Hunde_DGV.SelectedRows.Count= 0 Then
            Dim infodia As New Info_Dialog("Team auswählen und dann auf ""löschen"" klicken", Color.Red)
            infodia.Show()
            Exit Sub
        End If

        If MsgBox("Wollen Sie das ausgewählten Team wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        con.Close()
        con.Open()
        ' Deletes only the first selected team, by the ID stored in grid cell 0.
        cmd.CommandText = "delete from Hunde where ID = " & Hunde_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
        cmd.ExecuteNonQuery()

        Dim infodia2 As New Info_Dialog("Team erfolgreich gelöscht", Color.Green)
        infodia2.Show()
        ' The connection is left open after the delete. Hunde_leeren closes it first, and
        ' Hunde_laden then reopens it.
        Hunde_leeren()
        Hunde_laden()
        statistik_auslesen()
    End Sub

    Private Sub Hunde_Allelöschen_TSMI_Click(sender As Object, e As EventArgs) Handles Hunde_Allelöschen_TSMI.Click
        ' Same bulk-delete flow as for helpers: confirmation with No as default, then the Anmelden
        ' check, where only a Result of "False" aborts.
        If (MessageBox.Show("Wollen Sie ALLE Teams wirklich löschen?", "Teams löschen?",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                                            MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then

            Dim fm As New Anmelden("Konfigurator", 0)
            fm.ShowDialog()

            If fm.Result = "False" Then
                MessageBox.Show("Alle Teams löschen nicht möglich!")
                Exit Sub
            End If

            Try
                Dim rowAffected As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Hunde"
                ' The row count drives the message. For example, 5 teams give "Es wurden 5 Teams
                ' gelöscht", and an empty table shows nothing.
                rowAffected = cmd.ExecuteNonQuery()
                If rowAffected > 0 Then
                    Dim infodia As New Info_Dialog("Es wurden " & rowAffected & " Teams gelöscht", Color.Green)
                    infodia.Show()
                End If
                con.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Hunde_laden()

        End If
    End Sub

    ''' <summary>
    ''' Returns the team editor to idle. It closes the connection, sets modus to "read", empties the
    ''' fields, unlocks the grid, hides the panel and refreshes the statistics.
    ''' </summary>
    Private Sub Hunde_leeren()
        con.Close()
        modus = "read"
        Hund_Teamname_TXT.Text = ""
        Hund_Hundename_TXT.Text = ""
        Hund_Hundeführer_CB.Text = ""
        Hunde_DGV.Enabled = True
        Hundebearbeiten_PNL.Visible = False
        statistik_auslesen()
    End Sub

    ''' <summary>
    ''' Team counterpart of Helfer_var_BTN_Click. All three fields are required, team names must be
    ''' unique, and modus chooses between insert and update.
    ''' </summary>
    Private Sub Hunde_var_BTN_Click(sender As Object, e As EventArgs) Handles Hunde_var_BTN.Click
        Dim anzahl As Integer = 0

        If Hund_Teamname_TXT.Text = "" Or Hund_Hundename_TXT.Text = "" Or Hund_Hundeführer_CB.Text = "" Then
            Dim infodiag As New Info_Dialog("Teamname / Hund / Hundeführer eintragen", Color.Red)
            infodiag.Show()
            Exit Sub
        End If

        If modus = "New" Then

            con.Close()
            con.Open()
            ' Team names are checked against every stored row before inserting. On a match, reader
            ' and connection are closed and nothing is written.
            cmd.CommandText = "select Teamname from Hunde"
            reader = cmd.ExecuteReader()
            While reader.Read
                If Hund_Teamname_TXT.Text = reader("Teamname").ToString Then
                    Dim infodia2 As New Info_Dialog("Team bereits vorhanden", Color.Red)
                    infodia2.Show()
                    reader.Close()
                    con.Close()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            con.Close()
            con.Open()
            ' The parameter order must match the column list Teamname, Hund, Hundeführer, because
            ' OleDb binds "?" by position.
            cmd.CommandText = "insert into Hunde (Teamname, Hund, Hundeführer) values (?, ?, ?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Hund_Teamname_TXT.Text)
            cmd.Parameters.AddWithValue("?", Hund_Hundename_TXT.Text)
            cmd.Parameters.AddWithValue("?", Hund_Hundeführer_CB.Text)
            anzahl = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            If anzahl > 0 Then
                Dim infodiag2 As New Info_Dialog("Team erfolgreich angelegt", Color.Green)
                infodiag2.Show()
            End If
        End If

        If modus = "change" Then

            ' Same rule as for helpers, applied to team names. A team may keep its own name, but
            ' it may not take one that another grid row already uses.
            For i = 0 To Hunde_DGV.Rows.Count - 1
                If Hund_Teamname_TXT.Text = Nothing Then
                ElseIf Hunde_DGV.Rows.Item(i).Cells(1).Value.ToString = Hund_Teamname_TXT.Text And Hunde_DGV.SelectedRows(0).Cells(1).Value.ToString <> Hund_Teamname_TXT.Text Then
                    Dim infodiag As New Info_Dialog("Team bereits vorhanden", Color.Green)
                    infodiag.Show()
                    Exit Sub
                End If

            Next
            con.Close()
            con.Open()
            ' Only the ID is put into the SQL text, taken from the locked selected row. The three
            ' field values are bound in SET order.
            cmd.CommandText = "update Hunde set Teamname = ?, Hund = ?, Hundeführer = ? where ID = " & Hunde_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Hund_Teamname_TXT.Text)
            cmd.Parameters.AddWithValue("?", Hund_Hundename_TXT.Text)
            cmd.Parameters.AddWithValue("?", Hund_Hundeführer_CB.Text)
            anzahl = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            If anzahl > 0 Then
                Dim infodiag2 As New Info_Dialog("Team geändert", Color.Green)
                infodiag2.Show()
            End If
        End If

        ' Resets the editor before reloading the grid, so the grid is usable again and no row is
        ' selected.
        Hunde_leeren()
        Hunde_laden()

    End Sub

    Private Sub Hunde_abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Hunde_abbrechen_BTN.Click
        Hunde_leeren()
    End Sub

    Private Sub Datum_Überprüfen_BTN_Click(sender As Object, e As EventArgs) Handles Datum_Überprüfen_BTN.Click
        ' Funkruf.verein runs first, so that Abfrage_Vereinsmitgliedschaft reads fresh values of
        ' gültige_Mitgliedschaft and Ablaufdatum.
        Funkruf.verein()
        Abfrage_Vereinsmitgliedschaft()
    End Sub

    ''' <summary>
    ''' Two separate checks update the UI. Membership validity enables or disables the paid options.
    ''' Ablaufdatum then sets the labels and the trial link. The second check runs last, so it can
    ''' override the first one's colours.
    ''' </summary>
    Private Sub Abfrage_Vereinsmitgliedschaft()


        If Funkruf.gültige_Mitgliedschaft = True Then
            ' The get_key(key.gewerblich) flag decides between the licence wording with the
            ' Lizenzinfo button and the add-on wording without it.
            If get_key(key.gewerblich) Then
                Label3.Text = "Laufzeit der Lizenz"
                Lizenzinfo_BTN.Visible = True
            Else
                Label3.Text = "Laufzeit der Zusatzfunktionen"
                Lizenzinfo_BTN.Visible = False
            End If

            gültig_Bis_LBL.ForeColor = Color.Green
            Vereinsmitgliedschaft_LBL.ForeColor = Color.Green
            ' Commercial keys leave the update group and the beta setting alone. Other keys show
            ' the group and restore the stored beta flag.
            If get_key(key.gewerblich) = False Then GB_Updates.Visible = True
            If get_key(key.gewerblich) = False Then CBX_Beta_Updates_laden.Checked = XML_Verarbeitung.XML_lesen("betaupdate", True)
            Sanitätswachdienst_CB.Enabled = True
            ' When membership is valid, each optional feature is enabled and its checkbox restored
            ' from the XML settings. When it is not, each is disabled and unchecked.
            Sanitätswachdienst_CB.Checked = XML_Verarbeitung.XML_lesen("sanitätswachdienst", True)
            Telefon_CB.Enabled = True
            Telefon_CB.Checked = XML_Verarbeitung.XML_lesen("telefon", True)
            Testzugang_LBL.Visible = False

        Else
            gültig_Bis_LBL.ForeColor = Color.Red
            Vereinsmitgliedschaft_LBL.ForeColor = Color.Red
            GB_Updates.Visible = False
            Sanitätswachdienst_CB.Enabled = False
            Sanitätswachdienst_CB.Checked = False
            Telefon_CB.Enabled = False
            Telefon_CB.Checked = False
        End If
        ' If the expiry value is empty or equals the compared default string, the labels are
        ' forced to red "Kein Mitglied" and the trial link is shown. This happens even when
        ' membership was reported valid above.
        If Funkruf.Ablaufdatum <> "" And Funkruf.Ablaufdatum <> "01.01.0001" Then
            gültig_Bis_LBL.Text = Funkruf.Ablaufdatum
            Vereinsmitgliedschaft_LBL.Text = Funkruf.Ablaufdatum
            Testzugang_LBL.Visible = False
        Else
            gültig_Bis_LBL.Text = "Kein Mitglied"
            gültig_Bis_LBL.ForeColor = Color.Red
            Vereinsmitgliedschaft_LBL.Text = "Kein Mitglied"
            Vereinsmitgliedschaft_LBL.ForeColor = Color.Red
            Testzugang_LBL.Visible = True
        End If
        ' The module checkboxes are reloaded whatever the membership outcome.
        Menü_Verwaltung_laden()

    End Sub

    ''' <summary>
    ''' Restores each module checkbox from its XML settings key. The key strings must match the
    ''' names under which these flags are stored.
    ''' </summary>
    Private Sub Menü_Verwaltung_laden()
        Dim modulname As String = ""

        ' Setting Checked raises CheckedChanged when the value changes. That enables or disables
        ' Modulverwaltung_GB through the handler below.
        Modulverwaltung_CB.Checked = XML_Verarbeitung.XML_lesen("modulverwaltung", True)

        Abrollbehälter_CB.Checked = XML_Verarbeitung.XML_lesen("abrollbehälter", True)
        Gefahrstoffdatenbank_CB.Checked = XML_Verarbeitung.XML_lesen("gefahrstoffdatenbank", True)
        Lagemeldung_CB.Checked = XML_Verarbeitung.XML_lesen("lagemeldung", True)
        Voranmeldung_RD_CB.Checked = XML_Verarbeitung.XML_lesen("voranmeldungRD", True)
        Telefonnummern_CB.Checked = XML_Verarbeitung.XML_lesen("telefonnummern", True)
        Rettungskarten_CB.Checked = XML_Verarbeitung.XML_lesen("rettungskarten", True)
        Unwetterwarnung_CB.Checked = XML_Verarbeitung.XML_lesen("unwetterwarnung", True)
        Fahrzeugübersicht_CB.Checked = XML_Verarbeitung.XML_lesen("fahrzeuguebersicht", True)
        Funkprotokoll_CB.Checked = XML_Verarbeitung.XML_lesen("funkprotokoll", True)
        Einsatzübersicht_CB.Checked = XML_Verarbeitung.XML_lesen("einsatzübersicht", True)

        Modul_verbrauch_CB.Checked = XML_Verarbeitung.XML_lesen("verbrauch", True)
        Alarmierung_CB.Checked = XML_Verarbeitung.XML_lesen("alarmierung", True)
        Durchsagen_CB.Checked = XML_Verarbeitung.XML_lesen("durchsagen", True)
        Atemschutzüberwachung_CB.Checked = XML_Verarbeitung.XML_lesen("atemschutzüberwachung", True)
        Patienetendokumentation_CB.Checked = XML_Verarbeitung.XML_lesen("patientendokumentation", True)
        Betroffenendokumentation_CB.Checked = XML_Verarbeitung.XML_lesen("betroffenendokumentation", True)
        Hunde_CB.Checked = XML_Verarbeitung.XML_lesen("hunde", True)
        Objektverzeichnis_CB.Checked = XML_Verarbeitung.XML_lesen("objektverzeichnis", True)
        Nachrichtenverlauf_CB.Checked = XML_Verarbeitung.XML_lesen("nachrichtenverlauf", True)
        Lagekarte_CB.Checked = XML_Verarbeitung.XML_lesen("lagekarte", True)
        Einsatzkräfte_Registrierung_CB.Checked = XML_Verarbeitung.XML_lesen("einsatzkräfteregistrierung", True)
        Wecker_CB.Checked = XML_Verarbeitung.XML_lesen("wecker", True)
        Taucher_CB.Checked = XML_Verarbeitung.XML_lesen("taucher", True)
    End Sub

    Private Sub Testzugang_LBL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Testzugang_LBL.LinkClicked
        ' Without internet, as reported by Netzwerk.internet(True), the handler returns before
        ' asking anything.
        If Netzwerk.internet(True) = False Then
            Exit Sub

        End If

        Dim result As DialogResult = MessageBox.Show("Möchten Sie die Zusatzfunktionen, die exklusiv Vereinsmitgliedern vorbehalten sind für 15 Tage testen ?",
                                                     "15 tätige Testlizenz anfordern ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result <> DialogResult.Yes Then Exit Sub

        Dim status As String = ""
        ' A key ID of "0" skips the request. The status then stays empty, and the error dialog is
        ' shown.
        If get_key(key.ID) <> "0" Then
            Using client As New WebClient
                client.Encoding = System.Text.Encoding.UTF8
                ' The request URL comes from an XML setting with a built-in default, and the key
                ' ID is appended. The reply is read as UTF-8 and trimmed, so surrounding
                ' whitespace does not affect the comparison. Network errors from DownloadString
                ' are not caught here.
                status = client.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Testlizenz", "http://www.lizenzserver.example/mitglieder.php?action=demo&id=") & get_key(key.ID) & "").Trim
            End Using
        End If

        ' Only the exact reply "erfolgreich" counts as success. The membership is then queried
        ' again, so the enabled features show up right away.
        If status = "erfolgreich" Then
            Dim infodiag As New Info_Dialog("Sie können nun die Zusatzfunktionen 15 Tage lang testen", Color.Green)
            infodiag.Show()

            Funkruf.verein()
            Abfrage_Vereinsmitgliedschaft()
        Else
            Dim infodiag As New Info_Dialog("Fehler bei der Aktivierung", Color.Red)
            infodiag.Show()
        End If

    End Sub

    Private Sub Modulverwaltung_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Modulverwaltung_CB.CheckedChanged
        ' The module group's enabled state always mirrors this checkbox, including when
        ' Menü_Verwaltung_laden sets it.
        If Modulverwaltung_CB.Checked = False Then
            Modulverwaltung_GB.Enabled = False
        Else
            Modulverwaltung_GB.Enabled = True
        End If
    End Sub

    Private Sub Modul_alle_deaktivieren_BTN_Click(sender As Object, e As EventArgs) Handles Modul_alle_deaktivieren_BTN.Click
        Dim deaktivieren As String = "deaktivieren"
        ' Passes the literal "deaktivieren" to Module_freigeben_sperren. The handler below passes
        ' "aktivieren".
        Module_freigeben_sperren(deaktivieren)
    End Sub

    Private Sub Modul_alle_aktivieren_BTN_Click(sender As Object, e As EventArgs) Handles Modul_alle_aktivieren_BTN.Click
        Dim aktivieren As String = "aktivieren"
        Module_freigeben_sperren(aktivieren)
    End Sub
End Class
