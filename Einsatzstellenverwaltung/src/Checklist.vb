' Runs the per-incident checklist form: whether the control centre was informed, the incident
' leader is known, strength and situation reports were taken and a vehicle's messages should be
' highlighted, plus the crewed vehicle and its crew grid. Everything lives in the Checklist row
' whose ID equals Einsatz_aktuell. The Load handler first fills the pick lists and then calls
' checklist_Laden, which restores the row while modus is "Load". In that mode the CheckedChanged
' handlers only update the display; once modus is "normal", each change logs a protocol entry,
' sends an update and calls speichern, which rewrites the whole row. All methods share one
' connection and one command, opening and closing the connection around each query.
Imports System.Data.OleDb

Public Class Checklist

    'Link zur Datenbank
    Dim con As New OleDbConnection
    ''' <summary>
    ''' Shared by every query in the form. Each method sets CommandText and opens con, then closes
    ''' it, so a reader must be closed before the next ExecuteReader on this command. Parameters are
    ''' cleared before each reuse because OleDb binds "?" by position.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader


    ''' <summary>
    ''' Holds "Load" while checklist_Laden applies stored values and "normal" afterwards. Handlers
    ''' log, send and save only when it is "normal", so restoring a row doesn't write it back, and a
    ''' change made before checklist_Laden (value Nothing) isn't saved either.
    ''' </summary>
    Private modus As String = Nothing


    Private m_Leitstelle As Boolean = False
    Private m_Einsatzleiter As Boolean = False
    Private m_stärke As Boolean = False
    Private m_Lagemeldung As Boolean = False
    Private m_Farbig As Boolean = False


    Private m_Leitstelle_Zeit As Date = Nothing
    Private m_Einsatzleiter_Zeit As Date = Nothing
    Private m_StärkeZeit As Date = Nothing
    Private m_LagemeldungZeit As Date = Nothing

#Region "Load"
    ''' <summary>
    ''' Must run while con is closed, because OleDbConnection rejects a new ConnectionString while
    ''' open. It is also registered for Funkruf.update_DB_Pfad, so a changed database path is
    ''' applied to con.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub Checklist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mehrfachverwendet.Tasten_durchlassen(Funkruf_TXT)


        'Verbindung zur Datenbank beim Formular Laden herstellen
        AddHandler My.Forms.Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' Closing first lets the following Open succeed even if an earlier call left the
        ' connection open.
        con.Close()

        con.Open()

        'Alle Funkrufnamen die bereits vorhanden sind in ein Autoubvollständiges Textfenster speichern (in Abhängigkeit von der Einstellung)
        Funkruf_TXT.Items.Clear()

        cmd.Parameters.Clear()
        ' With the local setting on, only vehicles whose Stadt matches the stored setting are
        ' offered. The & "" turns a Nothing result into an empty string, so the parameter always
        ' has a value.
        If Funkruf.örtlich = True Then
            ' Each incident has its own vehicle table, named by prefixing Einsatz_aktuell to
            ' "_Fahrzeuge".
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge where Stadt = ? order by Funkruf"
            cmd.Parameters.AddWithValue("@Stadt", XML_Verarbeitung.XML_lesen("Stadt", False) & "")
        Else
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Fahrzeuge order by Funkruf"
        End If


        reader = cmd.ExecuteReader()
        While reader.Read = True
            Funkruf_TXT.Items.Add(reader("Funkruf").ToString)
        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()


        'Die Funkernamen mittels Combobox in der Dgv eintragen
        ' Mono's DataGridView begins editing the new row (EditOnEnter) when its handle is made:
        ' that adds an empty row, and its combo cell throws on Items.Clear while it edits.
        Funker_DGV.EndEdit()
        ' Clearing rows and column items lets a repeated Load start empty instead of doubling
        ' entries.
        Funker_DGV.Rows.Clear()
        FunkerCol.Items.Clear()
        con.Close()
        con.Open()
        ' FunkerCol must be filled before checklist_Laden, which keeps only stored crew names
        ' found in these items.
        cmd.CommandText = "select Name from  Disponent"
        reader = cmd.ExecuteReader()
        While reader.Read = True
            FunkerCol.Items.Add(reader("Name").ToString)
        End While
        reader.Close()

        con.Close()

        'funktion eintragen
        con.Close()
        con.Open()
        cmd.CommandText = "select Funktion from Funktion"
        reader = cmd.ExecuteReader()
        While reader.Read = True
            Funktion_col.Items.Add(reader("Funktion").ToString)
        End While
        reader.Close()
        con.Close()

        'Namen ELT auslesen und in Danebenliegende Textfenster eintragen
        con.Close()
        con.Open()
        ' If several rows matched, the last one read would set the leader name.
        cmd.CommandText = "select Einsatzleiter from Einsatz where Einsatznummer = " & Einsatz_aktuell
        reader = cmd.ExecuteReader()
        While reader.Read = True
            NameELTXT.Text = reader.Item("Einsatzleiter").ToString
        End While
        reader.Close()
        con.Close()

        ' This text is written into the protocol by eintragen as the "Protokollierung" line.
        Protokollierung.Text = Funkruf.Dispo_Name


        ' Called after every pick list is filled, because restoring crew rows and checkbox states
        ' depends on them.
        checklist_Laden()


        ' Resets a red mandatory-field warning left from an earlier session of the form.
        Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldbackground

        ' Mono sizes the auto-sized Besatzung box (its panel docked at the bottom) higher than the
        ' room above the docked checklist panel, hiding the first item: the box gets that room.
        BesatzungBox.AutoSize = False
        BesatzungBox.Height = reseliche_Einstellungen_PNL.Top - BesatzungBox.Top

    End Sub

    ''' <summary>
    ''' Restores the stored checklist into the controls. If no row matches, the locals keep their
    ''' defaults, so all boxes stay unchecked and the grid stays empty.
    ''' </summary>
    Private Sub checklist_Laden()
        'udpate "blockiert"
        modus = "Load"


        Dim funkcb As Boolean = False
        Dim enleiterCB As Boolean = False
        Dim stärkeCB As Boolean = False
        Dim lageCB As Boolean = False
        Dim farbigcb As Boolean = False

        Dim funkrufzeit As String = ""
        Dim enleiterzeit As String = ""
        Dim stärkezeit As String = ""
        Dim lagezeit As String = ""

        Dim funker As String = ""

        ' Checklist is keyed by the incident number itself, the same value used in speichern and
        ' the ELFZ updates.
        cmd.CommandText = "select * from Checklist where ID = " & Einsatz_aktuell
        con.Close()

        con.Open()
        reader = cmd.ExecuteReader

        While reader.Read

            funkcb = reader("Leitstelle")
            funkrufzeit = reader("Leitstelle_Zeit").ToString()
            enleiterCB = reader("Einsatzleiter")
            enleiterzeit = reader("Einsatzleiter_Zeit").ToString()
            stärkeCB = reader("Stärke")
            stärkezeit = reader("Stärke_Zeit").ToString()
            lageCB = reader("Lagemeldung")
            lagezeit = reader("Lagemeldung_Zeit").ToString()
            farbigcb = reader("farbig")
            funker = reader("Funker").ToString

            Funkruf_TXT.Text = reader("ELFZ").ToString
        End While
        reader.Close()
        reader.Dispose()

        con.Close()

        ' The Funker column uses the format written by speichern, "name/function" pairs joined by
        ' "$". For example, "A/Funk 1$B/" yields the pairs "A/Funk 1" and "B/".
        Dim funkerarray() As String = funker.Split("$"c)

        For Each funktionspaar In funkerarray
            If funktionspaar <> vbNullString Then
                ' speichern writes a "/" for every row, so each stored pair splits into name and
                ' function, with the function possibly empty.
                Dim parts As String() = Split(funktionspaar, "/")

                ' Names no longer in the Disponent list are dropped here; the next speichern then
                ' removes them from the stored string too.
                If FunkerCol.Items.Contains(parts(0)) Then

                    Dim drow As DataGridViewRow = New DataGridViewRow()

                    drow.CreateCells(Funker_DGV)
                    drow.Cells(0).Value = parts(0) 'funkrufname
                    drow.Cells(1).Value = parts(1) 'Funk 1
                    ' The third column acts as the remove control; Funker_DGV_CellContentClick
                    ' deletes a row when column 2 is clicked.
                    drow.Cells(2).Value = "<---"


                    Funker_DGV.Rows.Add(drow)


                End If
            End If
        Next

        ' The stored time is placed before Checked is set, because setting Checked fires the
        ' handler. That handler keeps any time that isn't the "  :  :" placeholder. No event fires
        ' when the stored flag equals the box's current state.
        If funkcb = True Then
            LSTbenachrichtigtzeit.Text = funkrufzeit
        End If
        LeitstelleinformiertCB.Checked = funkcb

        If enleiterCB = True Then
            ELbenachrichtigtzeit.Text = enleiterzeit
        End If
        EinsatzleiterCB.Checked = enleiterCB


        If stärkeCB = True Then
            Stärkeaufgenommenzeit.Text = stärkezeit
        End If
        stärkemeldungCB.Checked = stärkeCB


        If lageCB = True Then
            LagemeldungaufgenommenZeit.Text = lagezeit
        End If
        Me.LageCB.Checked = lageCB


        Meldungenhervorheben_CB.Checked = farbigcb

        ' Shows the type of the restored vehicle; nothing is looked up when no vehicle is stored.
        typsuchen()


        'update "normal"
        modus = "normal"

        Me.Refresh()
    End Sub

#End Region


    ''' <summary>
    ''' Checking the box requires a vehicle name. Resetting Checked to False re-enters this handler,
    ''' which runs the unchecked branch (and saves in normal mode); the outer call then continues
    ''' with the box already unchecked.
    ''' </summary>
    Private Sub LeitstelleinformiertCB_CheckedChanged(sender As Object, e As EventArgs) Handles LeitstelleinformiertCB.CheckedChanged

        If LeitstelleinformiertCB.Checked = True And Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            Funkruf_TXT.Focus()
            LeitstelleinformiertCB.Checked = False
        End If


        If LeitstelleinformiertCB.Checked = True And Funkruf_TXT.Text <> "" Then

            ' The current time is stamped only over the "  :  :" placeholder, so a time restored
            ' at load is kept.
            If LSTbenachrichtigtzeit.Text = "  :  :" Then
                LSTbenachrichtigtzeit.Text = DateTime.Now.ToString("HH:mm:ss")
            End If

            LSTbenachrichtigtzeit.Enabled = True
            LeitstelleinformiertCB.Text = "Leitstelle informiert, das Einsatzleitung übernommen wurde."
            LeitstelleinformiertCB.ForeColor = Color.Green


            ' The protocol entry carries the vehicle name as the sender and the dispatcher's short
            ' name.
            If modus = "normal" Then meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Einsatzleitung übernommen", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")

            'Datensatz an anderen Computer senden
            If modus = "normal" Then My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")

        End If


        ' Unchecking resets the time to the placeholder, so checking again later stamps a fresh
        ' time.
        If LeitstelleinformiertCB.Checked = False Then
            LSTbenachrichtigtzeit.Enabled = False
            LSTbenachrichtigtzeit.Text = "  :  :"

            LeitstelleinformiertCB.ForeColor = Color.Red
            LeitstelleinformiertCB.Text = "Leitstelle informiert, das Einsatzleitung übernommen wurde ?"

        End If

        ' The close button state is recalculated before the full row is written by speichern.
        alles_gescheckt()
        If modus = "normal" Then speichern()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the control-centre box. In addition, the leader name field is
    ''' editable through NameELTXT_Click only while this box is unchecked, which the cursor and
    ''' tooltip reflect.
    ''' </summary>
    Private Sub EinsatzleiterCB_CheckedChanged(sender As Object, e As EventArgs) Handles EinsatzleiterCB.CheckedChanged
        If EinsatzleiterCB.Checked = True And Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()

            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            Funkruf_TXT.Focus()
            EinsatzleiterCB.Checked = False
        End If

        If EinsatzleiterCB.Checked = True And Funkruf_TXT.Text <> "" Then

            If ELbenachrichtigtzeit.Text = "  :  :" Then
                ELbenachrichtigtzeit.Text = DateTime.Now.ToString("HH:mm:ss")
            End If

            ELbenachrichtigtzeit.Enabled = True
            EinsatzleiterCB.Text = "Einsatzleiter bekannt."
            EinsatzleiterCB.ForeColor = Color.Green
            'Cursor beim Hover
            NameELTXT.Cursor = Cursors.Default
            'Tooltip deaktivieren
            ToolTip1.Active = False

            If modus = "normal" Then meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Einsatzleiter geändert in " & NameELTXT.Text, DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")
            'Datensatz an anderen Computer senden
            If modus = "normal" Then My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")

        End If

        ' Reverting to an IBeam cursor and an active tooltip matches NameELTXT_Click, which
        ' prompts only while this box is unchecked.
        If EinsatzleiterCB.Checked = False Then
            ELbenachrichtigtzeit.Enabled = False
            ELbenachrichtigtzeit.Text = "  :  :"

            EinsatzleiterCB.ForeColor = Color.Red
            EinsatzleiterCB.Text = "Einsatzleiter bekannt ?"
            'Cursor beim Hover
            NameELTXT.Cursor = Cursors.IBeam
            'Tooltip vaktivieren
            ToolTip1.Active = True
        End If
        alles_gescheckt()
        If modus = "normal" Then speichern()
    End Sub
    ''' <summary>
    ''' Follows the same check, stamp, log and save pattern for the strength report.
    ''' </summary>
    Private Sub stärkemeldungCB_CheckedChanged(sender As Object, e As EventArgs) Handles stärkemeldungCB.CheckedChanged

        If stärkemeldungCB.Checked = True And Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            Funkruf_TXT.Focus()
            stärkemeldungCB.Checked = False
        End If

        If stärkemeldungCB.Checked = True And Funkruf_TXT.Text <> "" Then
            If Stärkeaufgenommenzeit.Text = "  :  :" Then
                Stärkeaufgenommenzeit.Text = DateTime.Now.ToString("HH:mm:ss")
            End If


            Stärkeaufgenommenzeit.Enabled = True
            stärkemeldungCB.ForeColor = Color.Green
            stärkemeldungCB.Text = "Stärkemeldungen aufgenommen."

            If modus = "normal" Then meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Stärkemeldungen aufgenommen", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")
            'Datensatz an anderen Computer senden
            If modus = "normal" Then My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")

        End If

        If stärkemeldungCB.Checked = False Then
            Stärkeaufgenommenzeit.Enabled = False
            Stärkeaufgenommenzeit.Text = "  :  :"

            stärkemeldungCB.ForeColor = Color.Red
            stärkemeldungCB.Text = "Stärkemeldungen aufgenommen ?"
        End If
        alles_gescheckt()
        If modus = "normal" Then speichern()
    End Sub

    ''' <summary>
    ''' Follows the same check, stamp, log and save pattern for the situation report.
    ''' </summary>
    Private Sub LageCB_CheckedChanged(sender As Object, e As EventArgs) Handles LageCB.CheckedChanged
        If LageCB.Checked = True And Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()
            Funkruf_TXT.Focus()
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            LageCB.Checked = False
        End If

        If LageCB.Checked = True And Funkruf_TXT.Text <> "" Then

            If LagemeldungaufgenommenZeit.Text = "  :  :" Then
                LagemeldungaufgenommenZeit.Text = DateTime.Now.ToString("HH:mm:ss")
            End If

            LagemeldungaufgenommenZeit.Enabled = True
            LageCB.ForeColor = Color.Green
            LageCB.Text = "Lagemeldung vorhanden."

            If modus = "normal" Then meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Lagemeldung aufgenommen", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")
            'Datensatz an anderen Computer senden
            If modus = "normal" Then My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")

        End If

        If LageCB.Checked = False Then
            LagemeldungaufgenommenZeit.Enabled = False
            LagemeldungaufgenommenZeit.Text = "  :  :"

            LageCB.ForeColor = Color.Red
            LageCB.Text = "Lagemeldung vorhanden ?"
        End If
        alles_gescheckt()
        If modus = "normal" Then speichern()
    End Sub

    ''' <summary>
    ''' Uses Else, so after resetting Checked for a missing vehicle, the re-entered call handles
    ''' display and saving. This box does not count toward enabling the close button.
    ''' </summary>
    Public Sub Meldungenhervorheben_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Meldungenhervorheben_CB.CheckedChanged
        If Meldungenhervorheben_CB.Checked = True And Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()
            Funkruf_TXT.Focus()
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            Meldungenhervorheben_CB.Checked = False
        Else
            ' The send in this branch does not test modus, so restoring a stored true value at
            ' load also sends an update.
            If Meldungenhervorheben_CB.Checked = True And Funkruf_TXT.Text <> "" Then

                Meldungenhervorheben_CB.Text = "Meldungen von / an " & Funkruf_TXT.Text & "  werden farbig hervorheben."
                Meldungenhervorheben_CB.ForeColor = Color.Green
                'Datensatz an anderen Computer senden
                My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")
            End If

            If Meldungenhervorheben_CB.Checked = False Then
                Meldungenhervorheben_CB.Text = "Meldungen von / an Funkrufnamen farbig hervorheben ?"
                Meldungenhervorheben_CB.ForeColor = Color.Black
            End If
            alles_gescheckt()
            ' In normal mode the row is saved and an update is sent.
            If modus = "normal" Then
                speichern()
                'Datensatz an anderen Computer senden
                My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches Funkruf with LIKE '%text%', so a partial name also matches. When several rows match,
    ''' the last one read sets the type; with no match, Typ_LBL keeps its previous text. The method
    ''' leaves con closed, so callers open it again afterwards.
    ''' </summary>
    Public Sub typsuchen()
        If Not Funkruf_TXT.Text = Nothing Then
            con.Close()
            con.Open()

            cmd.CommandText = "select * from Funkruf where Funkruf like ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Funkruf", "%" & Funkruf_TXT.Text & "%")

            reader = cmd.ExecuteReader()

            While reader.Read = True
                Typ_LBL.Text = reader("Typ").ToString
            End While

            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
            If Meldungenhervorheben_CB.Checked = True Then
                Meldungenhervorheben_CB.Text = "Meldungen an " & Funkruf_TXT.Text & "  werden farbig hervorheben."
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter stores only the vehicle name (ELFZ) in the checklist row; the checkbox columns are
    ''' written only by speichern.
    ''' </summary>
    Private Sub rufvon_KeyDown(sender As Object, e As KeyEventArgs) Handles Funkruf_TXT.KeyDown
        If e.KeyCode = Keys.Enter And Not Funkruf_TXT.Text = Nothing Then

            typsuchen()
            con.Open()
            cmd.CommandText = "update Checklist set ELFZ = ? where ID = " & Einsatz_aktuell
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ELFZ", Funkruf_TXT.Text)

            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()

        End If
    End Sub
    ''' <summary>
    ''' An emptied vehicle field clears the type. Typing into a field marked red by a warning
    ''' restores the normal mandatory background.
    ''' </summary>
    Private Sub rufvon_TextChanged(sender As Object, e As EventArgs) Handles Funkruf_TXT.TextChanged

        If Funkruf_TXT.Text = Nothing Then
            Typ_LBL.Text = Nothing
        End If

        If Not Funkruf_TXT.Text = "" And Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot Then
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldbackground
        End If

    End Sub

