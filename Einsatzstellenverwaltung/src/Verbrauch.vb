' Records material consumption for the current operation in an OLE DB database and shows it in two
' grids: one with single entries and one with totals per incident, material, unit and vehicle.
' Tables whose names start with Variable.Einsatz_aktuell hold the data for that operation, and the
' plain Verbrauch table is a material catalogue that grows when a new material name is saved. One
' connection, one command and one reader are shared by every method, and each query closes and
' reopens the connection and then sets text and parameters through Befehl_setzen. A filter stores
' its values in Filter_Werte before calling Daten_laden, and the Updaten flag then blocks further
' reloads until the filter is cleared. Handlers attached on load to Funkruf events trigger
' reloads, connection resets and colour changes, and they are detached again on dispose.
Imports System.Data.OleDb

Public Class Verbrauch
    ''' <summary>
    ''' Shared by every query in this form; db_connection sets its connection string at load and
    ''' again whenever Funkruf raises update_DB_Pfad.
    ''' </summary>
    Dim con As New OleDbConnection
    ''' <summary>
    ''' Reused command whose text and parameters Befehl_setzen overwrites before each execution, so
    ''' queries must run one after another.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' While False, Daten_laden and einsätze_laden return at once. The Enter handlers of the filter
    ''' boxes set it False after loading a filtered view so that update events do not replace that
    ''' view, and Escape, leeren and Neu_BTN_Click set it True again.
    ''' </summary>
    Dim Updaten As Boolean = True
    ''' <summary>
    ''' Parameter values for the next Daten_laden call that uses its own command; Daten_laden takes
    ''' them and resets the field, so they apply to one call only.
    ''' </summary>
    Dim Filter_Werte As Object() = {}
    ''' <summary>
    ''' Detaches the four handlers attached in Verbrauch_Load so events raised by Funkruf later no
    ''' longer reach this disposed form.
    ''' </summary>
    Private Sub Verbrauch_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Einsätze, AddressOf einsätze_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Update_Event_Verbrauch, AddressOf Daten_laden

    End Sub

    Private Sub Verbrauch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Verbrauch_CB, Funkruf_filter_CB, Organisation_Filter_CB)

        ' Handlers are registered before the first load so that later database updates, path
        ' changes and view switches reach this form.
        AddHandler Funkruf.Update_Event_Verbrauch, AddressOf Daten_laden
        AddHandler Funkruf.Update_Einsätze, AddressOf einsätze_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe

        ' The connection string must be set before Daten_laden, which opens the connection.
        Call db_connection()
        ' A colour is applied at load only for the night view; otherwise the colours from the
        ' designer stay.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then
            Call Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        End If
        Call Daten_laden()
        Call Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        'Das Hauptfenster und alle gleich behandelten Elemente erhalten die Hintergrundfarbe  
        Me.BackColor = _Hintergrund
        Eingabe_PNL.BackColor = _Hintergrund
        Panel_rechts_PNL.BackColor = _Hintergrund
        ' Example: for SystemColors.Control the form and both panels take that colour, but the
        ' grid background becomes white.
        If _Hintergrund = SystemColors.Control Then _Hintergrund = Color.White 'Bei SystemColors.Control ist die Schrift unleserlich
        Verbrauch_DGV.BackgroundColor = _Hintergrund
    End Sub

    ''' <summary>
    ''' Takes the connection string from Funkruf.con_text; a changed database path applies from the
    ''' next Open on.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' Parameters are bound by position under the name "?", because OLE DB matches placeholders by
    ''' order, so the values must come in the same order as the ? marks in Befehl. A Nothing value
    ''' becomes an empty string. Example: Befehl_setzen("... where ID = ?", 5) binds 5 to the only
    ''' placeholder.
    ''' </summary>
    Private Sub Befehl_setzen(Befehl As String, ParamArray Werte As Object())
        cmd.CommandText = Befehl
        cmd.Parameters.Clear()
        For Each Wert As Object In Werte
            If Wert Is Nothing Then Wert = ""
            cmd.Parameters.AddWithValue("?", Wert)
        Next
    End Sub

    ''' <summary>
    ''' Reloads all lookup lists and both grids. With an empty Befehl it lists every row ordered by
    ''' Datum; otherwise it runs Befehl with the values stored beforehand in Filter_Werte. Filter
    ''' "FZ" keeps the vehicle filter list and "Einsatz" keeps the incident lists, so the box the
    ''' user is filtering with is not cleared.
    ''' </summary>
    Private Sub Daten_laden(Optional Befehl As String = "", Optional Filter As String = "")
        'Allgemein: Befehl = "" wird verwendet um alle Einträge anzuzeigen. 
        Dim Befehl_Werte As Object() = Filter_Werte
        ' Resetting before the Updaten check clears the stored values even when this call exits
        ' without loading.
        Filter_Werte = New Object() {}
        If Updaten = False Then
            Exit Sub
        End If

        ' Verbrauchsmaterial einfügen: 
        Verbrauch_CB.Items.Clear() 'Löscht alle Eintragungen vor Neuladen der Daten

        ' Closing before every Open lets the Open succeed whether or not an earlier step left the
        ' connection open.
        con.Close()
        con.Open()
        Befehl_setzen("select Name from Verbrauch")
        reader = cmd.ExecuteReader()
        While reader.Read()
            Verbrauch_CB.Items.Add(reader("Name").ToString)

        End While
        reader.Close()
        con.Close()

        ' Mengeneinheiten einfügen: 
        Mengeneinheit_CB.Items.Clear() 'Löscht alle Eintragungen vor Neuladen der Daten

        con.Close()
        con.Open()
        ' distinct and NOT NULL list each unit once and skip catalogue entries without a unit.
        Befehl_setzen("select distinct Einheit from Verbrauch where Einheit is NOT NULL")
        reader = cmd.ExecuteReader()
        While reader.Read()
            Mengeneinheit_CB.Items.Add(reader("Einheit").ToString)

        End While
        reader.Close()
        con.Close()


        'Funkrufe der Fahrzeuge eintragen: 
        Funkruf_txt.Items.Clear()
        con.Close()
        con.Open()
        ' In local mode only vehicles of the city from the settings are offered; the table name
        ' comes from Variable.Einsatz_aktuell, so only the city is bound as a parameter.
        If Funkruf.örtlich = True Then
            Befehl_setzen("select Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge  where Stadt = ?", XML_Verarbeitung.XML_lesen("Stadt", False)) 'Die Abfrage soll nur alle Fahrzeuge anzeigen, die der in den Einstellungen angegebenen Stadt zugewiesen sind
        Else
            Befehl_setzen("select Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge")
        End If
        reader = cmd.ExecuteReader()
        While reader.Read()
            Funkruf_txt.Items.Add(reader("Funkruf").ToString)
        End While
        reader.Close()
        con.Close()
        'Personen aus San_UHS_EVT anfügen 
        con.Close()
        con.Open()

        ' Call names from San_UHS_EVT are appended after the vehicle call names, so Funkruf_txt
        ' offers both; this table is matched by the Einsatz_ID column instead of a table prefix.
        Befehl_setzen("select * from San_UHS_EVT where Einsatz_ID = ? order by Rufname;", Variable.Einsatz_aktuell)
        reader = cmd.ExecuteReader()
        While reader.Read()
            Funkruf_txt.Items.Add(reader("Rufname").ToString)

        End While
        reader.Close()
        con.Close()
        'FZ in den Filter eintragen: 
        If Not Filter = "FZ" Then
            ' Skipped when filtering by vehicle, so the text the user chose in Funkruf_filter_CB
            ' survives the reload.
            Funkruf_filter_CB.Items.Clear()
            con.Close()
            con.Open()

            Befehl_setzen("select distinct FZ from " & Variable.Einsatz_aktuell & "_Verbrauch")
            reader = cmd.ExecuteReader()
            While reader.Read()
                Funkruf_filter_CB.Items.Add(reader("FZ").ToString)

            End While
            reader.Close()
            con.Close()
        End If

        If Not Filter = "Einsatz" Then
            Call einsätze_laden()
        End If
        ' The default query has no placeholders, so the values taken from Filter_Werte are dropped
        ' as well.
        If Befehl = "" Then
            Befehl = "select * from " & Variable.Einsatz_aktuell & "_Verbrauch order by Datum"
            Befehl_Werte = New Object() {}
        End If
        con.Close()
        con.Open()
        Befehl_setzen(Befehl, Befehl_Werte)
        reader = cmd.ExecuteReader()
        Verbrauch_DGV.Rows.Clear()
        While reader.Read()
            ' The ID goes into cell 0, where Verbrauch_DGV_Click and Löschen_BTN_Click read it to
            ' find the database row.
            Verbrauch_DGV.Rows.Add(reader("ID").ToString, reader("ENR").ToString, reader("Anzahl").ToString, reader("Mengeneinheit").ToString, reader("Material").ToString, reader("FZ").ToString, reader("Datum").ToString, reader("Organisation").ToString, reader("Dispo").ToString)
        End While
        reader.Close()
        con.Close()
        ' Removes the automatic selection of the first row, so no row counts as selected after a
        ' reload.
        Verbrauch_DGV.ClearSelection()
        'Verbraucht_berechnet_DGV Füllen:
        Befehl = "SELECT ENR, Sum(Anzahl) AS Anzahl, Mengeneinheit, Material, FZ FROM " & Variable.Einsatz_aktuell & "_Verbrauch GROUP BY ENR, Material, Mengeneinheit, FZ ;"
        con.Close()
        con.Open()
        Befehl_setzen(Befehl)
        reader = cmd.ExecuteReader()
        Verbrauch_berechnet_DGV.Rows.Clear()
        While reader.Read()
            ' The first cell stays empty because a grouped row has no single ID.
            Verbrauch_berechnet_DGV.Rows.Add("", reader("ENR").ToString, reader("Anzahl").ToString, reader("Mengeneinheit").ToString, reader("Material").ToString, reader("FZ").ToString)
        End While
        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' Each entry has the form ENR:Straße Ort:Aufgabe. Other methods recover the ENR by splitting
    ''' at ":" and taking the first part, and both boxes get the same list.
    ''' </summary>
    Private Sub einsätze_laden() ' Lädt die Tabelle mit dem Namen Einsatz_aktuell & _Einsatz und schreibt die ENR in die beiden Filter-boxen
        If Updaten = True Then 'Damit beim Filtern nach Einsatz nicht unnötig die Anzeige neu geladen wird. 
            Einsatz_CB.Items.Clear()
            Einsatz_Filter_CB.Items.Clear()
            con.Close()
            con.Open()
            Befehl_setzen("select * from " & Variable.Einsatz_aktuell & "_Einsatz order by ENR")
            reader = cmd.ExecuteReader()
            While reader.Read()
                Einsatz_Filter_CB.Items.Add(reader("ENR").ToString + ":" + reader("Straße").ToString + " " + reader("Ort").ToString + ":" + reader("Aufgabe").ToString)
                Einsatz_CB.Items.Add(reader("ENR").ToString + ":" + reader("Straße").ToString + " " + reader("Ort").ToString + ":" + reader("Aufgabe").ToString)
            End While
            reader.Close()
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the first occurrence of each element in input order; example: {3,1,3,2} gives {3,1,2}.
    ''' Contains checks the whole list for each element.
    ''' </summary>
    Private Function DestinctArray(Of T)(ByVal arr As T()) As T()
        'Use only lists, so we take the correct array size later on!
        Dim ls As New List(Of T)

        For Each item As T In arr
            If ls.Contains(item) = False Then ls.Add(item)
        Next

        'Return the new list as an array!
        Return ls.ToArray
    End Function
    Private Sub Verbrauch_DGV_Click(sender As Object, e As EventArgs) Handles Verbrauch_DGV.Click
        ' Remarks are shown only when exactly one row is selected; otherwise the remark display is
        ' emptied.
        If Verbrauch_DGV.SelectedRows.Count = 1 Then
            con.Close()
            con.Open()
            ' The row is found by the ID that Daten_laden wrote into cell 0.
            Befehl_setzen("select * from " & Variable.Einsatz_aktuell & "_Verbrauch where ID = ?", CLng(Verbrauch_DGV.SelectedRows(0).Cells(0).Value))
            reader = cmd.ExecuteReader

            While reader.Read()
                Bemerkungen_Anzeige_RTB.Text = reader("Bemerkung").ToString
            End While
            con.Close()
            reader.Close()
            ' Only a logged-in user gets the delete button enabled.
            If Funkruf.angemeldet Then
                Löschen_BTN.Enabled = True
            Else
                Löschen_BTN.Enabled = False
            End If

        Else
            Bemerkungen_Anzeige_RTB.Text = ""
        End If

    End Sub

    Private Sub anzahl_Verbrauch_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anzahl_Verbrauch_TXT.KeyPress
        ' Accepts only typed digits and backspace, so a typed quantity can hold neither a sign nor
        ' a decimal separator.
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the six required fields to the normal required-field colour, which also removes any red
    ''' warning set by Neu_BTN_Click.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color) 'Färbt die Pflichtfelder direkt ein
        Einsatz_CB.BackColor = _background
        anzahl_Verbrauch_TXT.BackColor = _background
        Verbrauch_CB.BackColor = _background
        Funkruf_txt.BackColor = _background
        Organisationlist_CB.BackColor = _background
        Mengeneinheit_CB.BackColor = _background
    End Sub

    'Eintragen eines neuen Verbrauchs in die DB:
    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        ' If any required field is empty, nothing is saved; each empty field turns red, and the
        ' TextChanged handlers below reset it once it has text.
        If Einsatz_CB.Text = "" Or anzahl_Verbrauch_TXT.Text = "" Or Verbrauch_CB.Text = "" Or Funkruf_txt.Text = "" Or Organisationlist_CB.Text = "" Or Mengeneinheit_CB.Text = "" Then
            Dim hinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
            hinweis.Show()
            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If anzahl_Verbrauch_TXT.Text = "" Then
                anzahl_Verbrauch_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Verbrauch_CB.Text = "" Then
                Verbrauch_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Funkruf_txt.Text = "" Then
                Funkruf_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Organisationlist_CB.Text = "" Then
                Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Mengeneinheit_CB.Text = "" Then
                Mengeneinheit_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        Else
            'Eintragen des neuen Verbrauchs in die DB
            con.Close()
            con.Open()
            ' ENR is the part of the incident entry before the first ":", Datum is the current
            ' local time as text and Dispo comes from Funkruf.Dispo_Kürzel. The value order must
            ' match the column list.
            Befehl_setzen("insert into " & Variable.Einsatz_aktuell & "_Verbrauch (ENR, Anzahl, Mengeneinheit, Material, FZ, Datum, Organisation, Dispo, Bemerkung) values (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                          Split(Einsatz_CB.Text, ":").First, anzahl_Verbrauch_TXT.Text, Mengeneinheit_CB.Text,
                          Verbrauch_CB.Text, Funkruf_txt.Text, DateTime.Now.ToString, Organisationlist_CB.Text,
                          Funkruf.Dispo_Kürzel, Bemerkungen_RTB.Text)
            cmd.ExecuteNonQuery()
            con.Close()

            'Prüfen ob der Verbrauch in den Verâußerung schon vorhanden ist und gegebenefalls den Eintrag Hinzufügen;
            Dim _Existiert As Boolean = False
            con.Close()
            con.Open()
            Befehl_setzen("select Name from Verbrauch")
            reader = cmd.ExecuteReader()
            While reader.Read()
                If Verbrauch_CB.Text = reader("Name").ToString Then
                    _Existiert = True
                End If

            End While
            reader.Close()
            con.Close()

            ' A new material enters the catalogue with the unit given now, so a later Enter in
            ' Verbrauch_CB can fill in that unit; the addition is written to the admin log.
            If _Existiert = False Then
                ' In die Tabelle Verbrauch hinzufügen
                con.Open()
                Befehl_setzen("insert into Verbrauch (Name, Einheit) values (?, ?)", Verbrauch_CB.Text, Mengeneinheit_CB.Text)
                cmd.ExecuteNonQuery()
                con.Close()
                Log.Adminlog(Name.ToString, "Verbrauch " & Verbrauch_CB.Text & " hinzugefügt")
            End If


            ' Updates are re-enabled and the change is announced through Funkruf; leeren then
            ' clears the inputs and reloads the unfiltered view.
            Updaten = True
            Funkruf.DB_Update_Senden("Verbrauch")
            Call leeren()

        End If

    End Sub

    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        ' The default button is No, so pressing Enter does not clear the fields.
        Dim result = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Call leeren()
            Dim hinweis As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            hinweis.Show()

        End If
    End Sub

    ''' <summary>
    ''' Clears the inputs, filters and filter label, re-enables updates and reloads the unfiltered
    ''' view, then restores the required-field colours.
    ''' </summary>
    Private Sub leeren()
        Einsatz_CB.SelectedItem = Nothing
        anzahl_Verbrauch_TXT.Text = ""
        Mengeneinheit_CB.Text = ""
        Verbrauch_CB.Text = ""
        Funkruf_txt.Text = ""
        Bemerkungen_RTB.Text = ""
        Bemerkungen_Anzeige_RTB.Text = ""
        Organisationlist_CB.SelectedItem = Nothing
        Löschen_BTN.Enabled = False
        Organisation_Filter_CB.SelectedItem = Nothing
        Einsatz_Filter_CB.SelectedItem = Nothing
        Funkruf_filter_CB.Text = ""
        aktueller_Filter_LBL.Text = ""
        Updaten = True
        Daten_laden()
        Call Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    Private Sub Verbrauch_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Verbrauch_CB.KeyDown
        ' Enter fills in the catalogue unit for the typed material. An empty unit leaves the
        ' current text unchanged, and if several rows match, the last non-empty unit wins.
        If e.KeyCode = Keys.Enter And Not (Verbrauch_CB.Text = "") Then


            con.Close()
            con.Open()
            Befehl_setzen("select Einheit from Verbrauch where Name = ?", Verbrauch_CB.Text)
            reader = cmd.ExecuteReader()
            While reader.Read()
                If Not (reader("Einheit").ToString = "") Then
                    Mengeneinheit_CB.Text = reader("Einheit").ToString
                End If

            End While
            reader.Close()
            con.Close()

        End If

        If e.KeyCode = Keys.Escape Then
            Verbrauch_CB.Text = ""
            Mengeneinheit_CB.Text = ""
        End If
    End Sub

    Private Sub Funkruftxt_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkruf_txt.KeyDown
        Dim _ENR_Filter As String = ""
        ' Enter sets the organisation from the BOS column of the vehicle with that call name and
        ' then selects the incident the vehicle is assigned to; if there is no ENR, the incident
        ' selection is cleared.
        If e.KeyCode = Keys.Enter And Not (Funkruf_txt.Text = "") Then


            con.Close()
            con.Open()
            Befehl_setzen("select BOS from " & Variable.Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?", Funkruf_txt.Text)
            reader = cmd.ExecuteReader()
            While reader.Read()
                Organisationlist_CB.Text = reader("BOS").ToString
            End While
            reader.Close()
            con.Close()

            'ENR aus FZ bestimmen:
            _ENR_Filter = Fahrzeuge.get_FZ_ENR_from_Funkruf(Funkruf_txt.Text)
            'ENR in Einsatzliste suchen und in Einsatzmittel auswählen: 
            If _ENR_Filter <> "" Then
                For Each Einsatz_Aufruf As String In Einsatz_CB.Items
                    ' Only the ENR part is compared; example: an entry starting with "12:" matches
                    ' ENR "12".
                    If Split(Einsatz_Aufruf, ":").First = _ENR_Filter Then Einsatz_CB.Text = Einsatz_Aufruf
                Next
            Else
                Einsatz_CB.SelectedItem = Nothing
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Organisationlist_CB.SelectedItem = Nothing
            Einsatz_CB.SelectedItem = Nothing
            Funkruf_txt.Text = ""
        End If

    End Sub

    Private Sub Funkruf_filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkruf_filter_CB.KeyDown
        If e.KeyCode = Keys.Escape Then
            Funkruf_filter_CB.Text = ""
            aktueller_Filter_LBL.Text = ""
            Updaten = True
            Call Daten_laden()
        End If
        ' The value goes into Filter_Werte before Daten_laden binds it to the ? placeholder;
        ' setting Updaten False afterwards keeps this view until Escape or leeren.
        If e.KeyCode = Keys.Enter And Not (Funkruf_filter_CB.Text = "") Then
            Updaten = True
            Filter_Werte = New Object() {Funkruf_filter_CB.Text}
            Call Daten_laden("select * from " & Variable.Einsatz_aktuell & "_Verbrauch where FZ = ? order by Datum", "FZ")
            Updaten = False

            aktueller_Filter_LBL.Text = Funkruf_filter_CB.Text
        End If
    End Sub

    Private Sub Einsatz_Filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Einsatz_Filter_CB.KeyDown
        If e.KeyCode = Keys.Escape Then
            Einsatz_Filter_CB.SelectedItem = Nothing
            Updaten = True
            Call Daten_laden()
            aktueller_Filter_LBL.Text = ""
        End If
        If e.KeyCode = Keys.Enter And Not (Einsatz_Filter_CB.Text = "") Then
            Updaten = True
            ' The label shows only the ENR part of the chosen entry.
            aktueller_Filter_LBL.Text = "Einsatz: " & Split(Einsatz_Filter_CB.Text, ":").First
            Filter_Werte = New Object() {Split(Einsatz_Filter_CB.Text, ":").First}
            Call Daten_laden("select * from " & Variable.Einsatz_aktuell & "_Verbrauch where ENR = ? order by Datum", "Einsatz")
            Updaten = False
        End If

    End Sub
    Private Sub Organisation_Filter_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Organisation_Filter_CB.KeyDown
        If e.KeyCode = Keys.Escape Then
            Organisation_Filter_CB.SelectedItem = Nothing
            Updaten = True
            Call Daten_laden()
            aktueller_Filter_LBL.Text = ""
        End If
        If e.KeyCode = Keys.Enter And Not (Organisation_Filter_CB.Text = "") Then
            Updaten = True
            Filter_Werte = New Object() {Organisation_Filter_CB.Text}
            ' No filter name is passed, so Daten_laden also rebuilds the vehicle filter list and
            ' the incident lists.
            Call Daten_laden("select * from " & Variable.Einsatz_aktuell & "_Verbrauch where Organisation = ? order by Datum")
            Updaten = False
            aktueller_Filter_LBL.Text = Organisation_Filter_CB.Text
        End If
    End Sub
    Private Sub Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Drucken_BTN.Click
        ' Prints the grid as currently shown, so an active filter limits the printed rows.
        Dim Verbraucht = New Verbrauch_drucken(Verbrauch_DGV)
        Verbraucht.Print()
    End Sub

    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        ' With no selected row the button is disabled and nothing is deleted.
        If Verbrauch_DGV.SelectedRows.Count = 0 Then
            Löschen_BTN.Enabled = False
            Exit Sub
        End If
        If MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        con.Close()
        con.Open()
        ' Deletes by the ID in cell 0; this handler does not reload the grid itself.
        Befehl_setzen("delete from " & Variable.Einsatz_aktuell & "_Verbrauch where ID = ?", CLng(Verbrauch_DGV.SelectedRows(0).Cells(0).Value))
        cmd.ExecuteNonQuery()
        con.Close()
        Dim hinweis As New Info_Dialog("Verbrauch erfolgreich gelöscht", Color.Green)
        hinweis.Show()
        Löschen_BTN.Enabled = False
        Funkruf.DB_Update_Senden("Verbrauch")

    End Sub

    Private Sub Ansicht_schließen_BTN_Click(sender As Object, e As EventArgs) Handles Ansicht_schließen_BTN.Click
        Verbrauch_DGV.ClearSelection()
        Bemerkungen_Anzeige_RTB.Text = ""

    End Sub

    Private Sub anzahl_Verbrauch_TXT_TextChanged(sender As Object, e As EventArgs) Handles anzahl_Verbrauch_TXT.TextChanged

        ' The colour is reset only from the red warning, so other colours set on the field are
        ' left alone.
        If anzahl_Verbrauch_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot And Not anzahl_Verbrauch_TXT.Text = Nothing Then
            anzahl_Verbrauch_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Verbrauch_CB_TextChanged(sender As Object, e As EventArgs) Handles Verbrauch_CB.TextChanged
        If Verbrauch_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Not Verbrauch_CB.Text = Nothing Then
            Verbrauch_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Mengeneinheit_CB_TextChanged(sender As Object, e As EventArgs) Handles Mengeneinheit_CB.TextChanged
        If Mengeneinheit_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Not Mengeneinheit_CB.Text = Nothing Then
            Mengeneinheit_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Funkruf_txt_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_txt.TextChanged
        If Funkruf_txt.BackColor = Funkruf.Pflichtfeldhinweisrot And Not Funkruf_txt.Text = Nothing Then
            Funkruf_txt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Einsatz_CB_TextChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.TextChanged
        If Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Not Einsatz_CB.Text = Nothing Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Organisationlist_CB_TextChanged(sender As Object, e As EventArgs) Handles Organisationlist_CB.TextChanged
        If Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Not Organisationlist_CB.Text = Nothing Then
            Organisationlist_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Verbrauch_zusammengerechnet_BTN_Click(sender As Object, e As EventArgs) Handles Verbrauch_zusammengerechnet_BTN.Click
        ' Prints the totals grid, which ignores any active filter.
        Dim Verbraucht = New Verbrauch_drucken(Verbrauch_berechnet_DGV)
        Verbraucht.Print()
    End Sub

    Private Sub Barcode_BTN_Click(sender As Object, e As EventArgs) Handles Barcode_BTN.Click
        'Hier soll die ID des Barcodes gescant werden und dann geprüft werden ob in den Tabellen ein Eintrag steht und welche Tabelle es ist!
        Dim _ID As String = ""
        ' Only the returned text is checked for Nothing; the lookup below uses
        ' Code128Logic.IdReturn converted to Long.
        _ID = Code128Logic.BarcodeLesen(True, False, "ver")
        If _ID = Nothing Then
            Exit Sub
        End If
        'Übernehmen aller Eigenschaften aus der Tabelle Verbrauch und Einsetzen in Felder:
        con.Close()
        con.Open()
        ' Fills material and unit from the catalogue row with that ID and then focuses the
        ' quantity field, so the count can be typed next.
        Befehl_setzen("select * from Verbrauch where ID = ?", CLng(Code128Logic.IdReturn))
        reader = cmd.ExecuteReader()
        While reader.Read()
            Verbrauch_CB.Text = reader("Name").ToString
            Mengeneinheit_CB.Text = reader("Einheit").ToString
        End While
        reader.Close()
        con.Close()
        anzahl_Verbrauch_TXT.Focus()
    End Sub
End Class
