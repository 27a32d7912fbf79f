' Keeps the vehicle list of this user control: it adds, changes and deletes vehicles in the master
' table Funkruf and in the current incident's table (Einsatz_aktuell followed by "_Fahrzeuge"),
' sets status, location and crew from the side panel, and groups the list view by a chosen column.
' The New and Change menu items open the edit panel and write "Hinzufügen" or "Ändern" on the save
' button. FahrzeugvariabelBTN_Click reads that caption to choose between insert and update, and a
' save or a cancel clears it again. All database work shares one connection and one command, whose
' positional parameters are bound through Parameter_setzen. Grouping takes a database column from
' get_parameter and a list column from get_spalte, so the two must map each choice alike.
Imports Einsatzstellenverwaltung.Tastenkombination
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class Fahrzeugübersicht
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' All handlers share this connection and command. Each one closes and then reopens the
    ''' connection before it uses it, because OleDbConnection.Open throws if the connection is
    ''' already open, while Close on a closed connection does nothing.
    ''' </summary>
    Dim con As New OleDbConnection()
    Dim cmd As New OleDbCommand()
    ''' <summary>
    ''' The vehicle name and type as they were before editing. In change mode the save handler
    ''' compares them with the fields to pick the log text, and alter_name also names the vehicle
    ''' whose alarm addresses are loaded and whose crew is set.
    ''' </summary>
    Dim alter_name As String = ""
    Dim alter_typ As String = ""
    Dim Suchkriterien As String = ""
    Private Suchfilter As New Dictionary(Of String, String)

    ''' <summary>
    ''' Shows the FZ_TSM menu only to a logged-in user. Deleting all entries is enabled only in
    ''' configurator mode; otherwise the item stays disabled and its tooltip gives the reason.
    ''' </summary>
    Public Sub angemeldet()
        If Funkruf.angemeldet = True Then
            FZ_TSM.Visible = True
        Else
            FZ_TSM.Visible = False
        End If
        If Funkruf.Konfigurator = True Then
            AlleEintägeLöschenToolStripMenuItem.Enabled = True
            AlleEintägeLöschenToolStripMenuItem.ToolTipText = Nothing
        Else
            AlleEintägeLöschenToolStripMenuItem.ToolTipText = "Sie haben keine Berechtigung, diese Aktion auszuführen!"
            AlleEintägeLöschenToolStripMenuItem.Enabled = False
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        cmpFileListViewComparer = New ListViewComparer(LV_Fahrzeugliste)
    End Sub

    ''' <summary>
    ''' Saves the edit panel. The button caption picks the mode: "Hinzufügen" inserts and "Ändern"
    ''' updates the vehicle selected in the list, which stays disabled while editing, so
    ''' SelectedItems(0) is still that vehicle.
    ''' </summary>
    Private Sub FahrzeugvariabelBTN_Click(sender As System.Object, e As System.EventArgs) Handles Fahrzeug_variabel_BTN.Click
        Dim _funkrufname As String = Funkruf_CB.Text
        Dim _stadt As String = stadt_CB.Text
        Dim _typ As String = typ_CB.Text
        Dim _ortswehr As String = ortswehr_CB.Text
        Dim _kennzeichen As String = Kennzeichen_txt.Text
        Dim _organisation As String = Organisationlist_CB.Text
        Dim _status As String = status_CB.Text
        Dim _standort As String = standort_CB.Text
        Dim _bereitschaft As String = Bereitschaften_CB.Text
        Dim _organisationtyp As String = Organisation_Typ_CB.Text
        ' In VB an empty string equals Nothing, so empty combo boxes count here. An empty status
        ' becomes "2", and if the location is empty as well it becomes "Wache".
        If _status = Nothing And _standort <> Nothing Then
            _status = "2"
        ElseIf _status = Nothing And _standort = Nothing Then
            _status = "2"
            _standort = "Wache"
        End If
        ' And binds tighter than Or in VB. The input is rejected when any of the five required
        ' fields is empty, or when an FMS address is given that is shorter than 8 characters (for
        ' example "1234") or has no evaluation chosen.
        If Organisationlist_CB.Text = "" Or typ_CB.Text = "" Or Funkruf_CB.Text = "" Or ortswehr_CB.Text = "" Or stadt_CB.Text = "" Or FMS_TXT.Text <> Nothing And FMS_TXT.Text.Count < 8 Or FMS_TXT.Text <> "" And FMS_Auswerten_CB.Text = "" Then
            Dim label As New Info_Dialog("Eingaben überprüfen", Color.Red)
            label.Show()

            If Organisationlist_CB.Text = "" Then
                Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Funkruf_CB.Text = "" Then
                Funkruf_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If typ_CB.Text = "" Then
                typ_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If ortswehr_CB.Text = "" Then
                ortswehr_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If stadt_CB.Text = "" Then
                stadt_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If FMS_TXT.Text <> Nothing And FMS_TXT.Text.Count < 8 Then
                FMS_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If FMS_TXT.Text <> "" And FMS_Auswerten_CB.Text = "" Then
                Dim label_fms As New Info_Dialog("FMS Auswertung wählen", Color.Red)
                label_fms.Show()
            End If
        ElseIf Not Organisationlist_CB.Items.Contains(Organisationlist_CB.Text) Then
            Dim label As New Info_Dialog("Bitte eine vorgegebene Organisation auswählen", Color.Red)
            label.Show()
            Organisationlist_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
        ElseIf Funkruf_CB.Text.Contains("/") Then
            Dim label As New Info_Dialog("Das verwendete Trennungszeichen "" / "" darf nicht verwendet werden", Color.Red)
            label.Show()
            Funkruf_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
        Else
            ' Builds the alarm address list as "$" followed by the ID of each checked row; IDs 3
            ' and 7 give "$3$7". Column 1 of each row holds the ID, as Alarmadressen_laden fills
            ' it.
            Dim Alarm_liste As String = ""
            For Each lvitem As ListViewItem In Alarmadressen_LV.Items
                If lvitem.Checked Then
                    Alarm_liste = Alarm_liste & "$" & lvitem.SubItems(1).Text
                End If
            Next

            If Fahrzeug_variabel_BTN.Text = "Hinzufügen" Then
                ' Duplicate check against the rows shown: the call sign is compared with column 0,
                ' and the registration with column 4 only when a registration was entered.
                For n As Integer = 0 To LV_Fahrzeugliste.Items.Count - 1
                    If LV_Fahrzeugliste.Items(n).Text = Funkruf_CB.Text Then
                        Dim label As New Info_Dialog("Funkrufname bereits vorhanden", Color.Red)
                        label.Show()
                        Exit Sub
                    ElseIf Not Kennzeichen_txt.Text = "" And LV_Fahrzeugliste.Items(n).SubItems(4).Text = Kennzeichen_txt.Text Then
                        Dim label As New Info_Dialog("Kennzeichen bereits vorhanden", Color.Red)
                        label.Show()
                        Exit Sub
                    End If
                Next
                ' count is set only by the master insert. With "only for this incident" checked it
                ' stays 0, so the success message is not shown even though the incident row is
                ' written.
                Dim count As Integer
                If Nur_für_Einsatz_anlegen_CB.Checked = False Then
                    con.Close()
                    con.Open()
                    ' OleDb binds "?" placeholders by position, so the values given to
                    ' Parameter_setzen must follow the column list exactly.
                    cmd.CommandText = "insert into Funkruf (funkruf, Typ, Status, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, FMSKennung, FMSAuswertung, TrägerfahrzeugAnhänger, BOSTyp, Alarmadresse) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    ' CStr of a CheckState gives the enum's number, so a checked box is stored as
                    ' "1".
                    Parameter_setzen(_funkrufname, _typ, _status, _standort, _stadt, _ortswehr, CStr(Trägerfahrzeug_CB.CheckState), _kennzeichen, _organisation, _bereitschaft, FMS_TXT.Text, FMS_Auswerten_CB.Text, CStr(Trägerfahrzeug_Abfrage_CB.CheckState), _organisationtyp, Alarm_liste)
                    count = cmd.ExecuteNonQuery
                    cmd.Parameters.Clear()
                    con.Close()
                    Log.Adminlog(Name.ToString, "Fahrzeug " + _funkrufname.ToString + " hinzugefügt")
                End If
                con.Close()
                con.Open()
                ' The vehicle is always inserted into the current incident's table, whether or not
                ' it went into the master table.
                cmd.CommandText = "insert into " + Einsatz_aktuell + "_Fahrzeuge (funkruf, Typ, Status, Standort, Stadt, Ortswehr, Trägerfahrzeug, Kennzeichen, BOS, Bereitschaft, FMSKennung, FMSAuswertung, TrägerfahrzeugAnhänger, BOSTyp, Alarmadresse) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                Parameter_setzen(_funkrufname, _typ, _status, _standort, _stadt, _ortswehr, CStr(Trägerfahrzeug_CB.CheckState), _kennzeichen, _organisation, _bereitschaft, FMS_TXT.Text, FMS_Auswerten_CB.Text, CStr(Trägerfahrzeug_Abfrage_CB.CheckState), _organisationtyp, Alarm_liste)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                If count > 0 Then
                    Dim label As New Info_Dialog("Fahrzeug erfolgreich angelegt", Color.Green)
                    label.Show()
                End If

                con.Close()
            ElseIf Fahrzeug_variabel_BTN.Text = "Ändern" Then
                con.Close()
                con.Open()
                ' The last parameter is the old call sign taken from the selected row, so a
                ' renamed vehicle is still found. Status and location are not part of this update.
                cmd.CommandText = "update funkruf set funkruf = ?, Typ = ?, Stadt = ?, Ortswehr = ?, Trägerfahrzeug = ?, TrägerfahrzeugAnhänger = ?, Kennzeichen = ?, BOSTyp = ?, BOS = ?, FMSKennung = ?, FMSAuswertung = ?, Bereitschaft = ?, Alarmadresse = ? where funkruf = ?"
                Parameter_setzen(Funkruf_CB.Text, typ_CB.Text, stadt_CB.Text, ortswehr_CB.Text, CStr(Trägerfahrzeug_CB.CheckState), CStr(Trägerfahrzeug_Abfrage_CB.CheckState), Kennzeichen_txt.Text, Organisation_Typ_CB.Text, Organisationlist_CB.Text, FMS_TXT.Text, FMS_Auswerten_CB.Text, Bereitschaften_CB.Text, Alarm_liste, LV_Fahrzeugliste.SelectedItems(0).Text)
                cmd.ExecuteNonQuery()
                con.Close()
                con.Close()
                con.Open()

                cmd.CommandText = "update " + Einsatz_aktuell + "_Fahrzeuge set funkruf = ?, Typ = ?, Stadt = ?, Ortswehr = ?, Trägerfahrzeug = ?, TrägerfahrzeugAnhänger = ?, Kennzeichen = ?, BOSTyp = ?, BOS = ?, FMSKennung = ?, FMSAuswertung = ?, Bereitschaft = ?, Alarmadresse = ? where funkruf = ?"
                Parameter_setzen(Funkruf_CB.Text, typ_CB.Text, stadt_CB.Text, ortswehr_CB.Text, CStr(Trägerfahrzeug_CB.CheckState), CStr(Trägerfahrzeug_Abfrage_CB.CheckState), Kennzeichen_txt.Text, Organisation_Typ_CB.Text, Organisationlist_CB.Text, FMS_TXT.Text, FMS_Auswerten_CB.Text, Bereitschaften_CB.Text, Alarm_liste, LV_Fahrzeugliste.SelectedItems(0).Text)
                Dim count As Integer = cmd.ExecuteNonQuery
                If count > 0 Then
                    Dim label As New Info_Dialog("Fahrzeug erfolgreich geändert", Color.Green)
                    label.Show()
                End If
                ' The log names both the old and the new name when the name or the type changed.
                If Not alter_name.ToString = Funkruf_CB.Text Or Not alter_typ.ToString = typ_CB.Text Then
                    Log.Adminlog(Name.ToString, "Fahrzeug " + LV_Fahrzeugliste.SelectedItems(0).SubItems(0).Text + " in " + _funkrufname.ToString + " geändert")
                Else
                    Log.Adminlog(Name.ToString, "Fahrzeug " + LV_Fahrzeugliste.SelectedItems(0).SubItems(0).Text + " geändert")
                End If
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()

            End If
            ' After a save, the caption is cleared, the fields lose their red marks and the edit
            ' controls are disabled, which returns the form to view mode. DB_Update_Senden is
            ' called with the key for the overview and the radio log.
            Funkruf_CB.AutoCompleteSource = AutoCompleteSource.ListItems
            Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
            Fahrzeug_variabel_BTN.Text = ""
            Organisationlist_CB.Text = ""
            status_CB.Text = ""
            Pflichtfelder_einfärben(SystemColors.Window)

            Nur_für_Einsatz_anlegen_CB.Checked = Nothing
            Trägerfahrzeug_CB.Checked = Nothing
            Trägerfahrzeug_Abfrage_CB.Checked = Nothing
            FZ_bearbeitung2_PNL.Visible = False
            FMS_GB.Visible = False
            standort_CB.Enabled = False
            status_CB.Enabled = False
            besatzung_txt.Enabled = False
            LV_Fahrzeugliste.Enabled = True
            LöschenToolStripMenuItem.Enabled = True

            ' The Konfiguration form's statistics and FMS list are refreshed only if that form has
            ' been created, with "%" as wildcards for both filters.
            If Konfiguration.Created Then

                Konfiguration.statistik_auslesen()
                Konfiguration.FMS_laden("%", "%")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes all earlier parameters and then adds each value in order under the name "?". OleDb
    ''' uses position, not name, so the argument order decides the binding. CommandText may be set
    ''' before or after this call, as long as it is set before execution.
    ''' </summary>
    Private Sub Parameter_setzen(ParamArray werte() As Object)
        cmd.Parameters.Clear()
        For Each wert As Object In werte
            cmd.Parameters.AddWithValue("?", wert)
        Next
    End Sub

    ''' <summary>
    ''' Empties every field and hides the edit panels without writing anything, and reenables the
    ''' list and the delete item.
    ''' </summary>
    Private Sub FahrzeugabbruchBTN_Click(sender As System.Object, e As System.EventArgs) Handles Fahrzeugabbruch_BTN.Click
        Fahrzeug_variabel_BTN.Text = ""
        Funkruf_CB.Text = Nothing
        stadt_CB.Text = ""
        ortswehr_CB.Text = ""
        typ_CB.Text = ""
        Kennzeichen_txt.Text = ""
        besatzung_txt.Enabled = False
        status_CB.Text = Nothing
        standort_CB.Text = ""
        besatzung_txt.Text = ""
        Bereitschaften_CB.Text = ""
        Funkruf_CB.AutoCompleteSource = AutoCompleteSource.ListItems
        Organisationlist_CB.Text = ""
        FMS_Auswerten_CB.Text = ""
        FMS_TXT.Text = ""
        standort_CB.Enabled = False
        status_CB.Enabled = False
        besatzung_txt.Enabled = False
        Trägerfahrzeug_CB.Checked = Nothing
        Trägerfahrzeug_Abfrage_CB.Checked = Nothing
        FZ_bearbeitung2_PNL.Visible = False
        Nur_für_Einsatz_anlegen_CB.Visible = False
        FMS_GB.Visible = False
        Pflichtfelder_einfärben(SystemColors.Window)
        LV_Fahrzeugliste.Enabled = True
        LöschenToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Colours the fields FahrzeugvariabelBTN_Click requires: organisation, call sign, type, unit
    ''' and town.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Organisationlist_CB.BackColor = _background
        Funkruf_CB.BackColor = _background
        typ_CB.BackColor = _background
        ortswehr_CB.BackColor = _background
        stadt_CB.BackColor = _background
    End Sub

    ''' <summary>
    ''' Opens the edit panel; the button caption sets the mode FahrzeugvariabelBTN_Click runs.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem.Click, ÄndernToolStripMenuItem.Click
        ' Change mode needs exactly one selected vehicle. Its data fill the fields, and delete is
        ' disabled so that the row being edited cannot be removed during the edit.
        If sender Is ÄndernToolStripMenuItem Then
            If LV_Fahrzeugliste.SelectedItems.Count <> 1 Then
                Dim Fehler As New Info_Dialog("Fahrzeug wählen und dann auf ""Ändern""", Color.Red)
                Fehler.Show()
                Exit Sub
            End If
            fz_daten_anzeigen(LV_Fahrzeugliste.SelectedItems(0).Text)
            Fahrzeug_variabel_BTN.Text = "Ändern"
            LöschenToolStripMenuItem.Enabled = False
        Else
            FZlist_leeren()
            Fahrzeug_variabel_BTN.Text = "Hinzufügen"
        End If
        ' In change mode the addresses stored for the edited vehicle are checked. For a new
        ' vehicle an empty name is passed, so no stored row is expected and none are checked.
        Alarmadressen_laden(If(sender Is ÄndernToolStripMenuItem, alter_name, ""))
        ' The "only for this incident" box is shown only when adding, matching the save handler,
        ' which reads it only in add mode.
        Nur_für_Einsatz_anlegen_CB.Visible = sender Is NeuToolStripMenuItem
        Fahrzeug_variabel_BTN.Visible = True
        Fahrzeugabbruch_BTN.Visible = True
        FZ_bearbeitung2_PNL.Visible = True
        FMS_GB.Visible = True
        ' The list is locked so the selection cannot change before the save, which reads
        ' SelectedItems(0).
        LV_Fahrzeugliste.Enabled = False
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    ''' <summary>
    ''' Lists the alarm addresses (Bezeichnung, ID, Alarmweg) as Fahrzeugbearbeitung does; those the
    ''' vehicle has ("$id$id") are checked.
    ''' </summary>
    Private Sub Alarmadressen_laden(Fahrzeug As String)
        ' Gewählt keeps the last matching row's list with a "$" appended. "$3$7" becomes "$3$7$",
        ' so the test for ID 7 finds "$7$", while ID 37 looks for "$37$" and is not matched.
        Dim Gewählt As String = ""
        Alarmadressen_LV.Items.Clear()
        con.Close()
        con.Open()
        ' Parameters are bound only when the command runs, so setting them before CommandText
        ' works.
        Parameter_setzen(Fahrzeug)
        cmd.CommandText = "select Alarmadresse from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
        reader = cmd.ExecuteReader
        While reader.Read
            Gewählt = reader("Alarmadresse").ToString & "$"
        End While
        reader.Close()
        ' The second query has no placeholders, so the vehicle parameter must be removed first.
        cmd.Parameters.Clear()
        ' The left join keeps addresses that have no alarm route; their Weg column is then empty.
        cmd.CommandText = "select Alarmadresse.ID, Alarmadresse.Bezeichnung, Alarmweg.Bezeichnung as Weg from Alarmadresse left join Alarmweg on Alarmadresse.Alarmweg = Alarmweg.ID order by Alarmadresse.Bezeichnung"
        reader = cmd.ExecuteReader
        While reader.Read
            ' The column order Bezeichnung, ID, Weg puts the ID in SubItems(1), which the save
            ' handler reads.
            Dim item As New ListViewItem({reader("Bezeichnung").ToString, reader("ID").ToString, reader("Weg").ToString})
            item.Checked = Gewählt.Contains("$" & reader("ID").ToString & "$")
            Alarmadressen_LV.Items.Add(item)
        End While
        reader.Close()
        con.Close()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        If LV_Fahrzeugliste.SelectedItems.Count = 0 Then
            Dim Fehler As New Info_Dialog("Fahrzeug wählen und dann auf ""Löschen""", Color.Red)
            Fehler.Show()
            Exit Sub
        End If
        If MsgBox("Wollen Sie die ausgewählten Fahrzeuge wirklich löschen?", vbYesNo) = MsgBoxResult.No Then Exit Sub
        ' Each selected vehicle is removed from the master table and from the current incident's
        ' table. The one bound parameter serves both statements, and each deletion is logged.
        For Each item As ListViewItem In LV_Fahrzeugliste.SelectedItems
            con.Close()
            con.Open()
            Parameter_setzen(item.Text)
            cmd.CommandText = "delete from Funkruf where Funkruf = ?"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_Fahrzeuge where Funkruf = ?"
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Log.Adminlog(Name.ToString, "Fahrzeug " + item.Text + " gelöscht")
        Next
        Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
    End Sub

    Private Sub AlleEintägeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleEintägeLöschenToolStripMenuItem.Click
        ' No is the default button, so pressing Enter does not delete.
        If MessageBox.Show("Wollen Sie ALLE Fahrzeuge wirklich löschen?", "Fahrzeuge löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "delete from Funkruf"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "delete from " & Einsatz_aktuell & "_Fahrzeuge"
        cmd.ExecuteNonQuery()
        con.Close()
        Log.Adminlog(Name.ToString, "Alle Fahrzeuge gelöscht")
        Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
    End Sub

    Private Sub AlleBesatzungenLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleBesatzungenLöschenToolStripMenuItem.Click
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        ' Clears the crew of every vehicle in the current incident's table only; the master table
        ' has no crew column written here.
        cmd.CommandText = "update " & Einsatz_aktuell & "_Fahrzeuge set Besatzung = ''"
        cmd.ExecuteNonQuery()
        con.Close()
        Funkruf.DB_Update_Senden("fahrzeugübersicht/funkprotokoll")
    End Sub

    ''' <summary>
    ''' Runs the list's own status change (StatusTSMI_Click) for every vehicle not yet in status 2.
    ''' </summary>
    Private Sub AlleStatus2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleStatus2ToolStripMenuItem.Click
        ' Selects exactly the rows whose status column (5) is not "2" and deselects the rest, so
        ' the status handler acts on just those rows.
        For Each item As ListViewItem In LV_Fahrzeugliste.Items
            item.Selected = item.SubItems(5).Text <> "2"
        Next
        StatusTSMI_Click(Status2TSMI, e)
    End Sub

    Private Sub mehrereAnlegenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mehrereAnlegenToolStripMenuItem.Click
        ' Opens the Fahrzeugbearbeitung form, through which several vehicles are added at once.
        Dim bearbeitung As New Fahrzeugbearbeitung
        bearbeitung.Show()
    End Sub

    Private Sub Trägerfahrzeug_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Trägerfahrzeug_CB.CheckedChanged
        ' As in Fahrzeugbearbeitung: the trailer query needs a towing vehicle.
        Trägerfahrzeug_Abfrage_CB.Enabled = Trägerfahrzeug_CB.Checked
        ' Unchecking the towing vehicle also clears the trailer query, so no disabled box stays
        ' checked.
        If Not Trägerfahrzeug_CB.Checked Then Trägerfahrzeug_Abfrage_CB.Checked = False
    End Sub

    ''' <summary>
    ''' Enter in a field of the panel: while a vehicle is added or changed it saves; else status,
    ''' location and crew change the vehicle shown (as its context menu does) and the other fields
    ''' start the search.
    ''' </summary>
    Private Sub Felder_KeyDown(sender As Object, e As KeyEventArgs) Handles Bereitschaften_CB.KeyDown, Funkruf_CB.KeyDown, Kennzeichen_txt.KeyDown, Organisationlist_CB.KeyDown, besatzung_txt.KeyDown, ortswehr_CB.KeyDown, stadt_CB.KeyDown, standort_CB.KeyDown, status_CB.KeyDown, typ_CB.KeyDown
        ' Only Enter is handled; every other key passes through.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' While the edit panel is open, Enter works like the save button in its current mode.
        If FZ_bearbeitung2_PNL.Visible Then
            Fahrzeug_variabel_BTN.PerformClick()
        ElseIf sender Is status_CB Then
            ' The status text itself is passed as the sender, and StatusTSMI_Click reads the new
            ' status from it.
            If status_CB.Text <> "" Then StatusTSMI_Click(status_CB.Text, e)
        ElseIf sender Is standort_CB Then
            ' Copies the location into the toolbar box and reuses that box's Enter handler with
            ' the same key event.
            StandortändernTSTB.Text = standort_CB.Text
            StandortändernTSTB_KeyDown(StandortändernTSTB, e)
        ElseIf sender Is besatzung_txt Then
            ' Saved as the crew dialog saves it (Besatzung.vb): "a / b / c / [ n ]".
            Dim t As String = besatzung_txt.Text
            ' Accepts exactly 9 characters with digits at positions 0, 4 and 8, for example "1 / 2
            ' / 6".
            If t.Length <> 9 OrElse Not (IsNumeric(t(0)) And IsNumeric(t(4)) And IsNumeric(t(8))) Then
                MessageBox.Show("Bitte Eingabe überprüfen")
                Exit Sub
            End If
            ' Appends the total: "1 / 2 / 6" gives 1 + 2 + 6 = 9, so the stored text is "1 / 2 / 6
            ' / [ 9 ]".
            t = t & " / [ " & CInt(Val(t(0)) + Val(t(4)) + Val(t(8))) & " ]"
            Fahrzeuge.Besatzung_ändern(alter_name, t)
            ' Writes the crew report to the radio log, stamped with the current time and the
            ' dispatcher's short name and filed under the vehicle's incident number.
            Meldung_Funkptrotokoll_eintragen(alter_name, "Leitstelle", alter_name & " sendet Besatzung " & t, DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Stärke", get_FZ_ENR_from_Funkruf(alter_name), False, "", "")
            Funkruf.DB_Update_Senden("Fahrzeug$" & alter_name)
            Funkruf.DB_Update_Senden("einsatzlisteladen")
            Funkruf.DB_Update_Senden("funkprotokoll")
        Else
            ' The remaining fields work as search fields: Enter reads the vehicle list again,
            ' passing True.
            Fahrzeugliste_lesen(True)
        End If
    End Sub

    ''' <summary>
    ''' A field marked red by FahrzeugvariabelBTN_Click returns to its colour once it is filled (as
    ''' in Fahrzeugbearbeitung); the FMS address at 8 characters.
    ''' </summary>
    Private Sub Pflichtfeld_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_CB.TextChanged, Organisationlist_CB.TextChanged, ortswehr_CB.TextChanged, stadt_CB.TextChanged, typ_CB.TextChanged, FMS_TXT.TextChanged
        Dim Feld As Control = sender
        ' Only a field that is currently red is reset. The FMS field resets only at exactly 8
        ' characters and goes back to the plain window colour, while the required fields return to
        ' the colour they have during editing.
        If Feld.BackColor = Funkruf.Pflichtfeldhinweisrot And Feld.Text <> "" And (Feld IsNot FMS_TXT Or Feld.Text.Length = 8) Then
            Feld.BackColor = If(Feld Is FMS_TXT, SystemColors.Window, Funkruf.Pflichtfeldbackground)
        End If
    End Sub

    ''' <summary>
    ''' A double click empties the field for a new entry (as in Patientendokumentation).
    ''' </summary>
    Private Sub Feld_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Kennzeichen_txt.MouseDoubleClick, besatzung_txt.MouseDoubleClick, ortswehr_CB.MouseDoubleClick, standort_CB.MouseDoubleClick, typ_CB.MouseDoubleClick
        CType(sender, Control).Text = ""
        CType(sender, Control).Focus()
    End Sub

    ''' <summary>
    ''' The bar beside the panel of fields hides and shows that panel.
    ''' </summary>
    Private Sub FZ_EIN_AUS_PNL_MouseClick(sender As Object, e As MouseEventArgs) Handles FZ_EIN_AUS_PNL.MouseClick, Panel_info_LBL.MouseClick
        ' The panel toggles on each click, and the cursor's pan direction shows which way the next
        ' click moves it.
        FZ_bearbeitung_PNL.Visible = Not FZ_bearbeitung_PNL.Visible
        Panel_info_LBL.Cursor = If(FZ_bearbeitung_PNL.Visible, Cursors.PanWest, Cursors.PanEast)
    End Sub

    Private Sub BTN_Gruppieren_Click(sender As Object, e As EventArgs) Handles BTN_Gruppieren.Click
        items_gruppe_zuordnen()
    End Sub

    ''' <summary>
    ''' Builds one group for each distinct value of the given database column in the current
    ''' incident's table. Header and key are both that value, and rows are read sorted, so the
    ''' groups come out in order.
    ''' </summary>
    Public Sub groups_erstellen(parameter As String)
        ' Mono's Groups.Clear leaves the rows in the removed groups, and its layout then fails
        ' (IndexOutOfRange) on the next row given a new group: the rows leave their groups first.
        For Each lvitem As ListViewItem In LV_Fahrzeugliste.Items
            lvitem.Group = Nothing
        Next
        LV_Fahrzeugliste.Groups.Clear()
        Try
            Dim existiert As Boolean
            Dim ListviewName As String
            con.Open()
            ' The column name is built into the SQL text. In the shown caller it comes only from
            ' get_parameter's fixed list.
            cmd.CommandText = "select " + parameter + " from " + Einsatz_aktuell + "_Fahrzeuge order by " + parameter + ""
            reader = cmd.ExecuteReader
            While reader.Read
                existiert = False
                ListviewName = reader.Item(parameter).ToString()
                For Each gruppe As ListViewGroup In LV_Fahrzeugliste.Groups
                    If gruppe.Header = ListviewName Then
                        existiert = True
                        Exit For
                    End If
                Next
                If existiert = False Then
                    LV_Fahrzeugliste.Groups.Add(New ListViewGroup(ListviewName, ListviewName))
                End If
            End While
            reader.Close()
            con.Close()
        Catch ex As Exception
            ' On any failure the reader and connection are closed and the message is shown; the
            ' groups built so far stay.
            If reader IsNot Nothing Then reader.Close()
            con.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Database column and list column come from the same choice. Each row joins the group whose
    ''' header equals the text in its grouping column; a row that matches none goes to group 0.
    ''' </summary>
    Public Sub items_gruppe_zuordnen()
        Dim parameter As String = get_parameter()
        If parameter <> "" Then
            Dim spalten_index = get_spalte()
            groups_erstellen(parameter)
            ' Without any group, Groups(0) below would fail, so no row is assigned.
            If LV_Fahrzeugliste.Groups.Count = 0 Then Exit Sub
            For Each lvitem As ListViewItem In LV_Fahrzeugliste.Items
                Dim Gruppenhinzufüghilfe As Integer = 0
                For i As Integer = 0 To LV_Fahrzeugliste.Groups.Count - 1
                    If LV_Fahrzeugliste.Groups(i).Header.ToString = lvitem.SubItems(spalten_index).Text Then
                        Gruppenhinzufüghilfe = i
                        Exit For
                    End If
                Next
                lvitem.Group = LV_Fahrzeugliste.Groups(Gruppenhinzufüghilfe)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps the grouping choice to a list view column index. An empty combo box falls back to the
    ''' stored setting "fahrzeugegruppieren". "deaktiviert" and unknown text give -1, and
    ''' get_parameter then returns "", so nothing is grouped.
    ''' </summary>
    Public Function get_spalte() As Integer
        Dim text As String = CB_Gruppierung.Text.ToLower
        If text = "" Then
            text = XML_lesen("fahrzeugegruppieren", False).ToString.ToLower
        End If
        Dim indexspalte As Integer = -1

        Select Case text
            Case "typ"
                indexspalte = 1
            Case "stadt"
                indexspalte = 2
                LV_Fahrzeugliste.ShowGroups = True
            Case "wehr / ov", "ortswehr"
                indexspalte = 3

            Case "status"
                indexspalte = 5
            Case "standort"
                indexspalte = 7

            Case "bereitschaft"
                indexspalte = 8
            Case "organisation", "bos"
                indexspalte = 10

            Case "deaktiviert"
                indexspalte = -1
            Case Else

        End Select
        Return indexspalte
    End Function
    ''' <summary>
    ''' Maps the same choice to the database column used in groups_erstellen and turns the list's
    ''' group display on. "ortswehr" and "bos" are accepted as aliases, and the captions for Stadt
    ''' and Wehr / OV are rewritten to their display form.
    ''' </summary>
    Public Function get_parameter() As String
        Dim text As String = CB_Gruppierung.Text.ToLower
        If text = "" Then
            text = XML_lesen("fahrzeugegruppieren", False).ToString.ToLower
        End If
        Dim parameter As String = ""

        Select Case text
            Case "typ"
                parameter = "typ"
                LV_Fahrzeugliste.ShowGroups = True
            Case "stadt"
                CB_Gruppierung.Text = "Stadt"
                parameter = "stadt"
                LV_Fahrzeugliste.ShowGroups = True
            Case "wehr / ov", "ortswehr"
                CB_Gruppierung.Text = "Wehr / OV"
                parameter = "ortswehr"
                LV_Fahrzeugliste.ShowGroups = True
            Case "status"
                parameter = "status"
                LV_Fahrzeugliste.ShowGroups = True
            Case "standort"
                parameter = "standort"
                LV_Fahrzeugliste.ShowGroups = True
            Case "bereitschaft"
                parameter = "bereitschaft"
                LV_Fahrzeugliste.ShowGroups = True
            Case "organisation", "bos"
                parameter = "bos"
                LV_Fahrzeugliste.ShowGroups = True
            ' Turns the group display off and returns an empty column name, so
            ' items_gruppe_zuordnen does nothing.
            Case "deaktiviert"
                LV_Fahrzeugliste.ShowGroups = False
            Case Else

        End Select
        Return parameter
    End Function
End Class
