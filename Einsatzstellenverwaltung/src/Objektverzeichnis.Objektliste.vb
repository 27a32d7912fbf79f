' Lists, filters, displays, edits and deletes records of the Objektverzeichnis table for this user
' control through one shared OleDb connection, command and reader (con, cmd, reader). Each query
' closes and reopens con first, executes on cmd, fills Objekt_LV or the detail labels, and closes
' again. The list columns are ID, Objektart, Objekt, Ort, Nummer, lat and lng, and later code
' reads them by subitem index. Selecting a row fills the read view, and the menu handlers switch
' between the read panel and the edit panel by setting Modus to "neu", "ändern" or "read".
Imports System.Data.OleDb

Partial Public Class Objektverzeichnis
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Checking the box narrows the list to rows whose Notunterkunft field is true. Unchecking it
    ''' hides the filter label and reloads the full list through objekte_laden.
    ''' </summary>
    Private Sub Filter_Notunterkunft_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Notunterkunft_CB.CheckedChanged
        If Filter_Notunterkunft_CB.Checked = True Then
            Try
                ' OleDbConnection.Open throws if the connection is already open and Close on a
                ' closed connection does nothing, so closing first lets Open succeed whatever
                ' state an earlier handler left con in.
                con.Close()
                con.Open()
                cmd.CommandText = "select * from Objektverzeichnis where Notunterkunft = True"
                reader = cmd.ExecuteReader
                Objekt_LV.Items.Clear()
                Do While reader.Read
                    ' The item text is the record ID and the subitems follow in a fixed order, so
                    ' index 1 is Objektart and index 2 is Objekt. The delete handlers and
                    ' groups_erstellen depend on this order.
                    Dim x As New ListViewItem(reader("ID").ToString)
                    x.SubItems.Add(reader("Objektart").ToString)
                    x.SubItems.Add(reader("Objekt").ToString)
                    x.SubItems.Add(reader("Ort").ToString)
                    x.SubItems.Add(reader("Nummer").ToString)
                    x.SubItems.Add(reader("lat").ToString)
                    x.SubItems.Add(reader("lng").ToString)
                    Objekt_LV.Items.Add(x)
                Loop
                reader.Close()
                con.Close()
            Catch ex As Exception
                ' Errors are always written to the error log. The message box only appears in
                ' debug mode, with line breaks removed and the message and method name wrapped in
                ' double quotes.
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug = True Then
                    MsgBox("Fehler: " & Chr(34) & ex.Message.Replace(Chr(13) & Chr(10), "") & Chr(34) & " in " & Chr(34) & System.Reflection.MethodBase.GetCurrentMethod().Name & Chr(34))
                End If
            End Try
            ' This runs after the Try block, so groups are rebuilt and the filter label is shown
            ' even when the query failed and the list is empty or only partly filled.
            Gruppen_erstellen()
            aktueller_Filter_LBL.Visible = True
            aktueller_Filter_LBL.Text = "Aktueller Filter : Notunterkünfte"
        Else
            aktueller_Filter_LBL.Visible = False
            aktueller_Filter_LBL.Text = "Aktueller Filter :"
            objekte_laden()

        End If
    End Sub

    ''' <summary>
    ''' Escape only clears the text. Clearing it raises TextChanged, which reloads the full list.
    ''' Enter runs the search, and empty text is ignored.
    ''' </summary>
    Private Sub Filter_Objekt_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Objekt_CB.KeyDown
        If e.KeyCode = Keys.Escape Then
            Filter_Objekt_CB.Text = ""
        End If
        If e.KeyCode = Keys.Enter Then

            If Filter_Objekt_CB.Text <> "" Then
                Try
                    con.Close()
                    con.Open()
                    ' Single quotes are doubled so the typed text stays inside the SQL string
                    ' literal. The surrounding % wildcards give a substring match, so "Schul" also
                    ' finds "Grundschule". A % or _ typed by the user is not escaped and acts as a
                    ' wildcard too.
                    cmd.CommandText = "select * from Objektverzeichnis where Objekt like '%" & Filter_Objekt_CB.Text.Replace("'", "''") & "%'"
                    reader = cmd.ExecuteReader
                    Objekt_LV.Items.Clear()
                    Do While reader.Read
                        Dim x As New ListViewItem(reader("ID").ToString)
                        x.SubItems.Add(reader("Objektart").ToString)
                        x.SubItems.Add(reader("Objekt").ToString)
                        x.SubItems.Add(reader("Ort").ToString)
                        x.SubItems.Add(reader("Nummer").ToString)
                        x.SubItems.Add(reader("lat").ToString)
                        x.SubItems.Add(reader("lng").ToString)

                        Objekt_LV.Items.Add(x)
                    Loop
                    reader.Close()
                    con.Close()
                Catch ex As Exception
                    Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                    If Funkruf.debug = True Then
                        MsgBox("Fehler: " & Chr(34) & ex.Message.Replace(Chr(13) & Chr(10), "") & Chr(34) & " in " & Chr(34) & System.Reflection.MethodBase.GetCurrentMethod().Name & Chr(34))
                    End If
                End Try
                ' Like the other filters, the groups and the filter label are updated even if the
                ' query threw.
                Gruppen_erstellen()
                aktueller_Filter_LBL.Visible = True
                aktueller_Filter_LBL.Text = "Aktueller Filter : Objekt"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets only when the box is empty, so typing alone never queries. The search itself waits
    ''' for Enter in the KeyDown handler.
    ''' </summary>
    Private Sub Filter_Objekt_CB_TextChanged(sender As Object, e As EventArgs) Handles Filter_Objekt_CB.TextChanged
        If Filter_Objekt_CB.Text = "" Then
            objekte_laden()
            aktueller_Filter_LBL.Visible = False
            aktueller_Filter_LBL.Text = "Aktueller Filter :"

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the Objekt filter, but the substring match is on the Objektart column.
    ''' </summary>
    Private Sub Filter_Art_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Filter_Art_CB.KeyDown
        If e.KeyCode = Keys.Escape Then
            Filter_Art_CB.Text = ""
        End If
        If e.KeyCode = Keys.Enter Then

            If Filter_Art_CB.Text <> "" Then
                Try
                    con.Close()
                    con.Open()
                    cmd.CommandText = "select * from Objektverzeichnis where Objektart like '%" & Filter_Art_CB.Text.Replace("'", "''") & "%'"
                    reader = cmd.ExecuteReader
                    Objekt_LV.Items.Clear()
                    Do While reader.Read
                        Dim x As New ListViewItem(reader("ID").ToString)
                        x.SubItems.Add(reader("Objektart").ToString)
                        x.SubItems.Add(reader("Objekt").ToString)
                        x.SubItems.Add(reader("Ort").ToString)
                        x.SubItems.Add(reader("Nummer").ToString)
                        x.SubItems.Add(reader("lat").ToString)
                        x.SubItems.Add(reader("lng").ToString)
                        Objekt_LV.Items.Add(x)
                    Loop
                    reader.Close()
                    con.Close()
                Catch ex As Exception
                    Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                    If Funkruf.debug = True Then
                        MsgBox("Fehler: " & Chr(34) & ex.Message.Replace(Chr(13) & Chr(10), "") & Chr(34) & " in " & Chr(34) & System.Reflection.MethodBase.GetCurrentMethod().Name & Chr(34))
                    End If
                End Try
                Gruppen_erstellen()
                aktueller_Filter_LBL.Visible = True
                aktueller_Filter_LBL.Text = "Aktueller Filter : Objektart"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Emptying the Objektart box, by Escape or by deleting the text, restores the unfiltered list
    ''' and hides the filter label.
    ''' </summary>
    Private Sub Filter_Art_CB_TextChanged(sender As Object, e As EventArgs) Handles Filter_Art_CB.TextChanged
        If Filter_Art_CB.Text = "" Then
            objekte_laden()
            aktueller_Filter_LBL.Visible = False
            aktueller_Filter_LBL.Text = "Aktueller Filter :"

        End If
    End Sub


    ''' <summary>
    ''' Shows the details of the first selected row. The ID is taken from the item text and stored
    ''' in x, so Verweis_laden can get it after the reader is closed. When the selection becomes
    ''' empty, leeren clears the view instead.
    ''' </summary>
    Private Sub Objekte_LV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Objekt_LV.SelectedIndexChanged

        If Objekt_LV.SelectedItems.Count > 0 Then
            Dim x As String = Objekt_LV.SelectedItems(0).Text
            con.Close()
            con.Open()
            Try
                ' The ID is put into the SQL unquoted, so the column is compared as a number.
                cmd.CommandText = "select * from Objektverzeichnis where ID = " & Objekt_LV.SelectedItems(0).Text & ""
                reader = cmd.ExecuteReader
                ' If the query returned more than one row, each pass overwrites the labels and the
                ' last row decides what is shown.
                Do While reader.Read


                    Objekt_LBL.Text = reader("Objekt").ToString
                    Objektart_LBL.Text = reader("Objektart").ToString
                    Objektnr_LBL.Text = reader("Nummer").ToString
                    Hinweis_LBL.Text = reader("Hinweis").ToString
                    Straße_LBL.Text = reader("Straße").ToString & " " & reader("Hausnummer").ToString & ""
                    Ort_LBL.Text = reader("Ort").ToString
                    PLZ_LBL.Text = reader("PLZ").ToString

                    Ansprechpartner_LBL.Text = reader("Ansprechpartner").ToString
                    Telefon1_LBL.Text = reader("Telefon").ToString
                    Telefon2_LBL.Text = reader("Telefon2").ToString
                    Handy_LBL.Text = reader("Handy").ToString
                    Fax_LBL.Text = reader("Fax").ToString

                    Gefahrstoff_RB.Text = reader("Gefahrgüter").ToString
                    liegend_LBL.Text = reader("liegend").ToString
                    sitzend_LBL.Text = reader("sitzend").ToString
                    intensiv_LBL.Text = reader("intensiv").ToString
                    Mitarbeiter_LBL.Text = reader("Personal").ToString
                    Bewohner_LBL.Text = reader("Bewohner").ToString
                    Patienten_LBL.Text = reader("Patienten").ToString


                    ' The field text is converted to Boolean for this comparison, so "False" takes
                    ' the "nein" branch and "True" takes "ja". Text that cannot be converted, such
                    ' as an empty value, throws and is handled by the Catch below.
                    If reader("FSK").ToString = False Then
                        FSK_LBL.Text = "nein"
                        FSK_LBL.ForeColor = Color.Red
                    Else
                        FSK_LBL.Text = "ja"
                        FSK_LBL.ForeColor = Color.Green
                    End If

                    If reader("Behandlungsplatz").ToString = False Then
                        Behandlungsplatz_LBL.Text = "nein"
                        Behandlungsplatz_LBL.ForeColor = Color.Red

                    Else
                        Behandlungsplatz_LBL.Text = "ja"
                        Behandlungsplatz_LBL.ForeColor = Color.Green

                    End If

                    ' The colours are reversed here compared with FSK and Behandlungsplatz: having
                    ' a photovoltaic system is shown in red and not having one in green.
                    If reader("Photovoltaikanlage").ToString = False Then
                        Photovoltaikanlage_LBL.Text = "nein"
                        Photovoltaikanlage_LBL.ForeColor = Color.Green

                    Else
                        Photovoltaikanlage_LBL.Text = "ja"
                        Photovoltaikanlage_LBL.ForeColor = Color.Red

                    End If

                    ' Besides the red or green flag, the hazardous-goods group box is shown only
                    ' when the Gefahrgut field is true.
                    If reader("Gefahrgut").ToString = False Then
                        Gefahrgut_LBL.Text = "nein"
                        Gefahrgut_LBL.ForeColor = Color.Green
                        gefahrstoff_GB.Visible = False
                    Else
                        Gefahrgut_LBL.Text = "ja"
                        Gefahrgut_LBL.ForeColor = Color.Red
                        gefahrstoff_GB.Visible = True
                    End If


                    ' The Notunterkunft panel with the bed and occupancy figures is made visible
                    ' only for objects marked as emergency shelters.
                    If reader("Notunterkunft").ToString = False Then
                        Notunterkunft_LBL.Text = "nein"
                        Notunterkunft_LBL.ForeColor = Color.Red
                        Notunterkunft_PNL.Visible = False
                    Else
                        Notunterkunft_LBL.Text = "ja"
                        Notunterkunft_LBL.ForeColor = Color.Green
                        Notunterkunft_PNL.Visible = True
                    End If
                    ' Only these four exact texts are recognised. Any other value leaves the label
                    ' with its text and colour from the previously selected object.
                    If reader("Wasserversorgung").ToString = "Hydrant, offene Wasserentnahmestelle" Then
                        Wasserentnahmestelle_LBL.Text = "Hydrant, offene Wasserentnahmestelle"
                        Wasserentnahmestelle_LBL.ForeColor = Color.Green
                    ElseIf reader("Wasserversorgung").ToString = "Hydrant" Then
                        Wasserentnahmestelle_LBL.Text = "Hydrant"
                        Wasserentnahmestelle_LBL.ForeColor = Color.Green
                    ElseIf reader("Wasserversorgung").ToString = "offene Wasserentnahmestelle" Then
                        Wasserentnahmestelle_LBL.Text = "offene Wasserentnahmestelle"
                        Wasserentnahmestelle_LBL.ForeColor = Color.Green
                    ElseIf reader("Wasserversorgung").ToString = "keine Wasserentnahmestelle" Then
                        Wasserentnahmestelle_LBL.Text = "keine Wasserentnahmestelle"
                        Wasserentnahmestelle_LBL.ForeColor = Color.Red
                    End If


                    Erstellt_LBL.Text = reader("erstellt").ToString
                    Datum_LBL.Text = reader("Datum").ToString

                    ' The total is computed only when all three counts are present. Otherwise
                    ' Personalbestand_LBL keeps its previous value. Example: 12 staff, 40
                    ' residents and 3 patients give 55. Text that is not numeric makes CInt throw,
                    ' and the Catch handles it.
                    If Mitarbeiter_LBL.Text = "" Or Bewohner_LBL.Text = "" Or Patienten_LBL.Text = "" Then
                    Else
                        Personalbestand_LBL.Text = (CInt(Mitarbeiter_LBL.Text.ToString) + CInt(Bewohner_LBL.Text.ToString) + CInt(Patienten_LBL.Text.ToString)).ToString
                    End If
                Loop
                reader.Close()
                con.Close()
                ' Called only after the reader and connection are closed. Any exception earlier in
                ' the Try skips it.
                Verweis_laden(x)
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                If Funkruf.debug = True Then
                    MsgBox("Fehler: " & Chr(34) & ex.Message.Replace(Chr(13) & Chr(10), "") & Chr(34) & " in " & Chr(34) & System.Reflection.MethodBase.GetCurrentMethod().Name & Chr(34))
                End If
            End Try
            ' The print and map buttons are enabled outside the Try, so they become available even
            ' when loading the details failed.
            Objektdrucken_BTN.Enabled = True
            Karte_BTN.Enabled = True
        Else
            leeren()
        End If
    End Sub


    ''' <summary>
    ''' Copies the selected record into the edit controls. It requires a selected row and has no
    ''' exception handling of its own, so its caller must check the selection first.
    ''' </summary>
    Private Sub TXT_Laden()
        lesen_PNL.Visible = False
        Dateien_verwaltung_PNL.Visible = True
        con.Close()
        con.Open()
        ' Uses the same unquoted numeric ID lookup as the display handler.
        cmd.CommandText = "select * from Objektverzeichnis where ID = " & Objekt_LV.SelectedItems(0).Text & ""
        reader = cmd.ExecuteReader
        Do While reader.Read
            Objekt_TXT.Text = reader("Objekt").ToString
            ' The loaded name and type are also stored in alter_name and alter_typ, separate from
            ' the editable text boxes.
            alter_name = reader("Objekt").ToString
            Objektart_CB.Text = reader("Objektart").ToString
            alter_typ = reader("Objektart").ToString
            Objektnr_TXT.Text = reader("Nummer").ToString
            Hinweis_TXT.Text = reader("Hinweis").ToString
            Straße_TXT.Text = reader("Straße").ToString
            Hausnummer_TXT.Text = reader("Hausnummer").ToString
            Ort_TXT.Text = reader("Ort").ToString
            PLZ_TXT.Text = reader("PLZ").ToString

            Ansprechpartner_TXT.Text = reader("Ansprechpartner").ToString
            Telefon1_TXT.Text = reader("Telefon").ToString
            Telefon2_TXT.Text = reader("Telefon2").ToString
            Handy_TXT.Text = reader("Handy").ToString
            Fax_TXT.Text = reader("Fax").ToString
            Lat_TXT.Text = reader("lat").ToString
            Lng_TXT.Text = reader("lng").ToString


            Gefahrstoff_RB.Text = reader("Gefahrgüter").ToString
            liegend_TXT.Text = reader("liegend").ToString
            sitzend_TXT.Text = reader("sitzend").ToString
            intensiv_TXT.Text = reader("intensiv").ToString
            Mitarbeiter_TXt.Text = reader("Personal").ToString
            Bewohner_TXT.Text = reader("Bewohner").ToString
            Pat_TXT.Text = reader("Patienten").ToString
            ' Each Boolean field sets its checkbox through the same string-to-Boolean comparison
            ' used in the display handler.
            If reader("FSK").ToString = False Then
                FWschlüsselkasten_CB.Checked = False
            Else
                FWschlüsselkasten_CB.Checked = True
            End If

            If reader("Behandlungsplatz").ToString = False Then
                Behandlungsplatz_CB.Checked = False

            Else
                Behandlungsplatz_CB.Checked = True


            End If

            If reader("Photovoltaikanlage").ToString = False Then
                Photovoltaikanlage_CB.Checked = False

            Else
                Photovoltaikanlage_CB.Checked = True


            End If

            If reader("Gefahrgut").ToString = False Then
                Gefahrgut_CB.Checked = False
            Else
                Gefahrgut_CB.Checked = True
            End If


            If reader("Notunterkunft").ToString = False Then
                Notunterkunft_CB.Checked = False

            Else
                Notunterkunft_CB.Checked = True


            End If
            ' The Wasserversorgung text is split into two checkboxes. The combined value sets
            ' both, "keine Wasserentnahmestelle" clears both, and any other value leaves them as
            ' they were.
            If reader("Wasserversorgung").ToString = "Hydrant" Then

                Hydrant_CB.Checked = True
                offeneWas_CB.Checked = False
            End If
            If reader("Wasserversorgung").ToString = "offene Wasserentnahmestelle" Then

                Hydrant_CB.Checked = False
                offeneWas_CB.Checked = True
            End If
            If reader("Wasserversorgung").ToString = "keine Wasserentnahmestelle" Then

                Hydrant_CB.Checked = False
                offeneWas_CB.Checked = False
            End If

            If reader("Wasserversorgung").ToString = "Hydrant, offene Wasserentnahmestelle" Then

                Hydrant_CB.Checked = True
                offeneWas_CB.Checked = True
            End If


        Loop

        ' Only the connection is closed here. The reader is not closed explicitly.
        con.Close()

    End Sub

    ''' <summary>
    ''' Creates one ListViewGroup per distinct Objektart text found in subitem 1. For example, items
    ''' with "Schule", "Klinik" and "Schule" produce two groups. The method only creates groups and
    ''' does not assign items to them.
    ''' </summary>
    Sub groups_erstellen()
        Objekt_LV.Groups.Clear()
        For Each eintrag As ListViewItem In Objekt_LV.Items
            Dim vorhanden As Boolean = False
            Dim gruppe As String = eintrag.SubItems.Item(1).Text.ToString
            ' Linear search of the existing group headers. A match stops the search so the same
            ' type is not added twice.
            For Each v As ListViewGroup In Objekt_LV.Groups
                If v.Header = gruppe Then
                    vorhanden = True
                    Exit For
                End If
            Next
            If Not vorhanden Then
                Objekt_LV.Groups.Add(New ListViewGroup(gruppe, gruppe))
            End If
        Next
    End Sub


    ''' <summary>
    ''' Switches to new-record mode with empty fields. The filters and the list are disabled so the
    ''' selection cannot change while a record is being entered.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click
        leeren()
        lesen_PNL.Visible = False
        bearbeiten_PNL.Visible = True
        Modus = "neu"
        Objektvariabel_BTN.Text = "Neu"
        Dateien_PNL.Visible = False
        Filter_GB.Enabled = False
        Objektart_laden()
        Objekt_LV.Enabled = False
    End Sub


    ''' <summary>
    ''' Editing needs a selected object. Without one, a red info dialog is shown and the mode stays
    ''' unchanged.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÄndernToolStripMenuItem.Click
        If Objekt_LV.SelectedItems.Count = 0 Then
            Dim s As New Info_Dialog("Objekt auswählen und dann auf ""ändern"" klicken", Color.Red)
            s.Show()

        Else
            Modus = "ändern"
            Objektvariabel_BTN.Text = "Ändern"
            lesen_PNL.Visible = False
            bearbeiten_PNL.Visible = True

            ' Fills the edit fields from the database before Objektart_laden runs. Deleting is
            ' disabled while editing.
            TXT_Laden()
            Objektart_laden()
            Filter_GB.Enabled = False
            Objekt_LV.Enabled = False
            LöschenToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected object after the user confirms. The confirmation shows the object name
    ''' from subitem 2.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        If Objekt_LV.SelectedItems.Count = 0 Then
            Dim s As New Info_Dialog("Objekt auswählen und dann auf ""löschen"" klicken", Color.Red)
            s.Show()
        Else

            If MsgBox("Wollen Sie das ausgewählte Objekt " & Objekt_LV.SelectedItems(0).SubItems(2).Text & " wirklich löschen?", vbYesNo) = vbNo Then
                Exit Sub
            End If

            Try
                con.Close()
                con.Open()
                ' Rows that refer to the object in Verweise and Objektzeichen are deleted before
                ' the object itself. In these two tables the ID is compared as quoted text, while
                ' in Objektverzeichnis it is compared as a number.
                cmd.CommandText = "delete from Verweise where Objekt_ID = '" & Objekt_LV.SelectedItems(0).Text & "'"
                cmd.ExecuteNonQuery()
                con.Close()
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Objektzeichen where Objektid = '" & Objekt_LV.SelectedItems(0).Text & "'"
                cmd.ExecuteNonQuery()
                con.Close()
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Objektverzeichnis where ID = " & Objekt_LV.SelectedItems(0).Text & ""
                cmd.ExecuteNonQuery()
                Dim s As New Info_Dialog("Objekt gelöscht", Color.Green)
                s.Show()
                con.Close()
                ' Logged before objekte_laden, because the selected item, with its name and type
                ' in subitems 2 and 1, still exists only until the list is reloaded.
                Log.Adminlog(Me.Name.ToString, "Objekt " & Objekt_LV.SelectedItems(0).SubItems(2).Text & " ( " & Objekt_LV.SelectedItems(0).SubItems(1).Text & " )  gelöscht")
            Catch ex As Exception
                Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
                MsgBox(ex.Message)
            End Try

            con.Close()
            ' Runs whether or not the delete succeeded, so the list and the filter choices always
            ' match the database afterwards.
            objekte_laden()
            Filter_Laden()
        End If
    End Sub


    ''' <summary>
    ''' Deletes every object. This needs a confirmation, with No as the default button, and a
    ''' successful login in the Anmelden dialog.
    ''' </summary>
    Private Sub AlleObjekteLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleObjekteLöschenToolStripMenuItem.Click
        If MessageBox.Show("Wollen Sie ALLE Objekte wirklich löschen?", "Objekt löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Dim An As New Anmelden("Konfigurator", 0)
            An.ShowDialog()
            ' The dialog returns its result as text, and "False" stops the operation before
            ' anything is deleted.
            If An.Result = "False" Then
                Dim s As New Info_Dialog(" Löschen aller Objekte ist nicht möglich", Color.Red)
                s.Show()
                Exit Sub
            Else
                Try
                    Dim Anzahl As Integer = 0
                    con.Close()
                    con.Open()
                    cmd.CommandText = "delete from Verweise"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from Objektzeichen"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from Objektverzeichnis"
                    ' Only the count from the Objektverzeichnis delete is kept. Rows removed from
                    ' Verweise and Objektzeichen are not counted. For example, 25 deleted objects
                    ' give "Es wurden 25 Objekte gelöscht".
                    Anzahl = cmd.ExecuteNonQuery
                    Log.Adminlog(Me.Name.ToString, "Alle Objekte gelöscht")
                    ' When nothing was deleted, no message is shown. The list is reloaded below in
                    ' any case.
                    If Anzahl > 0 Then
                        Dim s As New Info_Dialog("Es wurden " & Anzahl & " Objekte gelöscht", Color.Black)
                        s.Show()
                        objekte_laden()
                    End If
                    con.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        End If
        ' Reached after a successful delete, an error, or the user answering No. Each of these
        ' returns the control to read mode with a reloaded list and cleared details. Only a failed
        ' login exits earlier.
        Modus = "read"
        bearbeiten_PNL.Visible = False
        lesen_PNL.Visible = True
        objekte_laden()
        leeren()

    End Sub

End Class
