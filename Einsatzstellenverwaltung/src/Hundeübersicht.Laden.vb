' Loads and edits the dog search teams of the current operation in a user control. On Load it
' subscribes to Funkruf events, sets the shared connection string, applies the night colour if
' chosen, fills the pick lists and then the team list and print grid. Every query goes through the
' shared con, cmd and reader fields, and each block closes and reopens the connection before
' running. Operation tables are named by prefixing Variable.Einsatz_aktuell, for example
' "<Einsatz>_Hunde". Update_aktiv and ignoriertes_Update hold back refreshes while a new team is
' being entered, and leeren replays a held-back refresh once editing ends.
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms


Partial Public Class Hundeübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Removes exactly the six handlers added in Load, so Funkruf events raised after disposal no
    ''' longer call into this control.
    ''' </summary>
    Private Sub Hundeübersicht_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed

        RemoveHandler Funkruf.Update_Event_Hunde, AddressOf Einsatz_Daten_Laden

        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        RemoveHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm

        RemoveHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis

        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe

        RemoveHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken
    End Sub


    ''' <summary>
    ''' The order matters: db_connection must set the connection string before any of the three
    ''' loaders runs a query, and the team list is loaded last.
    ''' </summary>
    Private Sub HundeÜbersicht_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Teamname_CB)

        AddHandler Funkruf.Update_Event_Hunde, AddressOf Einsatz_Daten_Laden

        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection

        AddHandler Funkruf.Wecker_Abfrage, AddressOf Wecker_Alarm

        AddHandler Funkruf.Verweis_Abfrage, AddressOf Eintrag_Verweis

        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe

        AddHandler Funkruf.Druckanforderung, AddressOf Übersicht_drucken


        db_connection()

        ' In day view nothing is recoloured here; Hintergrundfarbe is also called later through
        ' the Funkruf.Ansicht event.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then

            Hintergrundfarbe(Funkruf.Hintergrundsfarbe)

        End If

        Einsätze_Fahrzeuge_Laden()

        Helfer_Teams_Hunde_laden()

        Einsatz_Daten_Laden()


    End Sub

    ''' <summary>
    ''' Each operation is shown as "ENR:Straße Ort:Aufgabe". For example, ENR 3, Straße "Hauptstr.
    ''' 1", Ort "Nord" and Aufgabe "Flächensuche" give "3:Hauptstr. 1 Nord:Flächensuche".
    ''' </summary>
    Private Sub Einsätze_Fahrzeuge_Laden()

        Einsatz_CB.Items.Clear()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz order by ENR"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader

        Do While reader.Read = True

            Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString _
                                 & ":" & reader("Aufgabe").ToString)

        Loop
        reader.Close()

        con.Close()
        Funkruftxt.Items.Clear()
        con.Close()
        con.Open()
        ' With örtlich set, only call signs of status-4 vehicles from the configured city are
        ' listed, each once because of distinct. Single quotes in the city name are doubled so the
        ' SQL literal stays closed.
        If Funkruf.örtlich Then
            cmd.CommandText = "select distinct Funkruf from " & Variable.Einsatz_aktuell & "_Fahrzeuge where Stadt = '" & XML_Verarbeitung.XML_lesen("Stadt", False).Replace("'", "''") _
                & "' and Status = '4' order by Funkruf"
        Else
            ' Without the city filter the query has no distinct, so a call sign held by several
            ' status-4 rows appears several times.
            cmd.CommandText = "select * from  " & Variable.Einsatz_aktuell & "_Fahrzeuge where Status = '4' order by Funkruf"

        End If
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Funkruftxt.Items.Add(reader("Funkruf"))

        Loop
        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' Handles update_DB_Pfad as well. It only rebinds the connection string and does not reload
    ''' any lists.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    ''' <summary>
    ''' Applies the colour to the panel, group box and label. The list view gets white instead of
    ''' SystemColors.Control, so it stays white in day view while any other colour is passed
    ''' through.
    ''' </summary>
    Private Sub Hintergrundfarbe(ByVal _Hintergrund As Color)

        Me.BackColor = _Hintergrund
        Bearbeitung_PNL.BackColor = _Hintergrund
        Einsatzstatus_GB.BackColor = _Hintergrund
        Einsatz_LBL.BackColor = _Hintergrund
        If _Hintergrund = SystemColors.Control Then
            _Hintergrund = Color.White
        End If
        Hundeübersicht_LV.BackColor = _Hintergrund
    End Sub

    ''' <summary>
    ''' The three helper combo boxes receive identical name lists.
    ''' </summary>
    Private Sub Helfer_Teams_Hunde_laden()

        Hundeführer_CB.Items.Clear()
        Einsatzhelfer_CB.Items.Clear()
        Me.sonstiger_Helfer_CB.Items.Clear()

        con.Close()
        con.Open()
        ' With registered helpers, only operation staff without an Endzeit, that is still on duty,
        ' are offered; otherwise the whole Helfer master table is offered.
        If Funkruf.registrierete_Helfer Then
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatzkräfte where Endzeit is NULL order by Name"
        Else
            cmd.CommandText = "select * from Helfer order by Name"
        End If

        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Hundeführer_CB.Items.Add(reader("Name").ToString)
            Einsatzhelfer_CB.Items.Add(reader("Name").ToString)
            Me.sonstiger_Helfer_CB.Items.Add(reader("Name").ToString)
        Loop
        reader.Close()
        con.Close()

        Teamname_CB.Items.Clear()
        con.Close()
        con.Open()

        ' Team names are added as stored, without removing duplicates.
        cmd.CommandText = "select * from Hunde order by Teamname"
        reader = cmd.ExecuteReader
        Do While reader.Read = True

            Teamname_CB.Items.Add(reader("Teamname").ToString)

        Loop
        reader.Close()
        con.Close()

        Hund_CB.Items.Clear()
        con.Close()
        con.Open()

        cmd.CommandText = "select * from Hunde order by Hund"
        reader = cmd.ExecuteReader
        Do While reader.Read = True
            ' Unlike the team names, dog names are de-duplicated, and empty names are skipped.
            If reader("Hund").ToString <> "" And Hund_CB.Items.Contains(reader("Hund").ToString) = False Then
                Hund_CB.Items.Add(reader("Hund").ToString)
            End If
        Loop
        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the grouped team list and the print grid from the operation's _Hunde table.
    ''' </summary>
    Private Sub Einsatz_Daten_Laden()

        ' While a team is being entered, the list is not rebuilt under the user. The request is
        ' remembered, and leeren runs it later.
        If Update_aktiv = False Then
            ignoriertes_Update = True
            Exit Sub

        End If

        Hundeübersicht_LV.Items.Clear()

        con.Close()
        con.Open()

        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Hunde order by Teamname "

        reader = cmd.ExecuteReader

        Do While reader.Read = True
            ' The item text is Einsatzstatus, followed by the sub-items ID, Teamname, start time
            ' and Suchzone. setGroup reads the status back from sub-item 0.
            Dim item As New ListViewItem(reader("Einsatzstatus").ToString)
            item.UseItemStyleForSubItems = False
            item.SubItems.Add(reader("ID").ToString)
            item.SubItems.Add(reader("Teamname").ToString)
            ' Beginn must parse as a date, because Date.Parse throws on empty or unparsable text.
            ' For example, "12.05.2020 14:07:00" becomes "14:07".
            item.SubItems.Add(Date.Parse(reader("Beginn").ToString).ToString("HH:mm"))
            item.SubItems.Add(reader("Suchzone").ToString)
            ' The status picks the group index, so "Suche läuft" puts the row into group 2.
            item.Group = Hundeübersicht_LV.Groups(setGroup(item.SubItems(0).Text))


            Hundeübersicht_LV.Items.Add(item)
        Loop

        reader.Close()
        con.Close()

        ' The print grid is filled by a second, unsorted query and holds nine raw string columns
        ' in a fixed order.
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Hunde"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Hundeübersicht_druck_DGV.Rows.Clear()
        Do While reader.Read = True
            Hundeübersicht_druck_DGV.Rows.Add(reader("Teamname").ToString, reader("Einsatzstatus").ToString,
                                              reader("Hund").ToString, reader("Beginn").ToString, reader("zumSuchgebiet").ToString,
                                              reader("läuft").ToString, reader("Suchende").ToString,
                                              reader("vomSuchgebiet").ToString, reader("Ende").ToString)
        Loop
        reader.Close()
        con.Close()


    End Sub


    ''' <summary>
    ''' Maps a status text to a group index of the list view. Any unlisted text reaches Case Else
    ''' without a Return, so the function yields Integer's default of 0, the Bereitstellung group.
    ''' </summary>
    Private Function setGroup(ByVal einsatzstatus As String) As Integer

        Select Case einsatzstatus

            Case "Bereitstellung"
                Return 0

            Case "Richtung Suchgebiet"
                Return 1

            Case "Suche läuft"
                Return 2

            Case "Suche abgeschlossen"
                Return 3

            Case "Rückmarsch Suchgebiet"
                Return 4

            Case "Ende"
                Return 5

            Case Else
        End Select


    End Function

    Private Sub Pause_TXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Pause_TXT.KeyPress

        ' Only the digits 0 to 9 and Backspace are passed through; every other key press is
        ' swallowed.
        If "1234567890".Contains(e.KeyChar) = False And e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If

    End Sub

    Private Sub Pause_übernehmen_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Pause_übernehmen_BTN.Click

        ' An empty pause value is rejected with a red info dialog, and nothing is added.
        If Pause_TXT.Text = "" Then
            Dim info As New Info_Dialog("Pausenzeit überprüfen", Color.Red)
            info.Show()
        Else

            ' Each pause row stores the current time, the entered value and the dispatcher's
            ' Kürzel. The input is then cleared, and delete stays disabled until a row is clicked
            ' again.
            Pausenzeit_DGV.Rows.Add(DateTime.Now.ToString("dd.MM.yyyy HH:mm"), Pause_TXT.Text, Funkruf.Dispo_Kürzel)
            Pausenzeit_DGV.ClearSelection()
            Pause_TXT.Text = ""
            Pause_löschen_BTN.Enabled = False


        End If

    End Sub

    Private Sub Pausenzeit_DGV_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Pausenzeit_DGV.CellClick

        ' Delete is enabled only when exactly one row is selected.
        If Pausenzeit_DGV.SelectedRows.Count = 1 Then
            Pause_löschen_BTN.Enabled = True
        Else
            Pause_löschen_BTN.Enabled = False
        End If


    End Sub

    Private Sub Pause_löschen_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Pause_löschen_BTN.Click

        If Pausenzeit_DGV.SelectedRows.Count > 0 Then
            ' The confirmation defaults to No (Button2), so pressing Enter does not delete. Only
            ' the first selected row is removed.
            Dim result As DialogResult = MessageBox.Show("Soll die ausgewählte Pause  " & Pausenzeit_DGV.SelectedRows.Item(0).Cells(0).Value.ToString &
                                                         vbNewLine & "Pausenzeit: " & Pausenzeit_DGV.SelectedRows.Item(0).Cells(1).Value.ToString &
                                                         "  entfernt werden ?", "Pause entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                         MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then


                Pausenzeit_DGV.Rows.Remove(Pausenzeit_DGV.SelectedRows.Item(0))
                Pausenzeit_DGV.ClearSelection()

                Dim info As New Info_Dialog("Pause entfernt", Color.Green)
                info.Show()


            Else
                ' After a No, the selection is dropped and delete is disabled again, matching the
                ' CellClick rule.
                Pausenzeit_DGV.ClearSelection()
                Pause_löschen_BTN.Enabled = False
            End If
        End If

    End Sub
    Private Sub Neu_BTN_Click(sender As System.Object, e As System.EventArgs) Handles Neu_BTN.Click
        Neues_Team()


    End Sub

    ''' <summary>
    ''' Calls leeren first, which releases any lock and may replay a held-back refresh. The pick
    ''' lists are then reloaded, the mode is set to "neu", Beginn is prefilled with the current
    ''' time, and refreshes are held back last.
    ''' </summary>
    Private Sub Neues_Team()
        leeren()
        Helfer_Teams_Hunde_laden()
        Speichermodus = "neu"
        beginn_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        Bearbeitung_PNL.Enabled = True


        Felder_leeren_BTN.Enabled = True
        speichern_BTN.Enabled = True
        Wecker_BTN.Enabled = False
        Einsätze_Fahrzeuge_Laden()

        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

        Neu_BTN.BackColor = SystemColors.Control
        speichern_BTN.BackColor = Color.Red
        Timer_LBL.BackColor = Color.Black
        ' Must come after leeren and the loaders, because leeren sets Update_aktiv to True.
        ' Refreshes stay held back until leeren runs again.
        Update_aktiv = False

    End Sub


    Private Sub Felder_leeren_BTN_Click(sender As Object, e As System.EventArgs) Handles Felder_leeren_BTN.Click

        Dim result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo,
                                                     MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            leeren()
            Dim info As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            info.Show()

        End If


    End Sub


    ''' <summary>
    ''' Resets every input and the pause grid and leaves the panel locked in idle mode with Neu
    ''' highlighted. It also ends the hold on refreshes.
    ''' </summary>
    Private Sub leeren()

        Pflichtfelder_einfärben(SystemColors.Window)
        Einsatz_CB.SelectedItem = Nothing
        beginn_txt.Text = ""
        Richtung_Suchgebiet_MB.Text = ""
        Hund_zeigt_an_MB.Text = ""
        Rückmarsch_MB.Text = ""
        Ende_TXT.Text = ""
        Sucheabgeschlossen_MB.Text = ""

        Suchzone_TXT.Text = ""
        Kanal_TXt.Text = ""

        Teamname_CB.Text = ""
        Hundeführer_CB.Text = ""
        Einsatzhelfer_CB.Text = ""
        sonstiger_Helfer_CB.Text = ""
        Hund_CB.Text = ""
        HundeArt_CB.Text = ""
        ' Mono keeps the selected index when the text is set to "", and picking that type again
        ' would then leave the text empty.
        HundeArt_CB.SelectedIndex = -1
        Auftrag_TXT.Text = ""
        Funkruftxt.Text = ""
        Bemerkung_RTB.Text = ""
        Suchgebiet_RTB.Text = ""

        Person_gefunden_TXT.Text = ""
        Person_gefunden_Zeit_MB.Text = ""

        Pause_TXT.Text = ""
        Pausenzeit_DGV.Rows.Clear()


        Einsatzstatus_CB.SelectedItem = Nothing
        Timer_LBL.Text = "000:00:00"
        Läuft_MB.Text = ""
        Richtung_Suchgebiet_MB.BackColor = SystemColors.Window
        Rückmarsch_MB.BackColor = SystemColors.Window
        Läuft_MB.BackColor = SystemColors.Window
        Ende_TXT.BackColor = SystemColors.Window
        Bearbeitung_PNL.Enabled = False
        Neu_BTN.Enabled = True
        speichern_BTN.Enabled = False
        Speichermodus = ""

        Neu_BTN.BackColor = Color.Red
        speichern_BTN.BackColor = SystemColors.Control

        Löschen_BTN.Enabled = False

        ' The lock on gesperrt_id is removed only when gesperrt_status is False. The ID is cleared
        ' in both cases.
        If gesperrt_status = False Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
        End If
        gesperrt_id = ""
        Timer_LBL.BackColor = SystemColors.Control
        Update_aktiv = True
        ' A refresh that was skipped while editing is run once here, and the flag is reset
        ' afterwards.
        If ignoriertes_Update = True Then
            Einsatz_Daten_Laden()
            ignoriertes_Update = False
        End If


    End Sub

End Class
