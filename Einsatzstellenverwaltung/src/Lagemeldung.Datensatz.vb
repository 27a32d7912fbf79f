' Saves, lists and reloads situation reports (Lagemeldung) for the current operation, using tables
' whose names start with Einsatz_aktuell and the shared con, cmd and reader objects.
' einsätze_laden fills Einsatz_CB with entries of the form "ENR:Straße Ort: Alarmstichwort".
' Picking an entry makes Lagemeldung_Versionen_Laden list that incident's reports and load the
' newest one through Lagemeldung_laden. speichern inserts the form's values as a new row, updates
' the stored keyword, writes a radio-log entry and then reloads the list so the saved report is
' shown. speichern, Lagemeldung_Versionen_Laden and Lagemeldung_laden all read the incident number
' as the text before the first colon, so the item format and that parsing must change together.
Imports System.Data.OleDb

Partial Public Class Lagemeldung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form as a new report row, then updates the keyword, shows a confirmation, logs
    ''' the save in the radio protocol and refreshes the version list. The connection is closed and
    ''' reopened around each database step.
    ''' </summary>
    Public Sub speichern()

        ' The time defaults to now. A fully filled time mask replaces it. A mask with only its
        ' required positions filled gets "00" appended as the seconds before conversion.
        Dim Zeit As Date = DateTime.Now.ToString("HH:mm:ss")
        If Me.Meldungzeit_MB.MaskFull = True Then
            Zeit = Me.Meldungzeit_MB.Text
        ElseIf Me.Meldungzeit_MB.MaskCompleted = True And Me.Meldungzeit_MB.MaskFull = False Then
            Zeit = Me.Meldungzeit_MB.Text & "00"
        End If

        ' The date defaults to today and is taken from Datum_MB only when that mask is completely
        ' filled.
        Dim Datum As Date = DateTime.Now.ToString("dd.MM.yyyy")
        If Me.Datum_MB.MaskFull = True Then
            Datum = Datum_MB.Text
        End If

        ' Combo items look like "12:Street Place: Keyword", so element 0 is the incident number
        ' "12". An empty combo text gives "", which is stored as "0".
        Dim ENR() As String = Me.Einsatz_CB.Text.Split(":")
        Dim ENR_ As String = ENR(0)
        If ENR_ = Nothing Then ENR_ = "0"
        Dim fzStärke As String = ""
        Dim gesamtstaerke As String = ""
        ' CInt of a CheckState gives 0 for Unchecked, 1 for Checked and 2 for Indeterminate, and
        ' these digits are what the flag columns receive.
        Dim Lagewiegemeldet As String = CInt(Lagewiegemeldet_CB.CheckState).ToString
        Dim GSG As String = CInt(GSGEinsatz_CB.CheckState).ToString
        Dim FW As String = CInt(Feuerwehr_CB.CheckState).ToString
        Dim RD As String = CInt(RD_CB.CheckState).ToString
        Dim POL As String = CInt(Polizei_CB.CheckState).ToString
        Dim THW As String = CInt(THW_CB.CheckState).ToString
        Dim DLRG As String = CInt(DLRG_CB.CheckState).ToString
        Dim Stadtwerke As String = CInt(Energieversorger_CB.CheckState).ToString
        Dim DBNot As String = CInt(DBNot_CB.CheckState).ToString
        Dim KMRD As String = CInt(KMRD_CB.CheckState).ToString
        Dim Seelsorge As String = CInt(Notfallseelsorge_CB.CheckState).ToString
        Dim RHS As String = CInt(Rettungshundestaffel_CB.CheckState).ToString
        Dim Wasserwacht As String = CInt(Wasserwacht_CB.CheckState).ToString

        ' The radio buttons give Booleans, and CInt(True) is -1 in VB. These columns therefore
        ' receive "-1" or "0", unlike the checkbox columns above.
        Dim NS_Sichtung As String = CInt(keine_Sichtung_RB.Checked).ToString
        Dim ES_Sichtung As String = CInt(erste_Sichtung_RB.Checked).ToString
        Dim ZS_Sichtung As String = CInt(zweite_Sichtung_RB.Checked).ToString
        Dim NicAngef_Sichtung As String = CInt(NA_RB.Checked).ToString
        Dim ImmBesEingr_Sichtung As String = CInt(FW_RB.Checked).ToString
        Dim Rettabbrech_Sichtung As String = CInt(RA_RB.Checked).ToString
        Dim LNA As String = CInt(LNA_CB.CheckState).ToString

        ' Empty count boxes are set to "0" in the form itself, so the user sees the zeros and the
        ' insert never gets an empty count.
        If tote_TXT.Text = Nothing Then
            tote_TXT.Text = "0"
        End If
        If verletzt_TXT.Text = Nothing Then
            verletzt_TXT.Text = "0"
        End If
        If gerettet_TXT.Text = Nothing Then
            gerettet_TXT.Text = "0"
        End If
        If vermisst_TXT.Text = Nothing Then
            vermisst_TXT.Text = "0"
        End If
        If Betroffene_TXT.Text = Nothing Then
            Betroffene_TXT.Text = "0"
        End If

        ' The string is compared numerically with 0. Only for incident 0 are the current and total
        ' vehicle strengths taken from Fahrzeuge; for any other incident both columns are saved
        ' empty.
        If ENR_ = 0 Then
            fzStärke = Fahrzeuge.aktuelle_Stärke_anzeigen()
            gesamtstaerke = Fahrzeuge.Gesamtstärke_anzeigen()
        End If
        ' Opening an OleDbConnection that is already open throws, and closing a closed one does
        ' nothing, so closing first lets Open succeed whatever state earlier code left behind.
        con.Close()
        con.Open()

        ' Each value is written as a quoted literal, and apostrophes in free text are doubled so
        ' they stay inside the literal. Column Zeit gets date and time together, which is the sort
        ' key used in Lagemeldung_Versionen_Laden. Uhrzeit and Datum hold the parts separately for
        ' display.
        cmd.CommandText = "insert into " & Einsatz_aktuell & "_Lagemeldung " &
            "(ENR, von, Zeit, Uhrzeit, Datum, wiegemeldet, GSG, UNNR, GSGNR, GSGtext,  FW, RD, POL, " &
            "THW, DLRG, Stadtwerke, DBNot, KMRD, Seelsorge, Rettungshundestaffel, Wasserwacht, " &
            "Verletzte, Vermgesucht, Vermgefunden, Tote, keine_Sichtung, erste_Sichtung, " &
            "zweite_Sichtung, Sicht_NA, Sicht_FW, Sicht_RA, Sicht_LNA, Schwarz1, Rot1, Gelb1, Grün1, " &
            "Blau1, Schwarz2, Rot2, Gelb2, Grün2, Blau2, Lagetext, erstelltvon, aktuelleStärke, gesamtStärke, Betroffene, Nachforderung) values ('" & ENR_ &
            "','" & Replace(Meldungvon_CB.Text, "'", "''") &
            "', '" & Datum & " " & Zeit &
            "', '" & Zeit &
            "','" & Datum &
            "', '" & Lagewiegemeldet &
            "', '" & GSG &
            "', '" & Replace(UnNummer_txt.Text, "'", "''") &
            "', '" & Replace(Gefahrstoffnummer_txt.Text, "'", "''") &
            "', '" & Replace(GSG_Freitext_TXT.Text, "'", "''") &
            "', '" & FW &
            "', '" & RD &
            "', '" & POL &
            "','" & THW &
            "', '" & DLRG &
            "', '" & Stadtwerke &
            "', '" & DBNot &
            "', '" & KMRD &
            "', '" & Seelsorge &
            "', '" & RHS &
            "',  '" & Wasserwacht &
            "', '" & Replace(verletzt_TXT.Text, "'", "''") &
            "','" & Replace(vermisst_TXT.Text, "'", "''") &
            "', '" & Replace(gerettet_TXT.Text, "'", "''") &
            "', '" & Replace(tote_TXT.Text, "'", "''") &
            "', '" & NS_Sichtung &
            "', '" & ES_Sichtung &
            "', '" & ZS_Sichtung &
            "', '" & NicAngef_Sichtung &
            "', '" & ImmBesEingr_Sichtung &
            "', '" & Rettabbrech_Sichtung &
            "', '" & LNA &
            "', '" & Replace(schwarz1_TXT.Text, "'", "''") &
            "', '" & Replace(rot1_TXT.Text, "'", "''") &
            "', '" & Replace(gelb1_TXT.Text, "'", "''") &
            "', '" & Replace(grün1_TXT.Text, "'", "''") &
            "', '" & Replace(blau1_TXT.Text, "'", "''") &
            "', '" & Replace(schwarz2_TXT.Text, "'", "''") &
            "', '" & Replace(rot2_TXT.Text, "'", "''") &
            "', '" & Replace(gelb2_TXT.Text, "'", "''") &
            "','" & Replace(grün2_TXT.Text, "'", "''") &
            "', '" & Replace(blau2_TXT.Text, "'", "''") &
            "', '" & Replace(Lagetext_TXT.Text, "'", "''") &
            "','" & Replace(Funkruf.Dispo_Name, "'", "''") &
            "','" & fzStärke & "','" & gesamtstaerke & "' ,'" & Replace(Betroffene_TXT.Text, "'", "''") & "','" & Replace(Nachforderung_TXT.Text, "'", "''") & "')"

        cmd.ExecuteNonQuery()

        ' @@Identity returns the last identity value generated on this connection, so it has to
        ' run before con.Close on the same open connection.
        Dim Letzteiddefehl = "Select @@Identity"
        cmd.CommandText = Letzteiddefehl
        Dim lageid As String = cmd.ExecuteScalar.ToString
        con.Close()
        ' The report row is already inserted at this point. The keyword is taken from the text of
        ' the keyword box; an empty box (e.g. the incident's keyword is not in the list) leaves the
        ' stored keyword as it is.
        If Stichwort_CB.Text = "" Then
        ElseIf ENR_ = 0 Then

            ' For incident 0 the keyword is also written to the overall Einsatz table row whose
            ' Einsatznummer equals Einsatz_aktuell, as well as to the incident's own row below.
            cmd.CommandText = "update Einsatz set Alarmstichwort = '" & Replace(Stichwort_CB.Text, "'", "''") & "' where Einsatznummer = " & Einsatz_aktuell & ""
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()

            cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatz set Alarmstichwort = '" & Replace(Stichwort_CB.Text, "'", "''") & "' where ENR = " & ENR_ & ""
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()

        Else
            ' Any other incident only updates its own row in the per-operation _Einsatz table.
            cmd.CommandText = "update " & Einsatz_aktuell & "_Einsatz set Alarmstichwort = '" & Replace(Stichwort_CB.Text, "'", "''") & "' where ENR = " & ENR_ & ""
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
        End If


        ' Info_Dialog is shown non-modally, so the save continues while the message is visible.
        Dim meldung As New Info_Dialog("Lagemeldung erfolgreich gespeichert", Color.Green)
        meldung.Show()
        con.Close()

        con.Open()
        ' The highest ID in the report table is used as the reference for the protocol entry,
        ' giving a tag such as "Lagemeldung42".
        cmd.CommandText = "select max(ID) from " & Einsatz_aktuell & "_Lagemeldung"
        Dim maxid_Lagemeldung As String
        maxid_Lagemeldung = cmd.ExecuteScalar
        con.Close()

        ' The log entry is assigned to the vehicle found from the sender's call sign, uses the
        ' dispatcher's short name as author, and carries the report tag as its reference.
        meldungen.Meldung_Funkptrotokoll_eintragen("", "", "Lagemeldung von " & Meldungvon_CB.Text & " gespeichert", DateTime.Now.ToString, Funkruf.Dispo_Kürzel,
                          "Info", Fahrzeuge.get_FZ_ENR_from_Funkruf(Meldungvon_CB.Text), False, "", "Lagemeldung" & maxid_Lagemeldung)

        ' Sends the "funkprotokoll" update right after the entry is written.
        Funkruf.DB_Update_Senden("funkprotokoll")


        ' Reloading selects the last row by time and loads it into the form, so the form then
        ' shows the report as read back from the database.
        Lagemeldung_Versionen_Laden()
    End Sub

    ''' <summary>
    ''' Enables the version grid and loads the reports only while an incident is selected; with no
    ''' selection the grid is just disabled.
    ''' </summary>
    Private Sub EinsatzCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged
        If Einsatz_CB.SelectedItem IsNot Nothing Then

            Lagemeldung_Version_DGV.Enabled = True
            Lagemeldung_Versionen_Laden()
        Else

            Lagemeldung_Version_DGV.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds an OR filter from the status checkboxes and always includes 'Haupteinsatz'. For
    ''' example, with only "läuft" checked the text becomes ", status ='läuft' , status =
    ''' 'Haupteinsatz' ". After trimming the leading comma and turning the remaining comma into " or
    ''' ", it reads "status ='läuft' or status = 'Haupteinsatz'".
    ''' </summary>
    Public Sub einsätze_laden()
        Try


            Dim Selection_einsatzstatus As String = ""

            If CBX_E_ABGESCHLOSSEN.Checked = True Then

                Selection_einsatzstatus = Selection_einsatzstatus & ", status ='abgeschlossen' "
            End If
            If CBX_E_LAUFEND.Checked = True Then

                Selection_einsatzstatus = Selection_einsatzstatus & ", status ='läuft' "
            End If
            If CBX_E_Offen.Checked = True Then

                Selection_einsatzstatus = Selection_einsatzstatus & ", status ='offen' "
            End If


            Selection_einsatzstatus = Selection_einsatzstatus & ", status = 'Haupteinsatz' "

            ' Trim(",") removes only commas at the ends, and the status values contain no commas,
            ' so the Replace that follows turns exactly the separators into " or ".
            Selection_einsatzstatus = Selection_einsatzstatus.Trim(",")
            Selection_einsatzstatus = Selection_einsatzstatus.Replace(",", " or ")

            Selection_einsatzstatus = " Where " & Selection_einsatzstatus

            Einsatz_CB.Items.Clear()

            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz " & Selection_einsatzstatus & " order by ENR"
            con.Open()
            ' The handler is detached while the list is cleared and refilled, so the intermediate
            ' selection changes do not load report versions.
            RemoveHandler Einsatz_CB.SelectedIndexChanged, AddressOf EinsatzCB_SelectedIndexChanged
            reader = cmd.ExecuteReader

            While reader.Read = True

                Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ": " & reader("Alarmstichwort").ToString)
            End While
            reader.Close()
            con.Close()
            ' After the handler is reattached, setting index 0 fires it once and loads the first
            ' incident's reports. With an empty list this assignment throws, and the Catch below
            ' handles it.
            AddHandler Einsatz_CB.SelectedIndexChanged, AddressOf EinsatzCB_SelectedIndexChanged
            Einsatz_CB.SelectedIndex = 0

        Catch ex As Exception

            ' Errors are logged with the method and form name. A message box appears only when
            ' Funkruf.debug is set.
            Call Log.Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            If Funkruf.debug = True Then
                MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") & """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Toggling any of the three status checkboxes rebuilds the incident list with the new filter.
    ''' </summary>
    Private Sub CBX_E_STATUS_CheckedChanged(sender As Object, e As EventArgs) Handles CBX_E_Offen.CheckedChanged, CBX_E_LAUFEND.CheckedChanged, CBX_E_ABGESCHLOSSEN.CheckedChanged
        einsätze_laden()
    End Sub

    ''' <summary>
    ''' Wired to MouseClick, so a single click on a row loads that report. Cell 0 holds the report
    ''' ID.
    ''' </summary>
    Private Sub Lagemeldung_Version_DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Lagemeldung_Version_DGV.MouseClick

        If Me.Lagemeldung_Version_DGV.SelectedRows.Count = 1 Then

            Lagemeldung_laden(Lagemeldung_Version_DGV.SelectedRows(0).Cells(0).Value.ToString)

        End If
    End Sub


    ''' <summary>
    ''' Lists the selected incident's reports as "Uhrzeit | Datum | Von", sorted by the combined
    ''' Zeit column, and then loads the newest one.
    ''' </summary>
    Public Sub Lagemeldung_Versionen_Laden()

        Lagemeldung_Version_DGV.Rows.Clear()
        Me.Text = "Lagemeldung Einsatz " & Einsatz_CB.Text
        Dim ENR() As String = Me.Einsatz_CB.Text.Split(":")
        Dim ENR_ As String = ENR(0)
        If ENR_ = Nothing Then
            ENR_ = "0"
        End If


        ' An empty incident number falls back to 0, matching how speichern stores reports without
        ' a selected incident.
        cmd.CommandText = "select ID, Uhrzeit, Datum, Von from " & Einsatz_aktuell & "_Lagemeldung where ENR = " & ENR_ & " order by Zeit"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader

        While reader.Read

            Lagemeldung_Version_DGV.Rows.Add(
               reader("ID").ToString,
                  reader("Uhrzeit").ToString & "  |  " & reader("Datum").ToString & "  |  " & reader("Von").ToString & "")
        End While

        reader.Close()
        con.Close()

        ' Because rows are in time order, the last row is the latest report. Selecting it before
        ' reading SelectedRows(0) makes that row the one that gets loaded.
        If Lagemeldung_Version_DGV.RowCount > 0 Then

            Lagemeldung_Version_DGV.Rows(Lagemeldung_Version_DGV.RowCount - 1).Selected = True

            Lagemeldung_laden(Lagemeldung_Version_DGV.SelectedRows(0).Cells(0).Value.ToString)


        End If
    End Sub


    ''' <summary>
    ''' Clears the form with leeren and fills it from the report with the given ID, joined with its
    ''' incident row for street, place and keyword. lesen stays True for the whole load and is reset
    ''' at the end.
    ''' </summary>
    Public Sub Lagemeldung_laden(ByVal ID As String)
        leeren()
        lesen = True

        Dim ENR() As String = Me.Einsatz_CB.Text.Split(":")
        Dim ENR_ As String = ENR(0)
        If ENR_ = Nothing Then
            ENR_ = "0"
        End If


        Dim Einsatzname = Einsatz_aktuell

        ' The inner join returns nothing if the report's ENR has no matching incident row. The
        ' form then stays cleared.
        cmd.CommandText = "SELECT [" & Einsatzname & "_Einsatz].Straße, [" & Einsatzname & "_Einsatz].Ort, [" & Einsatzname & "_Einsatz].Alarmstichwort, [" & Einsatzname & "_Lagemeldung].* " &
                    "FROM " & Einsatzname & "_Lagemeldung INNER JOIN " & Einsatzname & "_Einsatz ON [" & Einsatzname & "_Lagemeldung].ENR = [" & Einsatzname & "_Einsatz].ENR " &
                    "WHERE ((([" & Einsatzname & "_Lagemeldung].ENR)=" & ENR_ & ") AND (([" & Einsatzname & "_Lagemeldung].ID)=" & ID & "));"

        con.Close()
        con.Open()
        reader = cmd.ExecuteReader


        ' Every returned row is written into the same controls, so if several rows matched, the
        ' last one would be shown.
        While reader.Read

            ' Setting the keyword fires Stichwort_CB_TextChanged, which sets the GSG checkbox from
            ' the keyword text. The stored GSG flag is read afterwards and so decides the final
            ' state.
            Stichwort_CB.Text = reader("Alarmstichwort").ToString
            einsatzbezeichnung = reader("Straße").ToString & " " & reader("Ort").ToString

            Meldungvon_CB.Text = reader("von").ToString
            Meldungzeit_MB.Text = reader("Uhrzeit").ToString
            Datum_MB.Text = reader("Datum").ToString
            ' Comparing the field text with False converts the string to Boolean. "False" or "0"
            ' count as unchecked, and "True" or any other number, such as "1" or "2", counts as
            ' checked. An empty field would not convert.
            If reader("wiegemeldet").ToString = False Then
                Lagewiegemeldet_CB.Checked = False
            Else
                Lagewiegemeldet_CB.Checked = True
            End If
            If reader("GSG").ToString = False Then
                GSGEinsatz_CB.Checked = False
            Else
                GSGEinsatz_CB.Checked = True
            End If
            UnNummer_txt.Text = reader("UNNR").ToString
            Gefahrstoffnummer_txt.Text = reader("GSGNR").ToString
            GSG_Freitext_TXT.Text = reader("GSGtext").ToString
            If reader("FW").ToString = False Then
                Feuerwehr_CB.Checked = False
            Else
                Feuerwehr_CB.Checked = True
            End If
            If reader("RD").ToString = False Then
                RD_CB.Checked = False
            Else
                RD_CB.Checked = True
            End If
            If reader("POL").ToString = False Then
                Polizei_CB.Checked = False
            Else
                Polizei_CB.Checked = True
            End If
            If reader("THW").ToString = False Then
                THW_CB.Checked = False
            Else
                THW_CB.Checked = True
            End If
            If reader("DLRG").ToString = False Then
                DLRG_CB.Checked = False
            Else
                DLRG_CB.Checked = True
            End If
            If reader("Stadtwerke").ToString = False Then
                Energieversorger_CB.Checked = False
            Else
                Energieversorger_CB.Checked = True
            End If
            If reader("DBNot").ToString = False Then
                DBNot_CB.Checked = False
            Else
                DBNot_CB.Checked = True
            End If
            If reader("KMRD").ToString = False Then
                KMRD_CB.Checked = False
            Else
                KMRD_CB.Checked = True
            End If
            If reader("Seelsorge").ToString = False Then
                Notfallseelsorge_CB.Checked = False
            Else
                Notfallseelsorge_CB.Checked = True
            End If
            If reader("Rettungshundestaffel").ToString = False Then
                Rettungshundestaffel_CB.Checked = False
            Else
                Rettungshundestaffel_CB.Checked = True
            End If
            If reader("Wasserwacht").ToString = False Then
                Wasserwacht_CB.Checked = False
            Else
                Wasserwacht_CB.Checked = True
            End If
            verletzt_TXT.Text = reader("Verletzte").ToString
            vermisst_TXT.Text = reader("Vermgesucht").ToString
            gerettet_TXT.Text = reader("Vermgefunden").ToString
            Betroffene_TXT.Text = reader("Betroffene").ToString
            tote_TXT.Text = reader("Tote").ToString
            ' Each true sighting flag checks its own radio button and clears the other two. If
            ' several flags were stored true, the last one checked here wins.
            If reader("keine_Sichtung").ToString Then
                keine_Sichtung_RB.Checked = True
                erste_Sichtung_RB.Checked = False
                zweite_Sichtung_RB.Checked = False
            End If
            If reader("erste_Sichtung").ToString Then
                erste_Sichtung_RB.Checked = True
                keine_Sichtung_RB.Checked = False
                zweite_Sichtung_RB.Checked = False

            End If
            If reader("zweite_sichtung").ToString Then
                zweite_Sichtung_RB.Checked = True
                keine_Sichtung_RB.Checked = False
                erste_Sichtung_RB.Checked = False

            End If
            ' The field values are converted implicitly to Boolean, so these columns must hold a
            ' value, not DBNull.
            NA_RB.Checked = reader("Sicht_NA")
            FW_RB.Checked = reader("Sicht_FW")
            RA_RB.Checked = reader("Sicht_RA")


            LNA_CB.Checked = reader("Sicht_LNA")
            schwarz1_TXT.Text = reader("Schwarz1").ToString
            rot1_TXT.Text = reader("Rot1").ToString
            gelb1_TXT.Text = reader("Gelb1").ToString
            blau1_TXT.Text = reader("Blau1").ToString
            grün1_TXT.Text = reader("Grün1").ToString
            schwarz2_TXT.Text = reader("Schwarz2").ToString
            rot2_TXT.Text = reader("Rot2").ToString
            gelb2_TXT.Text = reader("Gelb2").ToString
            blau2_TXT.Text = reader("Blau2").ToString
            grün2_TXT.Text = reader("Grün2").ToString
            Lagetext_TXT.Text = reader("Lagetext").ToString
            Nachforderung_TXT.Text = reader("Nachforderung").ToString

            ' The creator is shown on the label and kept in aufgenommenvon.
            Lagemeldung_aufgenommen_von_LBL.Text = "Lagemeldung aufgenommen von " & reader("erstelltvon").ToString
            aufgenommenvon = (reader("erstelltvon").ToString)

            ' Both transfer buttons are reset to transparent after a report is loaded.
            Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
            Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent

        End While

        reader.Close()
        con.Close()
        ' MANV runs once after the reader and connection are closed, with all count fields already
        ' filled.
        MANV()
        Me.lesen = False
    End Sub

    ''' <summary>
    ''' Removes the mandatory-field red once the keyword has text. It also checks the GSG box
    ''' exactly when the keyword contains "GSG" or "Gefahrgut", overwriting any manual choice on
    ''' every keyword change.
    ''' </summary>
    Private Sub Stichwort_CB_TextChanged(sender As Object, e As EventArgs) Handles Stichwort_CB.TextChanged


        If Stichwort_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Stichwort_CB.Text <> Nothing Then
            Stichwort_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If

        If Stichwort_CB.Text.ToString.Contains("GSG") Or Stichwort_CB.Text.ToString.Contains("Gefahrgut") Then
            Me.GSGEinsatz_CB.Checked = True
        Else
            Me.GSGEinsatz_CB.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' While the situation is reported as alarmed, the keyword group box is disabled.
    ''' </summary>
    Private Sub Lagewiegemeldet_CheckedChanged(sender As Object, e As EventArgs) Handles Lagewiegemeldet_CB.CheckedChanged

        If Lagewiegemeldet_CB.Checked = True Then
            Alarmstichwortbox.Enabled = False

        Else
            Alarmstichwortbox.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The GSG checkbox enables the hazardous-material box and marks both number fields orange.
    ''' Unchecking restores the control colour and disables the box.
    ''' </summary>
    Private Sub GSGEinsatz_CheckedChanged(sender As Object, e As EventArgs) Handles GSGEinsatz_CB.CheckedChanged
        If GSGEinsatz_CB.Checked = True Then
            Gefahrstoffnummerbox.Enabled = True
            UnNummer_txt.BackColor = Color.Orange
            Gefahrstoffnummer_txt.BackColor = Color.Orange
        Else
            UnNummer_txt.BackColor = SystemColors.Control
            Gefahrstoffnummer_txt.BackColor = SystemColors.Control
            Gefahrstoffnummerbox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace (Chr(8)) pass; every other key press is discarded, which keeps
    ''' these count fields numeric while typing.
    ''' </summary>
    Private Sub vermissttxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tote_TXT.KeyPress, vermisst_TXT.KeyPress, verletzt_TXT.KeyPress, gerettet_TXT.KeyPress, Betroffene_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> Chr(8) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Each key release in these count fields calls MANV with the current values.
    ''' </summary>
    Private Sub vermisst_TXT_KeyUp(sender As Object, e As KeyEventArgs) Handles tote_TXT.KeyUp, vermisst_TXT.KeyUp, verletzt_TXT.KeyUp
        MANV()
    End Sub

    ''' <summary>
    ''' The rescued field and its label are shown only while the missing count has text.
    ''' </summary>
    Private Sub vermissttxt_TextChanged(sender As Object, e As EventArgs) Handles vermisst_TXT.TextChanged
        If vermisst_TXT.Text <> Nothing Then

            verm_gerett.Visible = True
            gerettet_TXT.Visible = True

        Else
            verm_gerett.Visible = False
            gerettet_TXT.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button being unchecked, so only the newly checked radio
    ''' button switches the panels.
    ''' </summary>
    Private Sub erstesichtung_CheckedChanged(sender As Object, e As EventArgs) Handles erste_Sichtung_RB.CheckedChanged
        If erste_Sichtung_RB.Checked Then
            ErsteSichtungPanel.Enabled = True
            ZweiteSichtungPanel.Enabled = False
        End If
    End Sub

    Private Sub zweitesichtung_CheckedChanged(sender As Object, e As EventArgs) Handles zweite_Sichtung_RB.CheckedChanged
        If zweite_Sichtung_RB.Checked Then
            ErsteSichtungPanel.Enabled = False
            ZweiteSichtungPanel.Enabled = True
        End If
    End Sub

    Private Sub keineSichtung_CheckedChanged(sender As Object, e As EventArgs) Handles keine_Sichtung_RB.CheckedChanged
        If keine_Sichtung_RB.Checked Then
            ErsteSichtungPanel.Enabled = False
            ZweiteSichtungPanel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Warns and marks the field yellow when more people are rescued than reported missing. For
    ''' example, with missing 3 and rescued 5, 5 &gt; 3 triggers the warning. CInt is used only when
    ''' both fields have text.
    ''' </summary>
    Private Sub gerettet_TXT_KeyUp(sender As Object, e As KeyEventArgs) Handles gerettet_TXT.KeyUp
        MANV()
        If gerettet_TXT.Text <> Nothing And vermisst_TXT.Text <> Nothing Then

            If CInt(gerettet_TXT.Text) > CInt(vermisst_TXT.Text) Then
                MsgBox("Es können nicht mehr gerettete Personen eingetragen werden, als vermisst werden !" & vbNewLine & vbNewLine & "Bitte Eingabe überprüfen. ")
                gerettet_TXT.BackColor = Color.Yellow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val treats empty text as 0. The yellow mark is cleared once rescued is at most missing, for
    ''' example 3 against 3.
    ''' </summary>
    Private Sub gerettettxt_TextChanged(sender As Object, e As EventArgs) Handles gerettet_TXT.TextChanged
        If Val(gerettet_TXT.Text) < Val(vermisst_TXT.Text) Or Val(gerettet_TXT.Text) = Val(vermisst_TXT.Text) Then
            gerettet_TXT.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When it is attached, it clears the mandatory-field red once the
    ''' sender box has text.
    ''' </summary>
    Private Sub Meldungvontxt_TextChanged(sender As Object, e As EventArgs)
        If Meldungvon_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Meldungvon_CB.Text <> Nothing Then
            Meldungvon_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Meldungzeit_TextChanged(sender As Object, e As EventArgs) Handles Meldungzeit_MB.TextChanged
        ' "  :  :" is the mask's text with no digits entered, so the yellow highlight goes away
        ' once anything is typed.
        If Meldungzeit_MB.BackColor = Color.Yellow And Meldungzeit_MB.Text <> "  :  :" Then
            Meldungzeit_MB.BackColor = SystemColors.Window

        End If
    End Sub

    Private Sub Triage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grün2_TXT.KeyPress, rot2_TXT.KeyPress, schwarz2_TXT.KeyPress, gelb2_TXT.KeyPress, gelb1_TXT.KeyPress, grün1_TXT.KeyPress, rot1_TXT.KeyPress, schwarz1_TXT.KeyPress, blau2_TXT.KeyPress, blau1_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> Chr(8) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Shared by both transfer buttons. The sender decides whether the first or second sighting
    ''' fields are read. TryParse leaves 0 for empty fields. For example, rot 2, gelb 3, grün 4,
    ''' blau 1 and schwarz 1 give 10 injured and 1 dead. If all five values are 0, only a warning is
    ''' shown.
    ''' </summary>
    Private Sub WerteSichtungübertragenBTN_Click(sender As Object, e As EventArgs) Handles Werte2Sichtungübertragen_BTN.Click, Werte1Sichtungübertragen_BTN.Click
        Dim Schwarz As Integer
        Dim rot As Integer
        Dim gelb As Integer
        Dim grün As Integer
        Dim blau As Integer
        Dim Sichtungsator As Integer

        If sender Is Werte1Sichtungübertragen_BTN Then
            Integer.TryParse(schwarz1_TXT.Text, Schwarz)
            Integer.TryParse(rot1_TXT.Text, rot)
            Integer.TryParse(gelb1_TXT.Text, gelb)
            Integer.TryParse(grün1_TXT.Text, grün)
            Integer.TryParse(blau1_TXT.Text, blau)
            Sichtungsator = 1
        ElseIf sender Is Werte2Sichtungübertragen_BTN Then
            Integer.TryParse(schwarz2_TXT.Text, Schwarz)
            Integer.TryParse(rot2_TXT.Text, rot)
            Integer.TryParse(gelb2_TXT.Text, gelb)
            Integer.TryParse(grün2_TXT.Text, grün)
            Integer.TryParse(blau2_TXT.Text, blau)
            Sichtungsator = 2
        End If

        If Schwarz = 0 And rot = 0 And gelb = 0 And grün = 0 And blau = 0 Then
            Dim meldung As New Info_Dialog("Felder Inhalt = ""0"" bitte Eingaben überprüfen", Color.Red)
            meldung.Show()
        Else
            verletzt_TXT.Text = rot + gelb + grün + blau
            tote_TXT.Text = Schwarz
            WerteLBL.Visible = True
            WerteLBL.Text = "Werte aus " & Sichtungsator & ". Sichtung "
            ' Only the button that was clicked loses its highlight.
            CType(sender, System.Windows.Forms.Button).BackColor = Color.Transparent
            MANV()
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause and works only on the first sighting. Empty fields are filled with "0"
    ''' in the form before the all-zero check, so CInt below always receives digits.
    ''' </summary>
    Private Sub Werte1SichtungübertragenBTN_Click(sender As Object, e As EventArgs)

        If schwarz1_TXT.Text = "" And rot1_TXT.Text = "" And gelb1_TXT.Text = "" And grün1_TXT.Text = "" And blau1_TXT.Text = "" Then
            Dim meldung As New Info_Dialog("Alle Felder ohne Inhalt bitte Eingaben überprüfen", Color.Red)
            meldung.Show()
            Exit Sub

        Else
            If schwarz1_TXT.Text = "" Then
                schwarz1_TXT.Text = "0"
            End If


            If rot1_TXT.Text = "" Then
                rot1_TXT.Text = "0"
            End If


            If gelb1_TXT.Text = "" Then
                gelb1_TXT.Text = "0"
            End If

            If grün1_TXT.Text = "" Then
                grün1_TXT.Text = "0"
            End If

            If blau1_TXT.Text = "" Then
                blau1_TXT.Text = "0"
            End If

            If schwarz1_TXT.Text = "0" And rot1_TXT.Text = "0" And gelb1_TXT.Text = "0" And grün1_TXT.Text = "0" And blau1_TXT.Text = "0" Then
                Dim meldung As New Info_Dialog("Felder Inhalt = ""0"" bitte Eingaben überprüfen", Color.Red)
                meldung.Show()
            Else

                verletzt_TXT.Text = (CInt(rot1_TXT.Text) + (CInt(gelb1_TXT.Text)) + (CInt(grün1_TXT.Text)) + (CInt(blau1_TXT.Text))).ToString
                tote_TXT.Text = schwarz1_TXT.Text
                WerteLBL.Visible = True
                WerteLBL.Text = "Werte aus 1. Sichtung "
                Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent

                MANV()
            End If


        End If
    End Sub

End Class
