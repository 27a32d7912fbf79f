' Handles the actions of the breathing-apparatus monitoring control: acknowledging an emergency,
' counting teams for the statistics labels, deleting a team, copying a team's crew as a template,
' printing the overview and selecting an entry referred to from elsewhere. Database work goes
' through the shared con and cmd against a table named by the current operation number plus
' _Atemschutz. Each action closes the connection before opening it, so a connection left open
' cannot make Open fail. Changes are announced through Funkruf.DB_Update_Senden with the name of
' the changed view.
Imports System.Data.OleDb
Imports ESV1.Core

Partial Public Class Atemschutzüberwachung
    Inherits System.Windows.Forms.UserControl

#Region "Atemschutznotfall"

    ''' <summary>
    ''' The team is identified by the Trupp_ID in sub-item 5 of the selected list item, so an item
    ''' must be selected. The acknowledgement sets the flag to '0' and is written to the radio log,
    ''' using the operation number taken from the text before the first colon in Einsatz_CB. Both
    ''' the log and this overview are then announced as changed.
    ''' </summary>
    Private Sub AtemschnotfallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtemschnotfallToolStripMenuItem.Click
        con.Close()

        con.Open()

        cmd.CommandText = "update " & Einsatz_aktuell & "_Atemschutz set Atemschutznotfall = '0' where Trupp_ID = " & CLng(AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text)
        cmd.ExecuteNonQuery()


        con.Close()
        Meldungen.Meldung_Funkptrotokoll_eintragen("ASÜ", Funkruftxt.Text, "Atemschutznotfall von " & Trupp_txt.Text & " " & Teamname_TXT.Text & " quittiert", Date.Now.ToString, Funkruf.Dispo_Kürzel, "Atemschutzüberwachung", CStr(Split(Einsatz_CB.Text, ":")(0)), False, "", gesperrt_id)

        Funkruf.DB_Update_Senden("funkprotokoll")

        Funkruf.DB_Update_Senden("atemschutzüberwachung")

    End Sub

#End Region

#Region "Statistikfunktionen"
    ''' <summary>
    ''' Fills nine labels with row counts: all teams, three team kinds, and five stages from
    ''' Bereitstellung to Einsatz Ende. The scalar results are assigned to the label texts through
    ''' implicit conversion.
    ''' </summary>
    Private Sub statisitik()

        con.Close()

        con.Open()

        cmd.CommandText = "SELECT COUNT (*) FROM " & Einsatz_aktuell & "_Atemschutz"
        gesamt_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Trupp = 'Angriffstrupp'"
        Angriffstrupp_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Trupp = 'Sicherungstrupp'"
        Sicherungstrupp_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Trupp = 'CSA - Trupp'"
        CSA_Trupp_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Richtung = 'Bereitstellung'"
        Bereitstellung_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Richtung = 'Anfang'"
        Anfang_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Richtung = 'Ziel erreicht'"
        Ziel_erreicht_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Richtung = 'Rückmarsch'"
        Rückmarsch_LBL.Text = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM " & Einsatz_aktuell & "_Atemschutz WHERE Richtung = 'Einsatz Ende'"
        Einsatz_Ende_LBL.Text = cmd.ExecuteScalar

        con.Close()
    End Sub
#End Region

    Private Sub Systemzeit_BTN_Click(sender As Object, e As EventArgs) Handles Systemzeit_BTN.Click
        beginn_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
    End Sub

    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        Dim frmWecker As New Wecker_anlegen(gesperrt_id, "")
        frmWecker.Show(Me)
    End Sub
    ''' <summary>
    ''' Only alarm IDs containing Atemschutzüberwachung are passed on; other IDs are ignored here.
    ''' </summary>
    Private Sub Wecker_Alarm(ByVal _WeckerID As String, ByVal ID As String)
        If _WeckerID.Contains("Atemschutzüberwachung") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub

    Private Sub Bar_CB_TextChanged(sender As Object, e As EventArgs) Handles Bar_CB.TextChanged
        ' Removes the red mandatory-field highlight as soon as the box has text. An empty text
        ' equals Nothing here, so an empty box keeps the highlight.
        If Bar_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Bar_CB.Text <> Nothing Then
            Bar_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Einsatz_CB.BackColor = _background
        beginn_txt.BackColor = _background
        Trupp_txt.BackColor = _background
        Funkruftxt.BackColor = _background
        Name_TF_CB.BackColor = _background
        Name_TM1_CB.BackColor = _background
        In_Bereitstellung_RB.BackColor = _background
        Anfang_RB.BackColor = _background
        Ziel_Erreicht_RB.BackColor = _background
        Rückmarsch_RB.BackColor = _background
        Einsatzende_RB.BackColor = _background
        Teamname_TXT.BackColor = _background
        Bar_CB.BackColor = _background

        ' With the plain window colour, the radio buttons take the control's own background
        ' instead, so they show no white boxes once the highlight is removed.
        If _background = SystemColors.Window Then
            In_Bereitstellung_RB.BackColor = Me.BackColor
            Anfang_RB.BackColor = Me.BackColor
            Ziel_Erreicht_RB.BackColor = Me.BackColor
            Rückmarsch_RB.BackColor = Me.BackColor
            Einsatzende_RB.BackColor = Me.BackColor
        End If
    End Sub
