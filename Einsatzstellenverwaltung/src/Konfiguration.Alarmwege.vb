' Handles part of a settings form. Contact data and a user opinion go to a web service as GET
' requests whose data parameter is URL-encoded JSON, and each send first needs an internet check
' and a login dialog whose Result is not "False". The Alarmweg and Alarmadresse regions edit two
' database tables through the shared con, cmd and reader fields, closing and reopening the
' connection around each query. A shared modus string ("", "New" or "Change") records whether an
' edit is in progress: the Neu and ändern handlers set it, the save handlers branch on it, and the
' leeren methods reset it to "". Both grids hold the ID in column 0 and the Bezeichnung in column
' 1, and update and delete statements read the selected row's ID from column 0.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text.Json
Partial Public Class Konfiguration
    Inherits Form

    ''' <summary>
    ''' The button text drives a two-step flow. "bearbeiten" unlocks the fields, and "ändern"
    ''' validates them, asks for a login and sends the data. Nothing happens unless
    ''' Netzwerk.internet(True) returns True.
    ''' </summary>
    Private Sub Kontaktperson_ändern_BTN_Click(sender As Object, e As EventArgs) Handles Kontaktperson_ändern_BTN.Click
        If Netzwerk.internet(True) Then
            If Kontaktperson_ändern_BTN.Text = "ändern" Then
                'Eingabe überprüfung
                If txtVorname.Text = "" Or txtNachname.Text = "" Or txtEMail.Text = "" Or Netzwerk.EmailAddressCheck(txtEMail.Text) = False Then
                    'Daten nicht korrekt
                    MsgBox("Eingaben überprüfen")
                Else
                    'Daten korrekt
                    Dim anmelden As New Anmelden("Konfigurator", 0)
                    anmelden.ShowDialog()
                    ' A failed login restores the stored contact through Kontaktperson_laden and
                    ' locks the fields again. The button is back in the "bearbeiten" state, so the
                    ' next click starts over.
                    If anmelden.Result() = "False" Then
                        MessageBox.Show("Kontaktperson ändern nicht möglich!")
                        Kontaktperson_laden()
                        cboAnrede.Enabled = False
                        txtVorname.Enabled = False
                        txtNachname.Enabled = False
                        txtEMail.Enabled = False
                        Eula_CB.Enabled = False
                        Datenschutz_CB.Enabled = False
                        Datenschutz_CB.Checked = False
                        Kontaktperson_ändern_BTN.Text = "bearbeiten"
                        Kontaktperson_ändern_BTN.Enabled = True
                        Exit Sub
                    End If
                    ' The ID is sent twice: appended to the URL and inside the JSON data
                    ' parameter.
                    Dim oberstring As String = DatenParameter(New System.Collections.Generic.Dictionary(Of String, String) From {
                        {"id", Seriennummer.get_key(Seriennummer.key.ID)},
                        {"p_Anrede", cboAnrede.Text},
                        {"p_Name", txtNachname.Text},
                        {"p_Vorname", txtVorname.Text},
                        {"p_Email", txtEMail.Text}})
                    Dim readResult As String = ""
                    ' An ID of "0" skips the request, but the success message below is still
                    ' shown.
                    If Seriennummer.get_key(Seriennummer.key.ID) <> "0" Then
                        Using webClient As New System.Net.WebClient
                            webClient.Encoding = System.Text.Encoding.UTF8
                            ' The request URL is the string XML_lesen_Standard returns for the key
                            ' and default, then the ID, then the "&data=..." parameter from
                            ' DatenParameter.
                            readResult = webClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Kontakt_schreiben", "https://www.hersteller.example/intern/kontaktdaten_bearbeiten.php?id=") & Seriennummer.get_key(Seriennummer.key.ID) & oberstring)
                        End Using
                    End If
                    MsgBox("Kontaktdaten erfolgreich aktualisiert")
                    cboAnrede.Enabled = False
                    txtVorname.Enabled = False
                    txtNachname.Enabled = False
                    txtEMail.Enabled = False
                    Eula_CB.Enabled = False
                    ' Unchecking fires Eula_Datenschutz_CheckedChanged while the text is still
                    ' "ändern", and that handler disables the button. Enabling it again on the
                    ' following lines must therefore come after the unchecking.
                    Eula_CB.Checked = False
                    Datenschutz_CB.Enabled = False
                    Datenschutz_CB.Checked = False
                    Kontaktperson_ändern_BTN.Text = "bearbeiten"
                    Kontaktperson_ändern_BTN.Enabled = True
                End If
            ElseIf Kontaktperson_ändern_BTN.Text = "bearbeiten" Then

                ' The button is disabled here, and its text changes to "ändern" only at the end.
                ' Unchecking the boxes fires the CheckedChanged handler while the text still reads
                ' "bearbeiten", so the button stays disabled until the user ticks both boxes
                ' afterwards.
                cboAnrede.Enabled = True
                txtVorname.Enabled = True
                txtNachname.Enabled = True
                txtEMail.Enabled = True
                Kontaktperson_ändern_BTN.Enabled = False
                Eula_CB.Enabled = True
                Eula_CB.Checked = False
                Datenschutz_CB.Checked = False
                Datenschutz_CB.Enabled = True

                Kontaktperson_ändern_BTN.Text = "ändern"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializes the pairs to JSON and URL-encodes the result. For example, {id: "7"} becomes
    ''' {"id":"7"} and then "&amp;data=%7B%22id%22%3A%227%22%7D", so umlauts, quotes and spaces in
    ''' the values cannot break the query string.
    ''' </summary>
    Private Shared Function DatenParameter(werte As System.Collections.Generic.Dictionary(Of String, String)) As String
        Return "&data=" & WebUtility.UrlEncode(JsonConvert.SerializeObject(werte))
    End Function

    Private Sub EULA_LL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles EULA_LL.LinkClicked
        If Netzwerk.internet(True) Then
            Process.Start("http://www.hersteller.example/eula")
        End If
    End Sub

    ''' <summary>
    ''' Shared by both checkboxes. The button is enabled only while both are checked and the button
    ''' is in its "ändern" state.
    ''' </summary>
    Private Sub Eula_Datenschutz_CheckedChanged(sender As Object, e As EventArgs) Handles Eula_CB.CheckedChanged, Datenschutz_CB.CheckedChanged
        If Eula_CB.Checked = True And Datenschutz_CB.Checked = True And Kontaktperson_ändern_BTN.Text = "ändern" Then
            Kontaktperson_ändern_BTN.Enabled = True
        Else
            Kontaktperson_ändern_BTN.Enabled = False
        End If
    End Sub


    Private Sub Datenschutz_lbl_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Datenschutz_lbl.LinkClicked
        If Netzwerk.internet(True) Then
            Process.Start("http://www.hersteller.example/datenschutz")
        End If
    End Sub
    ''' <summary>
    ''' Reads the stored opinion for this ID. A response with fewer than four pieces after the split
    ''' makes werte(3) throw.
    ''' </summary>
    Private Sub Nutzermeinung_laden()
        Dim readResult As String = ""
        Using webClient As New System.Net.WebClient
            webClient.Encoding = System.Text.Encoding.UTF8

            readResult = webClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Nutzermeinung_lesen", "http://www.hersteller.example/intern/Nutzermeinung.php?id=") & Seriennummer.get_key(Seriennummer.key.ID))
            ' Splitting on colons and commas makes the fourth piece the opinion value. For
            ' {"id":"5","Nutzermeinung":"Gut"} the pieces are {"id", "5", "Nutzermeinung", "Gut"},
            ' and removing the quotes and the brace below leaves Gut. An opinion that contains a
            ' comma or colon is cut at that character.
            Dim werte As String() = readResult.Split({":", ","}, StringSplitOptions.None)
            Dim readNutzermeinung As String = werte(3).Replace("""", "")
            NutzermeinungString = readNutzermeinung.Replace("}", "")
            If NutzermeinungString <> "" Then
                ' The service returns line breaks as the two characters backslash and n, and they
                ' are turned back into real line breaks for display.
                Nutzermeinug_RTB.Text = NutzermeinungString.Replace("\n", vbNewLine)
            Else
                ' The Tag marks the box as showing placeholder content, so Nutzermeinug_RTB_Click
                ' can empty it on the first click. With no stored opinion there is nothing to send
                ' or delete yet.
                Nutzermeinug_RTB.Tag = "Standardtext"
                Nutzermeinung_CB.Enabled = False
                Nutzermeinung_Löschen_BTN.Enabled = False
            End If
        End Using
    End Sub
    ''' <summary>
    ''' The user must have ticked Nutzermeinung_CB, which is what enables this button, and must then
    ''' pass the login.
    ''' </summary>
    Private Sub Nutzermeinung_senden_BTN_Click(sender As Object, e As EventArgs) Handles Nutzermeinung_senden_BTN.Click
        If Netzwerk.internet(True) Then
            Dim anmelden As New Anmelden("Konfigurator", 0)
            anmelden.ShowDialog()
            If anmelden.Result() = "False" Then
                MessageBox.Show("Nutzermeinung übertragen nicht möglich!")
                Exit Sub
            End If
            Dim neuNutzermeinung As String = Nutzermeinug_RTB.Text.Replace(vbNewLine, vbCrLf)
            Dim oberstring As String = DatenParameter(New System.Collections.Generic.Dictionary(Of String, String) From {
                {"id", Seriennummer.get_key(Seriennummer.key.ID)},
                {"Nutzermeinung", neuNutzermeinung}})
            Dim readResult As String = ""
            If Seriennummer.get_key(Seriennummer.key.ID) <> "0" Then
                Using webClient As New System.Net.WebClient
                    webClient.Encoding = System.Text.Encoding.UTF8
                    readResult = webClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Nutzermeinung_senden", "http://localhost:8000/lib/nutzermeinung.php?id=") & Seriennummer.get_key(Seriennummer.key.ID) & oberstring)
                End Using

            End If
            MsgBox("Nutzermeinung erfolgreich übertragen")
            ' Unchecking the box disables the send button again through
            ' Nutzermeinung_CB_CheckedChanged. An opinion now exists, so deleting becomes
            ' possible.
            Nutzermeinung_CB.Checked = False
            Nutzermeinung_Löschen_BTN.Enabled = True
        End If
    End Sub

    Private Sub Nutzermeinung_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Nutzermeinung_CB.CheckedChanged
        If Nutzermeinung_CB.Checked = True Then
            Nutzermeinung_senden_BTN.Enabled = True
        Else
            Nutzermeinung_senden_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Confirmation comes first, then the internet check and the login.
    ''' </summary>
    Private Sub Nutzermeinung_Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Nutzermeinung_Löschen_BTN.Click
        If MsgBox("Wollen Sie die Nutzermeinung unwiederbringlich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Netzwerk.internet(True) Then
                Dim anmelden As New Anmelden("Konfigurator", 0)
                anmelden.ShowDialog()
                If anmelden.Result() = "False" Then
                    MessageBox.Show("Nutzermeinung löschen nicht möglich!")
                    Exit Sub
                End If
                ' Built by hand instead of through DatenParameter and not URL-encoded. For ID 42
                ' it yields &data={"id":"42","Nutzermeinung":""}, and the empty opinion is what
                ' clears the stored text.
                Dim oberstring As String = "&data={""id"":""" & Seriennummer.get_key(Seriennummer.key.ID) & """,""Nutzermeinung"":""" & "" & """}"
                Dim readResult As String = ""
                If Seriennummer.get_key(Seriennummer.key.ID) <> "0" Then
                    Using webClient As New System.Net.WebClient
                        webClient.Encoding = System.Text.Encoding.UTF8
                        readResult = webClient.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Nutzermeinung_löschen", "https://www.hersteller.example/intern/Nutzermeinung.php?id=") & Seriennummer.get_key(Seriennummer.key.ID) & oberstring)
                    End Using

                End If
                MsgBox("Nutzermeinung erfolgreich gelöscht")
                Nutzermeinung_Löschen_BTN.Enabled = False
                ' Clearing the text fires Nutzermeinug_RTB_TextChanged, which disables
                ' Nutzermeinung_CB.
                Nutzermeinug_RTB.Text = ""
            End If
        End If

    End Sub
    Private Sub Nutzermeinug_RTB_Click(sender As Object, e As EventArgs) Handles Nutzermeinug_RTB.Click
        If Nutzermeinug_RTB.Tag Is "Standardtext" Then
            Nutzermeinug_RTB.Text = ""
            Nutzermeinug_RTB.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' The confirmation checkbox can only be ticked while the box holds text, so an empty opinion
    ''' can never be sent.
    ''' </summary>
    Private Sub Nutzermeinug_RTB_TextChanged(sender As Object, e As EventArgs) Handles Nutzermeinug_RTB.TextChanged
        If Nutzermeinug_RTB.Text = "" Then
            Nutzermeinung_CB.Enabled = False
        Else
            Nutzermeinung_CB.Enabled = True
        End If
    End Sub
    Private Sub Unziped()

    End Sub

    Private Sub DurchsagenBTN_Click(sender As Object, e As EventArgs) Handles Durchsagen_BTN.Click
        Process.Start(Application.StartupPath() & "\Durchsagen")

    End Sub

    ''' <summary>
    ''' Saves the state as "True" or "False" under StadtaktCB. Unchecking disables the Funkruf menu
    ''' item but does not hide it again.
    ''' </summary>
    Private Sub StadtaktCB_CheckedChanged(sender As Object, e As EventArgs) Handles Stadtfilter_aktiv_CB.CheckedChanged
        XML_Verarbeitung.XML_Speichern("StadtaktCB", Stadtfilter_aktiv_CB.Checked.ToString())

        If Stadtfilter_aktiv_CB.Checked = True Then
            Funkruf.NurStadtToolStripMenuItem.Enabled = True
            Funkruf.NurStadtToolStripMenuItem.Visible = True
            Funkruf.örtlich = True

        Else
            Funkruf.NurStadtToolStripMenuItem.Enabled = False
            Funkruf.örtlich = False
        End If

    End Sub

    Private Sub Version_LBL_Click(sender As Object, e As EventArgs) Handles Version_LBL.Click
        Changelog.Show()
    End Sub

    Private Sub Lizenzinfo_BTN_Click(sender As Object, e As EventArgs) Handles Lizenzinfo_BTN.Click
        gewerblich_Dialog.ShowDialog()
    End Sub

    Private Sub Onlineshop_LL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Onlineshop_LL.LinkClicked
        If Netzwerk.internet(True) Then
            Process.Start("https://www.hersteller.example/software/lizenz-erwerben/")
        End If
    End Sub

#Region "Alarmwege"
    ''' <summary>
    ''' Fills the grid and also the Alarmweg combobox on the Alarmadressen side, both by
    ''' Bezeichnung. That combobox therefore lists exactly the routes stored at load time, and later
    ''' code maps a chosen name back to its ID.
    ''' </summary>
    Private Sub Alarmweg_laden()
        Alarmweg_DGV.Rows.Clear()
        Alarmadresse_Alarmweg_CB.Items.Clear()
        ' The shared connection is closed before opening, so the method works whether or not an
        ' earlier handler left it open.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Alarmweg"
        reader = cmd.ExecuteReader
        While reader.Read
            Alarmweg_DGV.Rows.Add(reader.Item("ID").ToString, reader.Item("Bezeichnung").ToString)
            Alarmadresse_Alarmweg_CB.Items.Add(reader.Item("Bezeichnung").ToString)

        End While
        reader.Close()
        con.Close()
        ' No row starts out selected, so ändern and Löschen need an explicit click first, and that
        ' click also loads the detail fields.
        Alarmweg_DGV.ClearSelection()
    End Sub
    Private Sub Alarmweg_abbruch_BTN_Click(sender As Object, e As EventArgs) Handles Alarmweg_abbruch_BTN.Click
        Alarmweg_leeren()
    End Sub
    ''' <summary>
    ''' Returns the route editor to view mode: it empties and locks the fields, hides the edit
    ''' buttons, unlocks the grid and resets modus to "".
    ''' </summary>
    Private Sub Alarmweg_leeren()
        ' Setting Text to Nothing can raise SelectedIndexChanged, and that handler's guard ignores
        ' an empty provider.
        Alarmweg_Drittanbieter_CB.Text = Nothing
        Alarmweg_Bezeichnung_TXT.Text = ""
        Alarmweg_API_Schlüssel_TXT.Text = ""
        Alarmweg_OrganisationsID_TXT.Text = ""
        Alarmweg_Alarmtext_TXT.Text = ""
        'löcht den Inhalt und sperrt die Textfelder
        Alarmweg_Drittanbieter_CB.Enabled = False
        Alarmweg_Bezeichnung_TXT.Enabled = False
        Alarmweg_API_Schlüssel_TXT.Enabled = False
        Alarmweg_OrganisationsID_TXT.Enabled = False
        Alarmweg_Alarmtext_TXT.Enabled = False

        'blended den Speicher- und Verwerfen-Button aus
        Alarmweg_speichern_BTN.Visible = False
        Alarmweg_abbruch_BTN.Visible = False
        Alarmweg_Alarmtexteditor_BTN.Visible = False
        'aktiviert den Alarmweg-Datagridview
        Alarmweg_DGV.Enabled = True
        Alarmwege_TSM_loeschen.Enabled = True
        modus = ""
    End Sub

    ''' <summary>
    ''' Calls leeren first so the form starts from the reset state, then unlocks the fields for
    ''' input. The grid stays locked, so the selection cannot change during entry.
    ''' </summary>
    Private Sub Alarmwege_TSM_Neu_Click(sender As Object, e As EventArgs) Handles Alarmwege_TSM_Neu.Click
        'Neuer Datensatz
        'löscht den Inhalt und sperrt die Textfelder
        Alarmweg_leeren()
        'sperrt den Alarmweg-Datagridview
        Alarmweg_DGV.Enabled = False
        'Drittanbieter-Combobox und Textfelder freigeben
        Alarmweg_Drittanbieter_CB.Enabled = True
        Alarmweg_Bezeichnung_TXT.Enabled = True
        Alarmweg_API_Schlüssel_TXT.Enabled = True
        Alarmweg_OrganisationsID_TXT.Enabled = True
        Alarmweg_Alarmtext_TXT.Enabled = True
        'blended den Verwerfen-Button ein
        Alarmweg_abbruch_BTN.Visible = True
        Alarmweg_speichern_BTN.Visible = True
        Alarmweg_Alarmtexteditor_BTN.Visible = True
        Alarmweg_speichern_BTN.Text = "Hinzufügen"
        ' Prefills a placeholder template that the user can edit.
        Alarmweg_Alarmtext_TXT.Text = "$STICHWORT, Adresse: $EO, Prio: $PRIO, Meldung: $BEM, Sonderrechte: $SR_WAHR, Fahrzeuge: $FZ"
        modus = "New"
    End Sub

    ''' <summary>
    ''' The fields are not reloaded here. They still hold what Alarmweg_DGV_Click loaded for the
    ''' selected row, and Löschen is disabled so that row cannot disappear during the edit.
    ''' </summary>
    Private Sub Alarmwege_TSM_aendern_Click(sender As Object, e As EventArgs) Handles Alarmwege_TSM_aendern.Click
        'Änderung bestehendem Datensatz

        If Alarmweg_DGV.SelectedRows.Count <> 0 Then
            'Eingabemaske aktivieren
            Alarmweg_DGV.Enabled = False
            Alarmwege_TSM_loeschen.Enabled = False
            Alarmweg_Drittanbieter_CB.Enabled = True
            Alarmweg_Bezeichnung_TXT.Enabled = True
            Alarmweg_API_Schlüssel_TXT.Enabled = True
            Alarmweg_OrganisationsID_TXT.Enabled = True
            Alarmweg_Alarmtext_TXT.Enabled = True
            'blendet den Verwerfen-Button ein
            Alarmweg_abbruch_BTN.Visible = True
            Alarmweg_speichern_BTN.Visible = True
            Alarmweg_Alarmtexteditor_BTN.Visible = True
            Alarmweg_speichern_BTN.Text = "Ändern"
            modus = "Change"
        Else
            'kein Alarmweg ausgewählt; Dialog ausgeben
            Dim info As New Info_Dialog("Alarmweg auswählen und dann auf ""ändern"" klicken", Color.Red)
            info.Show()
        End If
    End Sub
    ''' <summary>
    ''' Requires exactly one selected row. Cell 1 holds the name for the prompt and cell 0 the ID
    ''' for the queries.
    ''' </summary>
    Private Sub Alarmwege_TSM_loeschen_Click(sender As Object, e As EventArgs) Handles Alarmwege_TSM_loeschen.Click
        Dim Verwendet As String = ""
        'löscht den ausgewählten Datensatz
        If Alarmweg_DGV.SelectedRows.Count = 1 Then

            'Sicherheitsfrage
            If MsgBox("Wollen Sie den ausgewählten Alarmweg  " & Alarmweg_DGV.SelectedRows(0).Cells(1).Value.ToString() & " wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            'wenn Alarmweg noch als Alarmadresse verwendet wird dann sperren
            con.Close()
            con.Open()
            ' Looks for Alarmadresse rows that reference this route's ID. If two addresses "Zug 1"
            ' and "Zug 2" use it, Verwendet becomes "Zug 1", a line break, then "Zug 2", and the
            ' delete is refused.
            cmd.CommandText = "select * from Alarmadresse where Alarmweg = " & Alarmweg_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            reader = cmd.ExecuteReader
            While reader.Read
                If Verwendet = "" Then
                    Verwendet = reader.Item("Bezeichnung").ToString
                Else
                    Verwendet = Verwendet & vbNewLine & reader.Item("Bezeichnung").ToString
                End If
            End While
            reader.Close()
            con.Close()
            If Not Verwendet = "" Then
                MsgBox("Alarmweg wird noch bei folgenden Alarmadressen verwendet:" & vbNewLine & Verwendet & vbNewLine & "Löschen nicht möglich!")
                Exit Sub
            End If
            con.Close()
            con.Open()
            cmd.CommandText = "delete from Alarmweg where ID = " & Alarmweg_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            cmd.ExecuteNonQuery()

            con.Close()

            Dim info As New Info_Dialog("Alarmweg gelöscht", Color.Green)
            info.Show()
            ' Reloads the grid and the Alarmadresse combobox so the deleted route disappears from
            ' both.
            Alarmweg_laden()
        End If
    End Sub
    ''' <summary>
    ''' Prefills the name with the provider plus a trailing space, e.g. "GroupAlarm ", so the user
    ''' can append a suffix. Field visibility is adjusted only while an edit is in progress.
    ''' </summary>
    Private Sub Alarmweg_Drittanbieter_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alarmweg_Drittanbieter_CB.SelectedIndexChanged
        If Not Alarmweg_Drittanbieter_CB.Text = Nothing Then
            Alarmweg_Bezeichnung_TXT.Text = Alarmweg_Drittanbieter_CB.Text & " "
            If modus = "New" Or modus = "Change" Then
                'Sichtbarkeit des OrganisationsID-Textfeldes
                If Alarmweg_Drittanbieter_CB.Text = "GroupAlarm" Then
                    Alarmweg_OrganisationsID_TXT.Visible = True
                    Alarmweg_OrganisationsID_TXT.Enabled = True
                    Alarmweg_OrganisationsID_TXT.Text = ""
                    LabelOrganisationsID.Visible = True
                ElseIf Alarmweg_Drittanbieter_CB.Text = "Divera24/7" Then
                    Alarmweg_OrganisationsID_TXT.Visible = False
                    Alarmweg_OrganisationsID_TXT.Enabled = False
                    Alarmweg_OrganisationsID_TXT.Text = "0"
                    LabelOrganisationsID.Visible = False
                ElseIf Alarmweg_Drittanbieter_CB.Text = "PowerAlarm" Then
                    Alarmweg_OrganisationsID_TXT.Visible = False
                    Alarmweg_OrganisationsID_TXT.Enabled = False
                    Alarmweg_OrganisationsID_TXT.Text = "0"
                    LabelOrganisationsID.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While editing, clicks are ignored so the fields being edited are not overwritten.
    ''' </summary>
    Private Sub Alarmweg_DGV_Click(sender As Object, e As EventArgs) Handles Alarmweg_DGV.Click
        If modus = "New" Or modus = "Change" Then
            Exit Sub
        End If
        If Alarmweg_DGV.SelectedRows.Count = 1 Then
            con.Close()
            con.Open()
            cmd.CommandText = "Select * from Alarmweg where ID = " & Alarmweg_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            reader = cmd.ExecuteReader
            While reader.Read()
                ' Visibility is set here because modus is "" at this point and the
                ' SelectedIndexChanged handler skips its visibility branch.
                HideFieldsAlarmweg(reader.Item("Anbieter").ToString)
                ' Setting the provider can raise SelectedIndexChanged, which overwrites the name
                ' with "Anbieter ". The name is therefore assigned after the provider so that the
                ' stored value wins.
                Alarmweg_Drittanbieter_CB.Text = reader.Item("Anbieter").ToString
                Alarmweg_Bezeichnung_TXT.Text = reader.Item("Bezeichnung").ToString
                Alarmweg_API_Schlüssel_TXT.Text = reader.Item("APIKey").ToString
                Alarmweg_OrganisationsID_TXT.Text = reader.Item("LizenzID").ToString
                Alarmweg_Alarmtext_TXT.Text = reader.Item("Alarmtext").ToString
            End While

            reader.Close()
            con.Close()
        End If
    End Sub
    Private Sub HideFieldsAlarmweg(ByVal anbieter As String)
        If anbieter.Equals("GroupAlarm") Then
            Alarmweg_OrganisationsID_TXT.Visible = True
            LabelOrganisationsID.Visible = True
        Else
            Alarmweg_OrganisationsID_TXT.Visible = False
            LabelOrganisationsID.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both branches need a provider and an alarm text. A name that is the same as an existing
    ''' route's name is refused. On success the form is reset and the grid reloaded.
    ''' </summary>
    Private Sub Alarmweg_speichern_BTN_Click(sender As Object, e As EventArgs) Handles Alarmweg_speichern_BTN.Click
        If modus = "New" Then
            If Alarmweg_Drittanbieter_CB.Text = "" Then
                Dim info As New Info_Dialog("Anbieter eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            If Alarmweg_Alarmtext_TXT.Text = "" Then
                Dim info As New Info_Dialog("Alarmtext-Schema eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If

            'prüfen, ob Anbieter bereits vorhanden ist
            con.Close()
            con.Open()
            cmd.CommandText = "Select * from Alarmweg"
            reader = cmd.ExecuteReader
            While reader.Read()
                ' The comparison is an exact, case-sensitive match against every stored name. An
                ' empty name is also compared and passes unless an empty name already exists.
                If Alarmweg_Bezeichnung_TXT.Text = reader.Item("Bezeichnung").ToString Then
                    Dim info As New Info_Dialog("Alarmweg bereits vorhanden", Color.Red)
                    info.Show()
                    reader.Close()
                    con.Close()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()
            con.Close()
            con.Open()

            'Daten abspeichern
            cmd.CommandText = "insert into Alarmweg (Anbieter, Bezeichnung, APIKey, LizenzID, Alarmtext) values ('" & Alarmweg_Drittanbieter_CB.Text.Replace("'", "''") &
                "', '" & Alarmweg_Bezeichnung_TXT.Text.Replace("'", "''") &
                "', '" & Alarmweg_API_Schlüssel_TXT.Text.Replace("'", "''") &
                "', '" & Alarmweg_OrganisationsID_TXT.Text.Replace("'", "''") &
                "', '" & Alarmweg_Alarmtext_TXT.Text.Replace("'", "''") &
                "')"
            cmd.ExecuteNonQuery()
            Dim info1 As New Info_Dialog("Alarmweg eingefügt", Color.Green)
            info1.Show()
            ' Resets modus to "" before the reload, so later grid clicks load details again.
            Alarmweg_leeren()
            'aktualisieren vom DGV
            Alarmweg_laden()

        ElseIf modus = "Change" Then
            If Alarmweg_Drittanbieter_CB.Text = "" Then
                Dim info As New Info_Dialog("Anbieter eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            If Alarmweg_Alarmtext_TXT.Text = "" Then
                Dim info As New Info_Dialog("Alarmtext-Schema eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            Dim ivalue As Integer
            ' Checks the names shown in the grid rather than the table. A match is ignored when
            ' the new name equals the selected row's own name: keeping "Divera A" on its own row
            ' passes, but renaming it to another row's name is refused.
            For ivalue = 0 To Alarmweg_DGV.Rows.Count - 1
                'prüfen, ob Anbieter bereits vorhanden ist

                If Not Alarmweg_Bezeichnung_TXT.Text = Nothing Then
                    If Alarmweg_DGV.Rows(ivalue).Cells(1).Value.ToString() = Alarmweg_Bezeichnung_TXT.Text And Not Alarmweg_DGV.SelectedRows(0).Cells(1).Value.ToString() = Alarmweg_Bezeichnung_TXT.Text Then
                        Dim info As New Info_Dialog("Alarmweg bereits Vorhanden", Color.Red)
                        info.Show()
                        ' The connection is reopened before leaving, and modus stays "Change", so
                        ' the user can correct the name and save again.
                        con.Close()
                        con.Open()
                        'SQL Abfrage zurücksetzen
                        Exit Sub
                    End If
                End If
            Next ivalue
            'Daten ändern
            con.Close()
            con.Open()
            cmd.CommandText = "update Alarmweg set Anbieter = '" & Alarmweg_Drittanbieter_CB.Text.Replace("'", "''") &
                "', Bezeichnung = '" & Alarmweg_Bezeichnung_TXT.Text.Replace("'", "''") &
                "', APIKey = '" & Alarmweg_API_Schlüssel_TXT.Text.Replace("'", "''") &
                "', LizenzID = '" & Alarmweg_OrganisationsID_TXT.Text.Replace("'", "''") &
                "', Alarmtext = '" & Alarmweg_Alarmtext_TXT.Text.Replace("'", "''") &
                "'  where ID = " & Alarmweg_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            ' Relies on the row selected when Ändern was clicked. The grid and Löschen are
            ' disabled while editing, so that selection cannot change.
            cmd.ExecuteNonQuery()
            Dim info2 As New Info_Dialog("Alarmweg geändert", Color.Green)
            info2.Show()
            Alarmweg_leeren()
            'aktualisieren vom DGV
            Alarmweg_laden()
        End If
    End Sub
#End Region
#Region "Alarmadressen"
    ''' <summary>
    ''' Shows ID and Bezeichnung only. The other columns are not read here.
    ''' </summary>
    Private Sub Alarmadressen_Laden()
        Alarmadresse_DGV.Rows.Clear()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from Alarmadresse"
        reader = cmd.ExecuteReader
        While reader.Read
            Alarmadresse_DGV.Rows.Add(reader.Item("ID").ToString, reader.Item("Bezeichnung").ToString)


        End While
        reader.Close()
        con.Close()
        Alarmadresse_DGV.ClearSelection()
    End Sub
    Private Sub Alarmadressen_abbruch_BTN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_abbruch_BTN.Click
        Alarmadressen_leeren()
    End Sub
    ''' <summary>
    ''' Returns the address editor to view mode, and it resets the same shared modus used by the
    ''' route editor.
    ''' </summary>
    Private Sub Alarmadressen_leeren()
        ' Setting Text to Nothing can raise SelectedIndexChanged on the route combobox.
        Alarmadresse_Alarmweg_CB.Text = Nothing
        Alarmadresse_Bezeichnung_TXT.Text = ""
        Alarmadresse_Ausloesung_TXT.Text = ""
        'löcht den Inhalt und sperrt die Textfelder
        Alarmadresse_Alarmweg_CB.Enabled = False
        Alarmadresse_Bezeichnung_TXT.Enabled = False
        Alarmadresse_Ausloesung_TXT.Enabled = False
        AlarmAbfrage_CB.Checked = False
        AlarmAbfrage_CB.Enabled = False
        'blended den Speicher- und Verwerfen-Button aus
        Alarmadressen_speichern_BTN.Visible = False
        Alarmadressen_abbruch_BTN.Visible = False
        'aktiviert den Alarmadresse-Datagridview
        Alarmadresse_DGV.Enabled = True
        Alarmadressen_TSM_LOESCHEN.Enabled = True
        Alarmadresse_Ausloesen_LBL.Visible = False
        modus = ""
    End Sub
    ''' <summary>
    ''' Mirrors the route save logic, but the only required field is the name. The chosen route name
    ''' is turned into its ID before storing.
    ''' </summary>
    Private Sub Alarmadressen_speichern_BTN_Click(sender As Object, e As EventArgs) Handles Alarmadressen_speichern_BTN.Click
        If modus = "New" Then
            If Alarmadresse_Bezeichnung_TXT.Text = "" Then
                Dim info As New Info_Dialog("Bezeichnung eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If

            'prüfen, ob Alarmadresse bereits vorhanden ist
            con.Close()
            con.Open()
            cmd.CommandText = "Select * from Alarmadresse"
            reader = cmd.ExecuteReader
            While reader.Read()
                ' The name must exactly match, case-sensitively, a stored address for the save to
                ' be refused.
                If Alarmadresse_Bezeichnung_TXT.Text = reader.Item("Bezeichnung").ToString Then
                    Dim info As New Info_Dialog("Alarmadresse bereits vorhanden", Color.Red)
                    info.Show()
                    reader.Close()
                    con.Close()
                    Exit Sub
                End If
            End While
            reader.Close()
            con.Close()
            con.Close()
            con.Open()

            'Daten abspeichern
            cmd.CommandText = "insert into Alarmadresse (Alarmweg, Bezeichnung, Alarmlabel, ExterneAlarmierung) values ('" & CInt(AlarmwegID_ueber_Bezeichnung(Alarmadresse_Alarmweg_CB.Text)) &
                "', '" & Alarmadresse_Bezeichnung_TXT.Text.Replace("'", "''") &
                "', '" & Alarmadresse_Ausloesung_TXT.Text.Replace("'", "''") &
                "', '" & AlarmAbfrage_CB.CheckState &
                "')"
            cmd.ExecuteNonQuery()
            Dim info1 As New Info_Dialog("Alarmadresse eingefügt", Color.Green)
            info1.Show()
            Alarmadressen_leeren()
            'aktualisieren vom DGV
            Alarmadressen_Laden()

        ElseIf modus = "Change" Then

            If Alarmadresse_Bezeichnung_TXT.Text = "" Then
                Dim info As New Info_Dialog("Bezeichnung eintragen", Color.Red)
                info.Show()
                Exit Sub
            End If
            Dim ivalue As Integer
            ' The same own-row exception applies as for routes: a match is ignored when the new
            ' name equals the name of the selected row.
            For ivalue = 0 To Alarmadresse_DGV.Rows.Count - 1
                'prüfen, ob Alarmadresse bereits vorhanden ist

                If Not Alarmadresse_Bezeichnung_TXT.Text = Nothing Then
                    If Alarmadresse_DGV.Rows(ivalue).Cells(1).Value.ToString() = Alarmadresse_Bezeichnung_TXT.Text And Not Alarmadresse_DGV.SelectedRows(0).Cells(1).Value.ToString() = Alarmadresse_Bezeichnung_TXT.Text Then
                        Dim info As New Info_Dialog("Alarmadresse bereits Vorhanden", Color.Red)
                        info.Show()

                        con.Close()
                        con.Open()
                        'SQL Abfrage zurücksetzen
                        Exit Sub
                    End If
                End If
            Next ivalue
            'Daten ändern
            con.Close()
            con.Open()
            ' The ID comes from the grid row selected when the edit began. The route is again
            ' stored by ID and the checkbox by its numeric state.
            cmd.CommandText = "update Alarmadresse set Alarmweg = '" & CInt(AlarmwegID_ueber_Bezeichnung(Alarmadresse_Alarmweg_CB.Text)) &
                "', Bezeichnung = '" & Alarmadresse_Bezeichnung_TXT.Text.Replace("'", "''") &
                "', Alarmlabel = '" & Alarmadresse_Ausloesung_TXT.Text.Replace("'", "''") &
                "', ExterneAlarmierung = '" & AlarmAbfrage_CB.CheckState &
                "' where ID = " & Alarmadresse_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
            cmd.ExecuteNonQuery()
            Dim info2 As New Info_Dialog("Alarmadresse geändert", Color.Green)
            info2.Show()
            Alarmadressen_leeren()
            'aktualisieren vom DGV
            Alarmadressen_Laden()
        End If
    End Sub


#End Region


End Class