#Region "Besetzungsdaten"
    ''' <summary>
    ''' Requires a vehicle, then stores it, looks up its type and writes the crew into the protocol.
    ''' </summary>
    Private Sub EintragenBTN_Click(sender As Object, e As EventArgs) Handles EintragenBTN.Click
        If Funkruf_TXT.Text = "" Then
            Dim infodialog As New Info_Dialog("Bitte Fahrzeug auswählen", System.Drawing.Color.Red)
            infodialog.Show()
            Funkruf_TXT.BackColor = My.Forms.Funkruf.Pflichtfeldhinweisrot
            Funkruf_TXT.Focus()
            Exit Sub
        End If

        typsuchen()
        con.Open()
        cmd.CommandText = "update Checklist set ELFZ = ? where ID = " & Einsatz_aktuell
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ELFZ", Funkruf_TXT.Text)

        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()


        eintragen()
    End Sub
    ''' <summary>
    ''' Writes the crew into the radio protocol as a header, one line per crew row, the protocol
    ''' keeper and a "vehicle crewed" line, then saves and sends.
    ''' </summary>
    Public Sub eintragen()


        Dim platzzaehlen As Integer = 0

        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Einsatzteam besteht aus :", DateTime.Now.ToString, Funkruf.Dispo_Kürzel, "Info", "", False, "", "")

        ' Rows.Count - 2 skips the grid's trailing new-row placeholder.
        For X As Integer = 0 To Funker_DGV.Rows.Count - 2
            ' Each crew line is timestamped one second later than the previous one so the entries
            ' keep their order. With two crew rows, they get now+1s and now+2s.
            meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", platzzaehlen + 1 & " " & Funker_DGV.Rows(X).Cells(0).Value & " ( " & Funker_DGV.Rows(X).Cells(1).Value & " ) ", DateTime.Now.AddSeconds(platzzaehlen + 1), Funkruf.Dispo_Kürzel, "Info", "", False, "", "")
            platzzaehlen += 1
        Next


        ' After the loop platzzaehlen equals the number of crew rows, so with two rows this line
        ' gets now+3s and the final line now+4s.
        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Protokollierung: " & Protokollierung.Text, DateTime.Now.AddSeconds(platzzaehlen + 1), Funkruf.Dispo_Kürzel, "Info", "", False, "", "")


        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_TXT.Text, "Leitstelle", "Sie haben den " & Funkruf_TXT.Text & " (Typ = " & Typ_LBL.Text & ") besetzt", DateTime.Now.AddSeconds(platzzaehlen + 2), Funkruf.Dispo_Kürzel, "Info", "", False, "", "")

        speichern()

        'Datensatz an anderen Computer senden
        My.Forms.Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub
#End Region

    ''' <summary>
    ''' Prompts only while the leader box is unchecked. Each round shows the stored name as the
    ''' default.
    ''' </summary>
    Private Sub NameELTXT_Click(sender As Object, e As EventArgs) Handles NameELTXT.Click
        If Not EinsatzleiterCB.Checked Then

            Do
                Dim einsatzleiter As String = Nothing
                cmd.CommandText = "select * from Einsatz where Einsatznummer = " & Einsatz_aktuell

                con.Open()
                reader = cmd.ExecuteReader()
                While reader.Read = True
                    einsatzleiter = reader("Einsatzleiter").ToString
                End While
                reader.Close()
                con.Close()


                ' InputBox returns an empty string on Cancel, so the loop repeats until a
                ' non-empty name is entered.
                einsatzleiter = InputBox("Bitte Namen des Einsatzleiters eingeben", "Einsatzleiter festlegen", einsatzleiter)
                If Not einsatzleiter = "" Then
                    NameELTXT.Text = einsatzleiter
                    con.Close()
                    con.Open()
                    ' Only the Einsatz table is updated here; the checklist row itself is
                    ' unchanged.
                    cmd.CommandText = "update Einsatz set Einsatzleiter = ? where Einsatznummer = " & Einsatz_aktuell
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Einsatzleiter", NameELTXT.Text)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()
                    Exit Do
                Else
                    Dim infodialog As New Info_Dialog("Bitte Namen des Einsatzleiters eingeben", System.Drawing.Color.Red)
                    infodialog.Show()
                End If
            Loop
        End If
    End Sub

#Region "DGV Funkname / Funktion"

    ''' <summary>
    ''' A click in column 2 removes the current row unless its name cell is empty, which keeps the
    ''' new-row placeholder. The removal reaches the database on the next speichern call.
    ''' </summary>
    Private Sub Funker_DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Funker_DGV.CellContentClick
        Dim colindex As Integer = Funker_DGV.CurrentCellAddress.X
        If colindex = 2 And Not Funker_DGV.CurrentRow.Cells(0).Value Is Nothing Then
            Funker_DGV.Rows.RemoveAt(Funker_DGV.CurrentRow.Index)
        End If
    End Sub
    ''' <summary>
    ''' Offers each dispatcher name at most once across the grid. For example, with names A, B and
    ''' C, row 0 holding A and row 1 being edited with B, row 1's list becomes B and C, with B
    ''' selected.
    ''' </summary>
    Private Sub Funker_DGV_EditingControlShowing(ByVal sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Funker_DGV.EditingControlShowing
        ' Nur auf Spalte Funkername reagieren
        If Not Funker_DGV.CurrentCell.ColumnIndex = FunkerCol.DisplayIndex Then Exit Sub

        ' Control als ComboBox casten
        Dim cb As ComboBox = CType(e.Control, ComboBox)

        'Funkernamen auslesen und anzeigen
        con.Close()
        ' Mono's DataGridView begins editing (EditOnEnter) when its handle is made, before Load
        ' has set the connection.
        db_connection()

        ' Names are re-read on every edit, so dispatchers added to the database since Load appear
        ' in the list.
        cmd.CommandText = "select Name from  Disponent"


        con.Open()
        Dim Disponentenliste As New List(Of String)

        reader = cmd.ExecuteReader()

        While reader.Read = True
            Disponentenliste.Add(reader("Name").ToString)
        End While
        reader.Close()

        con.Close()
        ' A copy is made so that names taken by other rows can be removed while the full list
        ' stays intact.
        Dim lbIt As New List(Of String)(Disponentenliste)

        ' Vorherigen Wert ("aktueller") finden und aus der Liste nehmen
        Dim currentValue As String = Nothing

        ' The current row's own value is remembered rather than removed, so it can be reselected
        ' below.
        For X = 0 To Funker_DGV.Rows.Count - 1
            If Not IsNothing(Funker_DGV.Rows(X).Cells(0).Value) Then
                Dim value = Funker_DGV.Rows(X).Cells(0).Value

                ' Nicht den eigenen Wert aus de Liste nehmen
                If X = Funker_DGV.CurrentRow.Index Then
                    currentValue = value
                Else
                    lbIt.Remove(value)
                End If
            End If
        Next


        ' Einträge der Zelle setzen
        Dim member = New String() {cb.DisplayMember, cb.ValueMember}

        ' A ComboBox's Items cannot be changed while DataSource is set, so it is cleared before
        ' Items.Clear.
        cb.DataSource = Nothing
        cb.Items.Clear()
        cb.Items.AddRange(lbIt.ToArray)
        ' The display and value members saved before the reset are reapplied to the refilled box.
        cb.DisplayMember = member(0)
        cb.ValueMember = member(1)
        cb.SelectedItem = currentValue
    End Sub

    ''' <summary>
    ''' Rewrites every checklist column of the incident's row from the current controls, including
    ''' the placeholder time text of unchecked boxes.
    ''' </summary>
    Private Sub speichern()
        'Funker / Funktion in Datenbank eintragen

        Dim funkerstring As String = ""
        ' The new-row placeholder is skipped. An empty cell, such as a name without a function,
        ' is stored as an empty string.
        For X As Integer = 0 To Funker_DGV.Rows.Count - 2
            ' Each row adds "name/function$"; for example, rows A/Funk 1 and B with no function
            ' give "A/Funk 1$B/$".
            funkerstring = funkerstring & Funker_DGV.Rows(X).Cells(0).Value & "/" & Funker_DGV.Rows(X).Cells(1).Value & "$"
        Next
        ' Trim removes the trailing separator, giving "A/Funk 1$B/"; an empty grid stores an empty
        ' string.
        funkerstring = funkerstring.Trim("$"c)

        con.Open()
        ' CInt of a Boolean in VB gives -1 for True and 0 for False, and those values are written
        ' as quoted text.
        cmd.CommandText = "update Checklist set Leitstelle = '" & CInt(LeitstelleinformiertCB.Checked) & "',Leitstelle_Zeit = '" & LSTbenachrichtigtzeit.Text & "',Einsatzleiter = '" & CInt(EinsatzleiterCB.Checked) & "', Einsatzleiter_Zeit = '" & ELbenachrichtigtzeit.Text & "', Stärke = '" & CInt(stärkemeldungCB.Checked) & "', Stärke_Zeit = '" & Stärkeaufgenommenzeit.Text & "',Lagemeldung = '" & CInt(LageCB.Checked) & "',Lagemeldung_Zeit = '" & LagemeldungaufgenommenZeit.Text & "',farbig = '" & CInt(Meldungenhervorheben_CB.Checked) & "', Funker = ?,ELFZ = ? where ID = " & Einsatz_aktuell
        cmd.Parameters.Clear()
        ' Added in the same order as the two "?" in the statement, because OleDb binds them by
        ' position.
        cmd.Parameters.AddWithValue("@Funker", funkerstring)
        cmd.Parameters.AddWithValue("@ELFZ", Funkruf_TXT.Text)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        con.Close()
    End Sub

#End Region


    Private Sub schließenBTN_Click(sender As Object, e As EventArgs) Handles schließenBTN.Click
        Close()
    End Sub

    ''' <summary>
    ''' Enables closing only when all four report boxes are checked; the highlight box plays no
    ''' part. The two conditions are exact complements.
    ''' </summary>
    Private Sub alles_gescheckt()
        'alles erledigt --> Button freischalten
        If LeitstelleinformiertCB.Checked = True And EinsatzleiterCB.Checked = True And stärkemeldungCB.Checked = True And LageCB.Checked = True Then
            schließenBTN.Enabled = True
        End If
        If LeitstelleinformiertCB.Checked = False Or EinsatzleiterCB.Checked = False Or stärkemeldungCB.Checked = False Or LageCB.Checked = False Then
            schließenBTN.Enabled = False

        End If
    End Sub

End Class
