' Loads the vehicles of the current operation from the table named Einsatz_aktuell plus
' "_Fahrzeuge" into LV_Fahrzeugliste, either every row or only rows matching the search fields,
' and keeps single rows current after changes. List events copy the selected row into the edit
' controls and drive the context menu actions: status, location, crew, alarm, radio messages and
' FMS evaluation. The shared con, cmd and reader are used one query at a time, and each query
' closes and reopens con first. Suchfilter keeps its filters between calls until a full reload
' clears it. Status changes run on a worker thread, and progressChange brings their results back
' to the UI thread before it sends update messages.
Imports System.Data.OleDb
Imports System.Threading
Partial Public Class Fahrzeugübersicht
    Inherits UserControl

    ''' <summary>
    ''' Rebuilds the whole list. It searches when suche is True or filters remain from an earlier
    ''' search, building a WHERE clause from the search controls. Otherwise it clears the filters
    ''' and the combo box item lists and loads all vehicles, or with Funkruf.örtlich only those of
    ''' the configured city.
    ''' </summary>
    Public Sub Fahrzeugliste_lesen(Optional suche As Boolean = False)
        ' Repainting stays suspended until EndUpdate near the end, so the control is not redrawn
        ' for each added row.
        LV_Fahrzeugliste.BeginUpdate()
        LV_Fahrzeugliste.Items.Clear()
        If suche = True Or Suchfilter.Count > 0 Then
            ' A typed organisation that is not one of the list entries is discarded with a
            ' message, and the search goes on over all organisations.
            If Me.Organisationlist_CB.Text <> "" And Me.Organisationlist_CB.Items.Contains(Me.Organisationlist_CB.Text) = False Then
                MessageBox.Show("Bitte eine Organisation aus der Liste auswählen!" + vbNewLine + "Es wird in allen Organisationen gesucht.")
                Me.Organisationlist_CB.Text = ""
                ' Each filter is removed before it is added, because Add refuses a key that is
                ' already present. An emptied field just drops its filter.
                Suchfilter.Remove("BOS")
            ElseIf Me.Organisationlist_CB.Text <> "" Then
                Suchfilter.Remove("BOS")
                Suchfilter.Add("BOS", Me.Organisationlist_CB.Text)
            End If

            ' In VB, comparing a String with Nothing treats Nothing as "", so an empty field
            ' counts as no filter.
            If Me.Funkruf_CB.Text <> Nothing Then
                Suchfilter.Remove("Funkruf")
                Suchfilter.Add("Funkruf", "%" + Me.Funkruf_CB.Text.Replace(" ", "%"))
            Else
                Suchfilter.Remove("Funkruf")
            End If
            If Me.typ_CB.Text <> Nothing Then
                Suchfilter.Remove("Typ")
                Suchfilter.Add("Typ", Me.typ_CB.Text)
            Else
                Suchfilter.Remove("Typ")
            End If
            If Me.ortswehr_CB.Text <> Nothing Then
                Suchfilter.Remove("Ortswehr")
                Suchfilter.Add("Ortswehr", Me.ortswehr_CB.Text)
            Else
                Suchfilter.Remove("Ortswehr")
            End If

            If Me.stadt_CB.Text <> Nothing Then
                Suchfilter.Remove("Stadt")
                Suchfilter.Add("Stadt", Me.stadt_CB.Text)
            Else
                ' If no city is entered but the program works locally, the search is still limited
                ' to the city from the "Stadt" setting.
                If Funkruf.örtlich = True Then
                    Suchfilter.Remove("Stadt")
                    Suchfilter.Add("Stadt", XML_Verarbeitung.XML_lesen("Stadt", False))
                Else
                    Suchfilter.Remove("Stadt")
                End If

            End If
            If Me.Kennzeichen_txt.Text <> Nothing Then
                Suchfilter.Remove("Kennzeichen")
                Suchfilter.Add("Kennzeichen", Me.Kennzeichen_txt.Text)
            Else
                Suchfilter.Remove("Kennzeichen")
            End If
            If Me.Bereitschaften_CB.Text <> Nothing Then
                Suchfilter.Remove("Bereitschaft")
                Suchfilter.Add("Bereitschaft", Me.Bereitschaften_CB.Text)
            Else
                Suchfilter.Remove("Bereitschaft")
            End If


            If Suchfilter.Count > 0 Then
                Suchkriterien = " Where "
                For Each e As KeyValuePair(Of String, String) In Suchfilter

                    ' Every filter is a prefix LIKE match. Single quotes in the value are doubled
                    ' so they stay inside the SQL literal.
                    Suchkriterien = Suchkriterien & e.Key & " like '" & Replace(e.Value, "'", "''") + "%" & "' and "
                Next
                Suchkriterien = Suchkriterien.Remove(Suchkriterien.Length - 5, 4)
            Else
                Suchkriterien = ""
            End If
            cmd.CommandText = ("select * from " & Einsatz_aktuell + "_Fahrzeuge " & Suchkriterien)
        Else
            ' On a full load the combo box item lists are emptied here so the read loop below can
            ' refill them from all rows. FZlist_leeren clears the detail fields.
            Suchfilter.Clear()

            Me.Funkruf_CB.Items.Clear()
            Me.typ_CB.Items.Clear()
            Me.ortswehr_CB.Items.Clear()
            Me.stadt_CB.Items.Clear()
            Me.Bereitschaften_CB.Items.Clear()
            FZlist_leeren()
            If Funkruf.örtlich = True Then
                cmd.CommandText = ("select * from " & Einsatz_aktuell & "_Fahrzeuge  where Stadt = '" + Replace(XML_Verarbeitung.XML_lesen("Stadt", False), "'", "''") + "'")
            Else
                cmd.CommandText = ("select * from " & Einsatz_aktuell & "_Fahrzeuge")
            End If
        End If

        ' Closing first means Open does not fail on a connection that another method left open.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            ' The search combo boxes are filled only when suche is False, so a search does not
            ' narrow their choices down to the hits.
            If suche = False Then
                ' Call signs are added without a duplicate check. Type, city, fire brigade, unit
                ' and organisation type are added once each, and empty unit and organisation type
                ' values are skipped.
                Funkruf_CB.Items.Add((reader.Item("Funkruf").ToString))
                If Not typ_CB.Items.Contains(reader.Item("Typ").ToString) Then
                    typ_CB.Items.Add(reader.Item("Typ").ToString)
                End If
                If Not stadt_CB.Items.Contains(reader.Item("Stadt").ToString) Then
                    stadt_CB.Items.Add(reader.Item("Stadt").ToString)
                End If
                If Not ortswehr_CB.Items.Contains(reader.Item("ortswehr").ToString) Then
                    ortswehr_CB.Items.Add(reader.Item("ortswehr").ToString)
                End If
                If reader.Item("Bereitschaft").ToString <> "" And Not Bereitschaften_CB.Items.Contains(reader.Item("Bereitschaft").ToString) Then
                    Bereitschaften_CB.Items.Add(reader.Item("Bereitschaft").ToString)

                End If
                If reader.Item("BOSTyp").ToString <> "" And Not Organisation_Typ_CB.Items.Contains(reader.Item("BOSTyp").ToString) Then
                    Organisation_Typ_CB.Items.Add(reader.Item("BOSTyp").ToString)

                End If
            End If

            ' Column layout: 0 call sign, 1 type, 2 city, 3 fire brigade, 4 licence plate, 5
            ' status, 6 crew, 7 location, 8 unit, 9 organisation type (or the organisation when
            ' that is empty), 10 organisation, 11 ID. Fahrzeug_aktualisieren and the handlers
            ' below rely on these indices.
            Dim item As New ListViewItem(reader.Item("Funkruf").ToString)
            ' Without this setting the list would ignore the sub-item BackColor and the status
            ' cell would not be coloured.
            item.UseItemStyleForSubItems = False
            item.SubItems.Add((reader.Item("Typ").ToString))
            item.SubItems.Add((reader.Item("Stadt").ToString))
            item.SubItems.Add((reader.Item("Ortswehr").ToString))
            item.SubItems.Add((reader.Item("Kennzeichen").ToString))
            item.SubItems.Add((reader.Item("Status").ToString))
            item.SubItems.Add((reader.Item("Besatzung").ToString))
            item.SubItems.Add((reader.Item("Standort").ToString))
            item.SubItems.Add((reader.Item("Bereitschaft").ToString))

            If reader.Item("BOSTyp").ToString <> "" Then
                item.SubItems.Add((reader.Item("BOSTyp").ToString))
            Else
                item.SubItems.Add((reader.Item("BOS").ToString))
            End If
            item.SubItems.Add((reader.Item("BOS").ToString))
            item.SubItems.Add((reader.Item("ID").ToString))

            ' Only the status codes listed here are coloured. Status 5 and any other text keep the
            ' default background.
            Select Case item.SubItems(5).Text.ToString
                Case "1"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("1")

                Case "2"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("2")
                Case "3"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("3")
                Case "4"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("4")
                Case "6"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("6")
                Case "7"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("7")
                Case "8"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("8")
                Case "9"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("9")
                Case "0"
                    item.SubItems(5).BackColor = Fahrzeuge.get_farbe("0")
            End Select

            LV_Fahrzeugliste.Items.Add(item)


        Loop

        reader.Close()
        con.Close()
        ' Groups are assigned once all items are in the list, and the list is then sorted.
        items_gruppe_zuordnen()
        LV_Fahrzeugliste.Sort()
        LV_Fahrzeugliste.EndUpdate()

        ' An empty search result shows a notice, clears the filters and reloads the full list. The
        ' recursive call passes False, so it can only show "Keine Fahrzeuge vorhanden" and does
        ' not recurse again.
        If LV_Fahrzeugliste.Items.Count = 0 And suche = True Then
            Dim i As New Info_Dialog("Kein passendes Fahrzeug gefunden", Color.Red)
            i.Show()
            Suchfilter.Clear()
            Fahrzeugliste_lesen(False)
        ElseIf LV_Fahrzeugliste.Items.Count = 0 And suche = False Then
            Dim i As New Info_Dialog("Keine Fahrzeuge vorhanden", Color.Red)
            i.Show()
        End If
        ' Width -1 sizes the call sign and type columns to their longest entry. This is done only
        ' while the Fahrzeugübersicht tab page exists.
        If Funkruf.Hauptform.TabPages.ContainsKey("Fahrzeugübersicht") Then
            LV_Fahrzeugliste.Columns(0).Width = -1
            LV_Fahrzeugliste.Columns(1).Width = -1
        End If

    End Sub
    ''' <summary>
    ''' FZ holds call signs separated by semicolons. Each one that already has a row is reloaded
    ''' from the database in place. Unknown call signs are skipped, and no row is added or removed.
    ''' A trailing semicolon yields an empty piece that matches only a row with an empty call sign.
    ''' </summary>
    Public Sub Fahrzeug_aktualisieren(Optional FZ As String = "")
        For Each F In Split(FZ, ";")
            ' The row whose call sign is F itself: FindItemWithText would also take a longer call
            ' sign that begins with F.
            Dim Eintrag = LV_Fahrzeugliste.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = F)
            If Not Eintrag Is Nothing Then
                Dim Index = Eintrag.Index
                ' The row is looked up again by call sign, with single quotes doubled so the
                ' literal stays intact.
                cmd.CommandText = ("select * from " & Einsatz_aktuell + "_Fahrzeuge where Funkruf = '" + F.Replace("'", "''") + "'")
                con.Close()
                con.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read = True
                    ' The indices follow the column layout from Fahrzeugliste_lesen. The ID column
                    ' (11) is not refreshed.
                    Eintrag.SubItems(1).Text = (reader.Item("Typ").ToString)

                    Eintrag.SubItems(2).Text = (reader.Item("Stadt").ToString)
                    Eintrag.SubItems(3).Text = (reader.Item("Ortswehr").ToString)
                    Eintrag.SubItems(4).Text = ((reader.Item("Kennzeichen").ToString))
                    Eintrag.SubItems(5).Text = (reader.Item("Status").ToString)
                    Eintrag.SubItems(6).Text = (reader.Item("Besatzung").ToString)
                    Eintrag.SubItems(7).Text = (reader.Item("Standort").ToString)
                    Eintrag.SubItems(8).Text = (reader.Item("Bereitschaft").ToString)
                    If reader.Item("BOSTyp").ToString <> "" Then
                        Eintrag.SubItems(9).Text = (reader.Item("BOSTyp").ToString)
                    Else
                        Eintrag.SubItems(9).Text = (reader.Item("BOS").ToString)
                    End If
                    Eintrag.SubItems(10).Text = (reader.Item("BOS").ToString)
                Loop
                reader.Close()
                con.Close()
                ' The status cell is recoloured only for the listed codes. For any other status
                ' the cell keeps the colour it already had.
                Select Case Eintrag.SubItems(5).Text.ToString
                    Case "1"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("1")
                    Case "2"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("2")
                    Case "3"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("3")
                    Case "4"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("4")
                    Case "6"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("6")
                    Case "7"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("7")
                    Case "8"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("8")
                    Case "9"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("9")
                    Case "0"
                        Eintrag.SubItems(5).BackColor = Fahrzeuge.get_farbe("0")
                End Select

                ' When get_spalte gives a column above 0, the row moves to the group whose header
                ' equals that cell's text. If no header matches, gruppen_index stays 0 and the row
                ' goes to the first group.
                Dim spalte = get_spalte()
                If spalte > 0 Then
                    Dim gruppen_index = 0
                    For i = 0 To LV_Fahrzeugliste.Groups.Count - 1
                        If LV_Fahrzeugliste.Groups(i).Header.ToString = Eintrag.SubItems(spalte).Text Then
                            gruppen_index = i
                            Exit For
                        End If
                    Next
                    Eintrag.Group = LV_Fahrzeugliste.Groups.Item(gruppen_index)
                End If

            End If

        Next
    End Sub


    ''' <summary>
    ''' A left double click on a vehicle whose type contains "WLF" opens the WLF window for it,
    ''' titled "call sign | type".
    ''' </summary>
    Private Sub FZ_liste_Funkruf_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LV_Fahrzeugliste.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If LV_Fahrzeugliste.SelectedItems.Item(0).SubItems(1).Text.Contains("WLF") Then
                Dim wlf As New WLF(LV_Fahrzeugliste.SelectedItems.Item(0).Text + " | " + LV_Fahrzeugliste.SelectedItems.Item(0).SubItems(1).Text, "", "AB", False, True, True)
                wlf.Show()
            End If
        End If
    End Sub


    ''' <summary>
    ''' A left click shows the single selected vehicle in the edit controls, and anything else
    ''' clears them. A single right click attaches the context menu only while rows are selected and
    ''' adjusts its items for a single selection.
    ''' </summary>
    Private Sub FZ_liste_Funkruf_MouseUp(sender As Object, e As MouseEventArgs) Handles LV_Fahrzeugliste.MouseUp

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If LV_Fahrzeugliste.Items.Count > 0 And LV_Fahrzeugliste.SelectedItems.Count = 1 Then
                    fz_daten_anzeigen(LV_Fahrzeugliste.SelectedItems(0).Text)
                Else
                    FZlist_leeren()
                End If
            Case Windows.Forms.MouseButtons.Right
                If e.Clicks = 1 Then
                    If LV_Fahrzeugliste.Items.Count > 0 And LV_Fahrzeugliste.SelectedItems.Count > 0 Then
                        LV_Fahrzeugliste.ContextMenuStrip = FahrzeugStrip
                        If LV_Fahrzeugliste.SelectedItems.Count = 1 Then
                            ' For one selected row, its organisation is read to decide whether the
                            ' pre-notification item is offered.
                            con.Close()
                            con.Open()

                            cmd.CommandText = ("select BOS from " & Einsatz_aktuell + "_Fahrzeuge where Funkruf = '" + LV_Fahrzeugliste.SelectedItems(0).SubItems(0).Text.ToString.Replace("'", "''") + "'")


                            reader = cmd.ExecuteReader
                            Do While reader.Read = True
                                ' The pre-notification item is shown only for the "Rettungsdienst"
                                ' organisation and only when the "voranmeldungrd" setting is true.
                                VoranmeldungAufnehmenToolStripMenuItem.Visible = (reader.Item("BOS").ToString = "Rettungsdienst") And CBool(XML_Verarbeitung.XML_lesen("voranmeldungrd", False))
                            Loop
                            reader.Close()
                            con.Close()
                            LagemeldungendungAufnehmenToolStripMenuItem.Visible = CBool(XML_Verarbeitung.XML_lesen("lagemeldung", False))
                            ' The FMS item's caption shows the vehicle's current FMS evaluation.
                            FMSToolStripMenuItem.Text = "FMS Auswertung: " & Fahrzeuge.FMS_Auswertung(LV_Fahrzeugliste.SelectedItems.Item(0).Text)
                        Else
                            ' With several rows selected, pre-notification is hidden because it
                            ' applies to one vehicle.
                            VoranmeldungAufnehmenToolStripMenuItem.Visible = False
                        End If
                    Else
                        LV_Fahrzeugliste.ContextMenuStrip = Nothing
                    End If
                ElseIf LV_Fahrzeugliste.SelectedItems.Count = 0 Then
                    ' A right click that leaves nothing selected locks the edit fields, clears
                    ' them and removes the menu, so the next right click shows no menu.
                    standort_CB.Enabled = False
                    status_CB.Enabled = False
                    besatzung_txt.Enabled = False
                    FZlist_leeren()
                    LV_Fahrzeugliste.ContextMenuStrip = Nothing
                End If
        End Select
    End Sub

    Private Sub Funkruflist_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LV_Fahrzeugliste.ColumnClick

        ' Clicking the column that is already sorted flips the order. Any other column starts
        ' ascending.
        If e.Column = cmpFileListViewComparer.SortColumn Then
            If cmpFileListViewComparer.SortOrder = SortOrder.Ascending Then
                cmpFileListViewComparer.SortOrder = SortOrder.Descending
            Else
                cmpFileListViewComparer.SortOrder = SortOrder.Ascending
            End If
        Else
            ' a new Column was clicked so sort Ascending
            cmpFileListViewComparer.SortOrder = SortOrder.Ascending
        End If

        cmpFileListViewComparer.SortColumn = e.Column

        ' call the listview .sort to sort the data
        LV_Fahrzeugliste.Sort()

    End Sub

    Private Sub FZ_liste_Funkruf_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV_Fahrzeugliste.KeyUp

        ' The arrow keys change the selection without a MouseUp, so this repeats the left click
        ' handling and also attaches or removes the context menu.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LV_Fahrzeugliste.Items.Count > 0 And LV_Fahrzeugliste.SelectedItems.Count = 1 Then
                fz_daten_anzeigen(LV_Fahrzeugliste.SelectedItems(0).Text)
                LV_Fahrzeugliste.ContextMenuStrip = Me.FahrzeugStrip
            Else
                FZlist_leeren()
                LV_Fahrzeugliste.ContextMenuStrip = Nothing
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies one vehicle's row into the edit controls and unlocks location, status and crew. If no
    ''' row matches, the fields keep the emptied values set at the start.
    ''' </summary>
    Public Sub fz_daten_anzeigen(funkruf As String)
        standort_CB.Enabled = True
        status_CB.Enabled = True
        besatzung_txt.Enabled = True

        ' Bereitschaften_CB.Tag is "Update" only while the row is being loaded here, which lets
        ' code reading the Tag tell loading from user input.
        Bereitschaften_CB.Tag = "Update"

        status_CB.SelectedText = ""
        standort_CB.Text = ""
        besatzung_txt.Text = ""


        con.Close()
        con.Open()
        cmd.CommandText = ("select * from " & Einsatz_aktuell + "_Fahrzeuge where Funkruf = '" & Replace(funkruf, "'", "''") & "'")


        reader = cmd.ExecuteReader
        Do While reader.Read = True
            ' The loaded call sign and type are also kept in alter_name and alter_typ, next to the
            ' editable fields.
            Me.alter_name = (reader.Item("Funkruf").ToString)
            Me.Funkruf_CB.Text = (reader.Item("Funkruf").ToString)
            Me.typ_CB.Text = (reader.Item("Typ").ToString)
            Me.alter_typ = (reader.Item("Typ").ToString)
            Me.stadt_CB.Text = (reader.Item("Stadt").ToString)
            Me.ortswehr_CB.Text = (reader.Item("Ortswehr").ToString)
            Me.status_CB.Text = (reader.Item("Status").ToString)
            Me.standort_CB.Text = (reader.Item("Standort").ToString)
            Me.Bereitschaften_CB.Text = (reader.Item("Bereitschaft").ToString)
            Me.Kennzeichen_txt.Text = (reader.Item("Kennzeichen").ToString)
            Me.besatzung_txt.Text = (reader.Item("Besatzung").ToString)
            Me.Organisation_Typ_CB.Text = (reader.Item("BOSTyp").ToString)
            ' Mono keeps the selected index when the text is set to "" (cancel, save), and selecting
            ' that item again would then leave the text empty.
            Me.Organisationlist_CB.SelectedIndex = -1
            Me.Organisationlist_CB.SelectedItem = (reader.Item("BOS").ToString)
            Me.FMS_TXT.Text = (reader.Item("FMSKennung").ToString)
            ' Likewise Mono keeps the chosen evaluation when the text is set to one not in the list
            ' ("" for a vehicle without FMS).
            Me.FMS_Auswerten_CB.SelectedIndex = -1
            Me.FMS_Auswerten_CB.Text = (reader.Item("FMSAuswertung").ToString)
            ' The stored flag text is converted with CBool. The trailer checkbox is enabled only
            ' for carrier vehicles, and its state is only loaded for them.
            If CBool(reader.Item("Trägerfahrzeug").ToString) = False Then
                Trägerfahrzeug_CB.Checked = False
                Trägerfahrzeug_Abfrage_CB.Enabled = False
            Else
                Trägerfahrzeug_CB.Checked = True
                Trägerfahrzeug_Abfrage_CB.Enabled = True
                If CBool(reader.Item("TrägerfahrzeugAnhänger").ToString) = False Then
                    Trägerfahrzeug_Abfrage_CB.Checked = False
                Else
                    Trägerfahrzeug_Abfrage_CB.Checked = True
                End If
            End If

        Loop
        ' The Tag is reset after the loop, whether or not a row was found.
        Bereitschaften_CB.Tag = ""
        reader.Close()
        con.Close()

    End Sub


    Public Sub FZlist_leeren() 'Text in den Lable in der Liste leeren
        ' Organisation type and the carrier checkboxes are not reset here.
        Organisationlist_CB.SelectedItem = Nothing
        Funkruf_CB.Text = ""
        stadt_CB.Text = ""
        ortswehr_CB.Text = ""
        typ_CB.Text = ""
        Kennzeichen_txt.Text = ""
        standort_CB.Text = ""
        Bereitschaften_CB.Text = ""
        status_CB.Text = Nothing
        besatzung_txt.Text = ""
        FMS_TXT.Text = ""
        FMS_Auswerten_CB.SelectedItem = Nothing
        standort_CB.Enabled = False
        status_CB.Enabled = False
        besatzung_txt.Enabled = False


    End Sub


    ''' <summary>
    ''' One handler serves all ten status menu items. The status passed on is sender.ToString, which
    ''' for a menu item is its text. One vehicle entry is built per selected row with FMS set to
    ''' False, and the change then runs on a separate thread.
    ''' </summary>
    Private Sub StatusTSMI_Click(sender As Object, e As EventArgs) Handles Status1TSMI.Click, Status2TSMI.Click, Status3TSMI.Click, Status4TSMI.Click, Status5TSMI.Click, Status6TSMI.Click, Status7TSMI.Click, Status8TSMI.Click, Status9TSMI.Click, Status0TSMI.Click

        Dim FZ = ""
        Dim status As New Status_ändern_Neu
        Dim thread As New System.Threading.Thread(AddressOf status.status_ändern)
        ' The worker gets the connection string, the dispatcher's short name and the operation
        ' number. It does not use this control's con.
        status._Con = Funkruf.con_text
        status.Disponent = Funkruf.Dispo_Kürzel
        status.Einsatznummer = Variable.Einsatz_aktuell
        For i = 0 To LV_Fahrzeugliste.SelectedItems.Count - 1
            FZ = FZ + LV_Fahrzeugliste.SelectedItems.Item(i).SubItems(0).Text + ";"
            Dim Fzg As New Status_ändern_Neu.cls_Fahrzeuge
            Fzg.Funkrufname = LV_Fahrzeugliste.SelectedItems.Item(i).SubItems(0).Text
            Fzg.Status = sender.ToString

            Fzg.FMS = False
            status.items.Add(Fzg)

        Next


        ' The apartment state must be set before Start, otherwise setting it fails.
        thread.SetApartmentState(ApartmentState.STA)
        ' The handlers are attached before the thread starts, so no event raised early in the run
        ' is missed.
        AddHandler status.Fahrzeuge_geändert, AddressOf progressChange
        AddHandler status.progress_changed, AddressOf Funkruf.progressChange
        thread.Start()
        ' The map flag is set as soon as the thread has started, not when the change has finished.
        karte.Status_changed = True

    End Sub
    Private Delegate Sub setProgressCallback(Fahrzeuge As String)
    ''' <summary>
    ''' Raised on the worker thread. If a call is needed, Invoke runs this same method on the UI
    ''' thread and waits for it. After that, the second check is still true on the worker, so the
    ''' messages are sent only once, from the UI thread.
    ''' </summary>
    Private Sub progressChange(ByVal Fahrzeuge As String)
        If InvokeRequired Then
            Dim d As New setProgressCallback(AddressOf progressChange)
            Invoke(d, New Object() {Fahrzeuge})
        End If
        If Not InvokeRequired Then

            ' Fahrzeuge holds the changed call signs. Patient lists are refreshed only when
            ' Fahrzeuge.patienten_aktualisieren is set.
            Funkruf.DB_Update_Senden("Fahrzeug$" + Fahrzeuge)
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
            Funkruf.DB_Update_Senden("Lagekarte")
            If Einsatzstellenverwaltung.Fahrzeuge.patienten_aktualisieren Then
                Funkruf.DB_Update_Senden("patientenladen")
                Funkruf.DB_Update_Senden("Sanitätswachdienst")
            End If

        End If
    End Sub

    Private Sub besatzungtxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles besatzung_txt.KeyPress, status_CB.KeyPress
        ' Only the digits and Backspace get through to the crew and status fields, because every
        ' other key press is marked handled.
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then
            'Eziffernsperre
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same digit-only filter to the crew menu box.
    ''' </summary>
    Private Sub BesatzungändernTSTB_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then
            'Eziffernsperre
            e.Handled = True
        End If
    End Sub
    Private Sub besatzungtxt_MouseClick(sender As Object, e As MouseEventArgs) Handles besatzung_txt.MouseClick
        ' A click puts the caret at the start of the crew field.
        besatzung_txt.SelectionStart = 0
    End Sub

    Private Sub BesatzungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BesatzungToolStripMenuItem.Click
        ' The crew dialog is modal and works on the first selected row's call sign and type.
        Dim besatzung As New Besatzung(LV_Fahrzeugliste.SelectedItems.Item(0).Text, LV_Fahrzeugliste.SelectedItems.Item(0).SubItems(1).Text)
        besatzung.ShowDialog()
    End Sub

    Private Sub WeckerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WeckerToolStripMenuItem.Click
        ' The alarm is created under "Fahrzeug" followed by the first selected call sign, and this
        ' control is its owner.
        Dim wecker As New Wecker_anlegen("Fahrzeug" + LV_Fahrzeugliste.SelectedItems.Item(0).Text, "")

        wecker.Show(Me)
    End Sub
    Private Sub StandortändernTSTB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StandortändernTSTB.KeyDown
        ' Enter in the location box saves the location for every selected row. Empty text only
        ' shows a notice and changes nothing.
        If e.KeyCode = Keys.Return Then
            If LV_Fahrzeugliste.SelectedItems.Count > 0 Then
                If StandortändernTSTB.Text = "" Then
                    Dim info As New Info_Dialog("Standort eintragen", Color.Red)
                    info.Show()
                    Exit Sub
                End If

                Dim FZ As String = ""

                For i = 0 To LV_Fahrzeugliste.SelectedItems.Count - 1
                    FZ = FZ + LV_Fahrzeugliste.SelectedItems(i).Text + ";"
                    con.Close()
                    con.Open()
                    ' Before each update, a radio log entry "<call sign> sendet Standort
                    ' <location>" is written to the operation table. It carries the current time
                    ' in the local date format and the vehicle's operation number.
                    cmd.CommandText = "insert into " & Einsatz_aktuell & " (Von, An, Meldung, Zeit, Disponent,ENR, Typ) values ('" + LV_Fahrzeugliste.SelectedItems(i).Text.Replace("'", "''") + "', 'Leitstelle', '" + LV_Fahrzeugliste.SelectedItems(i).Text.Replace("'", "''") + " sendet Standort " + StandortändernTSTB.Text.Replace("'", "''") + "', '" + DateTime.Now.ToString + "', '" + Funkruf.Dispo_Kürzel + "', '" + Fahrzeuge.get_FZ_ENR_from_Funkruf(LV_Fahrzeugliste.SelectedItems(i).Text) + "','Standort')"
                    cmd.ExecuteNonQuery()
                    con.Close()
                    con.Open()

                    ' Writes the new location into the vehicle's row, matched by call sign.
                    cmd.CommandText = ("update " & Einsatz_aktuell & "_Fahrzeuge  set Standort = '" & StandortändernTSTB.Text.Replace("'", "''") & "' where funkruf = '" & LV_Fahrzeugliste.SelectedItems(i).Text.Replace("'", "''") & "'")
                    cmd.ExecuteNonQuery()
                Next
                con.Close()
                Me.Fahrzeug_variabel_BTN.Visible = False
                Me.Fahrzeugabbruch_BTN.Visible = False
                ' Emptying the box here means the KeyUp that follows this Enter finds no text and
                ' does not save a second time.
                StandortändernTSTB.Text = Nothing

                FahrzeugStrip.Close()

                ' For example, selected rows "A" and "B" build FZ as "A;B;", which is sent as
                ' "Fahrzeug$A;B".
                Funkruf.DB_Update_Senden("Fahrzeug$" & FZ.Trim(";"))
                Funkruf.DB_Update_Senden("einsatzlisteladen")
                Funkruf.DB_Update_Senden("funkprotokoll")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mono's open menu takes Enter itself while the mouse is over the box: it clicks the box item
    ''' and closes the menu, so KeyDown never comes and only the KeyUp reaches the box, the text
    ''' still in it (after KeyDown has run, the box is empty).
    ''' </summary>
    Private Sub StandortändernTSTB_KeyUp(sender As Object, e As KeyEventArgs) Handles StandortändernTSTB.KeyUp
        ' Any other key reaches KeyDown too, but KeyDown acts only on Return.
        If StandortändernTSTB.Text <> "" Then StandortändernTSTB_KeyDown(sender, e)
    End Sub

    Private Sub StandortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandortToolStripMenuItem.Click
        ' Focusing the menu text box sends the typed location straight into it.
        StandortändernTSTB.Focus()
    End Sub

    Private Sub FunksprücheMarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FunksprücheMarkierenToolStripMenuItem.Click

        ' Radio messages open for the first selected vehicle only. The menu items below likewise
        ' act only on the first selection.
        Dim funk As New Funkmeldungen(LV_Fahrzeugliste.SelectedItems(0).Text)
        funk.Show()

    End Sub

    Private Sub RückmeldungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RückmeldungToolStripMenuItem.Click
        ' Records a check-back for the first selected vehicle, passing an empty second argument
        ' and False.
        Fahrzeuge.Rückmeldung(LV_Fahrzeugliste.SelectedItems.Item(0).Text, "", False)
    End Sub

    Private Sub LagameldungAufnehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LagemeldungendungAufnehmenToolStripMenuItem.Click
        Fahrzeuge.Lagemeldung(LV_Fahrzeugliste.SelectedItems.Item(0).Text)
    End Sub

    Private Sub VoranmeldungAufnehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoranmeldungAufnehmenToolStripMenuItem.Click
        Fahrzeuge.Voranmeldung(LV_Fahrzeugliste.SelectedItems.Item(0).Text)
    End Sub

    Private Sub FMS_FragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_FragenToolStripMenuItem.Click
        Dim item = LV_Fahrzeugliste.SelectedItems.Item(0)
        ' Each of the three FMS items stores its own evaluation value, "Fragen", "ja" or "nein",
        ' for the first selected vehicle.
        Fahrzeuge.FMS_Auswertung_ändern(item.Text, "Fragen")
    End Sub

    Private Sub FMS_JaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_JaToolStripMenuItem.Click
        Dim item = LV_Fahrzeugliste.SelectedItems.Item(0)
        Fahrzeuge.FMS_Auswertung_ändern(item.Text, "ja")

    End Sub

    Private Sub FMS_NeinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FMS_NeinToolStripMenuItem.Click
        Dim item = LV_Fahrzeugliste.SelectedItems.Item(0)
        Fahrzeuge.FMS_Auswertung_ändern(item.Text, "nein")
    End Sub
End Class