#Region "Drucken"

    Private Sub ASÜ_Übersicht_drucken_BTN_Click(sender As Object, e As EventArgs) Handles ASÜ_Übersicht_drucken_BTN.Click

        Übersicht_drucken("ASÜ")
    End Sub

    ''' <summary>
    ''' Only the command ASÜ prints; any other text does nothing.
    ''' </summary>
    Private Sub Übersicht_drucken(ByVal Befehl As String)
        If Befehl = "ASÜ" Then
            Dim frmDruck As New ASÜ_drucken(ASÜ_Übersichtdruck_DGV)
            frmDruck.Print()
        End If
    End Sub

#End Region
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click

        ' Answering No ends here before anything is deleted; the prompt names the team from
        ' sub-item 1.
        If MsgBox("Wollen den ausgewählten Atemschutztrupp " + AGT_Übersicht_LV.SelectedItems(0).SubItems(1).Text.ToString + " wirklich löschen?", vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' A non-empty tag on the alarm button leads to deleting the alarm filed under gesperrt_id
        ' before the row itself is removed.
        If Wecker_BTN.Tag.ToString <> "" Then
            Wecker_code.Wecker_löschen(gesperrt_id, Wecker_code.Wecker_Bezeichnung("", gesperrt_id))

        End If

        con.Close()

        con.Open()

        cmd.CommandText = "delete from " & Einsatz_aktuell & "_Atemschutz where Trupp_ID = " & CLng(AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text) & ""
        cmd.ExecuteNonQuery()


        con.Close()

        ' The lock entry for this record is released next. Only after that is the change announced
        ' and the form emptied by leeren.
        gesperrte_Einträge.Eintrag_löschen(gesperrt_id)

        Dim frmInfo As New Info_Dialog("Atemschutztrupp " & AGT_Übersicht_LV.SelectedItems(0).SubItems(1).Text & " erfolgreich gelöscht", Color.Green)
        frmInfo.Show()
        Funkruf.DB_Update_Senden("atemschutzüberwachung")

        leeren()
    End Sub
    Private Sub TruppdatenAlsVorlageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TruppdatenAlsVorlageToolStripMenuItem.Click
        ' The old ID is saved before neuer_Trupp runs, and the query below uses only this saved
        ' value.
        Dim Alte_id As String = AGT_Übersicht_LV.SelectedItems(0).SubItems(5).Text
        neuer_Trupp()

        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Atemschutz where Trupp_ID = " & CLng(Alte_id)
        reader = cmd.ExecuteReader

        While reader.Read
            ' Einsatz_CB items start with the operation number before a colon; the item whose
            ' number matches the stored one is selected.
            For Each item As String In Einsatz_CB.Items

                If Split(item, ":")(0) = reader.Item("Einsatz").ToString Then
                    Einsatz_CB.Text = item
                End If

            Next

            ' Only channel, vehicle, team name and crew are copied; times and stage are not taken
            ' over.
            Kanal_Txt.Text = reader.Item("Kanal").ToString
            Funkruftxt.Text = reader.Item("Fahrzeug").ToString
            Teamname_TXT.Text = reader.Item("Teamname").ToString
            Name_TF_CB.Text = reader.Item("Truppführer").ToString
            Name_TM1_CB.Text = reader.Item("Truppmann1").ToString
            Name_TM2_CB.Text = reader.Item("Truppmann2").ToString
        End While

        reader.Close()
        con.Close()

    End Sub

    Private Sub Eintrag_Verweis(ByVal Verweis_Name As String, ID As String)
        If Verweis_Name.Contains("Atemschutzüberwachung") Then
            ' The Trupp_ID stands in sub-item 5; the item text is the stage.
            Dim Trupp As ListViewItem = AGT_Übersicht_LV.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(5).Text = ID)
            ' First throws if no item has this ID, so the ID must belong to a team in the list.
            Trupp.Selected = True
            Trupp.EnsureVisible()
        End If
    End Sub
End Class
