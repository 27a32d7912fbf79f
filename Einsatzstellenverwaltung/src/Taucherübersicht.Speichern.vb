' Saves, deletes and time-stamps dive team records for the current mission, in a table named after
' Einsatz_aktuell with the suffix "_Taucher". speichern reads the masked time boxes and the three
' pairs of entry/exit radio buttons into shared fields. It then inserts or updates one row
' depending on Speichermodus, registers a new row under gesperrt_id and writes radio log messages
' when the team status changed. Label clicks and radio buttons stamp the current time into the
' boxes that speichern later stores. The shared con and cmd are reopened for each write and closed
' after it, and sub-item 1 of a list item carries the row ID used by update, delete and
' Eintrag_Verweis.
Partial Public Class Taucherübersicht
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Fills cmd with positional parameters. Every one is named "?", so only the argument order
    ''' binds a value to its placeholder, and that order must match the order of the ? marks in
    ''' CommandText. Nothing is passed as an empty string.
    ''' </summary>
    Private Sub Parameter_setzen(ByVal ParamArray Werte() As Object)
        cmd.Parameters.Clear()
        For Each Wert As Object In Werte
            cmd.Parameters.AddWithValue("?", If(Wert, ""))
        Next
    End Sub

    Private Sub speichern()

        ' A partly typed time, where the mask is not complete, is stored as an empty string rather
        ' than as a fragment.
        If Anfangzeit_TXt.MaskCompleted = True Then
            AnfangZeit = Anfangzeit_TXt.Text
        Else
            AnfangZeit = ""
        End If
        If Ziel_Zeit_TXT.MaskCompleted = True Then
            ZielerreichtZeit = Ziel_Zeit_TXT.Text
        Else
            ZielerreichtZeit = ""
        End If
        If Ende_Zeit_TXT.MaskCompleted = True Then
            EndeZeit = Ende_Zeit_TXT.Text
        Else
            EndeZeit = ""
        End If

        ' A diver with neither radio button checked is stored with an empty status, as the loader
        ' reads it back (no button checked).
        E1Status = ""
        E2Status = ""
        STStatus = ""
        ' The ausstieg checks come after the einstieg checks, so if both buttons of a pair were
        ' checked the stored status would be "ausstieg".
        If E1_einstieg_RB.Checked = True Then
            E1Status = "einstieg"
        End If
        If E1_ausstieg_RB.Checked = True Then
            E1Status = "ausstieg"
        End If
        If E2_einstieg_RB.Checked = True Then
            E2Status = "einstieg"
        End If
        If E2_ausstieg_RB.Checked = True Then
            E2Status = "ausstieg"
        End If
        If ST_einstieg_RB.Checked = True Then
            STStatus = "einstieg"
        End If
        If ST_ausstieg_RB.Checked = True Then
            STStatus = "ausstieg"
        End If


        ' Closing first lets Open succeed whatever state an earlier call left the shared
        ' connection in.
        con.Close()
        con.Open()
        ' A new record has no previous status, so clearing alter_Einsatzstatus makes any chosen
        ' status count as a change further down.
        If Speichermodus = "neu" Then
            alter_Einsatzstatus = ""
            ' There are 45 columns and 45 placeholders. A new column needs a column name, a ? and
            ' a value at the same position in the following call.
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Taucher (ENR, Beginn, Funkruf, Boot, Kanal, Gewässer, Aufgabe, Truppname, Taucheinsatzführer, Lufttemperatur, Wassertemperatur, Strömung, Tauchtiefe, Einsatzstatus, Bemerkung, Anfang, Zielerreicht, Ende, ET1Name, ET1Signalmann, ET1Bar, ET1Tauchgerät, ET1Druckende, ET2Name, ET2Signalmann, ET2Bar, ET2Tauchgerät, ET2Druckende, STName, STSignalmann, STBar, STTauchgerät, STDruckende, ET1Tauchdauer, ET1Einstiegszeit, ET1Ausstiegszeit, ET1STatus, ET2Tauchdauer, ET2Einstiegszeit, ET2Ausstiegszeit, ET2STatus, STTauchdauer, STEinstiegszeit, STAusstiegszeit, STStatus) " &
                "values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' The mission number is the text before the first colon of Einsatz_CB, e.g. "12:Hafen"
            ' gives "12". Text without a colon is used whole.
            Parameter_setzen(Microsoft.VisualBasic.Split(Einsatz_CB.Text, ":").First, beginn_txt.Text, Funkruf_CB.Text, Sicherrungsboot_CB.Text, Kanal_Txt.Text, Gewässer_txt.Text, Aufgabe_TXT.Text, Teamname_TXT.Text, Taucheinsatzführer_CB.Text, Lufttemperatur_TXT.Text, Wassertemperatur_TXT.Text, Strömung_TXT.Text, Tauchtiefe_TXT.Text, Einsatzstatus_CB.Text, Bemerkungen_RTB.Text, AnfangZeit, ZielerreichtZeit, EndeZeit, Einsatztaucher1_CB.Text, Signalmann1_CB.Text, Bar1_CB.Text, Tauchgerätegröße1_TXT.Text, E1_Ende_Txt.Text, Einsatztaucher2_CB.Text, Signalmann2_CB.Text, Bar2_CB.Text, Tauchgerätegröße2_TXT.Text, E2_Ende_Txt.Text, Sicherungstaucher_CB.Text, Signalmann3_CB.Text, Bar3_CB.Text, Tauchgerätegröße3_TXT.Text, ST_Ende_Txt.Text, geplante_Tauchdauer1_TXT.Text, E1_einstiegZeit_MB.Text, E1_AussteigZeit_MB.Text, E1Status, geplante_Tauchdauer2_TXT.Text, E2_einstiegZeit_MB.Text, E2_AussteigZeit_MB.Text, E2Status, geplante_Tauchdauer3_TXT.Text, ST_einstiegZeit_MB.Text, ST_AussteigZeit_MB.Text, STStatus)
        Else
            ' Takes the same 45 values in the same order as the insert, plus the row ID as the
            ' last parameter for the trailing where ID = ?.
            cmd.CommandText = "update " & Einsatz_aktuell & "_Taucher set ENR = ?, Beginn = ?, Funkruf = ?, Boot = ?, Kanal = ?, Gewässer = ?, Aufgabe = ?, Truppname = ?, Taucheinsatzführer = ?, Lufttemperatur = ?, Wassertemperatur = ?, Strömung = ?, Tauchtiefe = ?, Einsatzstatus = ?, Bemerkung = ?,  Anfang = ?, Zielerreicht = ?, Ende = ?, ET1Name = ?, ET1Signalmann = ?, ET1Bar = ?, ET1Tauchgerät = ?, ET1Druckende = ?, ET2Name = ?, ET2Signalmann = ?, ET2Bar = ?,  ET2Tauchgerät = ?,  ET2Druckende = ?, STName = ?, STSignalmann = ?, STBar = ?, STTauchgerät = ?, STDruckende = ?, ET1Tauchdauer = ?, ET1Einstiegszeit = ?, ET1Ausstiegszeit = ?, ET1Status = ?, ET2Tauchdauer = ?, ET2Einstiegszeit = ?, ET2Ausstiegszeit = ?, ET2Status = ?, STTauchdauer = ?, STEinstiegszeit = ?, STAusstiegszeit = ?, STstatus = ?  where ID = ?"
            ' The ID is read from sub-item 1 of the selected list item, so update mode needs a
            ' selected item; with none, SelectedItems(0) throws.
            Parameter_setzen(Microsoft.VisualBasic.Split(Einsatz_CB.Text, ":").First, beginn_txt.Text, Funkruf_CB.Text, Sicherrungsboot_CB.Text, Kanal_Txt.Text, Gewässer_txt.Text, Aufgabe_TXT.Text, Teamname_TXT.Text, Taucheinsatzführer_CB.Text, Lufttemperatur_TXT.Text, Wassertemperatur_TXT.Text, Strömung_TXT.Text, Tauchtiefe_TXT.Text, Einsatzstatus_CB.Text, Bemerkungen_RTB.Text, AnfangZeit, ZielerreichtZeit, EndeZeit, Einsatztaucher1_CB.Text, Signalmann1_CB.Text, Bar1_CB.Text, Tauchgerätegröße1_TXT.Text, E1_Ende_Txt.Text, Einsatztaucher2_CB.Text, Signalmann2_CB.Text, Bar2_CB.Text, Tauchgerätegröße2_TXT.Text, E2_Ende_Txt.Text, Sicherungstaucher_CB.Text, Signalmann3_CB.Text, Bar3_CB.Text, Tauchgerätegröße3_TXT.Text, ST_Ende_Txt.Text, geplante_Tauchdauer1_TXT.Text, E1_einstiegZeit_MB.Text, E1_AussteigZeit_MB.Text, E1Status, geplante_Tauchdauer2_TXT.Text, E2_einstiegZeit_MB.Text, E2_AussteigZeit_MB.Text, E2Status, geplante_Tauchdauer3_TXT.Text, ST_einstiegZeit_MB.Text, ST_AussteigZeit_MB.Text, STStatus, CInt(Taucher_Übersicht_LV.SelectedItems(0).SubItems(1).Text))
        End If
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()


        If Speichermodus = "neu" Then
            ' The new row's ID is the one this insert generated on the still open connection.
            cmd.CommandText = "select @@IDENTITY"
            ' The lock key is the control's name followed by the new ID, e.g. Name
            ' "Taucherübersicht" and ID 17 give "Taucherübersicht17". The same key is later passed
            ' to the radio log and alarm calls.
            gesperrt_id = Me.Name & CStr(cmd.ExecuteScalar)
        End If
        con.Close()
        If Speichermodus = "neu" Then
            'DB-Eintrag in gesperrte_einträge-DB erstellen
            gesperrte_Einträge.DB_insert(gesperrt_id)
        End If


        ' Log entries are written only when the status differs from alter_Einsatzstatus. Only the
        ' four statuses below produce a message, but any change still sends the funkprotokoll
        ' update.
        If alter_Einsatzstatus.ToString <> Einsatzstatus_CB.Text Then

            If Einsatzstatus_CB.Text = "Bereitstellung" Then
                Eintrag_funkprotokoll("sich in Bereitstellung")
            End If

            If Einsatzstatus_CB.Text = "Anfang" Then
                Eintrag_funkprotokoll("Einsatz Anfang")
            End If


            If Einsatzstatus_CB.Text = "Ziel erreicht" Then
                Eintrag_funkprotokoll("Ziel erreicht")
            End If

            If Einsatzstatus_CB.Text = "Einsatz Ende" Then
                Eintrag_funkprotokoll("Einsatz beendet")
            End If

            Funkruf.DB_Update_Senden("funkprotokoll")

        End If

        ' After a save the form is in "vorhanden" mode, so saving again without changing the mode
        ' runs the update branch.
        Speichermodus = "vorhanden"
        leeren()
        Dim dialog As New Info_Dialog("Tauchtrupp erfolgreich gespeichert", Color.Green)
        dialog.Show()
        ' The Taucher update is sent after every save. The funkprotokoll update is sent again
        ' whether or not a status message was written.
        Funkruf.DB_Update_Senden("Taucher")
        Funkruf.DB_Update_Senden("funkprotokoll")
    End Sub

    ''' <summary>
    ''' Writes one radio log line for the team, e.g. team "Alpha" and Meldung "Ziel erreicht" give
    ''' "Trauchtrupp  Alpha meldet Ziel erreicht". It passes the current time in the culture's
    ''' default format, Funkruf.Dispo_Kürzel, the mission number split as in speichern, and
    ''' gesperrt_id, which ties the entry to this team's record.
    ''' </summary>
    Private Sub Eintrag_funkprotokoll(ByVal Meldung As String)
        meldungen.Meldung_Funkptrotokoll_eintragen(Funkruf_CB.Text, "Taucher", "Trauchtrupp  " & Teamname_TXT.Text & " meldet " & Meldung, Date.Now.ToString, Funkruf.Dispo_Kürzel, "Taucher", Microsoft.VisualBasic.Split(Einsatz_CB.Text, ":").First, False, "", gesperrt_id)
    End Sub

    ''' <summary>
    ''' Stamps the current time as "dd.MM.yyyy HH:mm". An already complete time is replaced only
    ''' after the user confirms; an empty or partial one is overwritten directly.
    ''' </summary>
    Private Sub Anfang_LBL_Click(sender As Object, e As EventArgs) Handles Anfang_LBL.Click

        If Anfangzeit_TXt.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Anfangs Zeit " & Anfangzeit_TXt.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Anfangzeit_TXt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If
        Else
            Anfangzeit_TXt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the start time, applied to the time the target was reached.
    ''' </summary>
    Private Sub Zielereicht_LBL_Click(sender As Object, e As EventArgs) Handles Zielereicht_LBL.Click

        If Ziel_Zeit_TXT.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Ziel erreicht Zeit " & Ziel_Zeit_TXT.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Ziel_Zeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If
        Else
            Ziel_Zeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the start time, applied to the end time.
    ''' </summary>
    Private Sub Ende_LBL_Click(sender As Object, e As EventArgs) Handles Ende_LBL.Click
        If Ende_Zeit_TXT.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Endzeit " & Ende_Zeit_TXT.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Ende_Zeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            End If
        Else
            Ende_Zeit_TXT.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, so the If limits the work to the
    ''' moment it becomes checked. The entry time is overwritten without asking, and an existing
    ''' exit time is only offered for clearing.
    ''' </summary>
    Private Sub E1_einstieg_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles E1_einstieg_RB.CheckedChanged
        If E1_einstieg_RB.Checked = True Then
            E1_einstiegZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")

            If E1_AussteigZeit_MB.MaskCompleted = True Then
                If MsgBox("Soll die hinterlegte Ausstiegszeit gelöscht werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    E1_AussteigZeit_MB.Clear()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stamps the exit time whenever the exit button becomes checked, replacing any earlier exit
    ''' time without asking.
    ''' </summary>
    Private Sub E1_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles E1_ausstieg_RB.CheckedChanged
        If E1_ausstieg_RB.Checked = True Then
            E1_AussteigZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' Same entry handling as for the first diver, applied to the second diver's boxes.
    ''' </summary>
    Private Sub E2_einstieg_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles E2_einstieg_RB.CheckedChanged
        If E2_einstieg_RB.Checked = True Then
            E2_einstiegZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            If E2_AussteigZeit_MB.MaskCompleted = True Then
                If MsgBox("Soll die hinterlegte Ausstiegszeit gelöscht werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    E2_AussteigZeit_MB.Clear()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same exit stamping as for the first diver, applied to the second diver.
    ''' </summary>
    Private Sub E2_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles E2_ausstieg_RB.CheckedChanged
        If E2_ausstieg_RB.Checked = True Then
            E2_AussteigZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' Same entry handling as for the first diver, applied to the safety diver's boxes.
    ''' </summary>
    Private Sub ST_einstieg_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles ST_einstieg_RB.CheckedChanged
        If ST_einstieg_RB.Checked = True Then
            ST_einstiegZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            If ST_AussteigZeit_MB.MaskCompleted = True Then
                If MsgBox("Soll die hinterlegte Ausstiegszeit gelöscht werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ST_AussteigZeit_MB.Clear()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same exit stamping as for the first diver, applied to the safety diver.
    ''' </summary>
    Private Sub ST_ausstieg_RB_CheckedChanged(sender As Object, e As EventArgs) Handles ST_ausstieg_RB.CheckedChanged
        If ST_ausstieg_RB.Checked = True Then
            ST_AussteigZeit_MB.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected team. The confirmation text takes the name from sub-item 2, and the delete
    ''' takes the ID from sub-item 1, both of SelectedItems(0).
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        If MsgBox("Wollen den ausgewählten Tauchtrupp " & Taucher_Übersicht_LV.SelectedItems(0).SubItems(2).Text.ToString & " wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            '---- Wecker löschen
            If Wecker_BTN.Tag.ToString <> "" Then
                ' The alarm is removed only when Wecker_BTN carries a non-empty Tag. Both the
                ' lookup of its label and the removal use gesperrt_id.
                Wecker_code.Wecker_löschen(gesperrt_id, Wecker_code.Wecker_Bezeichnung("", gesperrt_id))
            End If

            con.Close()
            con.Open()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_Taucher where ID = ?"
            ' Only the row ID is bound, so the single ? in the delete statement takes it.
            Parameter_setzen(CInt(Taucher_Übersicht_LV.SelectedItems(0).SubItems(1).Text))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            con.Close()

            Dim dialog As New Info_Dialog("Tauchtrupp " & Taucher_Übersicht_LV.SelectedItems(0).SubItems(2).Text & " erfolgreich gelöscht", Color.Green)
            dialog.Show()
            ' The lock entry for gesperrt_id is removed only after the row has been deleted and
            ' the connection closed.
            gesperrte_Einträge.Eintrag_löschen(gesperrt_id)

            leeren()
            Funkruf.DB_Update_Senden("Taucher")
        End If

    End Sub

    Private Sub Eintrag_Verweis(ByVal Verweis_Name As String, ByVal ID As String)
        ' The ID stands in sub-item 1; the item text is the status.
        If Verweis_Name.Contains("Taucherübersicht") Then
            ' Matches on the ID text exactly. First throws if no item in the list has that ID.
            Dim Trupp As ListViewItem = Taucher_Übersicht_LV.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = ID)
            ' Selecting the item and scrolling it into view puts the referenced team in front of
            ' the user.
            Trupp.Selected = True
            Trupp.EnsureVisible()
        End If
    End Sub
End Class
