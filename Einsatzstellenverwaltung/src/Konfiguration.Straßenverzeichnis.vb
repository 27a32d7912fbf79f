' Lets users maintain three lookup tables from this settings form, each shown in a grid with a
' context menu and an edit panel: streets (street, district, city), crew types (a type plus four
' strength values) and working diagnoses. It also loads the account's contact details from a web
' service. Every table follows the same cycle. A menu click sets the shared modus field to "New"
' or "change" and shows the panel. The save button branches on modus to check for duplicates and
' then runs a parameterised insert or update. Save and cancel both set modus back to "read",
' reload the grid and enable it again. All database work runs through the shared con, cmd and
' reader fields, and each step closes con before opening it, because Open on an already open
' ADO.NET connection throws. Deleting every row of a table needs a confirmation and then a
' successful Anmelden login.
Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form


#Region "Straßenverzeichnis"

    ''' <summary>
    ''' Puts the street panel into edit mode by copying the selected row's columns 1 to 3 into the
    ''' combo boxes. Column 0 holds the row ID, which AddNewStreet reads later for its UPDATE.
    ''' </summary>
    Private Sub Straßenverzeichnis_Ändern_Menü_Click(sender As Object, e As EventArgs) Handles Straßenverzeichnis_Ändern_Menü.Click
        ' Info_Dialog is shown non-modally, so the handler ends right away and nothing changes.
        If Straßenverzeichnis_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Straße auswählen und dann auf ""ändern"" klicken", Color.Red)
            info.Show()
        Else
            ' AddNewStreet compares modus against the exact string "change", so this literal must
            ' match it character for character.
            modus = "change"

            Straße_var_BTN.Text = "Ändern"
            Straße_CB.Text = Straßenverzeichnis_DGV.SelectedRows(0).Cells(1).Value.ToString
            Ortsteil_CB.Text = Straßenverzeichnis_DGV.SelectedRows(0).Cells(2).Value.ToString
            Ort_CB.Text = Straßenverzeichnis_DGV.SelectedRows(0).Cells(3).Value.ToString
            Straßenbearbeitung_PNL.Visible = True
            ' Disabling the grid keeps SelectedRows(0) on the row being edited until save or
            ' cancel enables it again. AddNewStreet relies on that row for both the ID and the
            ' duplicate check.
            Straßenverzeichnis_DGV.Enabled = False
            Straßenverzeichnis_Löschen_Menü.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Deletes the single selected street after a Yes/No prompt, using the ID from grid column 0.
    ''' </summary>
    Private Sub Straßenverzeichnis_Löschen_Menü_Click(sender As Object, e As EventArgs) Handles Straßenverzeichnis_Löschen_Menü.Click
        If Straßenverzeichnis_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Straße auswählen und dann auf ""löschen"" klicken", Color.Red)
            info.Show()
        Else

            Dim frage As MsgBoxResult
            frage = MsgBox("Wollen Sie den ausgewählte Straße wirklich löschen?", MsgBoxStyle.YesNo)
            ' The empty branch makes No do nothing. With YesNo buttons the only other result is
            ' Yes, which runs the delete.
            If frage = MsgBoxResult.No Then
            Else
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Straßenverzeichnis where ID = " & CInt(Straßenverzeichnis_DGV.SelectedRows(0).Cells(0).Value.ToString)
                cmd.ExecuteNonQuery()


                Dim info As New Info_Dialog("Straße gelöscht", Color.Green)
                info.Show()

                con.Close()
                ' The grid is reloaded before the statistics are read again, so both reflect the
                ' removed row.
                Straßenverzeichnis_Laden()
                statistik_auslesen()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties the whole street table. The confirmation defaults to No (Button2), and a second gate
    ''' is the Anmelden dialog for "Konfigurator".
    ''' </summary>
    Private Sub Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Straßenverzeichnis_ALLEEinträgeLöschenToolStripMenuItem.Click


        Dim frage As Windows.Forms.DialogResult
        frage = MessageBox.Show("Wollen Sie die gesamten Straßen wirklich löschen?", "Straßen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If frage = DialogResult.Yes Then

            Dim anmeldung As New Anmelden("Konfigurator", 0)
            anmeldung.ShowDialog()
            ' Result is compared as a string. Only the exact value "False" aborts, and any other
            ' value lets the deletion go ahead.
            If anmeldung.Result() = "False" Then
                MessageBox.Show("gesamte Straßen löschen nicht möglich!")
                Exit Sub
            End If

            Dim deleted As Integer = 0

            con.Close()
            con.Open()
            cmd.CommandText = "delete from Straßenverzeichnis"
            ' ExecuteNonQuery returns the number of affected rows. With 250 streets the message
            ' reads "Es wurden 250 Straße(n) gelöscht". On an empty table deleted stays 0, no
            ' message appears, and the grid is still reloaded.
            deleted = cmd.ExecuteNonQuery()
            If deleted > 0 Then
                Dim info As New Info_Dialog("Es wurden " & deleted & " Straße(n) gelöscht", Color.Green)
                info.Show()
            End If

            con.Close()

            Straßenverzeichnis_Laden()
        End If
    End Sub


    ''' <summary>
    ''' Commits the street panel according to modus. "New" reads the combo boxes directly, "Import"
    ''' uses the three parameters, and "change" updates the selected grid row. Any other modus skips
    ''' all three branches but still runs the reset at the end. An early Exit Sub skips that reset,
    ''' so the panel stays open and the user can correct the input.
    ''' </summary>
    Private Sub AddNewStreet(ByVal strasse As String, ByVal ortsteilText As String, ByVal stadt As String)
        Dim inserted As Integer = 0

        ' The duplicate check reads the whole table and compares each row in code. Only a row
        ' equal in street, city and district at once counts as a duplicate.
        If modus = "New" Then

            con.Close()
            con.Open()
            cmd.CommandText = "select * from Straßenverzeichnis "
            reader = cmd.ExecuteReader
            While reader.Read
                ' Example: "Hauptstraße / Nord / A" already exists. Entering "Hauptstraße / Süd /
                ' A" passes, because the district differs. Entering all three values identically
                ' shows "bereits vorhanden" and leaves the method.
                If Straße_CB.Text = reader("Straße").ToString And Ort_CB.Text = reader("Stadt").ToString And Ortsteil_CB.Text = reader("ortsteil").ToString Then
                    Dim info As New Info_Dialog("Straße bereits vorhanden", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            ' This check runs after the duplicate scan, and only street and city are required. An
            ' empty district is stored as an empty string.
            If Straße_CB.Text = "" Or Ort_CB.Text = "" Then
                Dim info As New Info_Dialog("Straße / Ort eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If

            con.Close()
            con.Open()
            ' cmd is shared, so parameters left over from earlier calls are cleared first. The "?"
            ' placeholders bind by position, so the AddWithValue calls must follow the column list
            ' Straße, Ortsteil, Stadt.
            cmd.Parameters.Clear()
            cmd.CommandText = "insert into Straßenverzeichnis (Straße , Ortsteil, Stadt) values (?, ?, ?)"
            cmd.Parameters.AddWithValue("?", Straße_CB.Text)
            cmd.Parameters.AddWithValue("?", Ortsteil_CB.Text)
            cmd.Parameters.AddWithValue("?", Ort_CB.Text)
            inserted = cmd.ExecuteNonQuery
            ' Clearing again keeps the parameters from riding along on the next plain-text command
            ' run through the shared cmd.
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Straße eingefügt", Color.Green)
                info.Show()
            End If

        End If
        ' The import path uses the same three-value duplicate rule on the parameters but has no
        ' empty-field check. On a duplicate it returns before the reset block, so modus stays
        ' "Import" for the next call.
        If modus = "Import" Then

            con.Close()
            con.Open()
            cmd.CommandText = "select * from Straßenverzeichnis"
            reader = cmd.ExecuteReader
            While reader.Read
                If strasse = reader("Straße").ToString And stadt = reader("Stadt").ToString And ortsteilText = reader("ortsteil").ToString Then
                    Dim info As New Info_Dialog("Straße bereits vorhanden", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "insert into Straßenverzeichnis (Straße , Ortsteil, Stadt) values (?, ?, ?)"
            cmd.Parameters.AddWithValue("?", strasse)
            cmd.Parameters.AddWithValue("?", ortsteilText)
            cmd.Parameters.AddWithValue("?", stadt)
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Straße eingefügt", Color.Green)
                info.Show()
            End If
        End If
        ' Editing requires street and city as well, then checks for conflicts against the rows
        ' currently in the grid instead of querying the database.
        If modus = "change" Then
            If Straße_CB.Text = "" Or Ort_CB.Text = "" Then
                Dim info As New Info_Dialog("Straße / Ort eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If

            Dim i As Integer
            For i = 0 To Straßenverzeichnis_DGV.Rows.Count - 1

                If Straße_CB.Text <> Nothing Then

                    ' A conflict needs a grid row whose column 1 equals Straße_CB and whose column
                    ' 2 equals Ort_CB, while the selected row's columns 1 and 2 both differ from
                    ' those boxes. Example: the selected row is "X / D1" and another row is "Y /
                    ' D2". Entering "Y" and "D2" is blocked. Entering "Y" while keeping "D1"
                    ' passes, because the selected row's column 2 still matches.
                    If Straßenverzeichnis_DGV.Rows(i).Cells(1).Value.ToString = Straße_CB.Text And Straßenverzeichnis_DGV.SelectedRows(0).Cells(1).Value.ToString <> Straße_CB.Text And Straßenverzeichnis_DGV.Rows(i).Cells(2).Value.ToString = Ort_CB.Text And Straßenverzeichnis_DGV.SelectedRows(0).Cells(2).Value.ToString <> Ort_CB.Text Then
                        Dim info As New Info_Dialog("Straße bereits Vorhanden", Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                End If
            Next
            con.Close()

            con.Open()
            cmd.Parameters.Clear()
            ' The parameter order Straße, Stadt, Ortsteil follows the SET clause, not the INSERT
            ' column order used above. The ID is taken from column 0 of the selected row.
            cmd.CommandText = "update Straßenverzeichnis set Straße = ?, Stadt = ?, Ortsteil = ?  where ID = " & CInt(Straßenverzeichnis_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.Parameters.AddWithValue("?", Straße_CB.Text)
            cmd.Parameters.AddWithValue("?", Ort_CB.Text)
            cmd.Parameters.AddWithValue("?", Ortsteil_CB.Text)
            ' If the ID no longer exists, the update affects 0 rows. No success message appears,
            ' but the panel is still reset below.
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Straße geändert", Color.Green)
                info.Show()
            End If
        End If
        ' This is the shared reset for every path that reaches the end. It returns to read mode,
        ' reloads, clears the boxes, hides the panel and enables the grid and the single-delete
        ' item again.
        con.Close()
        modus = "read"
        Straßenverzeichnis_Laden()
        Straße_CB.Text = ""
        Ort_CB.Text = ""
        Ortsteil_CB.Text = ""
        Straßenbearbeitung_PNL.Visible = False
        Straßenverzeichnis_DGV.Enabled = True
        Straßenverzeichnis_Löschen_Menü.Enabled = True
    End Sub

    ''' <summary>
    ''' The box texts are passed on, though only the Import branch uses the parameters. New and
    ''' change read the boxes again themselves.
    ''' </summary>
    Private Sub Straße_var_BTN_Click(sender As Object, e As EventArgs) Handles Straße_var_BTN.Click
        AddNewStreet(Straße_CB.Text, Ortsteil_CB.Text, Ort_CB.Text)
    End Sub

    ''' <summary>
    ''' Discards the edit without reloading the grid. Clearing the selection means a later "ändern"
    ''' needs a fresh row choice.
    ''' </summary>
    Private Sub Straße_abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Straße_abbrechen_BTN.Click
        con.Close()
        modus = "read"
        Straße_CB.Text = ""
        Ort_CB.Text = ""
        Ortsteil_CB.Text = ""
        Straßenbearbeitung_PNL.Visible = False
        Straßenverzeichnis_DGV.Enabled = True
        Straßenverzeichnis_Löschen_Menü.Enabled = True
        Straßenverzeichnis_DGV.ClearSelection()

    End Sub
#End Region

#Region "Besatzung"
    ''' <summary>
    ''' Fills the crew grid from BesatzungTyp, sorted by Typ. Column 0 is the ID, column 1 the Typ
    ''' and columns 2 to 5 the four strengths. The Typ combo is filled from Funkruf, not from the
    ''' crew table, so its choices are the types present there.
    ''' </summary>
    Private Sub Besatzungen_laden()
        Besatzung_DGV.Rows.Clear()
        Besatzung_Typ_cb.Items.Clear()
        con.Close()

        con.Open()
        cmd.CommandText = "select * from BesatzungTyp order by Typ"
        reader = cmd.ExecuteReader
        While reader.Read
            Besatzung_DGV.Rows.Add(reader("ID").ToString, reader("Typ").ToString, reader("Staerke1").ToString, reader("Staerke2").ToString, reader("Staerke3").ToString, reader("Staerke4").ToString)
        End While
        reader.Close()
        con.Close()

        con.Close()
        con.Open()
        ' DISTINCT lists each Funkruf type only once in the combo box.
        cmd.CommandText = "select DISTINCT Typ from Funkruf"
        reader = cmd.ExecuteReader
        While reader.Read
            Besatzung_Typ_cb.Items.Add(reader("Typ").ToString)
        End While
        reader.Close()
        con.Close()
        ' Clearing the selection after the fill means change and delete both start from an
        ' explicit user choice.
        Besatzung_DGV.ClearSelection()
    End Sub


    ''' <summary>
    ''' New mode only shows the panel. Unlike change mode, the grid and the delete item stay
    ''' enabled.
    ''' </summary>
    Private Sub Besatzung_Neu_STMI_Click(sender As Object, e As EventArgs) Handles Besatzung_Neu_STMI.Click
        modus = "New"
        Besatzung_Var_BTN.Text = "Hinzufügen"
        Besatzung_Bearbeitung_PNL.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the selected crew type into the panel. Column 1 goes to the Typ combo and columns 2 to
    ''' 5 go to the four strength boxes, in order. The grid is locked so the selected row stays the
    ''' update target.
    ''' </summary>
    Private Sub Besatzung_Ändern_TSMI_Click(sender As Object, e As EventArgs) Handles Besatzung_Ändern_TSMI.Click
        If Besatzung_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Typ auswählen und dann auf ""ändern"" klicken", Color.Red)
            info.Show()
        Else
            Besatzung_Var_BTN.Text = "Ändern"
            Besatzung_Bearbeitung_PNL.Visible = True
            Besatzung_Typ_cb.Text = Besatzung_DGV.SelectedRows(0).Cells(1).Value.ToString
            Besatzung1_MB.Text = Besatzung_DGV.SelectedRows(0).Cells(2).Value.ToString
            Besatzung2_MB.Text = Besatzung_DGV.SelectedRows(0).Cells(3).Value.ToString
            Besatzung3_MB.Text = Besatzung_DGV.SelectedRows(0).Cells(4).Value.ToString
            Besatzung4_MB.Text = Besatzung_DGV.SelectedRows(0).Cells(5).Value.ToString

            Besatzung_DGV.Enabled = False
            Besatzung_Löschen_STMI.Enabled = False
            modus = "change"
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected crew type by its column-0 ID. Unlike streets and diagnoses, it does not
    ''' refresh the statistics afterwards.
    ''' </summary>
    Private Sub Besatzung_Löschen_STMI_Click(sender As Object, e As EventArgs) Handles Besatzung_Löschen_STMI.Click
        If Besatzung_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Typ auswählen und dann auf ""löschen"" klicken", Color.Red)
            info.Show()
        Else
            Dim frage As MsgBoxResult
            frage = MsgBox("Wollen Sie die ausgewählte Typ Besatzung wirklich löschen?", MsgBoxStyle.YesNo)
            If frage = MsgBoxResult.No Then
            Else
                con.Close()
                con.Open()
                cmd.CommandText = "delete from BesatzungTyp where ID = " & CInt(Besatzung_DGV.SelectedRows(0).Cells(0).Value.ToString)

                cmd.ExecuteNonQuery()
                con.Close()
                Dim info As New Info_Dialog("Typ Besatzung gelöscht", Color.Green)
                info.Show()
                Besatzungen_laden()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same two gates as the street clear-all: a confirmation that defaults to No, then
    ''' the Anmelden login. deleted holds the affected row count for the message.
    ''' </summary>
    Private Sub Besatzung_ALLE_Löschen_TSMI_Click(sender As Object, e As EventArgs) Handles Besatzung_ALLE_Löschen_TSMI.Click
        Dim frage As Windows.Forms.DialogResult
        frage = MessageBox.Show("Wollen Sie die gesamten Typ Besatzungen wirklich löschen?", "Typ Besatzungen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If frage = DialogResult.Yes Then

            Dim anmeldung As New Anmelden("Konfigurator", 0)
            anmeldung.ShowDialog()
            If anmeldung.Result() = "False" Then
                MessageBox.Show("gesamte Typ Besatzungen löschen nicht möglich!")
                Exit Sub
            End If
            Dim deleted As Integer = 0
            con.Close()
            con.Open()
            cmd.CommandText = "delete from BesatzungTyp"
            deleted = cmd.ExecuteNonQuery()
            If deleted > 0 Then
                Dim info As New Info_Dialog("Es wurden " & deleted & "  Typ Besatzungen gelöscht", Color.Green)
                info.Show()
            End If

            con.Close()

            Besatzungen_laden()
        End If
    End Sub

    ''' <summary>
    ''' Saves the crew panel. In New mode, a duplicate means the same Typ text; the strength values
    ''' play no part. The four strengths are stored as the box texts without further checks.
    ''' </summary>
    Private Sub Besatzung_Var_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung_Var_BTN.Click
        Dim inserted As Integer = 0
        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Typ from BesatzungTyp "
            reader = cmd.ExecuteReader
            While reader.Read
                ' Example: if "LF" already exists, adding "LF" again is refused, even with
                ' different strengths.
                If Besatzung_Typ_cb.Text = reader("Typ").ToString Then
                    Dim info As New Info_Dialog("Typ bereits vorhanden.", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            If Besatzung_Typ_cb.Text = "" Then
                Dim info As New Info_Dialog("Typ eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If


            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' The five placeholders bind by position: Typ first, then strengths 1 to 4.
            cmd.CommandText = "insert into BesatzungTyp (Typ, Staerke1, Staerke2, Staerke3, Staerke4 ) values (?, ?, ?, ?, ?)"
            cmd.Parameters.AddWithValue("?", Besatzung_Typ_cb.Text)
            cmd.Parameters.AddWithValue("?", Besatzung1_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung2_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung3_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung4_MB.Text)
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("yp Besatzung eingefügt", Color.Green)
                info.Show()
            End If
        End If

        ' In change mode, a conflict is some grid row holding the entered Typ while the selected
        ' row's Typ differs from it. If the selected row is "A" and another row is "B", renaming
        ' to "B" is blocked. Keeping "A" and changing only the strengths passes.
        If modus = "change" Then


            If Besatzung_Typ_cb.Text = "" Then
                Dim info As New Info_Dialog("Typ eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            Dim i As Integer
            For i = 0 To Besatzung_DGV.Rows.Count - 1

                If Besatzung_Typ_cb.Text <> Nothing Then

                    If Besatzung_DGV.Rows(i).Cells(1).Value.ToString = Besatzung_Typ_cb.Text And Besatzung_DGV.SelectedRows(0).Cells(1).Value.ToString <> Besatzung_Typ_cb.Text Then
                        Dim info As New Info_Dialog("Typ bereits Vorhanden", Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                End If
            Next
            con.Close()

            con.Open()
            cmd.Parameters.Clear()
            ' The update targets the ID of the still-locked selected row. The parameter order
            ' follows the SET clause.
            cmd.CommandText = "update BesatzungTyp set Typ = ?, Staerke1 = ?, Staerke2 = ?, Staerke3 = ?, Staerke4 = ?  where ID = " & CInt(Besatzung_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.Parameters.AddWithValue("?", Besatzung_Typ_cb.Text)
            cmd.Parameters.AddWithValue("?", Besatzung1_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung2_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung3_MB.Text)
            cmd.Parameters.AddWithValue("?", Besatzung4_MB.Text)
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Typ geändert", Color.Green)
                info.Show()
            End If
        End If
        ' The reset runs only when no validation exited early, so a refused entry keeps the panel
        ' open for correction.
        con.Close()
        modus = "read"

        Besatzungen_laden()
        Besatzung_Typ_cb.Text = ""
        Besatzung1_MB.Text = ""
        Besatzung2_MB.Text = ""
        Besatzung3_MB.Text = ""
        Besatzung4_MB.Text = ""
        Besatzung_Bearbeitung_PNL.Visible = False
        Besatzung_DGV.Enabled = True
        Besatzung_Löschen_STMI.Enabled = True
    End Sub

    ''' <summary>
    ''' Cancelling reloads the grid, and Besatzungen_laden also clears the selection. The four
    ''' strength boxes are emptied so the next New starts blank.
    ''' </summary>
    Private Sub Besatzung_abbruch_BTN_Click(sender As Object, e As EventArgs) Handles Besatzung_abbruch_BTN.Click
        con.Close()
        modus = "read"
        Besatzungen_laden()
        Besatzung_Typ_cb.Text = ""
        Besatzung1_MB.Text = ""
        Besatzung2_MB.Text = ""
        Besatzung3_MB.Text = ""
        Besatzung4_MB.Text = ""
        Besatzung_Bearbeitung_PNL.Visible = False
        Besatzung_DGV.Enabled = True
        Besatzung_Löschen_STMI.Enabled = True
    End Sub


#End Region

#Region "Arbeitsdiagnosen"

    ''' <summary>
    ''' Fills the diagnosis grid with ID and text, sorted by text, and builds the combo from the
    ''' same rows. The combo gets each non-empty text once.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_laden()
        Arbeitsdiagnosen_DGV.Rows.Clear()
        Arbeitsdiagnose_CB.Items.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Arbeitsdiagnosen order by Diagnose"
        reader = cmd.ExecuteReader
        While reader.Read
            Arbeitsdiagnosen_DGV.Rows.Add(reader("ID").ToString, reader("Diagnose").ToString)
            ' Example: rows "Sturz", "Sturz" and "" produce two grid rows plus the empty one, but
            ' only one "Sturz" combo entry. Empty texts stay out of the combo.
            If reader("Diagnose").ToString <> "" And Arbeitsdiagnose_CB.Items.Contains(reader("Diagnose").ToString) = False Then
                Arbeitsdiagnose_CB.Items.Add(reader("Diagnose").ToString)
            End If
        End While
        reader.Close()
        con.Close()
        Arbeitsdiagnosen_DGV.ClearSelection()
    End Sub


    ''' <summary>
    ''' Opens the panel for adding without locking the grid, unlike change mode.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_NEU_TSM_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_NEU_TSM.Click
        modus = "New"
        Arbeitsdiagnosen_var_BTN.Text = "Hinzufügen"
        Arbeitsdiagnosen_bearbeitung_PNL.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the selected diagnosis text into the combo and locks the grid and the delete item, so
    ''' the update below hits this row's ID.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_Ändern_TSM_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_Ändern_TSM.Click
        If Arbeitsdiagnosen_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Arbeitsdiagnose auswählen und dann auf ""ändern"" klicken", Color.Red)
            info.Show()
        Else
            Arbeitsdiagnosen_var_BTN.Text = "Ändern"
            Arbeitsdiagnosen_bearbeitung_PNL.Visible = True
            Arbeitsdiagnose_CB.Text = Arbeitsdiagnosen_DGV.SelectedRows(0).Cells(1).Value.ToString

            Arbeitsdiagnosen_DGV.Enabled = False
            Arbeitsdiagnosen_Löschen_TSM.Enabled = False
            modus = "change"
        End If
    End Sub


    ''' <summary>
    ''' After deleting one diagnosis, it reloads the list and reads the statistics again.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_Löschen_TSM_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_Löschen_TSM.Click
        If Arbeitsdiagnosen_DGV.SelectedRows.Count = 0 Then
            Dim info As New Info_Dialog("Arbeitsdiagnose auswählen und dann auf ""löschen"" klicken", Color.Red)
            info.Show()
        Else
            Dim frage As MsgBoxResult
            frage = MsgBox("Wollen Sie die ausgewählte Diagnose wirklich löschen?", MsgBoxStyle.YesNo)
            If frage = MsgBoxResult.No Then
            Else
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Arbeitsdiagnosen where ID = " & CInt(Arbeitsdiagnosen_DGV.SelectedRows(0).Cells(0).Value.ToString)
                cmd.ExecuteNonQuery()
                con.Close()
                Dim info As New Info_Dialog("Arbeitsdiagnose gelöscht", Color.Green)
                info.Show()
                Arbeitsdiagnosen_laden()
                statistik_auslesen()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing every diagnosis needs the confirmation, which defaults to No, and then a successful
    ''' Anmelden login. When nothing was deleted, no count message is shown.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_ALLE_Löschen_TSM_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_ALLE_Löschen_TSM.Click
        Dim frage As Windows.Forms.DialogResult
        frage = MessageBox.Show("Wollen Sie die gesamten Arbeitsdiagnosen wirklich löschen?", "Arbeitsdiagnosen löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If frage = DialogResult.Yes Then

            Dim anmeldung As New Anmelden("Konfigurator", 0)
            anmeldung.ShowDialog()
            If anmeldung.Result() = "False" Then
                MessageBox.Show("gesamte Arbeitsdiagnosen löschen nicht möglich!")
                Exit Sub
            End If

            Dim deleted As Integer = 0
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Arbeitsdiagnosen"
            deleted = cmd.ExecuteNonQuery()
            If deleted > 0 Then
                Dim info As New Info_Dialog("Es wurden " & deleted & " Arbeitsdiagnosen gelöscht", Color.Green)
                info.Show()
            End If
            con.Close()
            Arbeitsdiagnosen_laden()
        End If
    End Sub


    ''' <summary>
    ''' In New mode, the duplicate check compares the exact text against every stored diagnosis. The
    ''' empty-text check runs only after that scan.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_var_BTN_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_var_BTN.Click
        Dim inserted As Integer = 0
        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Diagnose from Arbeitsdiagnosen "
            reader = cmd.ExecuteReader
            While reader.Read
                If Arbeitsdiagnose_CB.Text = reader("Diagnose").ToString Then
                    Dim info As New Info_Dialog("Diagnose bereits vorhanden", Color.Red)
                    info.Show()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()
            If Arbeitsdiagnose_CB.Text = "" Then
                Dim info As New Info_Dialog("Diagnose eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "insert into Arbeitsdiagnosen (Diagnose) values (?)"
            cmd.Parameters.AddWithValue("?", Arbeitsdiagnose_CB.Text)
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Diagnose eingefügt", Color.Green)
                info.Show()
            End If
        End If

        ' In change mode, renaming is blocked only when another grid row already has the new text.
        ' Saving the selected row's unchanged text passes.
        If modus = "change" Then


            If Arbeitsdiagnose_CB.Text = "" Then
                Dim info As New Info_Dialog("Diagnose eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            Dim i As Integer
            For i = 0 To Arbeitsdiagnosen_DGV.Rows.Count - 1

                If Arbeitsdiagnose_CB.Text <> Nothing Then

                    If Arbeitsdiagnosen_DGV.Rows(i).Cells(1).Value.ToString = Arbeitsdiagnose_CB.Text And Arbeitsdiagnosen_DGV.SelectedRows(0).Cells(1).Value.ToString <> Arbeitsdiagnose_CB.Text Then
                        Dim info As New Info_Dialog("Diagnose bereits Vorhanden", Color.Red)
                        info.Show()
                        Exit Sub
                    End If
                End If
            Next
            con.Close()

            con.Open()
            cmd.Parameters.Clear()
            ' Only the Diagnose column changes; the ID comes from column 0 of the locked selected
            ' row.
            cmd.CommandText = "update Arbeitsdiagnosen set Diagnose = ? where ID = " & CInt(Arbeitsdiagnosen_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.Parameters.AddWithValue("?", Arbeitsdiagnose_CB.Text)
            inserted = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If inserted > 0 Then
                Dim info As New Info_Dialog("Diagnose geändert", Color.Green)
                info.Show()
            End If
        End If
        ' This reset is reached only when no check exited early. It reloads the list, clears the
        ' combo, hides the panel and unlocks the grid.
        con.Close()
        modus = "read"

        Arbeitsdiagnosen_laden()
        Arbeitsdiagnose_CB.Text = ""
        Arbeitsdiagnosen_bearbeitung_PNL.Visible = False
        Arbeitsdiagnosen_DGV.Enabled = True
        Arbeitsdiagnosen_Löschen_TSM.Enabled = True
    End Sub

    ''' <summary>
    ''' Discards the edit, reloads the list and clears the selection so no row stays marked.
    ''' </summary>
    Private Sub Arbeitsdiagnosen_Abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Arbeitsdiagnosen_Abbrechen_BTN.Click
        con.Close()
        modus = "read"
        Arbeitsdiagnosen_laden()
        Arbeitsdiagnose_CB.Text = ""
        Arbeitsdiagnosen_bearbeitung_PNL.Visible = False
        Arbeitsdiagnosen_DGV.Enabled = True
        Arbeitsdiagnosen_Löschen_TSM.Enabled = True
        Arbeitsdiagnosen_DGV.ClearSelection()
    End Sub
#End Region


#Region "Account"

    ''' <summary>
    ''' Fetches the account's contact details as UTF-8 text. The base address comes from
    ''' XML_Verarbeitung.XML_lesen_Standard under the key "URL_Kontakt_lesen", and the ID from
    ''' Seriennummer.get_key is appended to it. The response is split on ":" and "," and fields are
    ''' taken by fixed position. A response with fewer than ten tokens makes the indexing throw.
    ''' </summary>
    Private Sub Kontaktperson_laden()
        Dim Daten As String = ""
        Using WC As New Net.WebClient
            WC.Encoding = System.Text.Encoding.UTF8
            Daten = WC.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Kontakt_lesen", "http://www.vendor-portal.example/intern/kontaktdaten_bearbeiten.php?id=") & Seriennummer.get_key(Seriennummer.key.ID))
            Dim Spliter() As String
            ' Example: {"k0":"v0","k1":"v1","k2":"v2","k3":"v3","k4":"v4"} splits into ten tokens.
            ' Indices 3, 5, 7 and 9 hold v1 to v4, so the order is salutation, surname, first
            ' name, e-mail. Any value that contains a colon or comma shifts every later index.
            Spliter = Daten.Split(New String() {":", ","}, StringSplitOptions.None)
            ' The tokens keep their JSON quotes, so every quote character is removed from each
            ' value.
            cboAnrede.Text = Spliter(3).Replace("""", "")
            txtVorname.Text = Spliter(7).Replace("""", "")
            txtNachname.Text = Spliter(5).Replace("""", "")
            Dim tmp As String = Spliter(9).Replace("""", "")
            ' The last token still ends with the closing brace of the response, which is stripped
            ' here after the quotes.
            txtEMail.Text = tmp.Replace("}", "")
        End Using
    End Sub


#End Region

End Class
