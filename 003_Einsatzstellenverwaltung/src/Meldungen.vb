Partial Public Class Meldung
    Inherits System.Windows.Forms.UserControl

    Private Sub Meldung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '#####  Update Event  #####
        'dient zur aktualisierung der Meldungsliste
        AddHandler Funkruf.Update_Event_Meldungen, AddressOf Meldungen_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Update_Userliste, AddressOf Funktion_laden


        ' The connection string must be set before any query; update_DB_Pfad repeats this when the
        ' path changes.
        db_connection()
        Funktion_laden()
        Meldungen_laden()

        ' The reviewer label is shown to every role except the reviewer.
        If Funkruf.Dispo_Funktion = "Sichter" Then
            Me.Sichter_LBL.Visible = False
        Else
            Me.Sichter_LBL.Visible = True
        End If

        'Vorschlag für Funkrufname aus der Datenbank laden
        con.Close()
        ' con is shared by every loader, and Open fails on a connection that is already open,
        ' hence the close first.
        con.Open()
        'lade Funkrufname
        If Funkruf.örtlich = True Then
            cmd.CommandText = "select * from Funkruf where Stadt = '" & XML_Verarbeitung.XML_lesen("Stadt", False).Replace("'", "''") & "'order by Funkruf"
        Else
            cmd.CommandText = "select * from Funkruf order by Funkruf"
        End If
        reader = cmd.ExecuteReader()

        While reader.Read()
            ' Call signs are added only once, on load, and are not refreshed by the update events.
            Funkruf_txt.Items.Add(reader("Funkruf"))
        End While

        reader.Close()
        con.Close()
    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Funktion_laden()
        con.Close()
        Try
            'Update Funktionsliste
            con.Close()
            con.Open()
            cmd.CommandText = "select * from Funktion"
            reader = cmd.ExecuteReader()
            ' Cleared after the query starts, because every Update_Userliste rebuilds the list; if
            ' the open or query fails, the old entries stay.
            verfügbar_LV.Items.Clear()
            Do While reader.Read()
                ' Empty and NULL roles are skipped, since DBNull gives an empty string here.
                If reader("Funktion").ToString <> "" Then
                    Dim LI As New ListViewItem(reader("Funktion").ToString)
                    ' ContainsKey and RemoveByKey below look items up by Name, so Name must equal
                    ' the role text.
                    LI.Name = LI.Text
                    Me.verfügbar_LV.Items.Add(LI)
                End If
            Loop
            reader.Close()
            ' Leiter and S1 to S7 are always offered, even when the Funktion table lacks them;
            ' ContainsKey finds rows already read because of the Name set above, so none appear
            ' twice.
            If Not Me.verfügbar_LV.Items.ContainsKey("Leiter") Then Me.verfügbar_LV.Items.Add("Leiter").Name = "Leiter"
            If Not Me.verfügbar_LV.Items.ContainsKey("S1") Then Me.verfügbar_LV.Items.Add("S1").Name = "S1"
            If Not Me.verfügbar_LV.Items.ContainsKey("S2") Then Me.verfügbar_LV.Items.Add("S2").Name = "S2"
            If Not Me.verfügbar_LV.Items.ContainsKey("S3") Then Me.verfügbar_LV.Items.Add("S3").Name = "S3"
            If Not Me.verfügbar_LV.Items.ContainsKey("S4") Then Me.verfügbar_LV.Items.Add("S4").Name = "S4"
            If Not Me.verfügbar_LV.Items.ContainsKey("S5") Then Me.verfügbar_LV.Items.Add("S5").Name = "S5"
            If Not Me.verfügbar_LV.Items.ContainsKey("S6") Then Me.verfügbar_LV.Items.Add("S6").Name = "S6"
            If Not Me.verfügbar_LV.Items.ContainsKey("S7") Then Me.verfügbar_LV.Items.Add("S7").Name = "S7"
            ' Sichter is never a routing target, even if the table lists it; this must come after
            ' the additions above.
            verfügbar_LV.Items.RemoveByKey("Sichter")
        Catch ex As Exception
            If Funkruf.debug = True Then MsgBox(ex.Message)
        End Try
        con.Close()
    End Sub
End Class
