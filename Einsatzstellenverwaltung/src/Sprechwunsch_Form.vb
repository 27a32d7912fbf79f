' Shows the vehicles held in Funkruf.status_5 (name plus a second value) and makes their rows
' blink. The list is rebuilt on load and whenever Funkruf raises add_sprechwunsch. The connection
' string is taken from Funkruf.con_text on load and again when update_DB_Pfad fires; both handlers
' are attached on Load and removed on FormClosed. Acknowledging a request sends an update message,
' writes a log row into the current mission's table, and closes the form once the list is empty.
Imports System.Data.Oledb

Public Class Sprechwunsch_Form
    ''' <summary>
    ''' con and cmd are shared by every database step; db_connection binds cmd to con, so it must
    ''' run before any query.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader

    Sub Sprechwunsch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same delegates are removed on FormClosed so these shared events stop calling into a
        ' closed form.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.add_sprechwunsch, AddressOf add_sprechwunsch
        db_connection()
        add_sprechwunsch()
    End Sub

    Private Sub Sprechwunsch_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.add_sprechwunsch, AddressOf add_sprechwunsch
    End Sub

    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub add_sprechwunsch()
        ' Clearing first keeps repeated raises from duplicating rows; the key fills the first
        ' column and the value the second.
        Sprechwunsch_LV.Items.Clear()
        For Each pair As KeyValuePair(Of String, String) In Funkruf.status_5
            Sprechwunsch_LV.Items.Add(pair.Key.ToString).SubItems.Add(pair.Value.ToString)
        Next
    End Sub

    Private Sub Sprechwunsch_Timer_Tick(sender As Object, e As EventArgs) Handles Sprechwunsch_Timer.Tick
        If Sprechwunsch_LV.Items.Count > 0 Then
            For i = 0 To Sprechwunsch_LV.Items.Count - 1 Step 1
                ' The parity of the current second decides the pattern. At second 14, row 0 gets
                ' the status 5 colour and row 1 turns white; at second 15 this reverses, so
                ' neighbouring rows swap colours each tick.
                If (DateTime.Now.ToString("ss") Mod 2) = 0 Then
                    If i Mod 2 = 0 Then
                        Sprechwunsch_LV.Items(i).BackColor = Fahrzeuge.get_farbe("5")
                    ElseIf i Mod 2 = 1 Then
                        Sprechwunsch_LV.Items(i).BackColor = Color.White
                    End If
                ElseIf (DateTime.Now.ToString("ss") Mod 2) = 1 Then
                    If i Mod 2 = 1 Then
                        Sprechwunsch_LV.Items(i).BackColor = Fahrzeuge.get_farbe("5")
                    ElseIf i Mod 2 = 0 Then
                        Sprechwunsch_LV.Items(i).BackColor = Color.White
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub Sprechwunsch_CMS_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Sprechwunsch_CMS.Opening
        Sprechwunsch_quittiern_TSMI.Text = "Sprechwunsch von " + Sprechwunsch_LV.SelectedItems(0).Text + "  quittieren"
    End Sub

    Private Sub Sprechwunsch_LV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Sprechwunsch_LV.MouseUp
        ' Without a selection no menu is attached, which keeps the menu handlers from reading
        ' SelectedItems(0) on an empty selection.
        If Sprechwunsch_LV.SelectedItems.Count = 0 Or Sprechwunsch_LV.Items.Count = 0 Then
            Me.Sprechwunsch_LV.ContextMenuStrip = Nothing
        Else
            Me.Sprechwunsch_LV.ContextMenuStrip = Sprechwunsch_CMS
        End If
    End Sub

    Private Sub Sprechwunsch_quittiern_TSMI_Click(sender As System.Object, e As System.EventArgs) Handles Sprechwunsch_quittiern_TSMI.Click
        Dim dieses_FZ As String = Sprechwunsch_LV.SelectedItems(0).Text
        Funkruf.DB_Update_Senden("Sprechwunsch_abgearbeitet$" + dieses_FZ)

        Dim ELFZ As String = Nothing
        con.Open()
        ' If several rows match, the last one read wins.
        cmd.CommandText = "select * from Checklist where ID = " + Einsatz_aktuell
        reader = cmd.ExecuteReader
        While reader.Read
            ELFZ = reader("ELFZ").ToString
        End While
        reader.Close()
        con.Close()

        ' In VB a string equals Nothing when it is empty too, so both a missing row and an empty
        ' ELFZ field fall back to "Leitstelle".
        If ELFZ = Nothing Then ELFZ = "Leitstelle"
        con.Open()
        cmd.Parameters.Clear()
        ' The table name is the current mission; OleDb binds the ? marks by position, so the
        ' AddWithValue calls must follow the column order.
        cmd.CommandText = "insert into " + Einsatz_aktuell + " (Von, An, Meldung, Zeit, Disponent, ENR, Typ) values (?, ?, ?, ?, ?, ?, 'Status')"
        cmd.Parameters.AddWithValue("@Von", ELFZ)
        cmd.Parameters.AddWithValue("@An", dieses_FZ)
        cmd.Parameters.AddWithValue("@Meldung", "Sprechwunsch von " + dieses_FZ + " quittiert")
        cmd.Parameters.AddWithValue("@Zeit", DateTime.Now.ToString())
        cmd.Parameters.AddWithValue("@Disponent", Funkruf.Dispo_Kürzel)
        cmd.Parameters.AddWithValue("@ENR", Fahrzeuge.get_FZ_ENR_from_Funkruf(dieses_FZ))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()

        Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
        ' The form closes itself once no requests remain in the list.
        If Sprechwunsch_LV.Items.Count = 0 Then Me.Close()
    End Sub

    Private Sub EinsatzÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EinsatzÖffnenToolStripMenuItem.Click
        Fahrzeuge.Einsatz_öffnen(Sprechwunsch_LV.SelectedItems(0).Text)
    End Sub

    Private Sub RückmeldungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RückmeldungToolStripMenuItem.Click
        Dim dieses_FZ As String = Sprechwunsch_LV.SelectedItems(0).Text
        Funkruf.DB_Update_Senden("Sprechwunsch_abgearbeitet$" + dieses_FZ)
        ' Like acknowledging, this first sends the handled message for the vehicle.
        Fahrzeuge.Rückmeldung(dieses_FZ, "", False)
    End Sub

End Class
