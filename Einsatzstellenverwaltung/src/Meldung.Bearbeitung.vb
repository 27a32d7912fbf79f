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
    ''' <summary>
    ''' Lists the messages of the current incident, newest first. The ID column keys Übernehmen_BTN.
    ''' </summary>
    Private Sub Meldungen_laden()
        Try
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "select ID, Abfassungszeit, Inhalt from " & Variable.Einsatz_aktuell & "_Meldung order by ID desc"
            reader = cmd.ExecuteReader()
            Meldungen_LV.Items.Clear()
            Do While reader.Read()
                Dim LI As New ListViewItem(reader("Abfassungszeit").ToString)
                LI.SubItems.Add(reader("Inhalt").ToString)
                LI.SubItems.Add(reader("ID").ToString)
                Meldungen_LV.Items.Add(LI)
            Loop
            reader.Close()
        Catch ex As Exception
            If Funkruf.debug = True Then MsgBox(ex.Message)
        End Try
        con.Close()
    End Sub

    Private Sub Felder_leeren()
        For Each RB As RadioButton In New RadioButton() {Auf_Fernmelder_RB, Auf_Funker_RB, Auf_Melder_RB, Bef_Fernmelder_RB, Bef_Funker_RB, Bef_Melder_RB, Bef_Fax_RB, Eingang_RB, Ausgang_RB}
            RB.Checked = False
        Next
        For Each TXT As TextBoxBase In New TextBoxBase() {Eingang_NR_TXT, Ausgang_NR_TXT, Spruchkopf_TXT, Vorrangstufe_TXT, Anschrift_TXT, Inhalt_RTB, Abfassungszeit_MB, Absender_TXT, Vermerke_RTB}
            TXT.Clear()
        Next
        Funkruf_txt.SelectedIndex = -1
        Funkruf_txt.Text = ""
        Gesprächsnotiz_CB.Checked = False
        ' Empty fields are a new message: without the loaded one's ID and read marks, unticking
        ' gelesen stores nothing and the next Senden inserts.
        Meldung_ID = ""
        gelesen_CB.Tag = Nothing
        gelesen_CB.Checked = False
        ' The print skips these labels while they show their captions.
        Zeichen_LBL.Text = "Zeichen"
        Funktion_LBL.Text = "Funktion"
        Quittung_Uhrzeit_LBL.Text = "Uhrzeit"
        Quittung_Zeichen_LBL.Text = "Zeichen"
    End Sub

    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        Felder_leeren()
    End Sub

    ''' <summary>
    ''' Starts a new message: empty fields, every function available again, composed now.
    ''' </summary>
    Private Sub neu_BTN_Click(sender As Object, e As EventArgs) Handles neu_BTN.Click
        Felder_leeren()
        zugeteilt_LV.Items.Clear()
        Funktion_laden()
        Abfassungszeit_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
    End Sub

    Private Sub verschieben_BTN_Click(sender As Object, e As EventArgs) Handles verschiebenrechts_BTN.Click, verschiebenlinks_BTN.Click
        ' Rechts hands the selected functions to the message, links takes them back.
        Dim von As ListView = If(sender Is verschiebenrechts_BTN, verfügbar_LV, zugeteilt_LV)
        Dim nach As ListView = If(sender Is verschiebenrechts_BTN, zugeteilt_LV, verfügbar_LV)
        For Each LI As ListViewItem In von.SelectedItems.Cast(Of ListViewItem).ToArray
            von.Items.Remove(LI)
            nach.Items.Add(LI)
        Next
    End Sub

    ''' <summary>
    ''' Loads the message selected in the list into the form, so it can be routed, marked as read
    ''' and printed. Senden then saves it back under its ID.
    ''' </summary>
    Private Sub Übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles Übernehmen_BTN.Click
        If Meldungen_LV.SelectedItems.Count <> 1 Then Exit Sub
        Felder_leeren()
        zugeteilt_LV.Items.Clear()
        Funktion_laden()
        Meldung_ID = Meldungen_LV.SelectedItems(0).SubItems(2).Text
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Meldung where ID = ?"
        cmd.Parameters.AddWithValue("?", CInt(Meldung_ID))
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            Auf_Fernmelder_RB.Checked = reader("Aufnahmevermerk").ToString = "Fernmelder"
            Auf_Funker_RB.Checked = reader("Aufnahmevermerk").ToString = "Funker"
            Auf_Melder_RB.Checked = reader("Aufnahmevermerk").ToString = "Melder"
            Bef_Fernmelder_RB.Checked = reader("Beförderungsvermerk").ToString = "Fernmelder"
            Bef_Funker_RB.Checked = reader("Beförderungsvermerk").ToString = "Funker"
            Bef_Melder_RB.Checked = reader("Beförderungsvermerk").ToString = "Melder"
            Bef_Fax_RB.Checked = reader("Beförderungsvermerk").ToString = "Fax"
            Eingang_RB.Checked = CBool(reader("Eingang_RB"))
            Eingang_NR_TXT.Text = reader("Eingang_NR").ToString
            Ausgang_RB.Checked = CBool(reader("Ausgang_RB"))
            Ausgang_NR_TXT.Text = reader("Ausgang_NR").ToString
            Funkruf_txt.Text = reader("Funkruf").ToString
            Spruchkopf_TXT.Text = reader("Spruchkopf").ToString
            Vorrangstufe_TXT.Text = reader("Vorrangstufe").ToString
            Anschrift_TXT.Text = reader("Anschrift").ToString
            Gesprächsnotiz_CB.Checked = CBool(reader("Gesprächsnotiz"))
            Inhalt_RTB.Text = reader("Inhalt").ToString
            Abfassungszeit_MB.Text = reader("Abfassungszeit").ToString
            Absender_TXT.Text = reader("Absender").ToString
            Quittung_Uhrzeit_LBL.Text = reader("Quittung_Uhrzeit").ToString
            Quittung_Zeichen_LBL.Text = reader("Quittung_Zeichen").ToString
            Vermerke_RTB.Text = reader("vermerke").ToString
            Zeichen_LBL.Text = reader("Zeichen").ToString
            Funktion_LBL.Text = reader("Funktion").ToString
            ' Meldung_an and gelesen hold function names separated by ";".
            For Each Eintrag As String In reader("Meldung_an").ToString.Split(";"c)
                verfügbar_LV.Items.RemoveByKey(Eintrag)
                If Eintrag <> "" Then zugeteilt_LV.Items.Add(Eintrag).Name = Eintrag
            Next
            gelesen_CB.Tag = reader("gelesen").ToString
            gelesen_CB.Checked = reader("gelesen").ToString.Split(";"c).Contains(Funkruf.Dispo_Funktion)
        End If
        reader.Close()
        con.Close()
        cmd.Parameters.Clear()
    End Sub

    ''' <summary>
    ''' Saves a new message (and enters it in the radio log) or, after Übernehmen, the loaded one;
    ''' then tells every station to reload its list and starts a new message.
    ''' </summary>
    Private Sub senden_btn_Click(sender As Object, e As EventArgs) Handles senden_btn.Click
        Aufnahmevermerk = If(Auf_Fernmelder_RB.Checked, "Fernmelder", If(Auf_Funker_RB.Checked, "Funker", If(Auf_Melder_RB.Checked, "Melder", "")))
        Beförderungsvermerk = If(Bef_Fernmelder_RB.Checked, "Fernmelder", If(Bef_Funker_RB.Checked, "Funker", If(Bef_Melder_RB.Checked, "Melder", If(Bef_Fax_RB.Checked, "Fax", ""))))
        If Meldung_ID = "" Then
            Zeichen_LBL.Text = Funkruf.Dispo_Kürzel
            Funktion_LBL.Text = Funkruf.Dispo_Funktion
            Quittung_Uhrzeit_LBL.Text = DateTime.Now.ToString
            Quittung_Zeichen_LBL.Text = Funkruf.Dispo_Kürzel
        End If
        Dim gelesen As String = If(CStr(gelesen_CB.Tag), "")
        If gelesen_CB.Checked And Not gelesen.Split(";"c).Contains(Funkruf.Dispo_Funktion) Then gelesen = (gelesen & ";" & Funkruf.Dispo_Funktion).Trim(";"c)
        Dim Spalten() As String = {"Aufnahmevermerk", "Beförderungsvermerk", "Eingang_RB", "Eingang_NR", "Ausgang_RB", "Ausgang_NR", "Funkruf", "Spruchkopf", "Vorrangstufe", "Anschrift",
            "Gesprächsnotiz", "Inhalt", "Abfassungszeit", "Absender", "Quittung_Uhrzeit", "Quittung_Zeichen", "vermerke", "Meldung_an", "gelesen", "Zeichen", "Funktion"}
        Dim Werte() As Object = {Aufnahmevermerk, Beförderungsvermerk, Eingang_RB.Checked, Eingang_NR_TXT.Text, Ausgang_RB.Checked, Ausgang_NR_TXT.Text, Funkruf_txt.Text, Spruchkopf_TXT.Text, Vorrangstufe_TXT.Text, Anschrift_TXT.Text,
            Gesprächsnotiz_CB.Checked, Inhalt_RTB.Text, Abfassungszeit_MB.Text, Absender_TXT.Text, Quittung_Uhrzeit_LBL.Text, Quittung_Zeichen_LBL.Text, Vermerke_RTB.Text,
            String.Join(";", zugeteilt_LV.Items.Cast(Of ListViewItem).Select(Function(LI) LI.Text)), gelesen, Zeichen_LBL.Text, Funktion_LBL.Text}
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        If Meldung_ID = "" Then
            cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & "_Meldung (" & String.Join(", ", Spalten) & ") values (" & String.Join(", ", Spalten.Select(Function(Spalte) "?")) & ")"
        Else
            cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Meldung set " & String.Join(" = ?, ", Spalten) & " = ? where ID = ?"
        End If
        For Each Wert As Object In Werte
            cmd.Parameters.AddWithValue("?", Wert)
        Next
        If Meldung_ID <> "" Then cmd.Parameters.AddWithValue("?", CInt(Meldung_ID))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        If Meldung_ID = "" Then meldungen.Meldung_Funkptrotokoll_eintragen(Absender_TXT.Text, Anschrift_TXT.Text, Inhalt_RTB.Text, DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Meldung", "", False)
        Funkruf.DB_Update_Senden("meldungenlesen")
        Funkruf.DB_Update_Senden("funkprotokoll")
        neu_BTN_Click(neu_BTN, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A message can be sent once it has a content; each entry of the pad looks at it again.
    ''' </summary>
    Private Sub Eingabe_geändert(sender As Object, e As EventArgs) Handles Absender_TXT.TextChanged, Anschrift_TXT.TextChanged, Inhalt_RTB.TextChanged, Spruchkopf_TXT.TextChanged, Vorrangstufe_TXT.TextChanged, Funkruf_txt.SelectedIndexChanged
        senden_btn.Enabled = Inhalt_RTB.Text <> ""
    End Sub

    ''' <summary>
    ''' A call sign typed in full is selected in the list, since the print takes the selected one.
    ''' </summary>
    Private Sub Funkruf_txt_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_txt.TextChanged
        Dim i As Integer = Funkruf_txt.FindStringExact(Funkruf_txt.Text)
        If i >= 0 And i <> Funkruf_txt.SelectedIndex Then Funkruf_txt.SelectedIndex = i
    End Sub

    ''' <summary>
    ''' A number entered marks the direction it belongs to; choosing a direction drops the number of
    ''' the other one, as the print shows only the number beside the chosen mark.
    ''' </summary>
    Private Sub Nummer_TextChanged(sender As Object, e As EventArgs) Handles Eingang_NR_TXT.TextChanged, Ausgang_NR_TXT.TextChanged
        If sender Is Eingang_NR_TXT And Eingang_NR_TXT.Text <> "" Then Eingang_RB.Checked = True
        If sender Is Ausgang_NR_TXT And Ausgang_NR_TXT.Text <> "" Then Ausgang_RB.Checked = True
    End Sub

    Private Sub Richtung_CheckedChanged(sender As Object, e As EventArgs) Handles Eingang_RB.CheckedChanged, Ausgang_RB.CheckedChanged
        If Eingang_RB.Checked Then Ausgang_NR_TXT.Clear()
        If Ausgang_RB.Checked Then Eingang_NR_TXT.Clear()
    End Sub

    ''' <summary>
    ''' The notes of how the message came in (Aufnahme) and went on (Beförderung) follow the buttons.
    ''' </summary>
    Private Sub Vermerk_CheckedChanged(sender As Object, e As EventArgs) Handles Auf_Fernmelder_RB.CheckedChanged, Auf_Funker_RB.CheckedChanged, Auf_Melder_RB.CheckedChanged, Bef_Fernmelder_RB.CheckedChanged, Bef_Funker_RB.CheckedChanged, Bef_Melder_RB.CheckedChanged, Bef_Fax_RB.CheckedChanged
        Aufnahmevermerk = If(Auf_Fernmelder_RB.Checked, "Fernmelder", If(Auf_Funker_RB.Checked, "Funker", If(Auf_Melder_RB.Checked, "Melder", "")))
        Beförderungsvermerk = If(Bef_Fernmelder_RB.Checked, "Fernmelder", If(Bef_Funker_RB.Checked, "Funker", If(Bef_Melder_RB.Checked, "Melder", If(Bef_Fax_RB.Checked, "Fax", ""))))
    End Sub

    ''' <summary>
    ''' A loaded message ticked or unticked as read is stored at once for the dispatcher's function.
    ''' </summary>
    Private Sub gelesen_CB_CheckedChanged(sender As Object, e As EventArgs) Handles gelesen_CB.CheckedChanged
        If Meldung_ID = "" Then Exit Sub
        Dim Funktionen As List(Of String) = If(CStr(gelesen_CB.Tag), "").Split(";"c).Where(Function(f) f <> "" And f <> Funkruf.Dispo_Funktion).ToList()
        If gelesen_CB.Checked Then Funktionen.Add(Funkruf.Dispo_Funktion)
        If String.Join(";", Funktionen) = If(CStr(gelesen_CB.Tag), "") Then Exit Sub
        gelesen_CB.Tag = String.Join(";", Funktionen)
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "update " & Variable.Einsatz_aktuell & "_Meldung set gelesen = ? where ID = ?"
        cmd.Parameters.AddWithValue("?", gelesen_CB.Tag)
        cmd.Parameters.AddWithValue("?", CInt(Meldung_ID))
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
        Funkruf.DB_Update_Senden("meldungenlesen")
    End Sub

    ''' <summary>
    ''' One message chosen in the list can be taken over; a click on it takes it over at once.
    ''' </summary>
    Private Sub Meldungen_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Meldungen_LV.SelectedIndexChanged
        Übernehmen_BTN.Enabled = Meldungen_LV.SelectedItems.Count = 1
    End Sub

    Private Sub Meldungen_LV_MouseUp(sender As Object, e As MouseEventArgs) Handles Meldungen_LV.MouseUp
        If e.Button = MouseButtons.Left And Meldungen_LV.SelectedItems.Count = 1 Then Übernehmen_BTN_Click(Übernehmen_BTN, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Functions can be handed over or taken back only while some are chosen.
    ''' </summary>
    Private Sub Funktionen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles verfügbar_LV.SelectedIndexChanged, zugeteilt_LV.SelectedIndexChanged
        verschiebenrechts_BTN.Enabled = verfügbar_LV.SelectedItems.Count > 0
        verschiebenlinks_BTN.Enabled = zugeteilt_LV.SelectedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Prints the four-part form: white original and the green, red and yellow copies
    ''' (durchschlag 0 to 3, see PrintDocumentBrief_PrintPage).
    ''' </summary>
    Private Sub Meldung_Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Meldung_Drucken_BTN.Click
        If XML_Verarbeitung.XML_lesen("Standarddrucker", True) = False Then
            Dim pdi As New PrintDialog
            pdi.Document = PrintDocument1
            If pdi.ShowDialog <> DialogResult.OK Then Exit Sub
        End If
        For i As Integer = 0 To 3
            durchschlag = i.ToString
            nummer = 1
            PrintDocument1.Print()
        Next
    End Sub
End Class
