' Collects new vehicles in a grid and then saves them to the current operation's vehicle table. A
' vehicle also goes into the master Funkruf table unless it is marked for this operation only. On
' load the form points the shared connection at Funkruf.con_text, fills the suggestion combo boxes
' from the operation's vehicle table, and loads the alarm addresses grouped by alarm route. Adding
' a vehicle validates the input and rejects duplicates found in the database or the grid, then
' appends a grid row; the save method reads that row back by cell index. All database access
' shares one connection, command and reader, and each database method closes and reopens the
' connection before it queries.
Imports System.Data.OleDb
Public Class Fahrzeugbearbeitung
    ''' <summary>
    ''' Shared by every database method in the form; db_connection sets its ConnectionString, so it
    ''' must run before the first query.
    ''' </summary>
    Dim con As New OleDb.OleDbConnection 'Öffnen einer Verbindung zu einer Datenbank
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Each query assigns a new reader to this field, so a reader from one method does not outlive
    ''' the next query.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' FormClosing
    ''' </summary>
    Private Sub Fahrzeugbearbeitung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only unsaved grid rows trigger a prompt: one row gets singular wording, more rows use
        ' the count label, and an empty grid closes without asking. Button2 (No) is the default,
        ' and answering No cancels the close.
        If Fahrzeugliste_DGV.Rows.Count = 1 Then
            Dim Antwort As DialogResult = MessageBox.Show("Wenn Sie dieses Fenster schließen, wird 1 Fahrzeug verworfen.", "Fahrzeug verwerfen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If Antwort = DialogResult.No Then e.Cancel = True
        End If
        If Fahrzeugliste_DGV.Rows.Count > 1 Then
            Dim Antwort As DialogResult = MessageBox.Show("Wenn Sie dieses Fenster schließen, werden " & Fahrzeuge_Zahl_LBL.Text & "  Fahrzeuge verworfen.", "Fahrzeuge verwerfen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If Antwort = DialogResult.No Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' FormClosed
    ''' </summary>
    Private Sub Fahrzeugbearbeitung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Unsubscribes so that later database path changes no longer reconfigure the connection of
        ' a closed form.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

    ''' <summary>
    ''' Form Load
    ''' </summary>
    Private Sub Fahrzeugbearbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Subscribing before the first db_connection call means later path changes re-point the
        ' connection; the connection must be set before Daten_laden and Statistik run.
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        Daten_laden()
        Statistik()
        Pflichtfelder_einfärben()

    End Sub

    ''' <summary>
    ''' db Connection function updatefähig
    ''' </summary>
    Private Sub db_connection()

        ' A ConnectionString can only be changed on a closed OleDbConnection; the other methods
        ' close the connection after use, which makes this update possible at any time.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

    End Sub

    ''' <summary>
    ''' lädt im aktuellen Einsatz alle Fahrzeuge in die Combo Boxen, lädt die Alarmadressen in das Listview
    ''' </summary>
    Private Sub Daten_laden()
        ' Organisation_Typ_CB is not cleared here, so its entries persist across reloads; the
        ' Contains check further down keeps them distinct.
        Funkruf_txt.Items.Clear()
        Stadt_TXT.Items.Clear()
        Ortswehr_txt.Items.Clear()
        Typ_TXT.Items.Clear()
        Bereitschaften_CB.Items.Clear()


        ' Open throws on an already open connection, while Close on a closed one does nothing, so
        ' closing first lets Open succeed in either state.
        con.Close()
        con.Open()

        cmd.Parameters.Clear()
        ' When örtlich is set, only vehicles whose Stadt equals the configured city are offered;
        ' otherwise all vehicles of the current operation are offered. Each operation has its own
        ' table named after Variable.Einsatz_aktuell plus "_Fahrzeuge".
        If Funkruf.örtlich = True Then
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge" & " where " & "Stadt" & " = ? order by Funkruf" 'bereitet Datenbankabage vor
            ' Concatenating with "" turns a Nothing result into an empty string, so the parameter
            ' never receives Nothing.
            cmd.Parameters.AddWithValue("@Stadt", XML_Verarbeitung.XML_lesen("Stadt", False) & "")
        Else
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Fahrzeuge order by Funkruf" 'bereitet Datenbankabage vor
        End If

        ' OleDb binds "?" placeholders by position, not by parameter name, so the one Stadt
        ' parameter fills the only placeholder.
        reader = cmd.ExecuteReader                                                  'Reader öffnen
        cmd.Parameters.Clear()
        Funkruf_txt.Items.Clear()

        While reader.Read ' geht so lange die satze durch, bis am ende angekommen ist
            Funkruf_txt.Items.Add(reader.Item("Funkruf").ToString)
            ' Each combo box receives every distinct non-empty value once; for example, two
            ' vehicles of Typ "LF" and one with an empty Typ yield a single "LF" entry.
            If Not Typ_TXT.Items.Contains(reader.Item("Typ").ToString) And Not reader.Item("Typ").ToString = "" Then Typ_TXT.Items.Add(reader.Item("Typ").ToString)
            If Not Stadt_TXT.Items.Contains(reader.Item("Stadt").ToString) And Not reader.Item("Stadt").ToString = "" Then Stadt_TXT.Items.Add(reader.Item("Stadt").ToString)
            If Not Ortswehr_txt.Items.Contains(reader.Item("ortswehr").ToString) And Not reader.Item("ortswehr").ToString = "" Then Ortswehr_txt.Items.Add(reader.Item("ortswehr").ToString)
            If reader.Item("Bereitschaft").ToString <> "" And Not Bereitschaften_CB.Items.Contains(reader.Item("Bereitschaft").ToString) And Not reader.Item("Bereitschaft").ToString = "" Then Bereitschaften_CB.Items.Add(reader.Item("Bereitschaft").ToString)
            If reader.Item("BOSTyp").ToString <> "" And Not Organisation_Typ_CB.Items.Contains(reader.Item("BOSTyp").ToString) And Not reader.Item("BOSTyp").ToString = "" Then Organisation_Typ_CB.Items.Add(reader.Item("BOSTyp").ToString)

        End While

        reader.Close() 'Lieferant  Datenleser und Verbindung schließen
        con.Close()

        ' Runs after the connection is closed because Alarmadressen_Laden reopens it itself.
        Alarmadressen_Laden()

    End Sub

    ''' <summary>
    ''' Rest
    ''' </summary>
    Private Sub Daten_aus_DGV_Laden()
        ' Adds the values of the unsaved grid rows to the suggestion lists so they can be picked
        ' for the next vehicle. Cells 0, 1, 2, 3 and 5 hold Funkruf, Typ, Stadt, Ortswehr and
        ' Bereitschaft. Unlike Daten_laden, this also adds empty values.
        For Each row As DataGridViewRow In Fahrzeugliste_DGV.Rows
            If Fahrzeugliste_DGV.RowCount > 0 Then
                If Not Funkruf_txt.Items.Contains(row.Cells(0).Value.ToString) Then Funkruf_txt.Items.Add(row.Cells(0).Value.ToString) 'Funkrufliste erweiteren
                If Not Typ_TXT.Items.Contains(row.Cells(1).Value.ToString) Then Typ_TXT.Items.Add(row.Cells(1).Value.ToString) 'Typenliste erweiteren
                If Not Stadt_TXT.Items.Contains(row.Cells(2).Value.ToString) Then Stadt_TXT.Items.Add(row.Cells(2).Value.ToString) 'Stadtliste erweiteren
                If Not Ortswehr_txt.Items.Contains(row.Cells(3).Value.ToString) Then Ortswehr_txt.Items.Add(row.Cells(3).Value.ToString)
                If Not Bereitschaften_CB.Items.Contains(row.Cells(5).Value.ToString) Then Bereitschaften_CB.Items.Add(row.Cells(5).Value.ToString) 'Bereitschaftenliste erweiteren
            End If
        Next
    End Sub

    ''' <summary>
    ''' Daten in db übertragen
    ''' </summary>
    Private Sub BTN_Übernehmen_Click(sender As Object, e As EventArgs) Handles BTN_Übernehmen.Click

        ' An empty grid saves nothing and only shows a red notice.
        If Fahrzeugliste_DGV.Rows.Count = 0 Then 'prüfen ob Eingaben richtig sind
            Dim Info_Dialog1 As New Info_Dialog("Keine Fahrzeuge eingetragen", System.Drawing.Color.Red)
            Info_Dialog1.Show()
        Else

            For Each row As DataGridViewRow In Fahrzeugliste_DGV.Rows 'für jede Zeile
                If Not row.IsNewRow Then 'wenn nicht neue Zeile

                    ' Cell 10 holds the CheckState of "only for this operation": Unchecked (0)
                    ' converts to False and Checked (1) to True, so only vehicles that are not
                    ' marked this way are also written to the master table.
                    If CBool(row.Cells(10).Value) = False Then 'wenn Fahrzeug nicht nur für Einsatz übernommen werden soll
                        con.Close() 'db öffnen
                        con.Open()
                        cmd.Parameters.Clear()
                        ' Status "2" and Standort "Wache" are fixed literals. The 13 placeholders
                        ' are filled by position, so the AddWithValue calls below must stay in the
                        ' same order as the column list.
                        cmd.CommandText = "insert into Funkruf (funkruf, Typ, Status, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, TrägerfahrzeugAnhänger, FMSkennung, BOSTyp, FMSAuswertung, Alarmadresse) values (?, ?, '2','Wache', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)" 'Befehl in db eintragen
                        cmd.Parameters.AddWithValue("@funkruf", row.Cells(0).Value.ToString)
                        cmd.Parameters.AddWithValue("@Typ", row.Cells(1).Value.ToString)
                        cmd.Parameters.AddWithValue("@Stadt", row.Cells(2).Value.ToString)
                        cmd.Parameters.AddWithValue("@Ortswehr", row.Cells(3).Value.ToString)
                        ' Cell 8 stores a CheckState, so CInt yields 0 for unchecked and 1 for
                        ' checked, and the stored text is "0" or "1".
                        cmd.Parameters.AddWithValue("@Traegerfahrzeug", CStr(CInt(row.Cells(8).Value)))
                        cmd.Parameters.AddWithValue("@Kennzeichen", row.Cells(4).Value.ToString)
                        cmd.Parameters.AddWithValue("@BOS", row.Cells(6).Value.ToString)
                        cmd.Parameters.AddWithValue("@Bereitschaft", row.Cells(5).Value.ToString)
                        cmd.Parameters.AddWithValue("@TraegerfahrzeugAnhaenger", CStr(CInt(row.Cells(9).Value)))
                        cmd.Parameters.AddWithValue("@FMSkennung", row.Cells(7).Value.ToString)
                        cmd.Parameters.AddWithValue("@BOSTyp", row.Cells(11).Value.ToString)
                        cmd.Parameters.AddWithValue("@FMSAuswertung", row.Cells(12).Value.ToString)
                        ' Cell 14 is the "$"-joined list of checked alarm address IDs built in
                        ' hinzufügen_BTN_Click_1, not the display names in cell 13.
                        cmd.Parameters.AddWithValue("@Alarmadresse", row.Cells(14).Value.ToString)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                        con.Close()
                        Log.Adminlog(Me.Name.ToString, "Fahrzeug " & row.Cells(0).Value.ToString & " hinzugefügt")
                    End If
                    ' Every real row is inserted into the current operation's table, whether or
                    ' not it was also written to the master table.
                    con.Close() 'db öffnen
                    con.Open()
                    cmd.Parameters.Clear()
                    cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & "_Fahrzeuge" & " (funkruf, Typ, Status, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, TrägerfahrzeugAnhänger, FMSkennung, BOSTyp, FMSAuswertung, Alarmadresse) values (?, ?, '2','Wache', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)" 'Befehl in db eintragen
                    cmd.Parameters.AddWithValue("@funkruf", row.Cells(0).Value.ToString)
                    cmd.Parameters.AddWithValue("@Typ", row.Cells(1).Value.ToString)
                    cmd.Parameters.AddWithValue("@Stadt", row.Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@Ortswehr", row.Cells(3).Value.ToString)
                    cmd.Parameters.AddWithValue("@Traegerfahrzeug", CStr(CInt(row.Cells(8).Value)))
                    cmd.Parameters.AddWithValue("@Kennzeichen", row.Cells(4).Value.ToString)
                    cmd.Parameters.AddWithValue("@BOS", row.Cells(6).Value.ToString)
                    cmd.Parameters.AddWithValue("@Bereitschaft", row.Cells(5).Value.ToString)
                    cmd.Parameters.AddWithValue("@TraegerfahrzeugAnhaenger", CStr(CInt(row.Cells(9).Value)))
                    cmd.Parameters.AddWithValue("@FMSkennung", row.Cells(7).Value.ToString)
                    cmd.Parameters.AddWithValue("@BOSTyp", row.Cells(11).Value.ToString)
                    cmd.Parameters.AddWithValue("@FMSAuswertung", row.Cells(12).Value.ToString)
                    cmd.Parameters.AddWithValue("@Alarmadresse", row.Cells(14).Value.ToString)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()

                End If
            Next

            ' Reloads the suggestion lists from the database, which now contains the saved
            ' vehicles, and clears out values that came only from the grid.
            Daten_laden()
            Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
            ' The count label is read here before it is reset to "0" below, so the message reports
            ' how many vehicles were saved.
            If Fahrzeuge_Zahl_LBL.Text = "1" Then
                Dim Info_Dialog1 As New Info_Dialog(Fahrzeuge_Zahl_LBL.Text & " Fahrzeug erfolgreich gespeichert", System.Drawing.Color.Green)
                Info_Dialog1.Show()
            Else
                Dim Info_Dialog1 As New Info_Dialog(Fahrzeuge_Zahl_LBL.Text & " Fahrzeuge erfolgreich gespeichert", System.Drawing.Color.Green)
                Info_Dialog1.Show()
            End If

            ' Clearing the grid afterwards means the FormClosing prompt no longer warns about
            ' discarding these vehicles.
            Fahrzeugliste_DGV.Rows.Clear()
            Fahrzeuge_Zahl_LBL.Text = "0"

        End If

    End Sub

    ''' <summary>
    ''' übernimmt Fahrzeugdaten aus der Textbox/ComboBox und Checkbox in das Datagridview
    ''' </summary>
    Private Sub hinzufügen_BTN_Click_1(sender As Object, e As EventArgs) Handles hinzufügen_BTN.Click

        ' The FMS field may be empty or must have at least 8 characters; in VB, comparing a string
        ' to Nothing treats Nothing as "", so "<> Nothing" means non-empty. For example, "1234567"
        ' is rejected and "12345678" passes.
        If Funkruf_txt.Text = "" Or Typ_TXT.Text = "" Or Stadt_TXT.Text = "" Or Ortswehr_txt.Text = "" Or Organisationlist_CB.Text = "" Or (FMS_TXT.Text <> Nothing And FMS_TXT.Text.Count < 8) Or (FMS_TXT.Text <> Nothing And FMS_TXT.Text.Count < 8) Then 'prüfen ob Eingaben richtig sind
            Dim Info_Dialog1 As New Info_Dialog("Eingaben überprüfen", System.Drawing.Color.Red)
            Info_Dialog1.Show()

            ' Each empty required field is painted red; the TextChanged handlers below switch it
            ' back once it is filled.
            If Funkruf_txt.Text = "" Then
                Funkruf_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Typ_TXT.Text = "" Then
                Typ_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Stadt_TXT.Text = "" Then
                Stadt_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Ortswehr_txt.Text = "" Then
                Ortswehr_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Organisationlist_CB.Text = "" Then
                Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If FMS_TXT.Text <> Nothing And FMS_TXT.Text.Count < 8 Then
                FMS_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If FMS_TXT.Text <> "" And FMS_Auswerten_CB.Text = "" Then
                Dim Info_Dialog2 As New Info_Dialog("FMS Auswertung wählen", System.Drawing.Color.Red)
                Info_Dialog2.Show()

            End If

        Else

            ' The Funkruf must not contain "/", and this check runs before any database access.
            If Funkruf_txt.Text.Contains("/") Then
                Dim Info_Dialog2 As New Info_Dialog("Das verwendete Trennungszeichen "" / "" darf nicht verwendet werden", System.Drawing.Color.Red)
                Info_Dialog2.Show()
                Exit Sub
            End If

            con.Close()
            con.Open()
            ' Checks the new Funkruf against every row of the operation table, not only the
            ' city-filtered rows that Daten_laden shows.
            cmd.CommandText = "select Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge "
            reader = cmd.ExecuteReader   'bereitet Datenbankabage vor
            While reader.Read   ' geht so lange die satze durch, bis am ende angekommen ist
                If Funkruf_txt.Text = reader.Item("Funkruf").ToString Then
                    Dim Info_Dialog1 As New Info_Dialog("Fahrzeug in Datenbank bereits vorhanden", System.Drawing.Color.Red)
                    Info_Dialog1.Show()
                    reader.Close()
                    con.Close()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()

            ' Also rejects a Funkruf that already sits in the unsaved grid, selecting that row and
            ' scrolling to it.
            For Each Datagridviewrow As DataGridViewRow In Fahrzeugliste_DGV.Rows 'Eingabe prüfen
                If Datagridviewrow.Cells(0).Value.ToString = Funkruf_txt.Text Then
                    Dim Info_Dialog1 As New Info_Dialog("Fahrzeug wurde schon hinzugefügt", System.Drawing.Color.Red)
                    Info_Dialog1.Show()
                    Fahrzeugliste_DGV.ClearSelection()
                    Fahrzeugliste_DGV.Rows(Datagridviewrow.Index).Selected = True
                    Fahrzeugliste_DGV.FirstDisplayedScrollingRowIndex = Datagridviewrow.Index
                    Exit Sub
                End If
            Next

            Dim Alarmadresse_ID As String = ""
            Dim Alarmadresse_Name As String = ""

            ' SubItems(1) holds the alarm address ID loaded in Alarmadressen_Laden. For example,
            ' checked addresses "A" (ID 5) and "B" (ID 7) give IDs "$5$7" and names "A, B".
            For Each item As ListViewItem In Alarmadressen_LV.Items
                If item.Checked Then
                    Alarmadresse_ID = Alarmadresse_ID & "$" & item.SubItems(1).Text
                    If Alarmadresse_Name = "" Then
                        Alarmadresse_Name = item.Text
                    Else
                        Alarmadresse_Name = Alarmadresse_Name & ", " & item.Text
                    End If
                End If
            Next

            ' The argument order defines the cell indices that BTN_Übernehmen_Click and
            ' Daten_aus_DGV_Laden read: 0 Funkruf, 4 Kennzeichen, 6 organisation, 7 FMS, 8 to 10
            ' the three check states, 11 organisation type, 12 FMS evaluation, 13 names, 14 IDs.
            Fahrzeugliste_DGV.Rows.Add(Funkruf_txt.Text, Typ_TXT.Text, Stadt_TXT.Text, Ortswehr_txt.Text, Kennzeichen_txt.Text, Bereitschaften_CB.Text, Organisationlist_CB.Text, FMS_TXT.Text, Trägerfahrzeug_CB.CheckState, Trägerfahrzeug_Abfrage_CB.CheckState, Nur_für_Einsatz_anlegen_CB.CheckState, Organisation_Typ_CB.Text, FMS_Auswerten_CB.Text, Alarmadresse_Name, Alarmadresse_ID)

            ' Then refreshes the suggestion lists, updates the count and rebuilds the address list
            ' before clearing the inputs.
            Daten_aus_DGV_Laden()
            Statistik()
            Alarmadressen_Laden()
            leeren()

        End If

    End Sub

    ''' <summary>
    ''' setzt alle Felder zurück
    ''' </summary>
    Private Sub leeren()

        Organisationlist_CB.SelectedItem = Nothing
        Funkruf_txt.Text = ""
        Stadt_TXT.Text = ""
        Ortswehr_txt.Text = ""
        Typ_TXT.Text = ""
        Kennzeichen_txt.Text = ""
        FMS_TXT.Text = ""
        Bereitschaften_CB.Text = ""
        Organisation_Typ_CB.Text = ""
        FMS_Auswerten_CB.SelectedItem = Nothing
        Nur_für_Einsatz_anlegen_CB.Checked = False
        Trägerfahrzeug_CB.Checked = False
        Trägerfahrzeug_Abfrage_CB.Checked = False
        ' These six fields are reset to the window color, then Pflichtfelder_einfärben repaints
        ' the five required fields, so only FMS_TXT keeps the plain color.
        Funkruf_txt.BackColor = System.Drawing.SystemColors.Window
        Typ_TXT.BackColor = System.Drawing.SystemColors.Window
        Stadt_TXT.BackColor = System.Drawing.SystemColors.Window
        Ortswehr_txt.BackColor = System.Drawing.SystemColors.Window
        FMS_TXT.BackColor = System.Drawing.SystemColors.Window
        Organisationlist_CB.BackColor = System.Drawing.SystemColors.Window

        For Each Item As ListViewItem In Alarmadressen_LV.Items
            If Item.Checked = True Then
                Item.Checked = False
            End If
        Next

        Pflichtfelder_einfärben()
        Fahrzeugliste_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' setzt alle Felder zurück MessageBox
    ''' </summary>
    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        Dim Antwort As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Antwort = DialogResult.Yes Then
            leeren()
            Dim Info_Dialog1 As New Info_Dialog("Alle Felder wurden geleert", System.Drawing.Color.Black)
            Info_Dialog1.Show()
        End If
    End Sub

    ''' <summary>
    ''' The trailer query box can only be checked while the carrier box is checked; unchecking the
    ''' carrier clears the query box as well, so cell 9 is never checked when cell 8 is unchecked.
    ''' </summary>
    Private Sub Trägerfahrzeug_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Trägerfahrzeug_CB.CheckedChanged
        If Trägerfahrzeug_CB.Checked = True Then
            Trägerfahrzeug_Abfrage_CB.Enabled = True
        Else
            Trägerfahrzeug_Abfrage_CB.Enabled = False
            Trägerfahrzeug_Abfrage_CB.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' färt alle Pflichtfelder gelb
    ''' </summary>
    Private Sub Pflichtfelder_einfärben()
        Funkruf_txt.BackColor = Funkruf.Pflichtfeldbackground
        Typ_TXT.BackColor = Funkruf.Pflichtfeldbackground
        Stadt_TXT.BackColor = Funkruf.Pflichtfeldbackground
        Ortswehr_txt.BackColor = Funkruf.Pflichtfeldbackground
        Organisationlist_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' geänderte Auswahl
    ''' </summary>
    Private Sub Fahrzeugliste_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Fahrzeugliste_DGV.SelectionChanged
        ' Keeps the delete button disabled without a selection, which is why Löschen_BTN_Click can
        ' read SelectedRows(0) directly.
        If Fahrzeugliste_DGV.SelectedRows.Count > 0 Then
            Löschen_BTN.Enabled = True
        Else
            Löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' löscht das ausgewählte Fahrzeug aus dem DGV
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        ' Removing a row updates the count, but values that the row added to the suggestion lists
        ' stay there.
        Dim Antwort As DialogResult = MessageBox.Show("Soll das ausgewählte Fahrzeug " & " " & Fahrzeugliste_DGV.SelectedRows(0).Cells(0).Value.ToString & " " & " entfernt werden ?", "Fahrzeug entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Antwort = DialogResult.Yes Then
            Fahrzeugliste_DGV.Rows.Remove(Fahrzeugliste_DGV.SelectedRows(0))
            Fahrzeugliste_DGV.ClearSelection()
            Statistik()
            Dim Info_Dialog1 As New Info_Dialog("Fahrzeug entfernt", System.Drawing.Color.Black)
            Info_Dialog1.Show()

        End If

    End Sub

    ''' <summary>
    ''' Funkruf prüfung beim verlassen
    ''' </summary>
    Private Sub Funkruf_txt_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_txt.TextChanged
        ' Only a field flagged red returns to the required-field color once it has text; a field
        ' that is not red is left as it is.
        If Funkruf_txt.Text <> Nothing And Funkruf_txt.BackColor = Funkruf.Pflichtfeldhinweisrot Then Funkruf_txt.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Typ prüfung beim verlassen
    ''' </summary>
    Private Sub Typ_TXT_TextChanged(sender As Object, e As EventArgs) Handles Typ_TXT.TextChanged
        If Typ_TXT.Text <> "" And Typ_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then Typ_TXT.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' stadt prüfung beim verlassen
    ''' </summary>
    Private Sub Stadt_TXT_TextChanged(sender As Object, e As EventArgs) Handles Stadt_TXT.TextChanged
        If Stadt_TXT.Text <> "" And Stadt_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then Stadt_TXT.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' WehrOV prüfung beim verlassen
    ''' </summary>
    Private Sub Ortswehr_txt_TextChanged(sender As Object, e As EventArgs) Handles Ortswehr_txt.TextChanged
        If Ortswehr_txt.Text <> "" And Ortswehr_txt.BackColor = Funkruf.Pflichtfeldhinweisrot Then Ortswehr_txt.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' oragnisation prüfung beim verlassen
    ''' </summary>
    Private Sub Organisationlist_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Organisationlist_CB.SelectedIndexChanged
        If Organisationlist_CB.Text <> Nothing And Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then Organisationlist_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Text geändert
    ''' </summary>
    Private Sub FMS_TXT_TextChanged(sender As Object, e As EventArgs) Handles FMS_TXT.TextChanged
        ' The red flag is cleared only when the text has exactly 8 characters; at 7 or 9
        ' characters the field stays red.
        If FMS_TXT.Text.Count = 8 And FMS_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then FMS_TXT.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Statistik über die Anzahl der Fahrzeuge die in das DataGridView hinzugefügt wurden
    ''' </summary>
    Private Sub Statistik()
        ' The label shows the grid's row count, which the closing prompt and the save message both
        ' display.
        Fahrzeuge_Zahl_LBL.Text = Fahrzeugliste_DGV.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' lädt die Alarmadressen in das Listview und ordnet sie den Alarmwegen zu
    ''' </summary>
    Private Sub Alarmadressen_Laden()
        ' Builds the list in four passes: names, then ID and route name per item, then one group
        ' per route, then group assignment.
        Alarmadressen_LV.Items.Clear()

        con.Close()
        con.Open()

        cmd.CommandText = "select * from Alarmadresse"
        reader = cmd.ExecuteReader                                                  'Reader öffnen

        While reader.Read ' geht so lange die satze durch, bis am ende angekommen ist
            Alarmadressen_LV.Items.Add(reader.Item("Bezeichnung").ToString)
        End While

        reader.Close() 'Lieferant  Datenleser und Verbindung schließen
        con.Close()

        ' Queries each item by its Bezeichnung; SubItems(1) becomes the ID and SubItems(2) the
        ' route name. If two addresses share a Bezeichnung, both of their rows are appended to
        ' each such item, and positions 1 and 2 hold the first row.
        For Each Item As ListViewItem In Alarmadressen_LV.Items
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from Alarmadresse where Bezeichnung = ?"
            cmd.Parameters.AddWithValue("@Bezeichnung", Item.Text)
            reader = cmd.ExecuteReader                                                  'Reader öffnen
            cmd.Parameters.Clear()

            While reader.Read ' geht so lange die satze durch, bis am ende angekommen ist
                Item.SubItems.Add(reader.Item("ID").ToString)
                ' The Alarmweg column is converted via its text to an Integer for the name lookup.
                Item.SubItems.Add(AlarmwegName_ueber_ID(CInt(reader.Item("Alarmweg").ToString)))
            End While
            reader.Close() 'Lieferant  Datenleser und Verbindung schließen
            con.Close()
        Next

        ' Groups are rebuilt from scratch on every load so that repeated loads do not stack up
        ' groups.
        Alarmadressen_LV.Groups.Clear()

        Try
            con.Open()
            cmd.CommandText = "select * from Alarmweg"
            reader = cmd.ExecuteReader
            While reader.Read
                Dim found As Boolean = False
                Dim group_name As String = reader.Item("Bezeichnung").ToString

                ' Creates one group per distinct route Bezeichnung, so duplicate names in the
                ' Alarmweg table produce only one group.
                For Each temp As ListViewGroup In Alarmadressen_LV.Groups
                    If temp.Header = group_name Then
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then Alarmadressen_LV.Groups.Add(New ListViewGroup(group_name, group_name))
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' An item whose route name matches no group header keeps pos 0 and lands in the first
        ' group.
        For Each item As ListViewItem In Alarmadressen_LV.Items
            Dim pos As Integer = 0

            For index As Integer = 0 To Alarmadressen_LV.Groups.Count - 1
                If Alarmadressen_LV.Groups(index).Header.ToString = item.SubItems(2).Text Then
                    pos = index
                    Exit For
                End If
            Next

            item.Group = Alarmadressen_LV.Groups(pos)
        Next
    End Sub

    ''' <summary>
    ''' gibt den namen zu einer ID aus der tabelle Alarmweg zurück
    ''' </summary>
    Public Function AlarmwegName_ueber_ID(ByVal ID_Alarmweg As Integer) As String
        ' Returns the Bezeichnung of the last matching Alarmweg row, or "" when no row has that
        ' ID.
        Dim value As String = ""

        con.Close()
        con.Open()
        cmd.CommandText = "select * from Alarmweg where ID = " & (ID_Alarmweg) & ""
        reader = cmd.ExecuteReader                                                  'Reader öffnen
        While reader.Read()
            value = reader.Item("Bezeichnung").ToString
        End While

        Return value
    End Function

End Class
