' Drives a patient documentation control over a shared OleDb connection and command (con, cmd,
' reader), opening and closing the connection around each query. On load it subscribes to events
' raised by Funkruf, fills its pick lists and shows the patient grid. Patients are started blank
' (Neu_BTN) or taken over from an affected-person record (Betroffenen_laden), and leeren returns
' the form to its idle state. While a patient is being entered, neuer_Patient clears Update_aktiv,
' so Patienten_laden only sets ignoriertes_Update; leeren turns updates back on and replays a
' skipped reload. Consumption rows go to the grid, to the per-incident consumption table and, if
' the material is unknown, to the Verbrauch master list.
Imports System.Data.OleDb

Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Subscribes to the Funkruf events before any data is loaded, then fills the hospital, staff
    ''' and diagnosis lists and the patient grid. Every handler added here is removed again in
    ''' Patientendokumentation_Disposed.
    ''' </summary>
    Private Sub Patientendokumentation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Verbrauch_CB)
        AddHandler Funkruf.Update_Event_Patienten, AddressOf Patienten_laden
        AddHandler Funkruf.Betr_zu_Pat, AddressOf Betroffenen_laden
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
        AddHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis

        ' Called first so that con points at the current database before the queries below run on
        ' it.
        db_connection()
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked Then Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        Transportziel_CB.Items.Clear()
        ' Closing an OleDbConnection that is already closed does nothing, so each Close before an
        ' Open puts the connection in a known state.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Telefon where Organisation = 'Krankenhäuser'"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Transportziel_CB.Items.Add(reader("Name").ToString & " / " & reader("Ort").ToString)
        Loop
        reader.Close()
        con.Close()
        con.Close()

        con.Open()
        cmd.CommandText = "select * from Objektverzeichnis where Objektart = 'Krankenhäuser'"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Transportziel_CB.Items.Add(reader("Objekt").ToString & " / " & reader("Ort").ToString)
        Loop
        reader.Close()
        con.Close()

        ' Hospitals can appear in both the phone list and the object directory. Duplicate "Name /
        ' Ort" strings are removed while first-seen order is kept, e.g. A, B, A becomes A, B.
        With Transportziel_CB.Items
            Dim x(.Count - 1) As String
            .CopyTo(x, 0)
            .Clear()
            .AddRange(Me.DestinctArray(Of String)(x))
        End With
        con.Close()

        'Rettungsdienstpersonal laden
        con.Open()
        cmd.CommandText = "select * from Helfer where Organisation = 'Rettungsdienst' order by Name"
        reader = cmd.ExecuteReader()
        Do While reader.Read() = True
            HelferTB.Items.Add(reader("Name").ToString & " " & "(" & reader("Funktion").ToString & ")")
        Loop
        reader.Close()
        con.Close()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from Arbeitsdiagnosen"
        reader = cmd.ExecuteReader
        DiagnoseTB.Items.Clear()
        Do While reader.Read = True
            DiagnoseTB.Items.Add(reader("Diagnose").ToString)
        Loop
        reader.Close()
        con.Close()
        Patienten_laden()

        Transportfz_CB.InvokeParentChanged()
    End Sub

    ''' <summary>
    ''' Detaches from Funkruf so its events no longer call into this control once it is disposed.
    ''' </summary>
    Private Sub Patientendokumentation_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Update_Event_Patienten, AddressOf Patienten_laden
        RemoveHandler Funkruf.Betr_zu_Pat, AddressOf Betroffenen_laden
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis
    End Sub

    ''' <summary>
    ''' Rebuilds the patient grid from the current incident's patient table, sorted by PatID. If ID
    ''' is given, the row whose hidden first cell matches it is selected. Skipped while Update_aktiv
    ''' is False; ignoriertes_Update then tells leeren to run it later.
    ''' </summary>
    Private Sub Patienten_laden(Optional ID As String = "")
        If Update_aktiv = False Then
            ignoriertes_Update = True
            Exit Sub
        End If
        Patienten_DGV.Rows.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation order by PatID"
        reader = cmd.ExecuteReader()
        Do While reader.Read = True
            ' Cell order set here is what the loops below rely on: 0 ID, 1 PatID, 2 Sichtung, 3
            ' nachname, 4 vorname, 5 Anfang, 6 Ende, 7 Transportfz, 8 Transportziel.
            Patienten_DGV.Rows.Add(New String() {reader("ID").ToString, reader("PatID").ToString, reader("Sichtung").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("Anfang").ToString, reader("Ende").ToString, reader("Transportfz").ToString, reader("Transportziel").ToString})
        Loop
        reader.Close()
        con.Close()

        For Each reihe As DataGridViewRow In Patienten_DGV.Rows
            ' The triage category text in cell 2 decides the background of the PatID cell.
            ' Matching is by substring, including its exact spacing, so a category stored with
            ' different spacing gets no colour.
            If reihe.Cells(2).Value.ToString.Contains("I   | akute, vitale Bedrohung   |  rot") Then
                reihe.Cells(1).Style.BackColor = Color.Red
            End If
            If reihe.Cells(2).Value.ToString.Contains("II  | schwer verletzt/erkrankt  | gelb") Then
                reihe.Cells(1).Style.BackColor = Color.Yellow
            End If
            If reihe.Cells(2).Value.ToString.Contains("III | leicht verletzt/erkrankt     | grün") Then
                reihe.Cells(1).Style.BackColor = Color.LawnGreen
            End If
            If reihe.Cells(2).Value.ToString.Contains("IV | ohne Überlebenschance |  blau") Then
                reihe.Cells(1).Style.BackColor = Color.CornflowerBlue
            End If

            'Transport
            If reihe.Cells(6).Value.ToString <> "  .  .       :" And reihe.Cells(6).Value.ToString <> "" Then
                ' Marks the Ende cell when it holds a real value, that is, neither empty nor the
                ' separator-only text "  .  .       :".
                reihe.Cells(6).Style.BackColor = Color.Cornsilk
            End If
        Next reihe

        Patienten_DGV.ClearSelection()

        If ID <> "" Then
            '#Markieren
            For i As Integer = 0 To Patienten_DGV.Rows.Count - 1
                If Patienten_DGV.Rows(i).Cells(0).Value.ToString = ID Then
                    ' Several rows can be selected if more than one has the same ID; Select() then
                    ' gives the grid focus.
                    Patienten_DGV.Rows(Patienten_DGV.Rows(i).Index).Selected = True

                    Patienten_DGV.Select()
                End If
            Next
        End If

        statisitik()
    End Sub

    ''' <summary>
    ''' Raised through Funkruf.Ansicht and called on load when night view is checked.
    ''' </summary>
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund

        Pat_Bearbeitung_li_PNL.BackColor = _Hintergrund
        Pat_Bearbeitung_mitte_re_PNL.BackColor = _Hintergrund
        Verbrauch_PNL.BackColor = _Hintergrund

        Einsatz_LBL.BackColor = _Hintergrund

        GeschlMRB.BackColor = _Hintergrund
        GeschlUnbekannt.BackColor = _Hintergrund
        GeschlWRB.BackColor = _Hintergrund

        ' Plain control grey is shown as white behind the grid, so only a real night colour
        ' changes the grid background.
        If _Hintergrund = SystemColors.Control Then _Hintergrund = Color.White
        Patienten_DGV.BackgroundColor = _Hintergrund
    End Sub

    Private Sub HelferHinzuButton_Click(sender As Object, e As EventArgs) Handles HelferHinzuButton.Click
        'Einsatzkräfte hinzufügen
        If HelferTB.Text <> Nothing Then
            HelferLB.Items.Add(HelferTB.Text)
            HelferTB.Text = Nothing
        Else
            'Meldung Kein Helfer eingetragen
            Dim kein_Helfer As New Info_Dialog("Kein Helfer eingetragen", Color.Red)
            kein_Helfer.Show()
        End If
    End Sub

    Private Sub HelferLöschenButton_Click(sender As Object, e As EventArgs) Handles HelferLöschenButton.Click
        If HelferLB.SelectedItems.Count > 0 Then
            'Einsatzkraft aus Liste entfernen
            HelferLB.Items.Remove(HelferLB.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Lists the UHS entries of the current incident. The third column is the result of
    ''' Pat_Betr.Statistik_UHS for that UHS ID, then " / " and the max_pat column.
    ''' </summary>
    Private Sub UHS_laden()
        UHS_DGV.Rows.Clear()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from San_UHS_EVT where Einsatz_ID ='" & Einsatz_aktuell & "' and Typ = 'UHS';"
        reader = cmd.ExecuteReader()

        Do While reader.Read = True
            UHS_DGV.Rows.Add(New String() {reader("ID").ToString, reader("Rufname").ToString, Pat_Betr.Statistik_UHS(reader("ID").ToString) & " / " & reader("max_pat").ToString})
        Loop

        reader.Close()
        con.Close()
        UHS_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Adds material names and non-empty units from the Verbrauch rows where Patienten = -1 to the
    ''' existing combo items, then dedupes both lists. Because duplicates are removed afterwards,
    ''' calling this again does not grow the lists.
    ''' </summary>
    Private Sub verbrauch_laden()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Verbrauch where Patienten = -1"
        reader = cmd.ExecuteReader()
        Do While reader.Read = True
            Verbrauch_CB.Items.Add(reader("Name").ToString)
            If reader("Einheit").ToString <> "" Then
                Mengeneinheit_CB.Items.Add(reader("Einheit").ToString)
            End If
        Loop
        reader.Close()
        con.Close()

        With Verbrauch_CB.Items
            Dim x(.Count - 1) As String
            .CopyTo(x, 0)
            .Clear()
            .AddRange(Me.DestinctArray(Of String)(x))
        End With

        With Mengeneinheit_CB.Items
            Dim x(.Count - 1) As String
            .CopyTo(x, 0)
            .Clear()
            .AddRange(Me.DestinctArray(Of String)(x))
        End With
    End Sub

    Private Sub verbrauch_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Verbrauch_CB.KeyDown
        ' Enter with a material name looks up its unit with a parameterized query. If several rows
        ' match, the last one with a non-empty unit wins. Parameters are cleared before and after
        ' because cmd is shared with other queries.
        If e.KeyCode = Keys.Enter And Verbrauch_CB.Text <> "" Then
            'Einheit automatisch eintragen
            con.Close()
            con.Open()
            cmd.CommandText = "select Einheit from Verbrauch where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Name", Verbrauch_CB.Text)
            reader = cmd.ExecuteReader()
            Do While reader.Read = True
                If (reader("Einheit").ToString) <> "" Then
                    Mengeneinheit_CB.Text = reader("Einheit").ToString
                End If
            Loop
            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If

        If e.KeyCode = Keys.Escape Then
            'Felder leeren
            Verbrauch_CB.Text = ""
            Mengeneinheit_CB.Text = ""
        End If
    End Sub

    Private Sub verbrauch_hinzufügen_BTN_Click_1(sender As Object, e As EventArgs) Handles verbrauch_hinzufügen_BTN.Click
        ' Both material and amount are required. The amount box accepts only digits and backspace,
        ' so it is empty or numeric when typed in.
        If Verbrauch_CB.Text = Nothing Or anzahl_Verbrauch_TXT.Text = Nothing Then
            'Meldung Kein Verbrauch / keine Anzahl eingegeben
            Dim kein_eintrag As New Info_Dialog("Kein Verbrauch / keine Anzahl eingegeben", Color.Red)
            kein_eintrag.Show()
        Else
            'Zeile in Gridview hinzufügen
            With Verbrauch_DGV.Rows
                ' Grid row columns: amount, unit, material, timestamp in dd.MM.yyyy HH:mm,
                ' dispatcher short name.
                Verbrauch_DGV.Rows.Add(New String() {anzahl_Verbrauch_TXT.Text, Mengeneinheit_CB.Text, Verbrauch_CB.Text, Date.Now.ToString("dd.MM.yyyy HH:mm"), Funkruf.Dispo_Kürzel})
            End With

            'Neuen Verbrauch in Material eintragen, wenn noch nicht vorhanden
            Dim material_vorhanden As Boolean = False
            con.Close()
            con.Open()
            cmd.CommandText = "select Name from Verbrauch"
            reader = cmd.ExecuteReader()
            ' Scans all master names for an exact match with the entered material.
            Do While reader.Read = True
                If Verbrauch_CB.Text = reader("Name").ToString Then
                    material_vorhanden = True
                End If
            Loop

            reader.Close()
            con.Close()

            ' An unknown material is added to the master list with the entered unit and logged, so
            ' it is offered in later lookups.
            If material_vorhanden = False Then
                con.Close()
                con.Open()
                cmd.CommandText = "insert into Verbrauch (Name, Einheit) values (?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("Name", Verbrauch_CB.Text)
                cmd.Parameters.AddWithValue("Einheit", Mengeneinheit_CB.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                Adminlog(Me.Name.ToString, "Verbrauch " & Verbrauch_CB.Text & " hinzugefügt")
            End If

            'Verbrauch in Tabelle eintragen
            con.Close()
            con.Open()
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Verbrauch (ENR, Anzahl, Mengeneinheit, Material, FZ, Datum, Organisation, Dispo) values (?, ?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.Clear()
            ' ENR is the text before the first colon of the incident entry, which
            ' Fahrzeuge_Einsätze_laden builds as ENR:Straße Ort:Aufgabe. For example, "12:Hauptstr
            ' 5 Stadt:Absicherung" gives "12". An empty selection gives "".
            cmd.Parameters.AddWithValue("ENR", Strings.Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("Anzahl", anzahl_Verbrauch_TXT.Text)
            cmd.Parameters.AddWithValue("Mengeneinheit", Mengeneinheit_CB.Text)
            cmd.Parameters.AddWithValue("Material", Verbrauch_CB.Text)
            cmd.Parameters.AddWithValue("FZ", "Pat. Doku")
            cmd.Parameters.AddWithValue("Datum", Date.Now.ToString)
            cmd.Parameters.AddWithValue("Organisation", "Rettungsdienst ")
            cmd.Parameters.AddWithValue("Dispo", If(Funkruf.Dispo_Kürzel, ""))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()

            ' Notifies other parts of the program that the consumption data has changed.
            Funkruf.DB_Update_Senden("Verbrauch")

            'Felder leeren
            Verbrauch_CB.Text = Nothing
            anzahl_Verbrauch_TXT.Text = Nothing
            Mengeneinheit_CB.Text = ""

            'Zur letzten Zeile scrollen
            If Verbrauch_DGV.RowCount > 1 Then
                Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1
            End If

            'Verbrauch in Combobox updaten
            verbrauch_laden()
            Verbrauch_DGV.ClearSelection()
        End If
    End Sub

    Private Sub Verbrauch_entf_BTN_Click(sender As Object, e As EventArgs) Handles Verbrauch_entf_BTN.Click
        If Verbrauch_DGV.SelectedRows.Count > 0 Then
            'Abfrage, ob Eintrag gelöscht werden soll
            Dim auswahl As DialogResult = MessageBox.Show("Soll der ausgewählte Verbrauch  " & Verbrauch_DGV.SelectedRows(0).Cells(0).Value.ToString & " " & Verbrauch_DGV.SelectedRows(0).Cells(2).Value.ToString & "  entfernt werden ?", "Verbrauch entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If auswahl = DialogResult.Yes Then
                'Eintrag entfernen
                Verbrauch_DGV.Rows.Remove(Verbrauch_DGV.SelectedRows(0))
                Verbrauch_DGV.ClearSelection()

                'Meldung "Eintrag gelöscht"
                Dim gelöscht As New Info_Dialog("Verbrauch entfernt", Color.Green)
                gelöscht.Show()
            End If
        End If
    End Sub

    Private Sub anzahl_Verbrauch_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anzahl_Verbrauch_TXT.KeyPress
        ' Rejects every key except digits and backspace. Pasted text is not checked here.
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        'alle Felder leeren
        Dim auswahl As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If auswahl = DialogResult.Yes Then
            leeren()
            Patienten_DGV.ClearSelection()
            'Meldung Daten geleert
            Dim daten_geleert As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            daten_geleert.Show()
        End If
    End Sub

    ''' <summary>
    ''' Resets all inputs, disables editing panels and action buttons, and ends the current mode.
    ''' The last step re-enables patient updates, and a reload skipped in the meantime is run once.
    ''' </summary>
    Private Sub leeren()
        Dim _normalbackground As Color = SystemColors.Window
        'Einsatz
        Pflichtfelder_einfärben(_normalbackground)
        Einsatz_CB.Text = Nothing
        Anfangtxt.Clear()
        Fzg_CB.Text = ""
        HelferLB.Items.Clear()
        HelferTB.Text = ""
        Pat_Nummer_TXT.Text = ""
        PatNameTB.Text = ""
        PatVornameTB.Text = ""
        Geb_TXT.Clear()
        GeschlMRB.Checked = False
        GeschlWRB.Checked = False
        GeschlUnbekannt.Checked = False
        PatStrTB.Text = ""
        PatOrtTB.Text = ""

        PatPLZMTB.Text = ""
        DiagnoseTB.Text = ""
        Sichtungskategorie_CB.Text = Nothing
        Transportziel_CB.Text = ""
        Transportfz_CB.Text = ""
        Transportauftrag_BTN.Enabled = True
        Transportauftrag_BTN.BackColor = Color.Red
        Bemerkung_RTB.Text = ""
        Verbrauch_CB.Text = ""
        Verbrauch_DGV.Rows.Clear()
        anzahl_Verbrauch_TXT.Text = ""
        Erstellt_von_LBL.Text = ""
        Ende_txt.Clear()
        Mengeneinheit_CB.Text = ""
        Nummer_automatisch_RB.Checked = False
        Nummer_unbekannt_RB.Checked = False

        Verbrauch_DGV.ClearSelection()
        Wecker_BTN.Enabled = False
        speichern_BTN.Enabled = False
        Patientendokumentation_Drucken_BTN.Enabled = False
        Neu_BTN.BackColor = Color.Red
        speichern_BTN.BackColor = Color.Transparent
        Löschen_BTN.Enabled = False

        Pat_Bearbeitung_li_PNL.Enabled = False
        Verbrauch_PNL.Enabled = False
        Pat_Bearbeitung_re_PNL.Enabled = False

        UHS_DGV.ClearSelection()
        Transportziel_TC.SelectTab("Krankenhaus")
        UHS_zuordnung_leeren_BTN.Enabled = False

        statisitik()

        Modus = ""
        'Sperren aufheben
        If gesperrt_status = False Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
        End If

        gesperrt_id = ""

        'Patientenupdates wieder akzeptieren
        Update_aktiv = True
        If ignoriertes_Update Then
            Patienten_laden()
            ignoriertes_Update = False
        End If
    End Sub

    ''' <summary>
    ''' Colours the required fields with the given background. For SystemColors.Window (reset) the
    ''' incident combo goes back to control grey and the gender buttons take the form's background,
    ''' so they match day or night view.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Einsatz_CB.BackColor = _background
        Pat_Nummer_TXT.BackColor = _background
        PatVornameTB.BackColor = _background
        PatNameTB.BackColor = _background
        GeschlMRB.BackColor = _background
        GeschlUnbekannt.BackColor = _background
        GeschlWRB.BackColor = _background
        If _background = SystemColors.Window Then
            Einsatz_CB.BackColor = SystemColors.Control
            GeschlMRB.BackColor = Me.BackColor
            GeschlUnbekannt.BackColor = Me.BackColor
            GeschlWRB.BackColor = Me.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Starts a new patient prefilled from an affected-person record with the given ID. Modus
    ''' becomes "neu", so saving creates a new patient. Anfang is set to the current time, not taken
    ''' from the record.
    ''' </summary>
    Private Sub Betroffenen_laden(ID As String)
        leeren()
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
        ' Must run before the loop, because the incident matching below searches the Einsatz_CB
        ' items this fills.
        Fahrzeuge_Einsätze_laden()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation where ID =" & ID
        reader = cmd.ExecuteReader
        Do While reader.Read = True

            Dim i As String
            For Each i In Einsatz_CB.Items
                ' Selects the incident whose ENR, the part before the first colon, equals the
                ' record's ENR. If none matches, Einsatz_CB keeps its cleared text.
                If i.Split(":"c).First = reader("ENR").ToString Then
                    Einsatz_CB.Text = i
                End If
            Next

            Anfangtxt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            PatNameTB.Text = reader("nachname").ToString
            PatVornameTB.Text = reader("vorname").ToString
            Geb_TXT.Text = reader("geb").ToString

            'Geschlecht
            If reader("Geschlecht").ToString = "weiblich" Then
                GeschlWRB.Checked = True
            ElseIf reader("Geschlecht").ToString = "männlich" Then
                GeschlMRB.Checked = True
            ElseIf reader("Geschlecht").ToString = "unbekannt" Then
                GeschlUnbekannt.Checked = True
            End If

            PatStrTB.Text = reader("Straße").ToString
            PatPLZMTB.Text = reader("PLZ").ToString
            PatOrtTB.Text = reader("Ort").ToString
            Bemerkung_RTB.Text = reader("Bemerkung").ToString
            Transportziel_CB.Text = reader("Transportziel").ToString

            ' Verbrauch laden
            Dim _split As String() = Strings.Split(reader("verbrauch").ToString, "$")
            Dim s As String
            For Each s In _split
                If s Is "" Then
                    Continue For
                End If
                Dim c As String() = Split(s, "§")
                Verbrauch_DGV.Rows.Add(c)
            Next

            If Verbrauch_DGV.RowCount > 1 Then
                Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1
            End If
            Verbrauch_DGV.ClearSelection()

            Erstellt_von_LBL.Text = reader("erstelltvon").ToString
        Loop
        con.Close()
        speichern_BTN.Enabled = True
        Patientendokumentation_Drucken_BTN.Enabled = True

        Pat_Bearbeitung_mitte_re_PNL.Enabled = True
        Verbrauch_PNL.Enabled = True
        Pat_Bearbeitung_li_PNL.Enabled = True
        Pat_Bearbeitung_re_PNL.Enabled = True

        Neu_BTN.BackColor = Color.Transparent
        speichern_BTN.BackColor = Color.Red

        Modus = "neu"
    End Sub

    ''' <summary>
    ''' Fills the vehicle, transport-vehicle and incident combos for the current incident. Existing
    ''' items are cleared first, except for UHS names, which go into Fzg_CB after the vehicles.
    ''' </summary>
    Private Sub Fahrzeuge_Einsätze_laden()
        Fzg_CB.Items.Clear()
        Transportfz_CB.Items.Clear()
        con.Close()
        con.Open()
        ' AND binds tighter than OR in SQL, so this selects Rettungsdienst vehicles whose status
        ' is '4' or '7'.
        cmd.CommandText = "select * from  " & Einsatz_aktuell & "_Fahrzeuge where BOS = 'Rettungsdienst' and Status = '4'  or  BOS = 'Rettungsdienst'  and  Status = '7' order by Funkruf "
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Fzg_CB.Items.Add(reader("Funkruf").ToString)
            Transportfz_CB.Items.Add(reader("Funkruf").ToString)
        Loop
        reader.Close()
        con.Close()

        'UHS laden
        con.Close()
        con.Open()
        ' Same grouping as above: UHS entries of this incident with status '4' or '7'.
        cmd.CommandText = "select * from San_UHS_EVT where Status = '4' and Einsatz_ID = '" &
                                   Einsatz_aktuell & "' or  Status = '7' and Einsatz_ID = '" & Einsatz_aktuell & "' order by Rufname"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Fzg_CB.Items.Add(reader("Rufname").ToString)
        Loop
        reader.Close()
        con.Close()

        'Einsätze laden
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        Einsatz_CB.Items.Clear()
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            ' The colon-separated format built here is what the ENR extraction in the save and
            ' load code splits on.
            Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ":" & reader("Aufgabe").ToString)
        Loop
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Sets up entry of a new patient on a form that leeren has already reset. Setting Update_aktiv
    ''' to False keeps external reloads from clearing the grid selection while data is being
    ''' entered.
    ''' </summary>
    Private Sub neuer_Patient()
        'Neuen Patienten anlegen
        Modus = "neu"
        Anfangtxt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Erstellt_von_LBL.Text = Funkruf.Dispo_Name

        speichern_BTN.Enabled = True
        Wecker_BTN.Enabled = False
        'Felder eintragen
        Fahrzeuge_Einsätze_laden()
        verbrauch_laden()
        UHS_laden()
        'Panels aktivieren
        Pat_Bearbeitung_li_PNL.Enabled = True
        Verbrauch_PNL.Enabled = True
        Pat_Bearbeitung_re_PNL.Enabled = True

        ' The transport order button stays disabled until the patient is saved, which leeren
        ' reverses by enabling it again.
        Transportauftrag_BTN.Enabled = False
        Transportauftrag_BTN.BackColor = SystemColors.Control

        Update_aktiv = False

    End Sub

    Private Sub PatOrtTB_KeyDown(sender As Object, e As KeyEventArgs) Handles PatOrtTB.KeyDown, PatStrTB.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            straßenverzeichnis_aufrufen(True)
        End If
    End Sub

    Private Sub Straße_Ort_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PatOrtTB.MouseDoubleClick, PatStrTB.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub

    Sub straßenverzeichnis_aufrufen(autocomplete As Boolean)
        Dim straßenverzeichnis As New Straßenverzeichnis
        straßenverzeichnis.Straße = PatStrTB.Text
        straßenverzeichnis.Stadt = PatOrtTB.Text
        ' And binds tighter than Or, so the dialog opens when called without autocomplete, or when
        ' autocomplete is requested and Check_Autovervollständigung returns False.
        If autocomplete And Not straßenverzeichnis.Check_Autovervollständigung() Or Not autocomplete Then
            straßenverzeichnis.ShowDialog(Me)
        End If
        ' The directory's values are copied back only if both street and city are non-empty, so
        ' cancelling leaves the typed text as it was.
        If straßenverzeichnis.Stadt <> "" And straßenverzeichnis.Straße <> "" Then
            PatOrtTB.Text = straßenverzeichnis.Stadt
            PatStrTB.Text = straßenverzeichnis.Straße
        End If
        straßenverzeichnis.Dispose()
    End Sub

    Private Sub Suche_BTN_Click(sender As Object, e As EventArgs) Handles Suche_BTN.Click
        'Suchmaske mit PatBetroffenensuche anlegen
        Dim suche As New PatBetroffenensuche(PatBetroffenensuche.suche_in.pat)
        suche.Show()
    End Sub

    ''' <summary>
    ''' Order matters: leeren disables the panels and turns updates back on, then neuer_Patient
    ''' re-enables the panels and suspends updates. In the reverse order the form would stay locked.
    ''' </summary>
    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        leeren()
        neuer_Patient()
        Patienten_DGV.ClearSelection()

        Neu_BTN.BackColor = Color.Transparent
        speichern_BTN.BackColor = Color.Red

        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    ''' <summary>
    ''' Returns the distinct elements in first-seen order using List.Contains, which is quadratic
    ''' but fine for combo-sized lists. An empty input returns an empty array.
    ''' </summary>
    Private Function DestinctArray(Of T)(arr() As T) As T()
        Dim list = New List(Of T)
        For Each i In arr
            If Not list.Contains(i) Then
                list.Add(i)
            End If
        Next
        Return list.ToArray
    End Function
End Class
