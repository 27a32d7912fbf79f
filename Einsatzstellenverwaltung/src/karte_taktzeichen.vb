' Shows the tactical symbols of the current operation in a grid, lets the user delete selected
' ones, and centres the map on a symbol when it is double-clicked. On load the form subscribes to
' two Funkruf events: one re-points the connection string, the other reloads the grid. Closing the
' form removes both handlers. After a delete the grid is reloaded and Funkruf.DB_Update_Senden is
' called with "Lagekarte".
Imports System.Data.OleDb

Public Class karte_taktzeichen
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand()
    Dim reader As OleDbDataReader
    Dim dt_Objekte As New DataTable
    Dim DA_Objekte As OleDbDataAdapter

    Private Sub db_connection() 'Datenbankverbindung herstellen
        con.ConnectionString() = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub karte_taktzeichen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Event_Karte, AddressOf DatenHolen
        db_connection()
        DatenHolen()
    End Sub
    ''' <summary>
    ''' Mirrors the AddHandler calls in Load, so the shared events stop calling into this form once
    ''' it is closed.
    ''' </summary>
    Private Sub karte_taktzeichen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Update_Event_Karte, AddressOf DatenHolen
    End Sub
    Sub DatenHolen()
        ' Clearing before Fill stops rows being appended to the old ones on each reload.
        dt_Objekte.Clear()

        ' The column order is relied on elsewhere: index 0 (AutoID) is hidden and used for
        ' deleting, and indexes 3 and 4 (Latitude, Longitude) are read on double-click.
        DA_Objekte = New OleDbDataAdapter("select AutoID,Typ AS Art,Name,lat AS Latitude,lng AS Longitude from " & Einsatz_aktuell & "_tblTaktZeichen order by typ", con)
        DA_Objekte.Fill(dt_Objekte)
        Karte_taktzeichen_DT_to_DGV(dt_Objekte)
    End Sub

    Sub Karte_taktzeichen_DT_to_DGV(dt As DataTable)
        Taktische_Zeichen_DGV.DataSource = dt_Objekte
        Taktische_Zeichen_DGV.Columns(0).Visible = False
        Taktische_Zeichen_DGV.ClearSelection()
        lbAnzahl.Text = "Anzahl: " & Taktische_Zeichen_DGV.RowCount
    End Sub

    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        If Taktische_Zeichen_DGV.SelectedRows.Count > 0 Then
            If MessageBox.Show("Wollen Sie den ausgewählten Datensatz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = vbNo Then
                Exit Sub
            End If
            For Each z As DataGridViewRow In Taktische_Zeichen_DGV.SelectedRows
                ' The connection is opened and closed for each row. Finally closes it even if a
                ' delete throws, but the exception still ends the loop.
                con.Open()
                Try
                    cmd.CommandText = "delete from " & Einsatz_aktuell & "_tblTaktZeichen where AutoID = ?"
                    ' cmd is shared, so old parameters must go. OleDb binds the ? placeholders by
                    ' position, not by name.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@AutoID", z.Cells(0).Value)
                    cmd.ExecuteNonQuery()
                Finally
                    con.Close()
                End Try
            Next
            DatenHolen()
            ' Selection was cleared during the reload, so nothing is selected to delete.
            btnLöschen.Enabled = False
            Funkruf.DB_Update_Senden("Lagekarte")
        Else
            MessageBox.Show("Bitte Taktisches Zeichen auswählen")
        End If
    End Sub

    Private Sub Taktische_Zeichen_DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles Taktische_Zeichen_DGV.MouseClick
        If Taktische_Zeichen_DGV.SelectedRows.Count = 0 Then
            btnLöschen.Enabled = False
        Else
            btnLöschen.Enabled = True
        End If
    End Sub

    Private Sub Taktische_Zeichen_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Taktische_Zeichen_DGV.MouseDoubleClick
        If Taktische_Zeichen_DGV.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' Passes latitude and longitude as strings from the first selected row.
        Funkruf.Karte_GeheZu_Koordinate(Taktische_Zeichen_DGV.SelectedRows(0).Cells(3).Value.ToString, Taktische_Zeichen_DGV.SelectedRows(0).Cells(4).Value.ToString)
    End Sub

End Class
