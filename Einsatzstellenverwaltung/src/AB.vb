' Maintains the list of entries held in the per-operation table named from Einsatz_aktuell plus
' "_AB", shown in a grid, and lets the user add, rename and delete them. Each write goes first to
' the master table AB and then to the per-operation table with the same parameters. The modus
' field links the menu handlers to the shared variabel button, which runs either the insert or the
' update. Daten_laden reloads the grid after each change. On load, the order is: subscribe to
' events, set the connection string, load the data, remember the panel height, then apply the
' login state.
Imports System.Data.OleDb


Public Class AB

    ''' <summary>
    ''' One connection and one command are shared by every method. Each operation calls Close before
    ''' Open so it starts from a closed connection, and clears the parameters because the command
    ''' keeps them between uses.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Holds "read", "New" or "change". The menu handlers set it, variabel_Click reads it to choose
    ''' insert or update, and saving or deleting resets it to "read".
    ''' </summary>
    Dim modus As String = "read"
    Public WLF_AB As WLF
    ''' <summary>
    ''' Captured at load, before angemeldet can shrink the panel to height 0, so a later login can
    ''' restore the designed height.
    ''' </summary>
    Dim Bearbeitung_PNL_Höhe As Integer

    Private Sub AB_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' These shared events push login changes and database-path changes into this form.
        ' FormClosed removes the same handlers so a closed form is not called.
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        Daten_laden()
        Bearbeitung_PNL_Höhe = Bearbeitung_PNL.Height
        angemeldet()
    End Sub
    Private Sub AB_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
    ''' <summary>
    ''' Only assigns the connection string and binds the command to the connection; opening happens
    ''' in each operation.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub variabel_Click(sender As Object, e As EventArgs) Handles variabel.Click
        ' Validation compares against the rows currently in the grid, not the database. In change
        ' mode, a matching name is only an error when it differs from the selected row's name. For
        ' example, saving "AB-1" unchanged passes, but renaming it to an existing "AB-2" is
        ' rejected.
        If modus = "New" Or modus = "change" Then
            If Bezeichnung_txt.Text = "" Then
                Dim Fehler As New Info_Dialog("Namen eintragen", Color.Red)
                Fehler.ShowDialog()
                Exit Sub
            End If
            Dim i As Integer
            For i = 0 To Abrollbehälter_DGV.RowCount - 1
                If modus = "New" Then
                    If Abrollbehälter_DGV.Rows(i).Cells(0).Value.ToString = Bezeichnung_txt.Text Then
                        Dim fehler As New Info_Dialog("Abrollbehälter bereits Vorhanden", Color.Red)
                        fehler.Show()
                        Exit Sub
                    End If
                End If
                If modus = "change" Then
                    If Abrollbehälter_DGV.Rows(i).Cells(0).Value.ToString = Bezeichnung_txt.Text And Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString <> Bezeichnung_txt.Text Then
                        Dim fehler As New Info_Dialog("Abrollbehälter bereits Vorhanden", Color.Red)
                        fehler.Show()
                        Exit Sub
                    End If
                End If
            Next
        End If
        ' OleDb binds the ? placeholders by position, so the parameter names are ignored and the
        ' AddWithValue order must match the column order. The success dialog reflects only the
        ' second insert's row count.
        If modus = "New" Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AB", Bezeichnung_txt.Text)
            cmd.Parameters.AddWithValue("@home", Standort_CB.Text)
            cmd.CommandText = "insert into AB (AB, home) values (?, ?)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_AB (AB, home) values (?, ?)"
            Dim Anzahl As Integer = cmd.ExecuteNonQuery
            If Anzahl > 0 Then
                Dim Dialog As New Info_Dialog("Datensatz erfolgreich gespeichert", Color.Green)
                Dialog.Show()
            End If
        End If
        If modus = "change" Then
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AB", Bezeichnung_txt.Text)
            cmd.Parameters.AddWithValue("@home", Standort_CB.Text)
            ' The third parameter is the old name from the selected row and feeds "where AB = ?".
            ' This works because the grid stays disabled while in change mode, so the selection
            ' cannot move.
            cmd.Parameters.AddWithValue("@altAB", Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.CommandText = "update AB set AB = ?, Home = ? where AB = ?"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update " & Einsatz_aktuell & "_AB set AB = ?, home = ? where AB = ?"
            Dim Anzahl As Integer = cmd.ExecuteNonQuery
            If Anzahl > 0 Then
                Dim Dialog As New Info_Dialog("Datensatz erfolgreich geändert", Color.Green)
                Dialog.Show()
            End If

        End If
        ' Runs after either branch, and alone when modus is "read": re-enables the grid, hides the
        ' panel, returns to read mode and reloads the grid.
        Abrollbehälter_DGV.Enabled = True
        Bearbeitung_PNL.Visible = False
        con.Close()
        modus = "read"
        Daten_laden()
    End Sub

    ''' <summary>
    ''' When logged in, the panel gets its stored height and the menu is shown; otherwise the panel
    ''' is collapsed to height 0 and the menu is hidden. Delete-all is enabled only for
    ''' Konfigurator, with a tooltip explaining why otherwise.
    ''' </summary>
    Private Sub angemeldet()
        If Funkruf.angemeldet = True Then
            Bearbeitung_PNL.Size = New Size(324, Bearbeitung_PNL_Höhe)
            ABMenüStrip.Visible = True
        Else
            Bearbeitung_PNL.Size = New Size(324, 0)
            ABMenüStrip.Visible = False  'Versuch'
        End If
        If Funkruf.Konfigurator = True Then
            AlleLöschenToolStripMenuItem.Enabled = True
            AlleLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            AlleLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            AlleLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Art becomes "AB" when the name starts with "AB-" and "sonstige" otherwise. In VB, comparing
    ''' a string with = Nothing is also true for "", so an empty WLF cell sets neu. For example,
    ''' name "AB-Mulde" with an empty WLF cell gives "AB", True. The grid reloads after the modal
    ''' dialog closes.
    ''' </summary>
    Private Sub Abrollbehälter_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Abrollbehälter_DGV.MouseDoubleClick
        If Abrollbehälter_DGV.SelectedRows.Count = 1 Then
            Dim Art As String = "AB"
            Dim neu As Boolean = False
            If Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString.StartsWith("AB-") Then
                Art = "AB"
            Else
                Art = "sonstige"
            End If
            If Abrollbehälter_DGV.SelectedRows(0).Cells(2).Value.ToString = Nothing Then
                neu = True
            Else
                neu = False
            End If

            WLF_AB = New WLF(Abrollbehälter_DGV.SelectedRows(0).Cells(2).Value.ToString, Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString, Art, neu, False, False)
            WLF_AB.ShowDialog(Me)
            Call Daten_laden()

        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid sorted by AB with cells 0–4 as AB, Standort, WLF, Home, ID. The other
    ''' handlers rely on that order: cell 0 is the name, 2 the WLF and 3 the Home.
    ''' </summary>
    Sub Daten_laden()


        con.Close()
        con.Open()

        cmd.Parameters.Clear()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_AB order by AB"
        reader = cmd.ExecuteReader
        Abrollbehälter_DGV.Rows.Clear()
        Standort_CB.Items.Clear()
        Do While reader.Read = True
            Abrollbehälter_DGV.Rows.Add(New Object() {reader("AB").ToString, reader("Standort").ToString, reader("WLF").ToString, reader("Home").ToString, reader("ID").ToString})
            ' Fills the combo with the distinct non-empty Home values, so it offers only existing
            ' locations.
            If reader("Home").ToString <> "" And Not Standort_CB.Items.Contains(reader("Home").ToString) Then
                Standort_CB.Items.Add(reader("Home").ToString)
            End If
        Loop
        con.Close()
        reader.Close()
        ' With nothing selected, change and delete show their error until the user picks a row.
        Abrollbehälter_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Prepares an empty form for inserting; the grid stays enabled in this mode.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        modus = "New"
        variabel.Text = "Hinzufügen"
        Bearbeitung_PNL.Visible = True
        Bezeichnung_txt.Text = ""
        Standort_CB.Text = ""
    End Sub

    ''' <summary>
    ''' Pre-fills the panel from cells 0 and 3, then disables the grid so the row used as the old
    ''' name cannot change before saving or cancelling.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        If Abrollbehälter_DGV.SelectedRows.Count = 0 Then
            Dim Fehler As New Info_Dialog("Abrollbehälter / Anhänger wählen und dann auf ""ändern""", Color.Red)
            Fehler.Show()
        Else
            modus = "change"
            variabel.Text = "Ändern"
            Bearbeitung_PNL.Visible = True
            Bezeichnung_txt.Text = Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString
            Standort_CB.Text = Abrollbehälter_DGV.SelectedRows(0).Cells(3).Value.ToString
            Abrollbehälter_DGV.Enabled = False
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        If Abrollbehälter_DGV.SelectedRows.Count = 0 Then
            Dim Fehler As New Info_Dialog("Abrollbehälter / Anhänger wählen und dann auf ""löschen""", Color.Red)
            Fehler.Show()
        Else
            ' After confirmation, deletes rows by name from both tables, then reloads the grid.
            If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", vbYesNo) = MsgBoxResult.No Then Exit Sub
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AB", Abrollbehälter_DGV.SelectedRows(0).Cells(0).Value.ToString)
            cmd.CommandText = "delete from AB where AB = ?"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_AB where AB = ?"
            cmd.ExecuteNonQuery()
            Dim Meldung As New Info_Dialog("Abrollbehälter / Anhänger gelöscht", Color.Green)
            Meldung.Show()
            con.Close()
            modus = "read"
            Daten_laden()
        End If
    End Sub

    Private Sub AlleLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleLöschenToolStripMenuItem.Click
        Dim Antwort As DialogResult = MessageBox.Show("Wollen Sie ALLE Abrollbehälter / Anhänger wirklich löschen?", " Abrollbehälter / Anhänge löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If Antwort = DialogResult.Yes Then
            ' A second check: the deletion proceeds unless the Anmelden dialog's Result() returns
            ' the text "False".
            Dim Anmeldung_WLF As New Anmelden("Konfigurator", 0)
            Anmeldung_WLF.ShowDialog(Me)
            If Not Anmeldung_WLF.Result() = "False" Then
                Try
                    Dim Anzahl As Integer = 0
                    con.Close()
                    con.Open()
                    cmd.Parameters.Clear()
                    cmd.CommandText = "delete from AB"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from " & Einsatz_aktuell & "_AB "
                    ' The count reported comes from the per-operation table only. The grid is
                    ' cleared here only when that count is above zero; any exception is shown in a
                    ' message box.
                    Anzahl = cmd.ExecuteNonQuery()
                    If Anzahl > 0 Then
                        Dim Meldung As New Info_Dialog("Es wurden " & Anzahl & " Abrollbehälter / Anhänger gelöscht", Color.Green)
                        Meldung.Show()
                        Abrollbehälter_DGV.Rows.Clear()
                    End If
                    con.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Dim Meldung As New Info_Dialog("Das Löschen aller  Abrollbehälter / Anhänge ist nicht möglich !", Color.Red)
                Meldung.Show()
                Exit Sub
            End If

        End If
        ' Also reached when the user answers No, or when the Try block fails; it is skipped only
        ' when the login is refused.
        If Konfiguration.Created = True Then
            Konfiguration.statistik_auslesen()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling hides the panel and re-enables the grid but leaves modus as it was.
    ''' </summary>
    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        Bearbeitung_PNL.Visible = False
        Abrollbehälter_DGV.Enabled = True
    End Sub

End Class
