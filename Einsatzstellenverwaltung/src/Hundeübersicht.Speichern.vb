' Saves, loads and times dog-team records of the current operation, which live in the table named
' Einsatz_aktuell plus "_Hunde". Selecting a list row releases this control's previous lock, locks
' the new record if nobody else holds it, reads it into the form and remembers its status in
' alter_Einsatzstatus. Saving checks the required fields and the status-dependent times, then
' writes an insert or update through the shared con and cmd objects. A status change also writes a
' radio-log entry, and the Hunde, Lagekarte and radio-log updates are then broadcast.
' Speichermodus, gesperrt_id and alter_Einsatzstatus link the load and save paths, and a timer
' shows the net search time.
Imports System.Data.OleDb
Partial Public Class Hundeübersicht
    Inherits UserControl

    ''' <summary>
    ''' Save button: any empty required field shows a red dialog and marks each empty field red;
    ''' speichern runs only when every required field is filled.
    ''' </summary>
    Private Sub speichern_BTN_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles speichern_BTN.Click

        ' Or here does not short-circuit, but every operand is a plain property read, so
        ' evaluating all of them does no harm. The red marks for Kanal, Teamname, Hund and
        ' Einsatzstatus are reset by the change handlers at the end of this class once those
        ' fields get text.
        If Einsatz_CB.Text = "" Or beginn_txt.MaskCompleted = False Or Kanal_TXt.Text = "" Or Teamname_CB.Text = "" Or Hundeführer_CB.Text = "" Or Einsatzhelfer_CB.Text = "" Or Hund_CB.Text = "" Or HundeArt_CB.Text = "" Or Einsatzstatus_CB.Text = "" Then
            Dim frm = New Info_Dialog("Eingaben überprüfen", Color.Red)
            frm.Show()
            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If beginn_txt.MaskCompleted = False Then
                beginn_txt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Kanal_TXt.Text = "" Then
                Kanal_TXt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Teamname_CB.Text = "" Then
                Teamname_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Hundeführer_CB.Text = "" Then
                Hundeführer_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Einsatzhelfer_CB.Text = "" Then
                Einsatzhelfer_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Hund_CB.Text = "" Then
                Hund_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If HundeArt_CB.Text = "" Then
                HundeArt_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Einsatzstatus_CB.Text = "" Then
                Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        Else
            speichern()

        End If
    End Sub
    ''' <summary>
    ''' Assumes the click handler has already checked the required fields. Optional times are turned
    ''' into strings, the pause grid is serialized, one row is written, and the radio log and other
    ''' views are then notified.
    ''' </summary>
    Private Sub speichern()


        ' With status "Suche läuft" the start time is required, and with "Ende" the end time is
        ' required. If it is missing, nothing is saved.
        If Einsatzstatus_CB.Text = "Suche läuft" And Läuft_MB.MaskCompleted = False Then
            Läuft_MB.BackColor = Color.Yellow
            Dim frm = New Info_Dialog("Läuftzeit kontrolliere", Color.Red)
            frm.Show()
        ElseIf Einsatzstatus_CB.Text = "Ende" And Ende_TXT.MaskCompleted = False Then
            Ende_TXT.BackColor = Color.Yellow
            Dim frm = New Info_Dialog("Endzeit kontrollieren", Color.Red)
            frm.Show()
        Else

            ' Optional masked times are stored only when the mask is complete, so a partly typed
            ' time is saved as an empty string rather than as half-filled text.
            If Ende_TXT.MaskCompleted = True Then
                Endezeit = Ende_TXT.Text
            Else
                Endezeit = ""
            End If


            If Läuft_MB.MaskCompleted = True Then
                läuftzeit = Läuft_MB.Text
            Else
                läuftzeit = ""
            End If

            If Richtung_Suchgebiet_MB.MaskCompleted = True Then
                zumSuchgebiet = Richtung_Suchgebiet_MB.Text
            Else
                zumSuchgebiet = ""
            End If

            If Rückmarsch_MB.MaskCompleted = True Then
                vomSuchgebiet = Rückmarsch_MB.Text
            Else
                vomSuchgebiet = ""
            End If

            If Hund_zeigt_an_MB.MaskCompleted = True Then
                zeigtan = Hund_zeigt_an_MB.Text
            Else
                zeigtan = ""
            End If

            If Sucheabgeschlossen_MB.MaskCompleted = True Then
                Suchende = Sucheabgeschlossen_MB.Text
            Else
                Suchende = ""
            End If

            If Person_gefunden_Zeit_MB.MaskCompleted = True Then
                Person_gefunden = Person_gefunden_Zeit_MB.Text
            Else
                Person_gefunden = ""
            End If

            ' Pause rows are joined with "§" between cells and "$" between rows, e.g. rows (a,b,c)
            ' and (d,e,f) give "a§b§c$d§e§f$" before trimming. The selection handler splits the
            ' string on the same two characters, so both places must use the same separators.
            ' ToString is called on cells 0 to 2 of every row, so each row needs values there.
            Dim Funkprotokollhunde As String = ""
            For Each column As DataGridViewRow In Pausenzeit_DGV.Rows
                Funkprotokollhunde = Funkprotokollhunde & column.Cells(0).Value.ToString & "§" & column.Cells(1).Value.ToString & "§" & column.Cells(2).Value.ToString & "$"
            Next
            ' Trim removes the trailing "$" and any leading ones, and an empty grid stays "".
            Funkprotokollhunde = Funkprotokollhunde.Trim("$"c)

            'speichern------------------------------
            con.Close()
            ' Closing and reopening leaves the shared connection open whatever state it was in
            ' before.
            con.Open()

            ' cmd is shared with the load path, so stale parameters from an earlier query must be
            ' cleared before the new ones are added.
            cmd.Parameters.Clear()
            If Speichermodus = "neu" Then
                ' With an empty old status, any chosen status counts as a change, so a new record
                ' always produces a radio-log entry below.
                alter_Einsatzstatus = ""
                ' OleDb matches "?" placeholders by position and ignores the "@" names, so the
                ' AddWithValue calls below must follow this column order exactly.
                cmd.CommandText = "insert into " + Einsatz_aktuell + "_Hunde (ENR, Beginn, Teamname, Hundeführer, Einsatzhelfer, Hund, Kanal, Auftrag, Hundeart, Bemerkung, Ende, Einsatzstatus, Funkruf, Pausen, Suchgebiet, Läuft, Suchzone, zumSuchgebiet, vomSuchgebiet, zeigtan, Persongefunden, sonstigerHelfer, Suchende, Personzeit ) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            Else
                ' Uses the same 24 columns in the same order as the insert, plus the ID as a 25th
                ' placeholder, which is bound only in this mode.
                cmd.CommandText = "update " + Einsatz_aktuell + "_Hunde set ENR = ?, Beginn = ?, Teamname = ?, Hundeführer = ?, Einsatzhelfer = ?, Hund = ?, Kanal = ?, Auftrag = ?, Hundeart = ?, Bemerkung = ?, Ende = ?, Einsatzstatus = ?, Funkruf = ?, Pausen = ?, Suchgebiet = ?, Läuft = ?,  Suchzone = ?, zumSuchgebiet = ?, vomSuchgebiet = ? , zeigtan = ?, Persongefunden = ?, sonstigerHelfer = ?, Suchende = ?, Personzeit = ?   where ID = ?"

            End If
            ' The stored operation number is the combo text before the first ":", e.g. "12: Suche"
            ' gives "12".
            cmd.Parameters.AddWithValue("@ENR", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("@Beginn", beginn_txt.Text)
            cmd.Parameters.AddWithValue("@Teamname", Teamname_CB.Text)
            cmd.Parameters.AddWithValue("@Hundefuehrer", Hundeführer_CB.Text)
            cmd.Parameters.AddWithValue("@Einsatzhelfer", Einsatzhelfer_CB.Text)
            cmd.Parameters.AddWithValue("@Hund", Hund_CB.Text)
            cmd.Parameters.AddWithValue("@Kanal", Kanal_TXt.Text)
            cmd.Parameters.AddWithValue("@Auftrag", Auftrag_TXT.Text)
            cmd.Parameters.AddWithValue("@Hundeart", HundeArt_CB.Text)
            cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung_RTB.Text)
            cmd.Parameters.AddWithValue("@Ende", Endezeit)
            cmd.Parameters.AddWithValue("@Einsatzstatus", Einsatzstatus_CB.Text)
            cmd.Parameters.AddWithValue("@Funkruf", Funkruftxt.Text)
            cmd.Parameters.AddWithValue("@Pausen", Funkprotokollhunde)
            cmd.Parameters.AddWithValue("@Suchgebiet", Suchgebiet_RTB.Text)
            cmd.Parameters.AddWithValue("@Laeuft", läuftzeit)
            cmd.Parameters.AddWithValue("@Suchzone", Suchzone_TXT.Text)
            cmd.Parameters.AddWithValue("@zumSuchgebiet", zumSuchgebiet)
            cmd.Parameters.AddWithValue("@vomSuchgebiet", vomSuchgebiet)
            cmd.Parameters.AddWithValue("@zeigtan", zeigtan)
            cmd.Parameters.AddWithValue("@Persongefunden", Person_gefunden_TXT.Text)
            cmd.Parameters.AddWithValue("@sonstigerHelfer", sonstiger_Helfer_CB.Text)
            cmd.Parameters.AddWithValue("@Suchende", Suchende)
            cmd.Parameters.AddWithValue("@Personzeit", Person_gefunden)
            If Speichermodus <> "neu" Then
                ' The record ID is read from the second column of the selected list row; CInt
                ' throws if that text is not numeric.
                cmd.Parameters.AddWithValue("@ID", CInt(Hundeübersicht_LV.SelectedItems.Item(0).SubItems(1).Text))
            End If
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If Speichermodus = "neu" Then
                'Hier ID abrufen
                cmd.CommandText = "select @@IDENTITY"
                ' @@IDENTITY on the still-open connection returns the autonumber this insert
                ' produced. The lock key is the control name followed by that ID, e.g. name
                ' "Hundeübersicht" and ID 37 give "Hundeübersicht37", the same format the
                ' selection handler builds.
                gesperrt_id = Me.Name & cmd.ExecuteScalar
            End If
            con.Close()

            ' After an insert, the new record is locked under the control name plus the ID that
            ' this insert generated. The same key is passed to the radio log entries below.
            If Speichermodus = "neu" Then
                ' In update mode no lock is set here; the record was already locked when it was
                ' selected.
                gesperrte_Einträge.DB_insert(gesperrt_id)
            End If


            'Senden -------------------------------------
            'Eintrag in Funkprotokoll erzeugen bei änderung des Einsatzstatus

            If alter_Einsatzstatus.ToString <> Einsatzstatus_CB.Text Then
                ' At most one of the six status texts matches. A status outside them still sends
                ' the radio-log update below, but without a new entry. Every entry carries the
                ' operation number and gesperrt_id as its last argument.
                If Einsatzstatus_CB.Text = "Bereitstellung" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & "  meldet sich in Bereitstellung für Suchzone " & Suchzone_TXT.Text, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                If Einsatzstatus_CB.Text = "Richtung Suchgebiet" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & "  begibt sich Richtung Suchzone " & Suchzone_TXT.Text, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                If Einsatzstatus_CB.Text = "Suche läuft" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & "  meldet Suche in Suchzone " & Suchzone_TXT.Text & "läuft", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                If Einsatzstatus_CB.Text = "Suche abgeschlossen" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & " meldet Suche in Suchzone " & Suchzone_TXT.Text & "  abgeschlossen", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                If Einsatzstatus_CB.Text = "Rückmarsch Suchgebiet" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & " meldet Rückmarsch aus Suchzone " & Suchzone_TXT.Text, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                If Einsatzstatus_CB.Text = "Ende" Then
                    meldungen.Meldung_Funkptrotokoll_eintragen(Funkruftxt.Text, "Hunde", "Hundeteam  " & Teamname_CB.Text & " meldet Sucheinsatz in Suchzone " & Suchzone_TXT.Text & " beendet", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Hunde", Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
                End If
                ' The radio-log update is broadcast only when the status changed.
                Funkruf.DB_Update_Senden("funkprotokoll")
            End If

            Dim frm = New Info_Dialog("Daten gespeichert", Color.Green)
            frm.Show()

            ' Other views are told to reload dog teams and the situation map, and leeren then
            ' resets the form for the next entry.
            Funkruf.DB_Update_Senden("Hunde")
            Funkruf.DB_Update_Senden("Lagekarte")
            leeren()
        End If

    End Sub


    ''' <summary>
    ''' The context menu is removed on every mouse-up, so it appears only for a right-click on a
    ''' single selected row whose first column reads "Ende".
    ''' </summary>
    Private Sub Hundeübersicht_LV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Hundeübersicht_LV.MouseUp
        Hundeübersicht_LV.ContextMenuStrip = Nothing
        If Hundeübersicht_LV.Items.Count > 0 And Hundeübersicht_LV.SelectedItems.Count = 1 Then
            If Hundeübersicht_LV.SelectedItems.Item(0).SubItems(0).Text = "Ende" Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Hundeübersicht_LV.ContextMenuStrip = Hunde_Strip
                    TruppdatenAlsVorlageToolStripMenuItem.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the old lock is released first, then the new key is built and checked,
    ''' and only then are the fields filled from the database.
    ''' </summary>
    Private Sub Hundeübersicht_LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hundeübersicht_LV.SelectedIndexChanged

        If Hundeübersicht_LV.SelectedItems.Count = 1 Then


            ' A False status from the previous selection means this control set that lock itself,
            ' so it releases it. A lock held by another user is left alone.
            If Not gesperrt_status And gesperrt_id <> "" Then 'Eintrag wurde eben verlassen
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                gesperrt_id = ""
            End If

            gesperrt_id = Me.Name.ToString & Hundeübersicht_LV.SelectedItems.Item(0).SubItems(1).Text
            ' An empty result means the record is free; otherwise the result is the holder's name,
            ' which the warning below shows.
            If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
                gesperrt_status = False
                gesperrt_Name = ""
            Else
                gesperrt_status = True
                gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)
            End If
            ' The button's Tag records whether an alarm is active for this record key.
            Wecker_BTN.Tag = Wecker_code.is_wecker_active(gesperrt_id)


            Dim Farbe As Color = Funkruf.Pflichtfeldbackground
            Pflichtfelder_einfärben(Farbe)

            ' Only a free record becomes editable. "speichern" mode sends the save path to the
            ' update branch, deleting also needs a logged-in user, and Sperre_setzen then claims
            ' the record for this control.
            If gesperrt_status = False Then
                Neu_BTN.BackColor = SystemColors.Control
                speichern_BTN.BackColor = Color.Red
                speichern_BTN.Enabled = True
                Speichermodus = "speichern"
                If Funkruf.angemeldet = True Then
                    Löschen_BTN.Enabled = True
                Else
                    Löschen_BTN.Enabled = False
                End If
                Hund_zeigt_an_BTN.Enabled = True
                Person_gefunden_BTN.Enabled = True
                Wecker_BTN.Enabled = True


                gesperrte_Einträge.Sperre_setzen(gesperrt_id)
            Else
                ' A record locked by someone else is still loaded for viewing; only the time and
                ' alarm buttons are disabled here.
                Hund_zeigt_an_BTN.Enabled = False
                Person_gefunden_BTN.Enabled = False
                Wecker_BTN.Enabled = False


                MessageBox.Show("Ausgewähltes Team bereits durch " & gesperrt_Name & " geöffnet." & vbNewLine &
"Es können keine Änderungen vorgenommen werden.", "Ausgewählte Team bereits geöffnet",
MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If
            ' These loaders run before the reader loop, which matches the stored ENR against
            ' Einsatz_CB.Items as they stand at that point.
            Helfer_Teams_Hunde_laden()
            Einsätze_Fahrzeuge_Laden()


            con.Close()
            con.Open()
            cmd.CommandText = "select * from " + Einsatz_aktuell + "_Hunde where ID = ?"
            cmd.Parameters.Clear()
            ' The same list column used for updates supplies the ID, so the loaded row is the one
            ' that a later save will overwrite.
            cmd.Parameters.AddWithValue("@ID", CInt(Hundeübersicht_LV.SelectedItems.Item(0).SubItems(1).Text))
            reader = cmd.ExecuteReader

            While reader.Read
                ' The operation combo gets the item whose text before ":" equals the stored ENR;
                ' if no item matches, the combo keeps its previous text.
                For Each eintrag_Einsätze As String In Einsatz_CB.Items
                    If eintrag_Einsätze.Split(":"c).First = reader("ENR").ToString Then
                        Einsatz_CB.Text = eintrag_Einsätze
                    End If
                Next
                beginn_txt.Text = reader("beginn").ToString
                Ende_TXT.Text = reader("Ende").ToString
                Sucheabgeschlossen_MB.Text = reader("Suchende").ToString
                Teamname_CB.Text = reader("Teamname").ToString
                Hundeführer_CB.Text = reader("Hundeführer").ToString
                Einsatzhelfer_CB.Text = reader("Einsatzhelfer").ToString
                sonstiger_Helfer_CB.Text = reader("SonstigerHelfer").ToString
                Hund_CB.Text = reader("Hund").ToString
                HundeArt_CB.Text = reader("Hundeart").ToString
                Auftrag_TXT.Text = reader("Auftrag").ToString
                Funkruftxt.Text = reader("Funkruf").ToString
                Suchgebiet_RTB.Text = reader("Suchgebiet").ToString
                Bemerkung_RTB.Text = reader("Bemerkung").ToString
                Kanal_TXt.Text = reader("Kanal").ToString
                Einsatzstatus_CB.Text = reader("Einsatzstatus").ToString
                ' The loaded status is kept so that speichern can tell whether the user changed it
                ' and a radio-log entry is due.
                alter_Einsatzstatus = reader("Einsatzstatus").ToString
                Läuft_MB.Text = reader("läuft").ToString
                Rückmarsch_MB.Text = reader("vomSuchgebiet").ToString
                Richtung_Suchgebiet_MB.Text = reader("zumSuchgebiet").ToString
                Hund_zeigt_an_MB.Text = reader("zeigtan").ToString
                Person_gefunden_TXT.Text = reader("Persongefunden").ToString
                Person_gefunden_Zeit_MB.Text = reader("Personzeit").ToString
                Suchzone_TXT.Text = reader("Suchzone").ToString
                ' The pause string is split back into rows on "$" and into cells on "§". Empty
                ' pieces are skipped, so a record without pauses ("") adds no row; "a§b§c" becomes
                ' one row with three cells.
                Pausenzeit_DGV.Rows.Clear()
                For Each eintrag As String In Split(reader("Pausen").ToString, "$")
                    If eintrag = "" Then
                        Continue For
                    End If
                    Pausenzeit_DGV.Rows.Add(Split(eintrag, "§"))

                Next
                ' With more than one row, the grid scrolls so that the newest pause is visible.
                If Pausenzeit_DGV.RowCount > 1 Then
                    Pausenzeit_DGV.FirstDisplayedScrollingRowIndex = Pausenzeit_DGV.RowCount - 1
                End If
                Pausenzeit_DGV.ClearSelection()
            End While

            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
            Timer_LBL.BackColor = Color.Black
            Bearbeitung_PNL.Enabled = True
            Felder_leeren_BTN.Enabled = True


            Suchgebiet_RTB.Enabled = True

            'Hier für Änderung festlegen
            Update_aktiv = False

        Else
            ' Without exactly one selected row, deleting is disabled and the form is cleared.
            Löschen_BTN.Enabled = False
            leeren()

        End If

    End Sub

    ''' <summary>
    ''' Net search time = (search end, or now while unset) minus start minus total pause minutes.
    ''' Cell 1 of each pause row must hold whole minutes, since CInt converts it. Example: start
    ''' 10:00, end 12:30, pauses 15 and 20 give 2:30 minus 0:35 = "001:55:00".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim pausenzeitgesamt As Integer = 0
        For Each Zeile As DataGridViewRow In Pausenzeit_DGV.Rows
            pausenzeitgesamt = pausenzeitgesamt + CInt(Zeile.Cells(1).Value.ToString)
        Next

        Dim sucheende As Date
        Dim läuft As Date
        If Not Sucheabgeschlossen_MB.MaskFull Then
            sucheende = Date.Now
        Else
            sucheende = Sucheabgeschlossen_MB.Text
        End If
        ' If the start mask is not full, läuft keeps the default Date, which is equal to Nothing,
        ' and the label shows zero.
        If Läuft_MB.MaskFull Then läuft = Läuft_MB.Text

        If Not läuft = Nothing Then
            sucheende = DateAdd(DateInterval.Minute, -pausenzeitgesamt, sucheende)
            Dim Timerdifferenz As TimeSpan = sucheende - läuft
            ' Hours are taken from TotalHours rather than Hours, so times past a day keep
            ' counting, e.g. 26 h 5 min shows "026:05:00".
            Timer_LBL.Text = Math.Floor(Timerdifferenz.TotalHours).ToString("000") & ":" & Timerdifferenz.Minutes.ToString("00") & ":" & Timerdifferenz.Seconds.ToString("00")
        Else
            Timer_LBL.Text = "000:00:00"
        End If

    End Sub

    ''' <summary>
    ''' A status choice fills its own time field with the current time ("dd.MM.yyyy HH:mm") only
    ''' while that mask is incomplete, so existing times are kept. Going back to "Bereitstellung" or
    ''' "Suche läuft" offers to clear the later times.
    ''' </summary>
    Private Sub Einsatzstatus_CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einsatzstatus_CB.SelectedIndexChanged
        If Not Einsatzstatus_CB.Text = "" Then

            ' In VB And binds tighter than Or, so this reads as: status "Bereitstellung" and at
            ' least one of the four time fields complete.
            If Einsatzstatus_CB.SelectedItem.ToString = "Bereitstellung" And Ende_TXT.MaskCompleted = True Or Einsatzstatus_CB.SelectedItem.ToString = "Bereitstellung" And Richtung_Suchgebiet_MB.MaskCompleted = True Or Einsatzstatus_CB.SelectedItem.ToString = "Bereitstellung" And Läuft_MB.MaskCompleted = True Or Einsatzstatus_CB.SelectedItem.ToString = "Bereitstellung" And Sucheabgeschlossen_MB.MaskCompleted = True Then
                Dim result = MessageBox.Show(" Einsatzstatus = ""Bereitstellung"" und es sind bereits Richtung Suchgebiet-, Läuft- / Endzeiten hinterlegt." & vbNewLine & "Sollen diese gelöscht werden ?", "Einsatzzeiten entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If result = DialogResult.Yes Then
                    ' Yes also clears the indication time, although that field is not part of the
                    ' check above.
                    Richtung_Suchgebiet_MB.Text = ""
                    Läuft_MB.Text = ""
                    Hund_zeigt_an_MB.Text = ""
                    Sucheabgeschlossen_MB.Text = ""
                    Rückmarsch_MB.Text = ""
                    Ende_TXT.Text = ""
                End If
            End If

            If Einsatzstatus_CB.SelectedItem.ToString = "Richtung Suchgebiet" And Not Richtung_Suchgebiet_MB.MaskCompleted = True Then
                Richtung_Suchgebiet_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If


            If Einsatzstatus_CB.SelectedItem.ToString = "Suche läuft" And Not Läuft_MB.MaskCompleted = True Then
                Läuft_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If


            ' Same pattern for "Suche läuft": any complete end, search-finished or return time
            ' triggers the question, and the start time is kept.
            If Einsatzstatus_CB.SelectedItem.ToString = "Suche läuft" And Ende_TXT.MaskCompleted = True Or Einsatzstatus_CB.SelectedItem.ToString = "Suche läuft" And Sucheabgeschlossen_MB.MaskCompleted = True Or Einsatzstatus_CB.SelectedItem.ToString = "Suche läuft" And Rückmarsch_MB.MaskCompleted = True Then
                Dim result = MessageBox.Show(" Einsatzstatus = ""Suche läuft"" und bereits Rückmarsch- / Endzeit hinterlegt." & vbNewLine & "Soll diese gelöscht werden ?", "Endzeit entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If result = DialogResult.Yes Then
                    Hund_zeigt_an_MB.Text = ""
                    Sucheabgeschlossen_MB.Text = ""
                    Rückmarsch_MB.Text = ""
                    Ende_TXT.Text = ""
                End If
            End If

            If Einsatzstatus_CB.SelectedItem.ToString = "Rückmarsch Suchgebiet" And Not Rückmarsch_MB.MaskCompleted = True Then
                Rückmarsch_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If


            If Einsatzstatus_CB.SelectedItem.ToString = "Suche abgeschlossen" And Not Sucheabgeschlossen_MB.MaskCompleted = True Then
                Sucheabgeschlossen_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If

            If Einsatzstatus_CB.SelectedItem.ToString = "Ende" And Not Ende_TXT.MaskCompleted = True Then
                Ende_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If


        End If


        ' Comparing a String with Nothing treats Nothing as "", so the red hint is removed as soon
        ' as a status is present.
        If Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatzstatus_CB.Text <> Nothing Then
            Einsatzstatus_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Same reset pattern as for the status: the red hint from the save check disappears once the
    ''' field has text, and other background colours are left unchanged.
    ''' </summary>
    Private Sub Kanal_TXt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kanal_TXt.TextChanged
        If Kanal_TXt.BackColor = Funkruf.Pflichtfeldhinweisrot And Kanal_TXt.Text <> Nothing Then
            Kanal_TXt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub TeamName_TXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teamname_CB.TextChanged
        If Teamname_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Teamname_CB.Text <> Nothing Then
            Teamname_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' The dog field follows the same reset rule as channel and team name.
    ''' </summary>
    Private Sub Hund_TXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hund_CB.TextChanged
        If Hund_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Hund_CB.Text <> Nothing Then
            Hund_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub


End Class
