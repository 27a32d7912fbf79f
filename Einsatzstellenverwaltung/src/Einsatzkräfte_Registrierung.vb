' Registers emergency personnel for the current operation. It loads the operation's personnel
' table and the general helper table into two grids and fills the combo boxes with distinct names,
' functions, vehicles and organisations. It can then insert, end or delete personnel records.
' Every query goes through one shared OleDbConnection and one shared OleDbCommand: each method
' closes the connection, reopens it, sets CommandText and positional parameters, and closes it
' again. Handlers on Funkruf events are attached on load and detached on dispose. Every write ends
' with Funkruf.DB_Update_Senden("einsatzkräfte").
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports GMap.NET

Public Class Einsatzkräfte_Registrierung

    ''' <summary>
    ''' Shared by every query in the form. Its connection string is set only in db_connection, which
    ''' runs on load and whenever Funkruf raises update_DB_Pfad.
    ''' </summary>
    Dim con As New OleDbConnection
    ''' <summary>
    ''' A single command object reused for all SELECT, INSERT, UPDATE and DELETE statements.
    ''' Parameters are cleared before and after each use because OleDb binds "?" placeholders by
    ''' position, so leftover parameters would shift the values.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Reused reader. Each loop closes it before closing the connection, because the connection
    ''' cannot run another command while a reader is open.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Form name concatenated with the ID of the selected personnel row. It is set in
    ''' Einsatzkräfte_DGV_SelectionChanged and used as the key for alarm lookup, alarm creation and
    ''' alarm deletion.
    ''' </summary>
    Dim gesperrt_id As String


    ''' <summary>
    ''' Detaches exactly the five handlers attached in Load, so the Funkruf events no longer call
    ''' into this disposed form.
    ''' </summary>
    Private Sub Einsatzkräfte_Registrierung_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Einsatzkräfte, AddressOf Daten_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm_pruefen
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf druckenvorbereiten
    End Sub
    ''' <summary>
    ''' Order matters here: db_connection must set the connection string before Daten_laden and
    ''' Fahrzeuge_laden open the connection.
    ''' </summary>
    Private Sub Einsatzkräfte_Registrierung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Name_CB, Suche_Name_Einsatzkräfte_CB, Suche_Name_Helfer_CB)

        AddHandler Funkruf.Update_Event_Einsatzkräfte, AddressOf Daten_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm_pruefen
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf druckenvorbereiten
        db_connection()
        Daten_laden()
        Fahrzeuge_laden()
        ' The night colour is applied only when the menu item is checked; otherwise the designer's
        ' background stays.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then
            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If
        ' The four mandatory fields start with the normal mandatory colour. eintragen_BTN_Click
        ' turns empty ones red, and the change handlers further down turn them back.
        Name_CB.BackColor = Funkruf.Pflichtfeldbackground
        Funktion_CB.BackColor = Funkruf.Pflichtfeldbackground
        Fahrzeug_CB.BackColor = Funkruf.Pflichtfeldbackground
        Organisation_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Only assigns the connection string and binds the command; it never opens anything. Assigning
    ''' ConnectionString needs a closed connection, which holds between queries because every method
    ''' closes it when done.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' Reloads both grids and their combo lists. Vehicle lists are not part of this, so they are
    ''' filled only once, at form load.
    ''' </summary>
    Private Sub Daten_laden()
        Einsatzkräfte_laden()
        Helfer_laden()
    End Sub
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
    End Sub
    ''' <summary>
    ''' Each operation has its own table, named from Einsatz_aktuell plus "_Einsatzkräfte". Columns
    ''' are added in the order ID, Helfer_ID, Name, …, Endzeit. Other methods read cells 0 (ID), 1
    ''' (Helfer_ID), 2 (Name) and 11 (Endzeit), so this order must stay unchanged.
    ''' </summary>
    Private Sub Einsatzkräfte_laden()

        Einsatzkräfte_DGV.Rows.Clear()
        Suche_Name_Einsatzkräfte_CB.Items.Clear()
        ' Close before Open because the shared connection may still be open from an earlier step.
        ' Closing an already closed OleDbConnection does nothing.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte order by Zeit"
        reader = cmd.ExecuteReader
        ' Rows arrive ordered by Zeit. The Contains check keeps each non-empty name only once in
        ' the search box, even when a person was registered several times.
        Do While reader.Read
            Einsatzkräfte_DGV.Rows.Add(reader("ID").ToString, reader("Helfer_ID").ToString, reader("Name").ToString, reader("Funktion").ToString, reader("Fahrzeug").ToString, reader("Wehr").ToString, reader("Stadt").ToString, reader("Bereitschaft").ToString, reader("Organisation").ToString, reader("Disponent").ToString, reader("Zeit").ToString, reader("Endzeit").ToString)
            'Einsatzkraft stehen nur die registrierten Helfer zum auswählen zur verfügung
            If reader("Name").ToString <> "" And Suche_Name_Einsatzkräfte_CB.Items.Contains(reader("Name").ToString) = False Then
                Suche_Name_Einsatzkräfte_CB.Items.Add(reader("Name").ToString)
            End If
        Loop
        reader.Close()
        con.Close()
        ' Scrolls to the last, i.e. most recent, row, but only when there is more than one row.
        If Einsatzkräfte_DGV.RowCount > 1 Then
            Einsatzkräfte_DGV.FirstDisplayedScrollingRowIndex = Einsatzkräfte_DGV.RowCount - 1
        End If
        Einsatzkräfte_DGV.ClearSelection()
        'Listen aufstellen zu welchen Helfer keine Endzeit eingetragen wurde
        '-------------------------------------------------------------------
        'Nochim Einsatz Info Liste
        con.Close()
        con.Open()
        ' COUNT(*) counts every registration, including those that already have an end time.
        cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Einsatzkräfte"
        Registriere_Einsatzkräfte_Zahl_LBL.Text = (cmd.ExecuteScalar().ToString)

        ' COUNT(Endzeit) skips NULL end times. For example, 12 rows of which 9 have an Endzeit
        ' gives 12 − 9 = 3 still in operation. The first count is read back from the label text
        ' with CInt.
        cmd.CommandText = "SELECT COUNT (Endzeit) FROM " & Einsatz_aktuell & "_Einsatzkräfte"
        Zahl_nochimEinsatz_LBL.Text = (CInt(Registriere_Einsatzkräfte_Zahl_LBL.Text) - CInt(cmd.ExecuteScalar().ToString)).ToString
        con.Close()
    End Sub
    ''' <summary>
    ''' Reads the general Helfer table, which does not depend on the operation. Grid columns are ID,
    ''' Name, Funktion, Organisation, BOSTyp (cells 0–4), the layout that
    ''' Helfer_aus_liste_übernehmen and Barcode_Suche rely on. Organisation_Typ_CB is not cleared
    ''' here, so its items persist across reloads; the Contains check only prevents duplicates.
    ''' </summary>
    Private Sub Helfer_laden()
        Helfer_DGV.Rows.Clear()
        Suche_Name_Helfer_CB.Items.Clear()
        Funktion_CB.Items.Clear()
        Name_CB.Items.Clear()


        con.Close()
        con.Open()
        cmd.CommandText = "select * from Helfer order by Name"
        reader = cmd.ExecuteReader
        Do While reader.Read


            Helfer_DGV.Rows.Add(reader("ID").ToString, reader("Name").ToString, reader("Funktion").ToString, reader("Organisation").ToString, reader("BOSTyp").ToString)

            'Einsatzkraft stehen nur die registrierten Helfer zum auswählen zur verfügung
            If reader("Name").ToString <> "" And Suche_Name_Helfer_CB.Items.Contains(reader("Name").ToString) = False Then
                Suche_Name_Helfer_CB.Items.Add(reader("Name").ToString)
            End If
            If reader("Name").ToString <> "" And Name_CB.Items.Contains(reader("Name").ToString) = False Then
                Name_CB.Items.Add(reader("Name").ToString)
            End If
            If reader("Funktion").ToString <> "" And Funktion_CB.Items.Contains(reader("Funktion").ToString) = False Then
                Funktion_CB.Items.Add(reader("Funktion").ToString)
            End If
            If reader("BOSTyp").ToString <> "" And Organisation_Typ_CB.Items.Contains(reader("BOSTyp").ToString) = False Then
                Organisation_Typ_CB.Items.Add(reader("BOSTyp").ToString)
            End If
        Loop
        reader.Close()
        con.Close()

        Helfer_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills the vehicle call-sign list and the unit, town and standby lists from the operation's
    ''' vehicle table. Only Fahrzeug_CB is cleared, so the other three lists keep their earlier
    ''' entries and only gain new distinct values.
    ''' </summary>
    Private Sub Fahrzeuge_laden()

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        ' In local mode only vehicles whose Stadt equals the configured town are listed. Appending
        ' "" turns a Nothing result from XML_lesen into an empty string, so the parameter is never
        ' null.
        If Funkruf.örtlich = True Then
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Stadt = ? order by Funkruf"
            cmd.Parameters.AddWithValue("@Stadt", XML_lesen("Stadt", False) & "")
        Else
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge order by Funkruf"
        End If

        reader = cmd.ExecuteReader
        Fahrzeug_CB.Items.Clear()
        Do While reader.Read
            If reader("Funkruf").ToString <> "" And Fahrzeug_CB.Items.Contains(reader("Funkruf").ToString) = False Then
                Fahrzeug_CB.Items.Add(reader("Funkruf").ToString)
            End If


            If reader("Ortswehr").ToString <> "" And Wehr_OV_CB.Items.Contains(reader("Ortswehr").ToString) = False Then
                Wehr_OV_CB.Items.Add(reader("Ortswehr").ToString)
            End If
            If reader("Stadt").ToString <> "" And Stadt_CB.Items.Contains(reader("Stadt").ToString) = False Then
                Stadt_CB.Items.Add(reader("Stadt").ToString)
            End If
            If reader("Bereitschaft").ToString <> "" And Bereitschaft_CB.Items.Contains(reader("Bereitschaft").ToString) = False Then
                Bereitschaft_CB.Items.Add(reader("Bereitschaft").ToString)
            End If

        Loop
        reader.Close()
        con.Close()
        cmd.Parameters.Clear()

        'Evt. UHS. SAN laden
        con.Close()
        con.Open()
        cmd.CommandText = "select * from San_UHS_EVT where Einsatz_ID = ? order by Rufname;"
        cmd.Parameters.AddWithValue("@Einsatz_ID", Einsatz_aktuell & "")
        reader = cmd.ExecuteReader
        Do While reader.Read
            Fahrzeug_CB.Items.Add(reader("Rufname").ToString)
        Loop
        reader.Close()
        con.Close()
        cmd.Parameters.Clear()



    End Sub

    Private Sub Suche_Name_Einsatzkräfte_CB_FormatStringChanged(sender As Object, e As EventArgs) Handles Suche_Name_Einsatzkräfte_CB.FormatStringChanged

    End Sub

    ''' <summary>
    ''' Enter selects the personnel row whose Name cell (index 2) matches the text. The loop does
    ''' not stop at the first hit, so with repeated registrations the last matching row ends up
    ''' selected and scrolled into view.
    ''' </summary>
    Private Sub Suche_Name_DGV_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Suche_Name_Einsatzkräfte_CB.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In VB, comparing a string with Nothing treats Nothing as "", so this is simply a
            ' non-empty check.
            If Suche_Name_Einsatzkräfte_CB.Text.ToString <> Nothing Then

                For Each Zeile As DataGridViewRow In Einsatzkräfte_DGV.Rows
                    If Zeile.Cells(2).Value.ToString = Suche_Name_Einsatzkräfte_CB.Text Then
                        Einsatzkräfte_DGV.ClearSelection()
                        Einsatzkräfte_DGV.Rows.Item(Zeile.Index).Selected = True
                        Einsatzkräfte_DGV.FirstDisplayedScrollingRowIndex = Zeile.Index
                    End If
                Next
            End If


        End If
        ' Clearing the text also fires Suche_Name_DGV_CB_TextChanged, which removes the grid
        ' selection.
        If e.KeyCode = Keys.Escape Then
            Suche_Name_Einsatzkräfte_CB.Text = ""
        End If

    End Sub

    Private Sub Suche_Name_DGV_CB_TextChanged(sender As Object, e As EventArgs) Handles Suche_Name_Einsatzkräfte_CB.TextChanged
        If Suche_Name_Einsatzkräfte_CB.Text = "" Then
            Einsatzkräfte_DGV.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Same search as above, but on the helper grid, where the name is in cell 1.
    ''' </summary>
    Private Sub Suche_Name_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Suche_Name_Helfer_CB.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Suche_Name_Helfer_CB.Text.ToString <> Nothing Then

                For Each Zeile As DataGridViewRow In Helfer_DGV.Rows
                    If Zeile.Cells(1).Value.ToString = Suche_Name_Helfer_CB.Text Then
                        Helfer_DGV.ClearSelection()
                        Helfer_DGV.Rows.Item(Zeile.Index).Selected = True
                        Helfer_DGV.FirstDisplayedScrollingRowIndex = Zeile.Index
                    End If
                Next
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            Suche_Name_Helfer_CB.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the one selected helper's name, function, organisation and type into the entry
    ''' fields. Nothing happens unless exactly one row is selected. Organisation is assigned through
    ''' SelectedItem, whereas the others use Text.
    ''' </summary>
    Sub Helfer_aus_liste_übernehmen()
        If Helfer_DGV.Rows.Count > 0 And Helfer_DGV.SelectedRows.Count = 1 Then
            Me.Name_CB.Text = Helfer_DGV.SelectedRows.Item(0).Cells(1).Value.ToString
            Me.Funktion_CB.Text =
            Helfer_DGV.SelectedRows.Item(0).Cells(2).Value.ToString
            Organisation_CB.SelectedItem =
            Helfer_DGV.SelectedRows.Item(0).Cells(3).Value.ToString
            Me.Organisation_Typ_CB.Text = Helfer_DGV.SelectedRows.Item(0).Cells(4).Value.ToString
            ' Clearing the selection fires Helfer_DGV_SelectionChanged, which disables
            ' hinzufügen_BTN until another helper is selected.
            Helfer_DGV.ClearSelection()
            Me.Funktion_CB.Focus()
        End If
    End Sub
    Private Sub hinzufügen_BTN_Click(sender As Object, e As EventArgs) Handles hinzufügen_BTN.Click

        Helfer_aus_liste_übernehmen()

    End Sub

    Private Sub Helfer_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Helfer_DGV.MouseDoubleClick
        Helfer_aus_liste_übernehmen()
    End Sub

    Private Sub Fahrzeug_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Fahrzeug_CB.KeyDown

        ' Enter with a call sign loads the vehicle's unit, town, organisation, type and crew text.
        ' If several rows match, the last one read wins; if none match, the fields keep their
        ' previous values.
        If e.KeyCode = Keys.Enter And Fahrzeug_CB.Text <> "" Then
            con.Close()
            con.Open()

            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ? "
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", Fahrzeug_CB.Text)
            reader = cmd.ExecuteReader

            Do While reader.Read
                Bereitschaft_CB.Text = reader("Bereitschaft").ToString
                Stadt_CB.Text = reader("Stadt").ToString
                Wehr_OV_CB.Text = reader("Ortswehr").ToString
                Organisation_CB.Text = reader("BOS").ToString
                Organisation_Typ_CB.Text = reader("BOSTyp").ToString
                Besatzung_LBL.Text = reader("Besatzung").ToString

            Loop
            reader.Close()
            con.Close()
            cmd.Parameters.Clear()
            ' Runs after the reader is closed because it issues its own query on the same
            ' connection.
            registrierte_FZ_Besatzung(Fahrzeug_CB.Text)
        End If

    End Sub
    ''' <summary>
    ''' Compares the crew capacity written in square brackets in Besatzung_LBL with the number of
    ''' registrations on the vehicle. For "x [6]": IndexOf("[") = 2 and IndexOf("]") = 4, so
    ''' Substring(3, 1) = "6". If TryParse fails, besatzungzahl becomes 0, not −1.
    ''' </summary>
    Private Sub registrierte_FZ_Besatzung(Funkrufname As String)
        Dim besatzungzahl As Integer = -1
        If Besatzung_LBL.Text.Contains("[") Then
            Integer.TryParse(Besatzung_LBL.Text.Substring(Besatzung_LBL.Text.IndexOf("[") + 1, Besatzung_LBL.Text.IndexOf("]") - Besatzung_LBL.Text.IndexOf("[") - 1).Trim(), besatzungzahl)

        End If

        con.Close()
        con.Open()
        ' Counts every registration on this vehicle, including those that already have an end
        ' time.
        cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Einsatzkräfte where Fahrzeug  =  ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Fahrzeug", Funkrufname.ToString)
        FZ_Eingetragene_Helfer.Text = (cmd.ExecuteScalar().ToString)
        con.Close()
        cmd.Parameters.Clear()
        ' Colour rules: green if capacity is greater than the count (6 vs 4), red if it is not (6
        ' vs 6), black if the label had no "[". A failed parse yields 0, which always produces
        ' red.
        If Not besatzungzahl = -1 Then
            If besatzungzahl > CInt(FZ_Eingetragene_Helfer.Text) Then
                FZ_Eingetragene_Helfer.ForeColor = Color.Green
            Else
                FZ_Eingetragene_Helfer.ForeColor = Color.Red
            End If
        Else
            FZ_Eingetragene_Helfer.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Felder_leeren_BTN_Click_1(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        Dim messageresult As DialogResult
        ' The default button is No, so pressing Enter on the dialog does not clear the fields.
        messageresult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If messageresult = DialogResult.Yes Then
            leeren()
            Dim info_Dialog As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            info_Dialog.Show()

        Else
            'nix machen
        End If
    End Sub
    ''' <summary>
    ''' Resets every input, both grid selections and the mandatory-field colours. Clearing the
    ''' selections fires the SelectionChanged handlers, which disable the end-time group, the delete
    ''' button, the alarm button and the add button.
    ''' </summary>
    Private Sub leeren()
        Name_CB.Tag = ""
        Name_CB.Text = ""
        Funktion_CB.Text = ""
        Fahrzeug_CB.Text = ""
        Wehr_OV_CB.Text = ""
        Bereitschaft_CB.Text = ""
        Organisation_CB.SelectedItem = Nothing
        Ende_txt.Clear()
        Einsatzkräfte_DGV.ClearSelection()
        Helfer_DGV.ClearSelection()
        Suche_Name_Einsatzkräfte_CB.Text = ""
        Stadt_CB.Text = ""
        Zeit_TXT.Text = ""
        DatumTXT.Text = ""
        Organisation_Typ_CB.Text = ""
        Endzeit_allen_zuweisen_CB.Checked = False
        FZ_Eingetragene_Helfer.Text = ""
        Besatzung_LBL.Text = ""
        Name_CB.BackColor = Funkruf.Pflichtfeldbackground
        Funktion_CB.BackColor = Funkruf.Pflichtfeldbackground
        Fahrzeug_CB.BackColor = Funkruf.Pflichtfeldbackground
        Organisation_CB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub

    ''' <summary>
    ''' Flow: check the mandatory fields, reject a person still active, resolve start time and date,
    ''' look up the helper ID, insert the registration, optionally store a new helper, then
    ''' broadcast and clear the form.
    ''' </summary>
    Private Sub eintragen_BTN_Click(sender As Object, e As EventArgs) Handles eintragen_BTN.Click
        Dim Zeit As DateTime
        Dim _Datum As DateTime
        Dim ID As String
        Dim _Organisation As String = ""


        If Name_CB.Text = "" Or Funktion_CB.Text = "" Or Fahrzeug_CB.Text = "" Or Organisation_CB.Text = "" Then
            Dim info_Dialog As New Info_Dialog("Eingaben überprüfen", Color.Red)
            info_Dialog.Show()

            If Name_CB.Text = "" Then
                Name_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Funktion_CB.Text = "" Then
                Funktion_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Fahrzeug_CB.Text = "" Then
                Fahrzeug_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Organisation_CB.Text = "" Then
                Organisation_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            Exit Sub
        End If


        'Abfragen, ob der Helfer nicht schon registriert wurde.
        For Each Zeile As DataGridViewRow In Einsatzkräfte_DGV.Rows
            ' Only a registration whose Endzeit cell (11) is empty blocks the entry, so a person
            ' whose earlier registration has been ended can be registered again.
            If Zeile.Cells(2).Value.ToString = Name_CB.Text And Zeile.Cells(11).Value.ToString = "" Then
                Dim info_Dialog As New Info_Dialog("Helfer wurde schon registriert", Color.Red)
                info_Dialog.Show()
                Einsatzkräfte_DGV.ClearSelection()
                Einsatzkräfte_DGV.Rows.Item(Zeile.Index).Selected = True
                Einsatzkräfte_DGV.FirstDisplayedScrollingRowIndex = Zeile.Index
                Exit Sub
            End If
        Next

        ' A full mask uses the typed time as is. If only the required positions are filled, "00"
        ' is appended before CDate. An empty or incomplete mask falls back to the current time.
        If Zeit_TXT.MaskFull = True Then
            Zeit = CDate(Zeit_TXT.Text)
        ElseIf Zeit_TXT.MaskCompleted = True And Zeit_TXT.MaskFull = False Then
            Zeit = CDate(Zeit_TXT.Text & "00")
        Else
            Zeit = CDate(DateTime.Now.ToString("HH:mm:ss"))
        End If

        If DatumTXT.MaskFull = True Then
            _Datum = CDate(DatumTXT.Text)
        Else
            _Datum = CDate(DateTime.Now.ToString("dd.MM.yyyy"))
        End If

        ' Stays "0" when the name is not in Helfer. If several helpers share the name, the ID of
        ' the last row read is used.
        ID = "0"
        con.Close()
        con.Open()
        cmd.CommandText = "select ID from Helfer where Name = ? "
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Name", Name_CB.Text)
        reader = cmd.ExecuteReader
        Do While reader.Read
            ID = reader("ID").ToString
        Loop
        reader.Close()
        con.Close()
        cmd.Parameters.Clear()
        ' The stored organisation is the type when one is set, otherwise the organisation name.
        If Organisation_Typ_CB.Text <> "" Then
            _Organisation = Organisation_Typ_CB.Text
        Else
            _Organisation = Organisation_CB.Text
        End If



        con.Close()

        con.Open()
        cmd.CommandText = "insert into " & Einsatz_aktuell & "_Einsatzkräfte (Name, Funktion, Fahrzeug, Wehr, Stadt, Bereitschaft, Organisation, Disponent, Zeit, Helfer_ID) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Name", Name_CB.Text)
        cmd.Parameters.AddWithValue("@Funktion", Funktion_CB.Text)
        cmd.Parameters.AddWithValue("@Fahrzeug", Fahrzeug_CB.Text)
        cmd.Parameters.AddWithValue("@Wehr", Wehr_OV_CB.Text)
        cmd.Parameters.AddWithValue("@Stadt", Stadt_CB.Text)
        cmd.Parameters.AddWithValue("@Bereitschaft", Bereitschaft_CB.Text)
        cmd.Parameters.AddWithValue("@Organisation", _Organisation)
        cmd.Parameters.AddWithValue("@Disponent", Funkruf.Dispo_Kürzel & "")
        ' VB's string conversion of a Date omits the empty date part of Zeit and the midnight time
        ' part of _Datum. The parameter is therefore the date string, a space, and the time string
        ' in the current culture.
        cmd.Parameters.AddWithValue("@Zeit", _Datum & " " & Zeit)
        cmd.Parameters.AddWithValue("@Helfer_ID", ID.ToString)
        cmd.ExecuteNonQuery()
        con.Close()
        cmd.Parameters.Clear()

        ' A new helper is stored only if no existing Helfer name matches exactly. The check scans
        ' every name on the client side, and an addition is written to the admin log.
        If neue_Einsatzkräfte_spsichern_CB.Checked = True Then
            Dim gefunden As Boolean = False
            con.Close()
            con.Open()
            cmd.CommandText = "select Name from Helfer"
            reader = cmd.ExecuteReader
            Do While reader.Read()
                If Name_CB.Text = reader("Name").ToString Then
                    gefunden = True
                End If
            Loop
            reader.Close()
            con.Close()
            If gefunden = False Then
                con.Close()
                con.Open()
                cmd.CommandText = "insert into Helfer (Name, Funktion, Organisation,BOSTyp) values (?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", Name_CB.Text)
                cmd.Parameters.AddWithValue("@Funktion", Funktion_CB.Text)
                cmd.Parameters.AddWithValue("@Organisation", Organisation_CB.Text)
                cmd.Parameters.AddWithValue("@BOSTyp", Organisation_Typ_CB.Text)
                cmd.ExecuteNonQuery()
                con.Close()
                cmd.Parameters.Clear()
                Adminlog(Me.Name.ToString, "Helfer " & Name_CB.Text & " hinzugefügt")
            End If
        End If
        ' Broadcasts the change before clearing, so the lists can be reloaded through Daten_laden.
        Funkruf.DB_Update_Senden("einsatzkräfte")
        leeren()
    End Sub

    Private Sub Ende_Datum_Zeit_LBL_Click(sender As Object, e As EventArgs) Handles Ende_Datum_Zeit_LBL.Click
        ' The literal is the text of the empty mask. Any other content counts as an existing end
        ' time and needs confirmation before being replaced with the current date and time.
        If Ende_txt.Text.ToString <> "  .  .       :" Then
            If MsgBox("Wollen Sie die vorhandende Ausgangszeit " & Ende_txt.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            End If
        Else


            Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

        End If
    End Sub

    ''' <summary>
    ''' Requires a completed end-time mask. With the checkbox set, every row whose Endzeit cell is
    ''' empty gets the time; otherwise only the selected rows get it. The grid reflects the last
    ''' load, so rows added elsewhere since then are not seen.
    ''' </summary>
    Private Sub Endzeit_übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles Endzeit_übernehmen_BTN.Click
        If Ende_txt.MaskCompleted = True Then
            If Endzeit_allen_zuweisen_CB.Checked = True Then
                For Each Zeile As DataGridViewRow In Einsatzkräfte_DGV.Rows
                    If Zeile.Cells(11).Value.ToString = Nothing Then
                        con.Close()
                        con.Open()
                        ' The row ID is taken from grid cell 0 and concatenated into the
                        ' statement; only the end time is passed as a parameter.
                        cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatzkräfte set Endzeit = ? where ID = " & Zeile.Cells(0).Value.ToString
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Endzeit", Ende_txt.Text)
                        cmd.ExecuteNonQuery()
                        con.Close()
                        cmd.Parameters.Clear()
                    End If
                Next

            Else
                For Each Zeile As DataGridViewRow In Einsatzkräfte_DGV.Rows
                    If Zeile.Selected = True Then
                        con.Close()
                        con.Open()
                        cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatzkräfte set Endzeit = ? where ID = " & Zeile.Cells(0).Value.ToString
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Endzeit", Ende_txt.Text)
                        cmd.ExecuteNonQuery()
                        con.Close()
                        cmd.Parameters.Clear()
                    End If
                Next
            End If
            Funkruf.DB_Update_Senden("einsatzkräfte")
            leeren()
        Else
            Dim info_Dialog As New Info_Dialog("Bitte Endzeit kontrollieren", Color.Red)
            info_Dialog.Show()
        End If
    End Sub
    ''' <summary>
    ''' Prints the personnel grid only for the command "Helfer". It is reached both from drucken_BTN
    ''' and from Funkruf's Druckanforderung event.
    ''' </summary>
    Sub druckenvorbereiten(Befel As String)
        If Befel = "Helfer" Then
            Dim Print As New einsatzkräfte_drucken(Einsatzkräfte_DGV)
            Print.Print()
        End If

    End Sub

    Private Sub drucken_BTN_Click(sender As Object, e As EventArgs) Handles drucken_BTN.Click
        druckenvorbereiten("Helfer")
    End Sub

    Private Sub Einsatzkräfte_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Einsatzkräfte_DGV.SelectionChanged
        ' Mono's Rows.Add selects the first row before it sets the row's values.
        If Einsatzkräfte_DGV.SelectedRows.Count <> 0 AndAlso Einsatzkräfte_DGV.SelectedRows(0).Cells(0).Value Is Nothing Then Exit Sub
        ' gesperrt_id identifies the selected registration for the alarm functions. The delete
        ' button is enabled only when Funkruf.angemeldet is true, and the row's end time is shown
        ' for editing.
        If Einsatzkräfte_DGV.SelectedRows.Count <> 0 Then
            gesperrt_id = Me.Name.ToString & Einsatzkräfte_DGV.SelectedRows(0).Cells(0).Value.ToString

            If Funkruf.angemeldet = True Then
                Löschen_BTN.Enabled = True
            Else
                Löschen_BTN.Enabled = False
            End If
            Ende_GB.Enabled = True
            Ende_txt.Text = Einsatzkräfte_DGV.SelectedRows(0).Cells(11).Value.ToString


            'Wecker Button
            Wecker_BTN.Enabled = True
            ' The Tag holds the result of is_wecker_active for this row. Löschen_BTN_Click reads
            ' it to decide whether an alarm must be removed first.
            Wecker_BTN.Tag = is_wecker_active(gesperrt_id)
        Else
            Ende_GB.Enabled = False
            Ende_txt.Clear()
            Löschen_BTN.Enabled = False
            Wecker_BTN.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Both branches clear the helper search text, so a row selected by Enter search leaves the box
    ''' empty. Only the enabled state of the add button differs.
    ''' </summary>
    Private Sub Helfer_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles Helfer_DGV.SelectionChanged
        If Helfer_DGV.SelectedRows.Count = 0 Then
            hinzufügen_BTN.Enabled = False
            Suche_Name_Helfer_CB.Text = ""

        Else
            hinzufügen_BTN.Enabled = True
            Suche_Name_Helfer_CB.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Enter fills function, organisation and type from the Helfer row with this name; the last
    ''' match wins. Escape clears name, function and organisation.
    ''' </summary>
    Private Sub Name_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Name_CB.KeyDown
        If e.KeyCode = Keys.Enter And Name_CB.Text <> "" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Funktion, Organisation, BOSTyp from Helfer where Name = ? "
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Name", Name_CB.Text)
            reader = cmd.ExecuteReader

            Do While reader.Read
                Funktion_CB.Text = reader("Funktion").ToString
                Organisation_CB.Text = reader("Organisation").ToString
                Organisation_Typ_CB.Text = reader("BOSTyp").ToString
            Loop
            reader.Close()
            con.Close()
            cmd.Parameters.Clear()
        End If
        If e.KeyCode = Keys.Escape Then
            Name_CB.Tag = ""
            Name_CB.Text = ""
            Funktion_CB.Text = ""
            Organisation_CB.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This field resets on any text change, whereas the three below reset only on
    ''' SelectedIndexChanged. Typing free text into those leaves them red until an item is chosen.
    ''' </summary>
    Private Sub Name_CB_TextChanged(sender As Object, e As EventArgs) Handles Name_CB.TextChanged
        If Name_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Name_CB.Text <> Nothing Then
            Name_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub

    Private Sub Funktion_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Funktion_CB.SelectedIndexChanged
        If Funktion_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Funktion_CB.Text <> Nothing Then
            Funktion_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Fahrzeug_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Fahrzeug_CB.SelectedIndexChanged
        If Fahrzeug_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Fahrzeug_CB.Text <> Nothing Then
            Fahrzeug_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Organisation_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Organisation_CB.SelectedIndexChanged
        If Organisation_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Organisation_CB.Text <> Nothing Then
            Organisation_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Relies on a selected row. Einsatzkräfte_DGV_SelectionChanged keeps the button disabled when
    ''' there is none.
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        Dim messageresult As DialogResult
        messageresult = MessageBox.Show("Soll der ausgewählte Helfer  " & Einsatzkräfte_DGV.SelectedRows.Item(0).Cells(2).Value.ToString & "  gelöscht werden ?", "Helfer löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If messageresult = DialogResult.Yes Then
            ' A non-empty Tag means an alarm exists for gesperrt_id. That alarm is deleted before
            ' the registration row itself.
            If Wecker_BTN.Tag.ToString <> "" Then
                Wecker_löschen(gesperrt_id, "Einsatzkraft " & Einsatzkräfte_DGV.SelectedRows.Item(0).Cells(2).Value.ToString)
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_Einsatzkräfte where ID = " & Einsatzkräfte_DGV.SelectedRows.Item(0).Cells(0).Value.ToString
            cmd.ExecuteNonQuery()
            con.Close()

            Funkruf.DB_Update_Senden("einsatzkräfte")
            leeren()
            Dim info_Dialog As New Info_Dialog("Helfer gelöscht", Color.Green)
            info_Dialog.Show()
        Else
            'nix machen
        End If
    End Sub

    ''' <summary>
    ''' Opens the alarm editor owned by this form for the current gesperrt_id. Clearing the
    ''' selection afterwards fires SelectionChanged, which also clears the end-time field.
    ''' </summary>
    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        Dim _Wecker As Wecker_anlegen
        _Wecker = New Wecker_anlegen(gesperrt_id, "")
        _Wecker.Show(Me)
        Wecker_BTN.Enabled = False
        Einsatzkräfte_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Funkruf.Wecker_Abfrage reaches every subscribed form. Only IDs containing
    ''' "Einsatzkräfte_Registrierung" are handled here.
    ''' </summary>
    Private Sub Wecker_Alarm_pruefen(_WeckerID As String, ID As String)
        If _WeckerID.Contains("Einsatzkräfte_Registrierung") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub

    ''' <summary>
    ''' The value returned by BarcodeLesen only decides whether to continue. The ID searched for
    ''' comes from IdReturn and is matched against Helfer_ID (cell 1) in the personnel grid and ID
    ''' (cell 0) in the helper grid.
    ''' </summary>
    Private Sub Barcode_BTN_Click(sender As Object, e As EventArgs) Handles Barcode_BTN.Click
        Dim Barcode As String = ""
        Barcode = BarcodeLesen(True, False, "hel")
        If Barcode = Nothing Then
            Exit Sub
        End If
        Barcode_Suche(Einsatzkräfte_DGV, IdReturn, 1)
        Barcode_Suche(Helfer_DGV, IdReturn, 0)

    End Sub

    ''' <summary>
    ''' Cell and ID are compared as integers after CInt. With several matches, the last one stays
    ''' selected and is scrolled into view.
    ''' </summary>
    Private Sub Barcode_Suche(DGV As DataGridView, ID As String, cellnumber As Integer)
        For Each Zeile As DataGridViewRow In DGV.Rows
            If CInt(Zeile.Cells(cellnumber).Value) = CInt(ID) Then
                DGV.ClearSelection()
                DGV.Rows.Item(Zeile.Index).Selected = True
                DGV.FirstDisplayedScrollingRowIndex = Zeile.Index
            End If
        Next
    End Sub

    Private Sub Einsatzkräfte_DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Einsatzkräfte_DGV.CellContentClick

    End Sub
End Class
