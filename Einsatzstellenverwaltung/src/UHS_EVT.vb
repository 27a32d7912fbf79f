' Creates, edits or deletes one San_UHS_EVT record of kind "EVT" or "UHS", depending on the
' constructor's Art value. That value decides which group box is shown and which field set is
' validated and saved. For an existing ID the constructor loads the record and its staff rows from
' San_Personen, then takes the lock key "EVT/UHS" & ID; whether that lock is free decides if
' saving, reminders and deleting are enabled. Staff changes stay in the grid until speichern_BTN
' is clicked, which writes the record, replaces its staff rows, sends an update notice and closes
' the form. Every query shares one connection and one command object, so each step closes and
' reopens con and clears the parameters before reuse.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Public Class UHS_EVT

    ''' <summary>
    ''' Shared by every query in the form except AlarmwegName_ueber_ID. db_connection sets its
    ''' connection string, and each query step closes and reopens it so the step does not depend on
    ''' what the previous one left open.
    ''' </summary>
    Private con As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Reused for all statements, so its CommandText and Parameters must be reset before each new
    ''' query.
    ''' </summary>
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private reader As System.Data.OleDb.OleDbDataReader

    ''' <summary>
    ''' Set to True after a save or delete so that Form_closing closes without the discard prompt.
    ''' </summary>
    Private abbrechenB As Boolean = False

    ''' <summary>
    ''' Holds "EVT" or "UHS". It selects which controls are read in speichern_BTN_Click and which
    ''' grid Daten_Laden and the save loop use.
    ''' </summary>
    Private Art As String = ""
    ''' <summary>
    ''' Empty for a new record. After the insert it takes the identity value, so the staff rows
    ''' saved afterwards use the new record's ID.
    ''' </summary>
    Private ID As String = ""
    ''' <summary>
    ''' Used only in the delete confirmation text.
    ''' </summary>
    Private Rufname As String = ""

    ''' <summary>
    ''' db_connection runs before InitializeComponent so the loader methods called below already
    ''' have a bound command. An Art value other than "EVT" or "UHS" sets neither group box and
    ''' loads no helper list.
    ''' </summary>
    Public Sub New(Optional ByVal _Art As String = "", Optional ByVal _ID As String = "", Optional ByVal _Rufname As String = "")
        db_connection()

        InitializeComponent()

        Me.Text = Me.Text & " " & _Art.ToString & " " & _Rufname

        ID = _ID

        If _Art = "EVT" Then
            EVT_GB.Visible = True
            UHS_GB.Visible = False

            Helfer_EVT_laden()

            ' Preset to the current time as "dd.MM.yyyy HH:mm". Daten_Laden overwrites it for an
            ' existing record.
            Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
            ' The address list is filled only for EVT. For UHS it stays empty, so Daten_Laden
            ' ticks nothing and saving stores an empty address string.
            Alarmadressen_Laden()


        End If

        If _Art = "UHS" Then

            EVT_GB.Visible = False
            UHS_GB.Visible = True
            Helfer_UHS_laden()

            UHS_Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")


        End If

        ' Art must be set before Daten_Laden runs, because its grid fill branches on Art.
        Art = _Art

        Rufname = _Rufname
        ' Colours the required fields of both field sets, whichever one is visible.
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)



        ' A new record has no lock key yet, and the reminder is keyed by that lock, so the
        ' reminder button stays off until the record has been saved and reopened.
        If ID <> "" Then
            Daten_Laden()

        Else  'neue Einheit ohne Wecker

            Wecker_BTN.Enabled = False

        End If

    End Sub

    Private Sub UHS_EVT_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The event handlers registered below let the form follow changes made elsewhere: a new
        ' database path rebinds the connection, and a login change toggles the address list. Both
        ' are then called once for the current state.
        mehrfachverwendet.Tasten_durchlassen(UHS_Art_CB)
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.angemeldet_event, AddressOf angemeldet
        db_connection()
        angemeldet()

    End Sub

    ''' <summary>
    ''' The handlers are removed so the shared events no longer call into this closed form.
    ''' </summary>
    Private Sub UHS_EVT_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        RemoveHandler Funkruf.angemeldet_event, AddressOf angemeldet
    End Sub


    ''' <summary>
    ''' The alarm address list can be edited only while Funkruf.angemeldet is True. Otherwise the
    ''' hint label is shown instead.
    ''' </summary>
    Sub angemeldet()
        If Funkruf.angemeldet = False Then
            Alarmadressen_LV.Enabled = False
            HinweisLBL.Visible = True
        Else
            Alarmadressen_LV.Enabled = True
            HinweisLBL.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' gesperrt_id is the lock key, gesperrt_status is True when the record is already open
    ''' elsewhere, and gesperrt_Name holds the name reported for that holder.
    ''' </summary>
    Private gesperrt_id As String
    Private gesperrt_status As Boolean
    Private gesperrt_Name As String

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so callers must add values in placeholder order. A
    ''' Nothing value is sent as an empty string.
    ''' </summary>
    Private Sub Parameter_hinzufügen(ByVal Wert As String)
        cmd.Parameters.AddWithValue("?", If(Wert, ""))
    End Sub

    ''' <summary>
    ''' Takes or checks the lock, fills both field sets from the record, ticks the stored alarm
    ''' addresses, then lists the staff rows in the grid that matches Art.
    ''' </summary>
    Private Sub Daten_Laden()

        Dim Alarmadresse As String = ""
        ' Releases a lock this form took earlier before a new key is formed. It is skipped when
        ' the lock belongs to someone else.
        If gesperrt_status = False And gesperrt_id <> "" Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
            gesperrt_id = ""
        End If

        ' For example, ID "17" gives the key "EVT/UHS17". EVT and UHS records share this prefix.
        gesperrt_id = "EVT/UHS" & ID
        ' This Tag value is replaced further down by is_wecker_active; Löschen_BTN_Click reads
        ' that later value to decide whether a reminder must be deleted.
        Wecker_BTN.Tag = gesperrt_id
        ' An empty result means nobody holds the lock. Any other text is taken as the holder's
        ' name for the message below.
        If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
            gesperrt_status = False
            gesperrt_Name = ""
        Else
            gesperrt_status = True
            gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)

        End If

        ' The lock is free, so this form takes it and allows saving and reminders. Deleting
        ' additionally requires a login.
        If gesperrt_status = False Then


            speichern_BTN.BackColor = Color.Red
            speichern_BTN.Enabled = True
            Wecker_BTN.Enabled = True
            gesperrte_Einträge.Sperre_setzen(gesperrt_id)
            If Funkruf.angemeldet = True Then
                Löschen_BTN.Enabled = True
            Else
                Löschen_BTN.Enabled = False

            End If
        Else

            ' The record is open elsewhere, so the form stays read-only: saving and reminders are
            ' disabled.
            speichern_BTN.BackColor = SystemColors.Control

            speichern_BTN.Enabled = False
            Wecker_BTN.Enabled = False
            MessageBox.Show("Ausgewählte Einheit bereits durch " & gesperrt_Name & " geöffnet." & vbCrLf & "Es können keine Änderungen vorgenommen werden.", "Ausgewählter Trupp bereits geöffnet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End If

        'sperre_Wecker ist in Löschen-Funktion enthalten
        Wecker_BTN.Tag = Wecker_code.is_wecker_active(gesperrt_id)
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        ' Einsatz_ID is bound as a parameter, and the record ID is part of the statement text. If
        ' several rows matched, the loop would leave the last row's values in the fields.
        cmd.CommandText = "select * from San_UHS_EVT where Einsatz_ID = ? And ID = " & ID & ""
        Parameter_hinzufügen(Einsatz_aktuell)

        reader = cmd.ExecuteReader

        Do While reader.Read = True

            ' Both field sets are filled from the same columns regardless of Art, and only the
            ' visible set is saved later.
            Teamname_TXT.Text = reader.Item("Rufname").ToString
            Abschnitt_TXT.Text = reader.Item("Abschnitt").ToString
            Anfang_MB.Text = reader.Item("Anfang").ToString
            Ende_MB.Text = reader.Item("Ende").ToString
            EVT_Abschnittsleiter_TXT.Text = reader.Item("Abschnittsleiter").ToString
            EVT_Kommunikation_TXT.Text = reader.Item("Kommunikation").ToString
            EVT_Höchste_Qualifikation_CB.Text = reader.Item("Qualifikation").ToString

            ' Holds the checked address IDs, each preceded by "$", as built in
            ' speichern_BTN_Click.
            Alarmadresse = reader.Item("Alarmadresse").ToString

            'UHS
            UHS_Name_TXT.Text = reader.Item("Rufname").ToString
            UHS_Standort_TXT.Text = reader.Item("Abschnitt").ToString
            UHS_Abschnittsleiter_TXT.Text = reader.Item("Abschnittsleiter").ToString
            UHS_Kommunikation_TXT.Text = reader.Item("Kommunikation").ToString
            UHS_Art_CB.Text = reader.Item("Art").ToString
            UHS_Max_Pat_TXT.Text = reader.Item("max_pat").ToString
            UHS_Anfang_MB.Text = reader.Item("Anfang").ToString
            UHS_Ende_MB.Text = reader.Item("Ende").ToString
            UHS_Höchste_Qualifikation_CB.Text = reader.Item("Qualifikation").ToString


        Loop

        reader.Close()
        con.Close()

        'bestimmte Zeichenkette zerteilen in array mit Teilstücken aufgeteilt durch üebrgebenen Trennzeichen
        'https://www.vbarchiv.net/tipps/details.php?id=269
        Dim _alarmadresse As String() = Split(Alarmadresse, "$")

        ' For example, "$3$7" splits into "", "3" and "7". The empty part is skipped, and each ID
        ' ticks the list item whose SubItems(1), filled with the address ID by
        ' Alarmadressen_Laden, matches it.
        For Each adresse As String In _alarmadresse
            If Not adresse Is "" Then
                Dim Eintrag As String = adresse
                For Each itm As ListViewItem In Alarmadressen_LV.Items
                    If itm.SubItems(1).Text = Eintrag.ToString Then
                        itm.Checked = True
                    End If
                Next
            End If
        Next


        ' Staff rows belong to this record through obj_ID = ID within the current mission.
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select * from San_Personen where Einsatz_ID = ? And obj_ID = ?"
        Parameter_hinzufügen(Einsatz_aktuell)
        Parameter_hinzufügen(ID)
        reader = cmd.ExecuteReader

        Do While reader.Read = True
            Dim personal As New personal

            personal.ID = reader.Item("ID").ToString
            personal.Name = reader.Item("Pers_Name").ToString
            personal.Qualifikation = reader.Item("Qualifikation").ToString

            ' Rows are appended to the field personal_list, which nothing here clears. Daten_Laden
            ' is only called from the constructor.
            personal_list.Add(personal)

        Loop

        reader.Close()
        con.Close()


        ' Column 2 keeps the database ID, so the save can reinsert the row under the same ID. Rows
        ' typed in by hand carry an empty ID instead.
        For Each personal As personal In personal_list
            Select Case Art
                Case "EVT"
                    Dim Reihe As New DataGridViewRow

                    Reihe.CreateCells(EVT_Team_DGV)
                    Reihe.Cells(0).Value = personal.Name
                    Reihe.Cells(1).Value = personal.Qualifikation
                    Reihe.Cells(2).Value = personal.ID

                    EVT_Team_DGV.Rows.Add(Reihe)
                    EVT_Team_DGV.ClearSelection()

                Case "UHS"
                    Dim Reihe As New DataGridViewRow

                    Reihe.CreateCells(UHS_Team_DGV)
                    Reihe.Cells(0).Value = personal.Name
                    Reihe.Cells(1).Value = personal.Qualifikation
                    Reihe.Cells(2).Value = personal.ID

                    UHS_Team_DGV.Rows.Add(Reihe)
                    UHS_Team_DGV.ClearSelection()

            End Select

        Next

        EVT_Team_DGV.ClearSelection()
        UHS_Team_DGV.ClearSelection()

    End Sub

    ''' <summary>
    ''' Gives the required fields of both field sets the normal required-field colour.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)

        Me.Teamname_TXT.BackColor = _background
        Anfang_MB.BackColor = _background


        'UHS
        UHS_Name_TXT.BackColor = _background
        UHS_Standort_TXT.BackColor = _background
        UHS_Abschnittsleiter_TXT.BackColor = _background
        UHS_Art_CB.BackColor = _background
        UHS_Max_Pat_TXT.BackColor = _background
        UHS_Anfang_MB.BackColor = _background

    End Sub

    ''' <summary>
    ''' Only sets the connection string and binds the command to it; the connection is not opened
    ''' here. It runs at construction and again whenever Funkruf raises update_DB_Pfad.
    ''' </summary>
    Private Sub db_connection()

        con.ConnectionString = Funkruf.con_text

        cmd.Connection = con


    End Sub

    ''' <summary>
    ''' When Funkruf.registrierete_Helfer is True, names come from the mission table Einsatz_aktuell
    ''' &amp; "_Einsatzkräfte", limited to rows whose Endzeit is NULL; otherwise they come from
    ''' Helfer. The qualification list keeps each non-empty Funktion once, so "RS", "RS", "" gives
    ''' the single entry "RS".
    ''' </summary>
    Private Sub Helfer_EVT_laden()
        EVT_Name_CB.Items.Clear()
        EVT_Qualifikation_CB.Items.Clear()


        con.Close()
        con.Open()
        If Funkruf.registrierete_Helfer = True Then

            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where Endzeit is NULL order by Name"

        Else
            cmd.CommandText = "select * from Helfer order by Name"

        End If

        reader = cmd.ExecuteReader
        Do While reader.Read = True
            EVT_Name_CB.Items.Add(reader.Item("Name").ToString)
            If EVT_Qualifikation_CB.Items.Contains(reader.Item("Funktion").ToString) = False And reader.Item("Funktion").ToString <> "" Then
                EVT_Qualifikation_CB.Items.Add(reader.Item("Funktion").ToString)
            End If
        Loop

        reader.Close()
        con.Close()


    End Sub
    ''' <summary>
    ''' Adds a helper to the grid only; nothing reaches the database until speichern_BTN_Click. A
    ''' name already in column 0 is not added again: the existing row is selected and scrolled into
    ''' view.
    ''' </summary>
    Private Sub EVT_speichern_BTN_Click(sender As Object, e As EventArgs) Handles EVT_speichern_BTN.Click
        If EVT_Name_CB.Text = "" Or EVT_Qualifikation_CB.Text = "" Then
            Dim pflichtfeldHinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
            pflichtfeldHinweis.Show()
            Exit Sub
        Else

            For Each Reihe As DataGridViewRow In EVT_Team_DGV.Rows
                If Reihe.Cells(0).Value.ToString = EVT_Name_CB.Text Then
                    Dim Rückmeldung As New Info_Dialog("Helfer wurde schon registriert", Color.Red)
                    Rückmeldung.Show()
                    EVT_Team_DGV.ClearSelection()
                    EVT_Team_DGV.Rows.Item(Reihe.Index).Selected = True
                    EVT_Team_DGV.FirstDisplayedScrollingRowIndex = Reihe.Index
                    Exit Sub
                End If
            Next

            ' The empty third cell marks this as a new staff row, for which the save lets the
            ' database assign the ID.
            EVT_Team_DGV.Rows.Add(EVT_Name_CB.Text, EVT_Qualifikation_CB.Text, "")
            EVT_Name_CB.Text = ""
            EVT_Qualifikation_CB.Text = ""
            EVT_Team_DGV.ClearSelection()

        End If
    End Sub

    ''' <summary>
    ''' Reads SelectedRows(0). The delete button is enabled only while exactly one row is selected.
    ''' Removal affects the grid only and takes effect on save.
    ''' </summary>
    Private Sub EVT_Löschen_BTN_Click(sender As Object, e As EventArgs) Handles EVT_Löschen_BTN.Click

        Dim löschen_nachfrage As DialogResult = MessageBox.Show("Soll der ausgewählte Helfer  " & EVT_Team_DGV.SelectedRows.Item(0).Cells(0).Value.ToString & "  gelöscht werden ?", "Helfer löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If löschen_nachfrage = Windows.Forms.DialogResult.Yes Then
            EVT_Team_DGV.Rows.Remove(EVT_Team_DGV.SelectedRows.Item(0))
            EVT_Team_DGV.ClearSelection()

        End If

    End Sub
    ''' <summary>
    ''' Stamps the current time. When a complete time is already present, it asks first and keeps
    ''' the old value if the answer is No.
    ''' </summary>
    Private Sub Anfang_Click(sender As Object, e As EventArgs) Handles Anfang.Click
        If Anfang_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Anfangszeit " & Anfang_MB.Text & " überschreiben ? ", vbYesNo) = vbNo Then
                Exit Sub
            Else
                Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
        Else
            Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")


        End If

    End Sub

    ''' <summary>
    ''' Same as Anfang_Click, for the end time of the EVT fields.
    ''' </summary>
    Private Sub Ende_Click(sender As Object, e As EventArgs) Handles Ende.Click
        If Ende_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Ausgangszeit " & Ende_MB.Text & " überschreiben ? ", vbYesNo) = vbNo Then

                Exit Sub

            Else
                Ende_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
        Else
            Ende_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

        End If
    End Sub

    ''' <summary>
    ''' Enables deleting only when exactly one row is selected; EVT_Löschen_BTN_Click depends on
    ''' this.
    ''' </summary>
    Private Sub EVT_Team_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles EVT_Team_DGV.SelectionChanged
        If EVT_Team_DGV.SelectedRows.Count = 1 Then
            EVT_Löschen_BTN.Enabled = True
        Else
            EVT_Löschen_BTN.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Restores the normal background once a time flagged red by the save check has been entered in
    ''' full.
    ''' </summary>
    Private Sub Anfang_MB_TextChanged(sender As Object, e As EventArgs) Handles Anfang_MB.TextChanged
        If Anfang_MB.MaskCompleted = True And Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Anfang_MB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Same overwrite prompt and time stamp as Anfang_Click, for the UHS start time.
    ''' </summary>
    Private Sub UHS_Anfang_LBL_Click(sender As Object, e As EventArgs) Handles UHS_Anfang_LBL.Click
        If UHS_Anfang_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Anfangszeit " & UHS_Anfang_MB.Text & " überschreiben ? ", vbYesNo) = vbNo Then
                Exit Sub
            Else
                UHS_Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
        Else
            UHS_Anfang_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")


        End If
    End Sub

    ''' <summary>
    ''' Same overwrite prompt and time stamp, for the UHS end time.
    ''' </summary>
    Private Sub UHS_Ende_LBL_Click(sender As Object, e As EventArgs) Handles UHS_Ende_LBL.Click
        If UHS_Ende_MB.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Ausgangszeit " & UHS_Ende_MB.Text & " überschreiben ? ", vbYesNo) = vbNo Then

                Exit Sub

            Else
                UHS_Ende_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

            End If
        Else
            UHS_Ende_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

        End If

    End Sub

    ''' <summary>
    ''' Same source choice and Funktion de-duplication as Helfer_EVT_laden, filling the UHS name and
    ''' qualification lists.
    ''' </summary>
    Private Sub Helfer_UHS_laden()
        UHS_Name_CB.Items.Clear()
        UHS_Qualifikation_CB.Items.Clear()


        con.Close()
        con.Open()
        If Funkruf.registrierete_Helfer = True Then

            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatzkräfte where Endzeit is NULL order by Name"

        Else
            cmd.CommandText = "select * from Helfer order by Name"

        End If

        reader = cmd.ExecuteReader
        Do While reader.Read = True
            UHS_Name_CB.Items.Add(reader.Item("Name").ToString)
            If UHS_Qualifikation_CB.Items.Contains(reader.Item("Funktion").ToString) = False And reader.Item("Funktion").ToString <> "" Then
                UHS_Qualifikation_CB.Items.Add(reader.Item("Funktion").ToString)
            End If
        Loop

        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' UHS counterpart of EVT_speichern_BTN_Click: it adds to the grid only, rejects a name already
    ''' listed, and marks the new row with an empty ID.
    ''' </summary>
    Private Sub UHS_speichern_BTN_Click(sender As Object, e As EventArgs) Handles UHS_speichern_BTN.Click
        If UHS_Name_CB.Text = "" Or UHS_Qualifikation_CB.Text = "" Then

            Dim pflichtfeldHinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
            pflichtfeldHinweis.Show()
            Exit Sub
        Else

            For Each Reihe As DataGridViewRow In UHS_Team_DGV.Rows
                If Reihe.Cells(0).Value.ToString = UHS_Name_CB.Text Then
                    Dim Rückmeldung As New Info_Dialog("Helfer wurde schon registriert", Color.Red)
                    Rückmeldung.Show()
                    UHS_Team_DGV.ClearSelection()
                    UHS_Team_DGV.Rows.Item(Reihe.Index).Selected = True
                    UHS_Team_DGV.FirstDisplayedScrollingRowIndex = Reihe.Index
                    Exit Sub
                End If
            Next

            UHS_Team_DGV.Rows.Add(UHS_Name_CB.Text, UHS_Qualifikation_CB.Text, "")
            UHS_Name_CB.Text = ""
            UHS_Qualifikation_CB.Text = ""
            UHS_Team_DGV.ClearSelection()

        End If
    End Sub

    ''' <summary>
    ''' Relies on exactly one selected row, which UHS_Team_DGV_SelectionChanged ensures before
    ''' enabling the button.
    ''' </summary>
    Private Sub UHS_Löschen_BTN_Click(sender As Object, e As EventArgs) Handles UHS_Löschen_BTN.Click
        Dim löschen_nachfrage As DialogResult = MessageBox.Show("Soll der ausgewählte Helfer  " & UHS_Team_DGV.SelectedRows.Item(0).Cells(0).Value.ToString & "  gelöscht werden ?", "Helfer löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If löschen_nachfrage = Windows.Forms.DialogResult.Yes Then
            UHS_Team_DGV.Rows.Remove(UHS_Team_DGV.SelectedRows.Item(0))
            UHS_Team_DGV.ClearSelection()

        End If
    End Sub

    ''' <summary>
    ''' Enables deleting only when exactly one row is selected.
    ''' </summary>
    Private Sub UHS_Team_DGV_SelectionChanged(sender As Object, e As EventArgs) Handles UHS_Team_DGV.SelectionChanged
        If UHS_Team_DGV.SelectedRows.Count = 1 Then
            UHS_Löschen_BTN.Enabled = True
        Else
            UHS_Löschen_BTN.Enabled = False

        End If
    End Sub

    Private Sub UHS_Max_Pat_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UHS_Max_Pat_TXT.KeyPress
        ' Accepts digits and backspace (character code 8). Any other key press is discarded.
        If "1234567890".Contains(e.KeyChar) = False And AscW(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub


    Private Sub UHS_Art_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles UHS_Art_CB.KeyDown
        ' Only on Enter with non-empty text: "SG 20" sets 8, "SG 30" sets 10, "SG 40" sets 14, "SG
        ' 50" sets 18, and "Mobile Sanitätsstation" sets 1. Any other text leaves the maximum
        ' unchanged.
        If e.KeyCode = Keys.Enter And UHS_Art_CB.Text <> "" Then
            If UHS_Art_CB.Text = "SG 20" Then
                UHS_Max_Pat_TXT.Text = "8"
            End If
            If UHS_Art_CB.Text = "SG 30" Then
                UHS_Max_Pat_TXT.Text = "10"
            End If
            If UHS_Art_CB.Text = "Mobile Sanitätsstation" Then
                UHS_Max_Pat_TXT.Text = "1"
            End If
            If UHS_Art_CB.Text = "SG 40" Then
                UHS_Max_Pat_TXT.Text = "14"
            End If
            If UHS_Art_CB.Text = "SG 50" Then
                UHS_Max_Pat_TXT.Text = "18"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the red required-field marking once a type has been selected.
    ''' </summary>
    Private Sub UHS_Art_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UHS_Art_CB.SelectedIndexChanged
        If UHS_Art_CB.Text <> "" And UHS_Art_CB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            UHS_Art_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Restores the normal background once the UHS start time is complete.
    ''' </summary>
    Private Sub UHS_Anfang_MB_TextChanged(sender As Object, e As EventArgs) Handles UHS_Anfang_MB.TextChanged
        If UHS_Anfang_MB.MaskCompleted = True And UHS_Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            UHS_Anfang_MB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Holds the staff rows read by Daten_Laden until they are copied into the grid.
    ''' </summary>
    Private personal_list As New List(Of personal)

    ''' <summary>
    ''' Validates the visible field set, writes the record (insert or update), replaces its staff
    ''' rows, notifies other clients and closes the form. Any failed check marks the empty required
    ''' fields red and stops before the database is touched.
    ''' </summary>
    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        Dim Rufname As String = ""
        Dim Abschnitt As String = ""
        Dim kommunikation As String = ""
        Dim Anfang As String = ""
        Dim Ende As String = ""
        Dim Abschnittsleiter As String = ""
        Dim status As String = ""
        Dim standort As String = ""
        Dim qualifikation As String = ""

        ' For EVT only the team name and a complete start time are required.
        If Art = "EVT" Then

            If Teamname_TXT.Text = "" Or Anfang_MB.MaskCompleted = False Then
                Dim pflichtfeldHinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
                pflichtfeldHinweis.Show()

                If Teamname_TXT.Text = "" Then
                    Teamname_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If Anfang_MB.MaskCompleted = False Then
                    Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If

                Exit Sub
            Else
                Rufname = Teamname_TXT.Text
                Abschnitt = Abschnitt_TXT.Text
                kommunikation = EVT_Kommunikation_TXT.Text
                Anfang = Anfang_MB.Text
                Ende = Ende_MB.Text
                Abschnittsleiter = EVT_Abschnittsleiter_TXT.Text
                qualifikation = EVT_Höchste_Qualifikation_CB.Text

            End If

        End If
        ' Each checked address contributes "$" followed by its ID: checking IDs 3 and 7 gives
        ' "$3$7", and checking nothing gives "". For UHS the list is empty, so the result is "".
        Dim alarmadresse As String = ""
        For Each itm As ListViewItem In Alarmadressen_LV.Items
            If itm.Checked Then
                alarmadresse = (alarmadresse & "$" & itm.SubItems.Item(1).Text)
            End If
        Next

        ' For UHS every field except communication, end time and qualification is required.
        If Art = "UHS" Then

            If UHS_Name_TXT.Text = "" Or UHS_Standort_TXT.Text = "" Or UHS_Abschnittsleiter_TXT.Text = "" Or UHS_Art_CB.Text = "" Or UHS_Max_Pat_TXT.Text = "" Or UHS_Anfang_MB.MaskCompleted = False Then

                Dim pflichtfeldHinweis As New Info_Dialog("Eingaben überprüfen", Color.Red)
                pflichtfeldHinweis.Show()

                If UHS_Name_TXT.Text = "" Then
                    UHS_Name_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If UHS_Standort_TXT.Text = "" Then
                    UHS_Standort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If UHS_Abschnittsleiter_TXT.Text = "" Then
                    UHS_Abschnittsleiter_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If UHS_Art_CB.Text = "" Then
                    UHS_Art_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If UHS_Max_Pat_TXT.Text = "" Then
                    UHS_Max_Pat_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                End If
                If UHS_Anfang_MB.MaskCompleted = False Then
                    UHS_Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot

                End If


                Exit Sub
            Else
                Rufname = UHS_Name_TXT.Text
                Abschnitt = UHS_Standort_TXT.Text
                kommunikation = UHS_Kommunikation_TXT.Text
                Anfang = UHS_Anfang_MB.Text
                Ende = UHS_Ende_MB.Text
                Abschnittsleiter = UHS_Abschnittsleiter_TXT.Text
                qualifikation = UHS_Höchste_Qualifikation_CB.Text


            End If
        End If
        ' A new EVT record starts with status "2" and location "Wache", while a new UHS record
        ' stores empty strings for both.
        If ID = "" Then
            If Art = "EVT" Then
                status = "2"
                standort = "Wache"
            End If
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' There are 14 placeholders, and the 14 calls below add their values in exactly this
            ' column order.
            cmd.CommandText = "Insert into San_UHS_EVT (Einsatz_ID, Typ, Rufname, Abschnitt, Kommunikation, Anfang, Ende, Art, max_pat, Abschnittsleiter, Status, Standort, Qualifikation, Alarmadresse ) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Parameter_hinzufügen(Einsatz_aktuell)
            Parameter_hinzufügen(Art)
            Parameter_hinzufügen(Rufname)
            Parameter_hinzufügen(Abschnitt)
            Parameter_hinzufügen(kommunikation)
            Parameter_hinzufügen(Anfang)
            Parameter_hinzufügen(Ende)
            ' Type and maximum patients come from the UHS controls even for EVT, where those
            ' hidden controls normally stay empty.
            Parameter_hinzufügen(UHS_Art_CB.Text)
            Parameter_hinzufügen(UHS_Max_Pat_TXT.Text)
            Parameter_hinzufügen(Abschnittsleiter)
            Parameter_hinzufügen(status)
            Parameter_hinzufügen(standort)
            Parameter_hinzufügen(qualifikation)
            Parameter_hinzufügen(alarmadresse)

            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            ' The new record's ID is read with @@IDENTITY on the same open connection as the
            ' insert. Both ID and the lock key come from it, so staff rows and the reminder attach to that record.
            cmd.CommandText = "select @@IDENTITY"
            gesperrt_id = "EVT/UHS" & cmd.ExecuteScalar()
            ' ExecuteScalar runs a second time on the still-open connection, and its result
            ' becomes the record ID used for the staff rows below.
            ID = cmd.ExecuteScalar

            con.Close()
            gesperrte_Einträge.DB_insert(gesperrt_id)

        Else

            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' Status and Standort are not updated, so the values set at insert survive.
            ' Einsatz_aktuell is added last because its placeholder is the last one.
            cmd.CommandText = "update San_UHS_EVT  set Typ= ? , Rufname = ? , Abschnitt = ? , Kommunikation = ? , Anfang = ? , Ende = ? , Art = ? , max_pat = ? , Abschnittsleiter = ?, Qualifikation = ?, Alarmadresse = ?  where Einsatz_ID = ? And ID = " & ID & ""
            Parameter_hinzufügen(Art)
            Parameter_hinzufügen(Rufname)
            Parameter_hinzufügen(Abschnitt)
            Parameter_hinzufügen(kommunikation)
            Parameter_hinzufügen(Anfang)
            Parameter_hinzufügen(Ende)
            Parameter_hinzufügen(UHS_Art_CB.Text)
            Parameter_hinzufügen(UHS_Max_Pat_TXT.Text)
            Parameter_hinzufügen(Abschnittsleiter)
            Parameter_hinzufügen(qualifikation)
            Parameter_hinzufügen(alarmadresse)
            Parameter_hinzufügen(Einsatz_aktuell)
            cmd.ExecuteNonQuery()
            con.Close()

            ' Releases the lock only if this form holds it.
            If gesperrt_status = False Then
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
            End If

            ' All staff rows of the record are deleted and then reinserted from the grid, so
            ' helpers removed in the grid disappear from the database.
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE from San_Personen where Einsatz_ID = ? and Obj_ID = ?"
            Parameter_hinzufügen(Einsatz_aktuell)
            Parameter_hinzufügen(ID)
            cmd.ExecuteNonQuery()
            con.Close()


        End If

        ' Picks the grid that belongs to Art; its rows become the record's staff list.
        Dim dg As DataGridView = Nothing

        Select Case Art
            Case "EVT"
                dg = EVT_Team_DGV
            Case "UHS"
                dg = UHS_Team_DGV
        End Select

        For Each Row As DataGridViewRow In dg.Rows

            ' An empty ID means the row was added in this form, so the database assigns a new ID.
            ' Otherwise the row is reinserted under its previous ID, which keeps staff IDs the
            ' same across saves.
            If Row.Cells(2).Value.ToString = "" Then
                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "Insert into San_Personen (Obj_ID, Pers_Name, Qualifikation, Einsatz_ID) Values (?, ?, ?, ?)"
                Parameter_hinzufügen(ID)
                Parameter_hinzufügen(Row.Cells(0).Value.ToString)
                Parameter_hinzufügen(Row.Cells(1).Value.ToString)
                Parameter_hinzufügen(Einsatz_aktuell)
                cmd.ExecuteNonQuery()
                con.Close()
            Else

                con.Close()
                con.Open()
                cmd.Parameters.Clear()
                cmd.CommandText = "Insert into San_Personen (ID, Obj_ID, Pers_Name, Qualifikation, Einsatz_ID) values (?, ?, ?, ?, ?)"
                Parameter_hinzufügen(Row.Cells(2).Value.ToString)
                Parameter_hinzufügen(ID)
                Parameter_hinzufügen(Row.Cells(0).Value.ToString)
                Parameter_hinzufügen(Row.Cells(1).Value.ToString)
                Parameter_hinzufügen(Einsatz_aktuell)
                cmd.ExecuteNonQuery()
                con.Close()

            End If


        Next

        con.Close()

        ' Sent only after every write, so other clients reload data that is complete.
        Funkruf.DB_Update_Senden("Sanitätswachdienst")

        ' Prevents the discard prompt when the form closes below.
        abbrechenB = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Close() called from code also reports UserClosing, so save and delete set abbrechenB first
    ''' to skip the prompt. When the answer is Yes, the lock is released if held, and the second
    ''' Close() runs this handler again with abbrechenB already True. When the answer is No, closing
    ''' is cancelled.
    ''' </summary>
    Sub Form_closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then

            If abbrechenB = False Then
                Dim result As DialogResult = MessageBox.Show("Abbrechen?" & vbCrLf &
                     "Alle Änderungen gehen verloren",
                         "Abbrechen?",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation,
                         MessageBoxDefaultButton.Button2)

                If result = DialogResult.Yes Then
                    If gesperrt_status = False Then
                        gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                    End If
                    abbrechenB = True
                    Me.Close()


                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reminder dialog is keyed by the lock key, so it belongs to this record, and it is shown
    ''' with this form as owner.
    ''' </summary>
    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        Dim Wecker As New Wecker_anlegen(gesperrt_id, "".ToString)
        Wecker.Show(Me)
    End Sub

    ''' <summary>
    ''' After confirmation, deletes any reminder that is still active, then the staff rows, then the
    ''' record itself. It then removes the lock entry, sends the update notice and closes without
    ''' the discard prompt.
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        Dim Bezeichnung As String = ""
        If Art = "UHS" Then
            Bezeichnung = "die UHS "
        End If

        If Art = "EVT" Then
            Bezeichnung = "das EVT "

        End If

        If MsgBox("Wollen Sie " & Bezeichnung & " " & Rufname & " wirklich löschen?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' The Tag holds the result of is_wecker_active from Daten_Laden; non-empty text is taken
        ' to mean a reminder exists.
        If Wecker_BTN.Tag.ToString <> "" Then
            Wecker_code.Wecker_löschen(gesperrt_id, Wecker_code.Wecker_Bezeichnung("", gesperrt_id))

        End If


        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "DELETE from San_Personen where Einsatz_ID = ? and Obj_ID = ?"
        Parameter_hinzufügen(Einsatz_aktuell)
        Parameter_hinzufügen(ID)
        cmd.ExecuteNonQuery()
        con.Close()

        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "delete from San_UHS_EVT where Einsatz_ID = ? And ID = " & ID & ""
        Parameter_hinzufügen(Einsatz_aktuell)
        cmd.ExecuteNonQuery()
        con.Close()
        Dim Rückmeldung As New Info_Dialog(Art & " erfolgreich gelöscht", Color.Green)
        Rückmeldung.Show()
        gesperrte_Einträge.Eintrag_löschen(gesperrt_id)
        Funkruf.DB_Update_Senden("Sanitätswachdienst")


        abbrechenB = True
        Close()
    End Sub

    ''' <summary>
    ''' Lists every alarm address and adds two subitems from a second query per item: the address ID
    ''' as SubItems(1) and the alarm route name as SubItems(2). It then builds one group per
    ''' distinct route name and puts each item into the group whose header matches its route.
    ''' </summary>
    Private Sub Alarmadressen_Laden()
        Alarmadressen_LV.Items.Clear()

        Dim Alarmadresse As String


        con.Close()
        con.Open()

        cmd.CommandText = "select * from Alarmadresse"

        reader = cmd.ExecuteReader
        Do While reader.Read = True
            Alarmadresse = reader.Item("Bezeichnung").ToString

            Alarmadressen_LV.Items.Add(Alarmadresse)

        Loop
        reader.Close()
        con.Close()


        'ergänzung items um alarmweg-Unterliste
        For Each itm As ListViewItem In Alarmadressen_LV.Items
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from Alarmadresse where Bezeichnung = ?"
            Parameter_hinzufügen(itm.Text)

            ' AlarmwegName_ueber_ID is called while this reader is still open, which is why that
            ' function uses its own connection.
            reader = cmd.ExecuteReader
            Do While reader.Read = True
                itm.SubItems.Add(reader.Item("ID").ToString)
                itm.SubItems.Add(AlarmwegName_ueber_ID(reader.Item("Alarmweg").ToString))
            Loop
            reader.Close()
            con.Close()
        Next


        'ListView Gruppen erstellen (=übergeordnete Einträge)
        Alarmadressen_LV.Groups.Clear()

        ' Only the group query is guarded; any error there is shown as a message box and the
        ' method continues with whatever groups were added.
        Try
            Dim _name As String


            con.Open()
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from Alarmweg"
            reader = cmd.ExecuteReader
            Do While reader.Read = True

                Dim _vorhanden As Boolean = False
                _name = reader.Item("Bezeichnung").ToString

                ' Skips route names that already have a group, so two routes with the same name
                ' share one group.
                For Each grp As ListViewGroup In Alarmadressen_LV.Groups
                    If grp.Header = _name Then
                        _vorhanden = True
                        Exit For
                    End If
                Next

                If _vorhanden = False Then
                    Alarmadressen_LV.Groups.Add(New ListViewGroup(_name, _name))
                End If

            Loop

            reader.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        For Each itm As ListViewItem In Alarmadressen_LV.Items
            Dim _länge As Integer = 0
            ' _länge stays 0 when no header matches, so such an item is put into the first group.
            For i As Integer = 0 To Alarmadressen_LV.Groups.Count - 1
                If Alarmadressen_LV.Groups(i).Header.ToString = itm.SubItems(2).Text Then
                    _länge = i
                    Exit For

                End If
            Next

            itm.Group = Alarmadressen_LV.Groups(_länge)

        Next

    End Sub

    ''' <summary>
    ''' Opens its own connection so it can run while the shared reader is open. If several rows
    ''' match, the last row's name is returned; if none match, "" is returned.
    ''' </summary>
    Function AlarmwegName_ueber_ID(ByVal ID_Alarmweg As Integer) As String
        Dim _name As String = ""
        Using _con As New OleDbConnection(Funkruf.con_text)
            _con.Open()
            Using _cmd As New OleDbCommand("select * from Alarmweg where ID = " & ID_Alarmweg & "", _con)
                Using _reader As OleDbDataReader = _cmd.ExecuteReader
                    Do While _reader.Read = True
                        _name = _reader.Item("Bezeichnung").ToString
                    Loop
                End Using
            End Using
        End Using
        Return _name

    End Function

    ''' <summary>
    ''' Shared handler for the six required text boxes: once a box flagged red gets text, its normal
    ''' background is restored.
    ''' </summary>
    Private Sub pflichtfelder_TextChanged(sender As Object, e As EventArgs) Handles Teamname_TXT.TextChanged, Abschnitt_TXT.TextChanged, UHS_Abschnittsleiter_TXT.TextChanged, UHS_Max_Pat_TXT.TextChanged, UHS_Name_TXT.TextChanged, UHS_Standort_TXT.TextChanged

        'Events für je eine TextChanged von >   Teamname_TXT, Abschnitt_TXT,UHS_Abschnittsleiter_TXT, UHS_Max_Pat_TXT,UHS_Name_TXT,UHS_Standort_TXT hier zusammengefasst

        Dim tempText As TextBox = DirectCast(sender, TextBox)
        If tempText.Text <> "" And tempText.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            tempText.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub
    ''' <summary>
    ''' Carries one San_Personen row (ID, name, qualification) from the reader to the grid.
    ''' </summary>
    Class personal
        Public ID As String
        Public Name As String
        Public Qualifikation As String
    End Class


End Class
