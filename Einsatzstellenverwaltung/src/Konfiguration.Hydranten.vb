' Handles several tabs of the configuration form against an OleDb database through the shared
' connection con and command cmd. Each database step closes, reopens and closes con again. One
' part builds an FMS identifier from combo boxes and stores it for a radio call name. Another
' writes the DWD warning module configuration file, either from a chosen .cfg file or from pasted
' text. The hydrant part fills Hydranten_DGV from the Hydranten table and uses the modus field to
' decide whether saving inserts or updates, and it can take coordinates sent by the Funkruf form
' through Event_get_koordinate.
Imports System.Data.OleDb

Partial Public Class Konfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reader shared by Hydranten_laden and Hydranten_Daten_ändern_löschen; each assigns a new
    ''' reader from cmd and closes it before returning.
    ''' </summary>
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' Needs all nine input fields to be non-empty, builds the identifier and rejects it if another
    ''' list row already holds it, then updates the Funkruf row whose name matches Funkrufnametxt.
    ''' ID_FMS receives the affected row count, not a key.
    ''' </summary>
    Private Sub übernehmenBTN_Click(sender As Object, e As EventArgs) Handles übernehmenBTN.Click
        Dim ID_FMS As Integer = 0
        ' Or does not short-circuit, so every Text is read. Any empty field shows the error
        ' dialog, recolours the buttons and writes nothing.
        If BOSKennungCB.Text = Nothing Or LandeskennungCB.Text = Nothing Or Ortskennung1CB.Text = Nothing Or
        Ortskennung2CB.Text = Nothing Or Fahrzeugkennung1CB.Text = Nothing Or Fahrzeugkennung2CB.Text = Nothing Or
        Fahrzeugkennung3CB.Text = Nothing Or Fahrzeugkennung4CB.Text = Nothing Or Funkrufnametxt.Text = Nothing Then
            Dim meldung As New Info_Dialog("Eingaben überprüfen", Color.Red)
            meldung.Show()
            übernehmenBTN.BackColor = Color.Lime
            abbruchBTN.BackColor = Color.Red
        Else
            Dim BOS As String = ""
            Dim Land As String = ""
            ' Indices 10 to 15 map to the letters A to F. For any other index the first character
            ' of the selected item's text is used, so an item whose text begins with "7" gives
            ' "7".
            Select Case BOSKennungCB.SelectedIndex
                Case 10
                    BOS = "A"
                Case 11
                    BOS = "B"
                Case 12
                    BOS = "C"
                Case 13
                    BOS = "D"
                Case 14
                    BOS = "E"
                Case 15
                    BOS = "F"
                Case Else
                    BOS = BOSKennungCB.SelectedItem.ToString().Substring(0, 1)
            End Select
            ' Same mapping as for the BOS code: index 12 gives "C".
            Select Case LandeskennungCB.SelectedIndex
                Case 10
                    Land = "A"
                Case 11
                    Land = "B"
                Case 12
                    Land = "C"
                Case 13
                    Land = "D"
                Case 14
                    Land = "E"
                Case 15
                    Land = "F"
                Case Else
                    Land = LandeskennungCB.SelectedItem.ToString().Substring(0, 1)
            End Select
            ' Plain concatenation with no separators. Example: BOS index 6 with item text "6…",
            ' Land index 10, and the six combo texts 1, 2, 3, 4, 5, 6 give "6A123456".
            Dim FMSKennung As String = BOS & Land & Ortskennung1CB.Text & Ortskennung2CB.Text & Fahrzeugkennung1CB.Text & Fahrzeugkennung2CB.Text & Fahrzeugkennung3CB.Text & Fahrzeugkennung4CB.Text
            ' Column 1 of each row holds an identifier. A match is accepted only when that row's
            ' first-column text equals the selected row's text, so the vehicle being edited may
            ' keep its own identifier. The match branch reads SelectedItems(0), so it assumes that
            ' a row is selected.
            For i = 0 To FMSLV.Items.Count - 1
                If FMSLV.Items(i).SubItems(1).Text <> FMSKennung Then
                    Continue For
                Else
                    If FMSLV.SelectedItems(0).Text = FMSLV.Items(i).Text Then
                    Else
                        Dim meldung As New Info_Dialog("FMS-Kennung bereits vorhanden" & vbNewLine & "Siehe " & FMSLV.Items(i).Text, Color.Red)
                        meldung.Show()
                        Exit Sub
                    End If
                End If
            Next
            con.Close()
            con.Open()

            ' OleDb binds ? placeholders by position and ignores the parameter names. The
            ' AddWithValue calls must therefore follow the order of the ? marks. Clearing before
            ' and after keeps values from other uses of the shared cmd from being bound.
            cmd.CommandText = "update Funkruf set FMSkennung = ?, FMSAuswertung = ? where Funkruf = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@FMSkennung", FMSKennung)
            cmd.Parameters.AddWithValue("@FMSAuswertung", FMS_Auswerten_CB.Text)
            cmd.Parameters.AddWithValue("@Funkruf", Funkrufnametxt.Text)
            ' If no Funkruf row has that name, 0 rows are affected. In that case no message
            ' appears and the fields stay filled.
            ID_FMS = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()

            If ID_FMS > 0 Then
                Dim meldung As New Info_Dialog("Fahrzeug geändert", Color.Green)
                meldung.Show()

                ' After a successful update the inputs are emptied and FMSKonfigGB is disabled, so
                ' another vehicle must be picked before editing again.
                BOSKennungCB.Text = Nothing
                LandeskennungCB.Text = Nothing
                Ortskennung1CB.Text = Nothing
                Ortskennung2CB.Text = Nothing
                Fahrzeugkennung1CB.Text = Nothing
                Fahrzeugkennung2CB.Text = Nothing
                Fahrzeugkennung3CB.Text = Nothing
                Fahrzeugkennung4CB.Text = Nothing
                FMS_Auswerten_CB.Text = Nothing
                Funkrufnametxt.Text = Nothing
                FMSKonfigGB.Enabled = False
                übernehmenBTN.BackColor = Color.Transparent
                abbruchBTN.BackColor = Color.Transparent
                abbruchBTN.ForeColor = Color.Black
            End If
            con.Close()
            ' Reloads with "%" for both filters, the same arguments the search handlers use for an
            ' empty search.
            FMS_laden("%", "%")
        End If
    End Sub

    Private Sub Porttxt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles FMS_Port_TXT.MouseDoubleClick
        ' Double-clicking empties the port box for fresh input.
        FMS_Port_TXT.Text = ""
    End Sub

    Private Sub HerstellerseiteLL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles FMS_Herstellerseite_LL.LinkClicked
        ' The page opens only when Netzwerk.internet(False) returns True; otherwise the click does
        ' nothing.
        If Netzwerk.internet(False) = True Then Process.Start("http://www.hersteller.example/software")
    End Sub


    ''' <summary>
    ''' Enter with text wraps it in % as the first filter argument, so "6A12" is passed as "%6A12%".
    ''' Enter on an empty box reloads with "%" in both arguments.
    ''' </summary>
    Private Sub FMS_Kennung_Suche_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles FMS_Kennung_Suche_CB.KeyDown
        If e.KeyCode = Keys.Enter And FMS_Kennung_Suche_CB.Text <> Nothing Then
            FMS_laden("%" & FMS_Kennung_Suche_CB.Text & "%", "%")
        ElseIf e.KeyCode = Keys.Enter And FMS_Kennung_Suche_CB.Text = Nothing Then
            FMS_laden("%", "%")
        End If
    End Sub

    Private Sub Funkruftxt_Suche_CB_TextChanged(sender As Object, e As EventArgs) Handles Funkruftxt_Suche_CB.TextChanged
        ' Only reacts when the box becomes empty: it reloads the full list and clears the edit
        ' fields. Typed text waits for Enter.
        If Funkruftxt_Suche_CB.Text = Nothing Then
            FMS_laden("%", "%")
            FMS_Felder_leeren()
        End If
    End Sub

    Private Sub FMS_Kennung_Suche_CB_TextChanged(sender As Object, e As EventArgs) Handles FMS_Kennung_Suche_CB.TextChanged
        ' Same behaviour as the call-name search, for the identifier box.
        If FMS_Kennung_Suche_CB.Text = Nothing Then
            FMS_laden("%", "%")
            FMS_Felder_leeren()
        End If
    End Sub

    Private Sub Funkruftxt_Suche_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkruftxt_Suche_CB.KeyDown
        ' Same as the identifier search, but the text goes into the second filter argument.
        If e.KeyCode = Keys.Enter And Funkruftxt_Suche_CB.Text <> Nothing Then
            FMS_laden("%", "%" & Funkruftxt_Suche_CB.Text & "%")
        ElseIf e.KeyCode = Keys.Enter And Funkruftxt_Suche_CB.Text = Nothing Then
            FMS_laden("%", "%")
        End If


    End Sub

    Private Sub DWDKonfigurationBtn_Click(sender As Object, e As EventArgs) Handles DWDKonfiguration_BTN.Click
        ' No opens the online configurator (when reachable) and then shows the paste area. Yes
        ' asks whether to pick a file or paste code. Cancel does nothing.
        Dim message = MessageBox.Show("DWD Konfigurationsdatei vorhanden ?" & vbNewLine & "Diese können Sie über ""nein"" erstellen.", "Konfigurationsdatei vorhanden?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If message = DialogResult.No Then
            If Netzwerk.internet(False) = True Then
                Process.Start("http://www.dwd.de/DE/leistungen/warnmodul/konfiguration/konfigurator_standard.html?nn=508722&lsbId=582636")
                ' The modal box blocks until the user confirms, so the paste area appears only
                ' after the code has been copied in the browser.
                MsgBox("Wenn Code für CFG-Datei kopiert bitte auf ""OK"" klicken")
                ' This placeholder sentence is matched by the GotFocus and TextChanged handlers,
                ' so any change here must be made there too.
                DWD_Code_RTB.Text = vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "                           Bitte hier klicken, um Code einzufügen !"
                DWD_Code_RTB.Visible = True
                UnwetterPN.Visible = True
            End If
        ElseIf message = DialogResult.Yes Then
            Dim message2 = MessageBox.Show("CFG-Datei auswählen ?" & vbNewLine & "Den CFG-Code können Sie über ""nein"" einfügen.", "Konfigurationsdatei vorhanden?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If message2 = DialogResult.Yes Then
                Using l As New OpenFileDialog
                    l.InitialDirectory = ""
                    l.AutoUpgradeEnabled = True
                    l.Title = "DWD Konfigurationsdatei wählen"
                    l.Filter = "Konfigurationsdateien (*.cfg)|*.cfg"
                    l.FilterIndex = 1
                    l.RestoreDirectory = True

                    If l.ShowDialog() = DialogResult.OK Then
                        ' Overwrite is True, so an existing wmDWDconfig.cfg is replaced. The
                        ' DWD_Warnmodul folder must already exist below the startup path.
                        IO.File.Copy(l.FileName, Application.StartupPath & "\DWD_Warnmodul\wmDWDconfig.cfg", True)
                        Dim meldung As New Info_Dialog("DWD Konfigurationsdatei erfolgreich aktualisiert", Color.Green)
                        meldung.Show()
                    End If
                End Using
            ElseIf message2 = DialogResult.No Then
                ' Same placeholder as the No path of the first question.
                DWD_Code_RTB.Text = vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "                           Bitte hier klicken, um Code einzufügen !"
                DWD_Code_RTB.Visible = True
                UnwetterPN.Visible = True
            End If
        ElseIf message = DialogResult.Cancel Then
        End If
    End Sub

    Private Sub DWDKonfigBTN_Click_1(sender As Object, e As EventArgs) Handles DWD_Übernehmen_BTN.Click
        ' With append set to False, the box content replaces the whole file.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\DWD_Warnmodul\wmDWDconfig.cfg", DWD_Code_RTB.Text, False)
        Dim meldung As New Info_Dialog("DWD Konfigurationsdatei erfolgreich aktualisiert", Color.Green)
        meldung.Show()
        DWD_Code_RTB.Visible = False
        UnwetterPN.Visible = False
    End Sub

    Private Sub DWDKonfigtxt_GotFocus(sender As Object, e As EventArgs) Handles DWD_Code_RTB.GotFocus
        ' Removes the placeholder on focus so that pasted or typed code is not mixed with it.
        If DWD_Code_RTB.Text.Contains("Bitte hier klicken, um Code einzufügen !") Then DWD_Code_RTB.Clear()
    End Sub

    Private Sub DWDKonfigtxt_TextChanged(sender As Object, e As EventArgs) Handles DWD_Code_RTB.TextChanged
        ' The button is enabled only for real content, so neither the placeholder nor an empty
        ' text can be written into the .cfg file.
        If DWD_Code_RTB.Text.Contains("Bitte hier klicken, um Code einzufügen !") Or DWD_Code_RTB.Text = Nothing Then
            DWD_Übernehmen_BTN.Enabled = False
        Else
            DWD_Übernehmen_BTN.Enabled = True
        End If
    End Sub

    Private Sub DWDKonfigtxt_Click(sender As Object, e As EventArgs) Handles DWD_Code_RTB.Click
        ' A click replaces the entire content with clipboard text. Without text on the clipboard,
        ' the content stays as it is.
        If Clipboard.ContainsText = True Then
            DWD_Code_RTB.Text = Clipboard.GetText
        End If
    End Sub

    Private Sub DWDabbruchBTN_Click(sender As Object, e As EventArgs) Handles DWD_abbruch_BTN.Click
        ' Hides the paste area without writing; the file keeps its previous content.
        DWD_Code_RTB.Visible = False
        UnwetterPN.Visible = False
    End Sub

#Region "Hydranten"

    ''' <summary>
    ''' Rebuilds the grid with one row per record, in column order ID, lat, lng, Typ, Durchmesser,
    ''' Beschreibung, Info. The change and delete handlers take the ID from column 0. Clearing the
    ''' selection at the end means a row must be clicked before change or delete will act.
    ''' </summary>
    Private Sub Hydranten_laden()
        Hydranten_DGV.Rows.Clear()
        cmd.CommandText = "select * from Hydranten"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        While reader.Read
            Hydranten_DGV.Rows.Add(reader("ID").ToString, reader("lat").ToString, reader("lng").ToString, reader("Typ").ToString, reader("Durchmesser").ToString, reader("Beschreibung").ToString, reader("Info").ToString)
        End While
        con.Close()
        reader.Close()
        Hydranten_DGV.ClearSelection()
    End Sub

    Private Sub Hydrantenneu_Click(sender As Object, e As EventArgs) Handles Hydranten_neu_TSMI.Click
        ' The save button reads modus; "New" makes it insert a row.
        modus = "New"
        Hydrantenübersicht_VAR_BTN.Text = "Neu"
        Hydrantenübersicht_Bearbeitung_PNL.Visible = True
        Hydranten_DGV.Enabled = False
        Hydranten_leeren()
    End Sub

    Private Sub Hydranten_ändern_TSMI_Click(sender As Object, e As EventArgs) Handles Hydranten_ändern_TSMI.Click
        ' Change needs a selected row because its ID is read later by the update.
        If Hydranten_DGV.SelectedRows.Count = 0 Then
            Dim meldung As New Info_Dialog("Hydrant auswählen und dann auf ""ändern"" klicken", Color.Red)
            meldung.Show()
            Exit Sub
        End If
        ' Disabling the grid keeps the selection fixed on the row being edited, and disabling
        ' delete prevents removing it meanwhile. Hydranten_leeren re-enables both.
        modus = "Change"
        Hydrantenübersicht_VAR_BTN.Text = "Ändern"
        Hydrantenübersicht_Bearbeitung_PNL.Visible = True
        Hydranten_DGV.Enabled = False
        Hydranten_löschen_TSMI.Enabled = False
        Hydranten_Daten_ändern_löschen()
    End Sub

    Private Sub Hydranten_löschen_TSMI_Click(sender As Object, e As EventArgs) Handles Hydranten_löschen_TSMI.Click
        If Hydranten_DGV.SelectedRows.Count = 0 Then
            Dim meldung As New Info_Dialog(" Hydrant auswählen und dann auf ""löschen"" klicken", Color.Red)
            meldung.Show()
            Exit Sub
        End If
        ' Answering No leaves the record untouched.
        If MsgBox("Wollen Sie den ausgewählten Hydrant wirklich löschen?", vbYesNo) = vbNo Then Exit Sub
        con.Close()
        con.Open()
        ' Deletes the record whose ID is in column 0 of the selected row, then reloads the grid
        ' and calls statistik_auslesen.
        cmd.CommandText = "DELETE from Hydranten where ID = " & Hydranten_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
        cmd.ExecuteNonQuery()
        con.Close()
        Dim meldung2 As New Info_Dialog("Hydrant erfolgreich gelöscht", Color.Red)
        meldung2.Show()
        Hydranten_laden()
        statistik_auslesen()
    End Sub

    ''' <summary>
    ''' Copies the fields of the record whose ID is in column 0 of the selected row into the edit
    ''' controls. If no record matches, the controls keep their values; if several match, the last
    ''' one read wins.
    ''' </summary>
    Private Sub Hydranten_Daten_ändern_löschen()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Hydranten where ID = " & Hydranten_DGV.SelectedRows(0).Cells(0).Value.ToString
        reader = cmd.ExecuteReader()
        While reader.Read
            Hydrant_position__lat_TXT.Text = reader("lat").ToString
            Hydrant_position__lng_TXT.Text = reader("lng").ToString
            Hydrant_Typ_CB.Text = reader("Typ").ToString
            Hydrant_Durchmesser_CB.Text = reader("Durchmesser").ToString
            Hydrant_Bemerkung_TXT.Text = reader("Beschreibung").ToString
            Hydrant_Info_TXT.Text = reader("Info").ToString
        End While
        con.Close()
        reader.Close()
    End Sub

    Private Sub Hydrantenübersicht_abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles Hydrantenübersicht_abbrechen_BTN.Click
        ' Discards the input without writing and removes the grid selection.
        Hydranten_leeren()
        Hydrantenübersicht_Bearbeitung_PNL.Visible = False
        Hydranten_DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Besides emptying the inputs, this undoes the locks set when editing: the grid and the delete
    ''' item become enabled again.
    ''' </summary>
    Private Sub Hydranten_leeren()
        Hydrant_position__lat_TXT.Text = ""
        Hydrant_position__lng_TXT.Text = ""
        Hydrant_Typ_CB.SelectedItem = ""
        Hydrant_Durchmesser_CB.SelectedItem = ""
        Hydrant_Bemerkung_TXT.Text = ""
        Hydrant_Info_TXT.Text = ""
        Hydranten_DGV.Enabled = True
        Hydranten_löschen_TSMI.Enabled = True
    End Sub

    Private Sub Hydrant_Typ_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Hydrant_Typ_CB.SelectedIndexChanged
        ' Contains is case-sensitive, so a type text with "Hydrant" capitalised does not show the
        ' diameter. For non-hydrant types the diameter is also cleared, so an empty string is
        ' saved for Durchmesser.
        If Hydrant_Typ_CB.Text.Contains("hydrant") Then
            Hydrant_Durchmesser_CB.Visible = True
            HydrantenDurchmesserLBL.Visible = True
        Else
            Hydrant_Durchmesser_CB.Visible = False
            Hydrant_Durchmesser_CB.Text = Nothing
            HydrantenDurchmesserLBL.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Validates the input, inserts or updates according to modus, then resets the fields, reloads
    ''' the grid and hides the panel. With any other modus value nothing is written, but the reset
    ''' still runs.
    ''' </summary>
    Private Sub Hydrantenübersicht_VAR_BTN_Click(sender As Object, e As EventArgs) Handles Hydrantenübersicht_VAR_BTN.Click
        ' If lat or the type is empty, or a hydrant type lacks its diameter, no row is written and
        ' the message is shown; the form keeps the input.
        If Hydrant_position__lat_TXT.Text = Nothing Or Hydrant_Typ_CB.Text = Nothing Or (Hydrant_Typ_CB.Text.Contains("hydrant") And Hydrant_Durchmesser_CB.Text = Nothing) Then
            Dim meldung As New Info_Dialog("Eingaben überprüfen", Color.Red)
            meldung.Show()
            Exit Sub
        Else
            ' The placeholder from coordinate waiting mode blocks saving until real coordinates
            ' arrive or waiting is switched off.
            If Hydrant_position__lat_TXT.Text = "warte auf Koordinate" Or Hydrant_position__lng_TXT.Text = "warte auf Koordinate" Then
                Dim meldung As New Info_Dialog("Koordinaten überprüfen", Color.Red)
                meldung.Show()
                Exit Sub
            End If
            If modus = "New" Then
                con.Close()
                con.Open()
                ' ID is not in the column list. The values are bound by position in the order of
                ' the ? marks.
                cmd.CommandText = "insert into Hydranten (lat, lng , Typ , Durchmesser, Beschreibung, Info) values (?, ?, ?, ?, ?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@lat", Hydrant_position__lat_TXT.Text)
                cmd.Parameters.AddWithValue("@lng", Hydrant_position__lng_TXT.Text)
                cmd.Parameters.AddWithValue("@Typ", Hydrant_Typ_CB.Text)
                cmd.Parameters.AddWithValue("@Durchmesser", Hydrant_Durchmesser_CB.Text)
                cmd.Parameters.AddWithValue("@Beschreibung", Hydrant_Bemerkung_TXT.Text)
                cmd.Parameters.AddWithValue("@Info", Hydrant_Info_TXT.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                Dim meldung As New Info_Dialog("Hydrant erfolgreich angelegt", Color.Green)
                meldung.Show()
            ElseIf modus = "Change" Then
                con.Close()
                con.Open()
                ' The ID comes from the row selected when editing began, which the disabled grid
                ' keeps unchanged.
                cmd.CommandText = "Update Hydranten set lat = ?, lng = ?, Typ = ? , Durchmesser = ? , Beschreibung = ? , Info = ? where ID = " & Hydranten_DGV.SelectedRows(0).Cells(0).Value.ToString
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@lat", Hydrant_position__lat_TXT.Text)
                cmd.Parameters.AddWithValue("@lng", Hydrant_position__lng_TXT.Text)
                cmd.Parameters.AddWithValue("@Typ", Hydrant_Typ_CB.Text)
                cmd.Parameters.AddWithValue("@Durchmesser", Hydrant_Durchmesser_CB.Text)
                cmd.Parameters.AddWithValue("@Beschreibung", Hydrant_Bemerkung_TXT.Text)
                cmd.Parameters.AddWithValue("@Info", Hydrant_Info_TXT.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                Dim meldung As New Info_Dialog("Hydrant erfolgreich geändert", Color.Green)
                meldung.Show()
            End If
        End If
        ' Only reached after validation passes; failed checks exit earlier and keep the input.
        Hydranten_leeren()
        Hydranten_laden()
        statistik_auslesen()
        Hydrantenübersicht_Bearbeitung_PNL.Visible = False
    End Sub

    Private Sub Alle_Hydranten_löschen_TSMI_Click(sender As Object, e As EventArgs) Handles Alle_Hydranten_löschen_TSMI.Click
        ' The default button is No, so pressing Enter does not delete anything.
        Dim message = MessageBox.Show("Wollen Sie ALLE Hydranten wirklich löschen?", "Alle Hydranten löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If message = DialogResult.Yes Then
            Dim Anmelden_frm As New Anmelden("Konfigurator", 0)
            Anmelden_frm.ShowDialog()

            ' Only the exact result "False" blocks the delete; any other result proceeds.
            If Anmelden_frm.Result() = "False" Then
                Dim information As New Info_Dialog("Löschen aller Hydranten ist nicht möglich", Color.Red)
                information.Show()
            Else

                Dim ID As Integer = 0
                con.Close()
                con.Open()
                cmd.CommandText = "delete from Hydranten"
                ' Holds the number of deleted rows. An empty table gives 0, and then no message is
                ' shown.
                ID = cmd.ExecuteNonQuery
                If ID > 0 Then
                    Dim meldung As New Info_Dialog("Es wurden " & ID & " Hydranten gelöscht", Color.Green)
                    meldung.Show()
                End If
                con.Close()
                Hydranten_laden()
            End If

        End If
    End Sub

    Private Sub AufKoordinateWartenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Hydranten_AufKoordinateWartenToolStripMenuItem.Click
        ' The item toggles its Checked state itself. Checking shows the red placeholder and
        ' subscribes get_koordinate; unchecking resets the fields and unsubscribes.
        Hydranten_AufKoordinateWartenToolStripMenuItem.Checked = Not Hydranten_AufKoordinateWartenToolStripMenuItem.Checked
        If Hydranten_AufKoordinateWartenToolStripMenuItem.Checked = True Then
            Hydrant_position__lat_TXT.BackColor = Color.Red
            Hydrant_position__lng_TXT.BackColor = Color.Red
            Hydrant_position__lat_TXT.Text = "warte auf Koordinate"
            Hydrant_position__lng_TXT.Text = "warte auf Koordinate"
            ' Subscribes to the event of the default instance of the Funkruf form, so coordinates
            ' must be raised from that instance.
            AddHandler My.Forms.Funkruf.Event_get_koordinate, AddressOf get_koordinate
        Else
            Hydrant_position__lat_TXT.BackColor = SystemColors.Window
            Hydrant_position__lng_TXT.BackColor = SystemColors.Window
            Hydrant_position__lat_TXT.Text = ""
            Hydrant_position__lng_TXT.Text = ""
            RemoveHandler My.Forms.Funkruf.Event_get_koordinate, AddressOf get_koordinate
        End If
    End Sub

    ''' <summary>
    ''' Ignores calls where either value is empty, and the handler stays subscribed. Otherwise the
    ''' visibility of the hydrant lng box picks the target: visible fills the hydrant fields, hidden
    ''' fills the Lagekarte fields. Each target then switches to its tab.
    ''' </summary>
    Public Sub get_koordinate(Optional lat As String = "", Optional lng As String = "")
        If lat <> "" And lng <> "" Then
            If Hydrant_position__lng_TXT.Visible = True Then
                ' Setting Checked directly does not raise Click, so the toggle handler does not
                ' run a second time here.
                Hydranten_AufKoordinateWartenToolStripMenuItem.Checked = False
                Hydrant_position__lat_TXT.Text = lat
                Hydrant_position__lng_TXT.Text = lng
                Hydrant_position__lat_TXT.BackColor = SystemColors.Window
                Hydrant_position__lng_TXT.BackColor = SystemColors.Window
                TabControlKonfig.SelectedTab = Hydrantenübersicht
            Else
                Lagekarte_Auf_Koordinate_warten_TSMI.Checked = False
                Lagekarte_Lat_TXT.Text = lat
                Lagekarte_Lng_TXT.Text = lng
                Lagekarte_Lat_TXT.BackColor = SystemColors.Window
                Lagekarte_Lng_TXT.BackColor = SystemColors.Window
                TabControlKonfig.SelectedTab = Lagekarte
            End If

            ' Unsubscribes after the first usable pair, so later events are ignored until waiting
            ' is switched on again. Removing a handler that is not subscribed is a no-op.
            RemoveHandler My.Forms.Funkruf.Event_get_koordinate, AddressOf get_koordinate
            Me.Focus()
        End If
    End Sub
#End Region
End Class
