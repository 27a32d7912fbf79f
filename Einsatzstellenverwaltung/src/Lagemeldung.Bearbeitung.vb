' Records the casualty counts and requests for more forces that make up a situation report, and
' switches the report panel between editing and read-only. The colour-count boxes for the first
' and second triage rounds turn their transfer button red while any count is entered. The
' second-round transfer fills blanks with zero, sums the counts into the injured and dead fields
' and then runs MANV. neu, controls_status and LoopControls start and end an edit, and neu loads
' the alarm keyword through the shared cmd, con and reader objects. Request checkboxes open
' request forms and subscribe to Funkruf.Event_Nachforderung; Nachforderung_offen counts the open
' forms so the handler is removed once the last request arrives.
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms.Markers
Imports System.Security.Cryptography


Partial Public Class Lagemeldung
    Inherits Form

    ''' <summary>
    ''' Example: rot "2", gelb "3", grün "", blau "1", schwarz "" gives grün and schwarz "0",
    ''' verletzt "6" and tote "0".
    ''' </summary>
    Private Sub Werte2SichtungübertragenBTN_Click(sender As Object, e As EventArgs)

        ' When all five boxes are empty, the message is shown and the handler stops before any box
        ' is changed.
        If schwarz2_TXT.Text = "" And rot2_TXT.Text = "" And gelb2_TXT.Text = "" And grün2_TXT.Text = "" And blau2_TXT.Text = "" Then

            Dim Meldung As New Info_Dialog("Alle Felder ohne Inhalt bitte Eingaben überprüfen", Color.Red)
            Meldung.Show()
            Exit Sub

        End If

        ' Blanks become "0" so that the CInt sum below has a number for every colour. Each of
        ' these writes also raises that box's TextChanged handler.
        If schwarz2_TXT.Text = "" Then
            schwarz2_TXT.Text = "0"
        End If
        If rot2_TXT.Text = "" Then
            rot2_TXT.Text = "0"
        End If

        If gelb2_TXT.Text = "" Then
            gelb2_TXT.Text = "0"
        End If
        If grün2_TXT.Text = "" Then
            grün2_TXT.Text = "0"
        End If
        If blau2_TXT.Text = "" Then
            blau2_TXT.Text = "0"
        End If

        ' The blanks filled above keep their "0" even when this check stops the transfer.
        If schwarz2_TXT.Text = "0" And rot2_TXT.Text = "0" And gelb2_TXT.Text = "0" And grün2_TXT.Text = "0" And blau2_TXT.Text = "0" Then

            Dim Meldung As New Info_Dialog("Felder Inhalt = ""0"" bitte Eingaben überprüfen", Color.Red)
            Meldung.Show()
            Exit Sub


        End If

        ' The injured count is rot + gelb + grün + blau, and the dead count is schwarz on its own.
        ' CInt raises an exception for text that is not a number.
        verletzt_TXT.Text = (CInt(rot2_TXT.Text) + CInt(gelb2_TXT.Text) + CInt(grün2_TXT.Text) + CInt(blau2_TXT.Text)).ToString
        tote_TXT.Text = schwarz2_TXT.Text
        WerteLBL.Visible = True
        WerteLBL.Text = "Werte aus 2. Sichtung "
        ' A transparent button marks the round as transferred, and MANV then runs with the new
        ' totals.
        Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        MANV()

    End Sub
    ''' <summary>
    ''' The ten TextChanged handlers below follow one pattern and are skipped entirely while lesen
    ''' is True. The button is first cleared when this box is "0" or empty, then turned red if any
    ''' of the five boxes compares greater than "0" as text, so the red rule wins. Example: schwarz
    ''' "" with rot "4" ends red.
    ''' </summary>
    Private Sub schwarz1txt_TextChanged(sender As Object, e As EventArgs) Handles schwarz1_TXT.TextChanged
        If lesen = True Then Exit Sub
        If schwarz1_TXT.Text = "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If schwarz1_TXT.Text = "" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If schwarz1_TXT.Text > "0" Or rot1_TXT.Text > "0" Or gelb1_TXT.Text > "0" Or blau1_TXT.Text > "0" Or grün1_TXT.Text > "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub
    Private Sub rot1txt_TextChanged(sender As Object, e As EventArgs) Handles rot1_TXT.TextChanged
        If lesen = True Then Exit Sub
        If rot1_TXT.Text = "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If rot1_TXT.Text = "" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If rot1_TXT.Text > "0" Or schwarz1_TXT.Text > "0" Or gelb1_TXT.Text > "0" Or blau1_TXT.Text > "0" Or grün1_TXT.Text > "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub gelb1txt_TextChanged(sender As Object, e As EventArgs) Handles gelb1_TXT.TextChanged
        If lesen = True Then Exit Sub
        If gelb1_TXT.Text = "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If gelb1_TXT.Text = "" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If gelb1_TXT.Text > "0" Or schwarz1_TXT.Text > "0" Or rot1_TXT.Text > "0" Or blau1_TXT.Text > "0" Or grün1_TXT.Text > "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub grün1txt_TextChanged(sender As Object, e As EventArgs) Handles grün1_TXT.TextChanged
        If lesen = True Then Exit Sub
        If grün1_TXT.Text = "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If grün1_TXT.Text = "" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If grün1_TXT.Text > "0" Or schwarz1_TXT.Text > "0" Or rot1_TXT.Text > "0" Or blau1_TXT.Text > "0" Or gelb1_TXT.Text > "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub blau1txt_TextChanged(sender As Object, e As EventArgs) Handles blau1_TXT.TextChanged
        If lesen = True Then Exit Sub
        If blau1_TXT.Text = "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If blau1_TXT.Text = "" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Transparent
        If blau1_TXT.Text > "0" Or schwarz1_TXT.Text > "0" Or rot1_TXT.Text > "0" Or gelb1_TXT.Text > "0" Or grün1_TXT.Text > "0" Then Werte1Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub
    ''' <summary>
    ''' Same rule as the first-round handlers, but it drives the second-round transfer button.
    ''' </summary>
    Private Sub schwarz2txt_TextChanged(sender As Object, e As EventArgs) Handles schwarz2_TXT.TextChanged
        If lesen = True Then Exit Sub
        If schwarz2_TXT.Text = "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If schwarz2_TXT.Text = "" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If schwarz2_TXT.Text > "0" Or rot2_TXT.Text > "0" Or gelb2_TXT.Text > "0" Or blau2_TXT.Text > "0" Or grün2_TXT.Text > "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub rot2txt_TextChanged(sender As Object, e As EventArgs) Handles rot2_TXT.TextChanged
        If lesen = True Then Exit Sub
        If rot2_TXT.Text = "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If rot2_TXT.Text = "" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If rot2_TXT.Text > "0" Or schwarz2_TXT.Text > "0" Or gelb2_TXT.Text > "0" Or blau2_TXT.Text > "0" Or grün2_TXT.Text > "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub gelb2txt_TextChanged(sender As Object, e As EventArgs) Handles gelb2_TXT.TextChanged
        If lesen = True Then Exit Sub
        If gelb2_TXT.Text = "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If gelb2_TXT.Text = "" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If gelb2_TXT.Text > "0" Or rot2_TXT.Text > "0" Or schwarz2_TXT.Text > "0" Or blau2_TXT.Text > "0" Or grün2_TXT.Text > "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub
    Private Sub grün2txt_TextChanged(sender As Object, e As EventArgs) Handles grün2_TXT.TextChanged
        If lesen = True Then Exit Sub
        If grün2_TXT.Text = "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If grün2_TXT.Text = "" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If grün2_TXT.Text > "0" Or gelb2_TXT.Text > "0" Or rot2_TXT.Text > "0" Or blau2_TXT.Text > "0" Or schwarz2_TXT.Text > "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    Private Sub blau2txt_TextChanged(sender As Object, e As EventArgs) Handles blau2_TXT.TextChanged
        If lesen = True Then Exit Sub
        If blau2_TXT.Text = "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If blau2_TXT.Text = "" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Transparent
        If blau2_TXT.Text > "0" Or schwarz2_TXT.Text > "0" Or rot2_TXT.Text > "0" Or gelb2_TXT.Text > "0" Or grün2_TXT.Text > "0" Then Werte2Sichtungübertragen_BTN.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' Cancel empties the form and then locks the panel again.
    ''' </summary>
    Private Sub abbrechen_BTN_Click(sender As Object, e As EventArgs) Handles abbrechen_BTN.Click
        leeren()
        controls_status(False)
    End Sub

    ''' <summary>
    ''' Editing keeps the loaded content, but neu also overwrites the time and date with the current
    ''' moment.
    ''' </summary>
    Private Sub Editieren_BTN_Click(sender As Object, e As EventArgs) Handles Editieren_BTN.Click

        neu()

    End Sub

    ''' <summary>
    ''' A new report clears the form first, so neu starts from empty fields.
    ''' </summary>
    Private Sub Neue_Lagemeldung_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        leeren()
        neu()
    End Sub
    ''' <summary>
    ''' Opens the panel for input, stamps the current time and date, and preselects the alarm
    ''' keyword stored for the selected incident.
    ''' </summary>
    Public Sub neu()

        controls_status(True)
        Meldungzeit_MB.Text = DateTime.Now.ToString("HH:mm:ss")
        Datum_MB.Text = DateTime.Now.ToString("dd.MM.yyyy")
        ' The incident number is the text before the first colon, so "17: Brand" gives "17". Split
        ' always returns at least one element, so Eln(0) exists.
        Dim Eln = Einsatz_CB.Text.Split(":")
        Dim ENR = Eln(0)
        ' An empty string compares equal to Nothing, so an empty selection becomes "0", and so
        ' does any text that is not an integer.
        If ENR = Nothing Then ENR = "0"
        If Not Integer.TryParse(ENR, Nothing) Then ENR = "0"
        ' ENR has passed Integer.TryParse before it is joined into the statement, and the table
        ' name is built from the Einsatz_aktuell prefix.
        cmd.CommandText = "select Alarmstichwort from " & Einsatz_aktuell & "_Einsatz where ENR = " & ENR
        ' Closing first lets Open succeed even when the shared connection was left open.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        ' Every returned row sets the selection, so when there are several rows the last one
        ' decides.
        Do While reader.Read() = True
            Stichwort_CB.SelectedItem = reader.Item("Alarmstichwort").ToString
        Loop
        reader.Close()
        con.Close()
    End Sub

    Private Sub LagetextleerenBTN_Click(sender As Object, e As EventArgs) Handles Lagetextleeren_BTN.Click
        ' The default button is No, so pressing Enter keeps the text.
        Dim result As DialogResult = System.Windows.Forms.MessageBox.Show("Soll der ""Text zur Lage"" gelöscht werden ?", " Text zur Lage löschen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Lagetext_TXT.Text = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The current counts go into the modal dialog, its text is appended, its counts are copied
    ''' back, and MANV recalculates before the dialog is disposed.
    ''' </summary>
    Private Sub Stichworte_BTN_Click_(sender As Object, e As EventArgs) Handles Stichworte_BTN.Click
        Dim f As New Lagemeldung_Stichworte
        f.verletzte = verletzt_TXT.Text
        f.tote = tote_TXT.Text
        f.vermisste = vermisst_TXT.Text
        f.ShowDialog()
        Lagetext_TXT.AppendText(f.lageTEXT)
        verletzt_TXT.Text = f.verletzte
        vermisst_TXT.Text = f.vermisste
        tote_TXT.Text = f.tote
        MANV()
        f.Dispose()
    End Sub
    Private Sub Lagemeldungdrucken_Click(sender As Object, e As EventArgs) Handles Lagemeldungdrucken_BTN.Click
        ' The first cell of the selected version row is passed as the ID of the report to print.
        If Lagemeldung_Version_DGV.SelectedRows.Count = 0 Then Exit Sub
        ' An empty ID string compares equal to Nothing and ends the handler here.
        If Lagemeldung_Version_DGV.SelectedRows(0).Cells(0).Value.ToString = Nothing Then Exit Sub

        Dim lm As New Lagemeldung_Drucken
        lm.Typ = Lagemeldung_Drucken.Typ_enum.einzeln
        lm.ID = Lagemeldung_Version_DGV.SelectedRows(0).Cells(0).Value.ToString

        lm.Drucken()
    End Sub

    ''' <summary>
    ''' One handler serves both boxes, so changing either one refills every round whose box is
    ''' checked. Only rot, gelb, grün and blau are filled, and unchecking a box leaves its values in
    ''' place.
    ''' </summary>
    Private Sub Patdoku_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Patdoku1_CB.CheckedChanged, Patdoku2_CB.CheckedChanged
        Dim Eln = Einsatz_CB.Text.Split(":")
        Dim ENR = Eln(0)
        If Patdoku1_CB.Checked Then rot1_TXT.Text = Patienten_Triage("rot", ENR)
        If Patdoku1_CB.Checked Then gelb1_TXT.Text = Patienten_Triage("gelb", ENR)
        If Patdoku1_CB.Checked Then grün1_TXT.Text = Patienten_Triage("grün", ENR)

        If Patdoku1_CB.Checked Then blau1_TXT.Text = Patienten_Triage("blau", ENR)

        If Patdoku2_CB.Checked Then rot2_TXT.Text = Patienten_Triage("rot", ENR)
        If Patdoku2_CB.Checked Then gelb2_TXT.Text = Patienten_Triage("gelb", ENR)
        If Patdoku2_CB.Checked Then grün2_TXT.Text = Patienten_Triage("grün", ENR)
        If Patdoku2_CB.Checked Then blau2_TXT.Text = Patienten_Triage("blau", ENR)
    End Sub
    ''' <summary>
    ''' Child controls are handled before their container, at every depth. MaskedTextBox and
    ''' RichTextBox do not derive from TextBox, so each gets its own branch. Checkboxes and radio
    ''' buttons keep their look but ignore clicks while AutoCheck is off.
    ''' </summary>
    Public Sub LoopControls(ByVal container As Control, ByVal aktiv As Boolean)
        For Each ctrl As Control In container.Controls
            If ctrl.HasChildren = True Then LoopControls(ctrl, aktiv)
            If TypeOf (ctrl) Is CheckBox Then
                Dim cbx As CheckBox = DirectCast(ctrl, CheckBox)
                cbx.AutoCheck = aktiv
            End If

            If TypeOf (ctrl) Is TextBox Then
                Dim tbx As TextBox = DirectCast(ctrl, TextBox)
                tbx.ReadOnly = Not (aktiv)
            End If
            If TypeOf (ctrl) Is MaskedTextBox Then
                Dim mtbx As MaskedTextBox = DirectCast(ctrl, MaskedTextBox)
                mtbx.ReadOnly = Not (aktiv)
            End If
            If TypeOf (ctrl) Is RadioButton Then
                Dim rdb As RadioButton = DirectCast(ctrl, RadioButton)
                rdb.AutoCheck = aktiv
            End If
            If TypeOf (ctrl) Is RichTextBox Then
                Dim rtb As RichTextBox = DirectCast(ctrl, RichTextBox)
                rtb.ReadOnly = Not (aktiv)
            End If

            If TypeOf (ctrl) Is Button Then
                Dim btx As Button = DirectCast(ctrl, Button)
                btx.Enabled = aktiv
            End If
            If TypeOf (ctrl) Is ComboBox Then
                Dim cbb As ComboBox = DirectCast(ctrl, ComboBox)
                cbb.Enabled = aktiv
            End If
        Next
    End Sub
    ''' <summary>
    ''' The panel is switched first and the command buttons after it, so these settings win over the
    ''' loop for any of them inside the panel. Printing is possible only while not editing.
    ''' </summary>
    Public Sub controls_status(ByVal aktiv As Boolean)

        LoopControls(Lagemeldung_PNL, aktiv)

        Lagemeldungdrucken_BTN.Enabled = Not (aktiv)
        ' While editing, the incident selector and its filter boxes are locked, so the incident
        ' cannot change in the middle of a report.
        If aktiv = True Then
            übernehmen_BTN.BackColor = Color.Lime
            abbrechen_BTN.BackColor = Color.Red
            Neu_BTN.BackColor = SystemColors.Control
            Editieren_BTN.BackColor = SystemColors.Control
            Neu_BTN.Enabled = False
            Editieren_BTN.Enabled = False
            übernehmen_BTN.Enabled = True
            abbrechen_BTN.Enabled = True
            Einsatz_CB.Enabled = False
            CBX_E_ABGESCHLOSSEN.Enabled = False
            CBX_E_LAUFEND.Enabled = False
            CBX_E_Offen.Enabled = False
        Else
            übernehmen_BTN.BackColor = SystemColors.Control
            abbrechen_BTN.BackColor = SystemColors.Control
            Neu_BTN.BackColor = Color.Lime
            Editieren_BTN.BackColor = Color.Yellow
            Neu_BTN.Enabled = True
            Editieren_BTN.Enabled = True
            übernehmen_BTN.Enabled = False
            abbrechen_BTN.Enabled = False
            Einsatz_CB.Enabled = True
            CBX_E_ABGESCHLOSSEN.Enabled = True
            CBX_E_LAUFEND.Enabled = True
            CBX_E_Offen.Enabled = True

        End If
    End Sub

    Private Sub Lagemeldung_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S saves only when "Meldung von" is filled. Otherwise the field is highlighted and a
        ' message is shown.
        If e.KeyCode = Keys.S And e.Control = True Then
            If Meldungvon_CB.Text = "" Then
                Meldungvon_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Dim meld As New Info_Dialog("""Meldung von"" überprüfen", Color.Red)
                meld.Show()
            Else
                speichern()
            End If
        End If
        If e.KeyCode = Keys.P And e.Control = True Then
        End If
    End Sub

    ''' <summary>
    ''' Persons affected = the Pat_Betr total for the incident minus those reported on site;
    ''' unchecking clears the field.
    ''' </summary>
    Private Sub Betr_Doku_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Betr_Doku_CB.CheckedChanged
        If Betr_Doku_CB.Checked = True Then
            Dim Eln = Einsatz_CB.Text.Split(":")
            Dim ENR = Eln(0)
            Dim Betroffene_Gesamt = Pat_Betr.Betroffene_Gesamt(ENR)
            Betroffene_TXT.Text = (CInt(Betroffene_Gesamt) - CInt(Betroffene_VorOrt(ENR))).ToString
        Else
            Betroffene_TXT.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Injured = the Pat_Betr patient total minus those on site; unchecking clears the field.
    ''' </summary>
    Private Sub Pat_Doku_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Pat_Doku_CB.CheckedChanged
        If Pat_Doku_CB.Checked = True Then
            Dim Eln = Einsatz_CB.Text.Split(":")
            Dim ENR = Eln(0)
            Dim Patienten_Gesamt = Pat_Betr.Patienten_Gesamt(ENR)
            verletzt_TXT.Text = (CInt(Patienten_Gesamt) - CInt(Patienten_VorOrt(ENR))).ToString
        Else
            verletzt_TXT.Text = ""
        End If
    End Sub
    ' Nachforderungen

    Private Nachforderung_offen As Integer = 0

    ''' <summary>
    ''' A new request is appended after a blank line, or becomes the whole text when the field is
    ''' empty.
    ''' </summary>
    Private Sub Nachforderung(ByVal Nachforderung_String As String)


        If Nachforderung_TXT.Text = "" Then

            Nachforderung_TXT.Text = Nachforderung_String.ToString

        Else

            Nachforderung_TXT.Text &= vbNewLine & vbNewLine & Nachforderung_String.ToString

        End If
        ' Each checkbox click counts one open request form, and each received request counts one
        ' down. A single handler stays subscribed while any request form is still open.
        Nachforderung_offen -= 1
        ' The counter never stays below zero, even if more requests arrive than forms were
        ' counted.
        If Nachforderung_offen <= 0 Then
            Nachforderung_offen = 0
            RemoveHandler Funkruf.Event_Nachforderung, AddressOf Nachforderung
        End If

    End Sub

    ''' <summary>
    ''' Counts one more open request form; the handler is added only for the first.
    ''' </summary>
    Private Sub Nachforderung_abonnieren()
        If Nachforderung_offen = 0 Then AddHandler Funkruf.Event_Nachforderung, AddressOf Nachforderung
        Nachforderung_offen += 1
    End Sub

    Private Sub Lagemeldung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The handler is detached on close whatever the counter holds, so the event no longer
        ' reaches this form.
        RemoveHandler Funkruf.Event_Nachforderung, AddressOf Nachforderung
    End Sub

    ''' <summary>
    ''' Only a click that leaves the box checked opens a form, which is shown without blocking and
    ''' owned by this form. Unchecking removes neither text nor a count. The five handlers below
    ''' follow the same pattern.
    ''' </summary>
    Private Sub Feuerwehr_CB_Click(sender As Object, e As EventArgs) Handles Feuerwehr_CB.Click
        If Feuerwehr_CB.Checked = True Then
            Dim FW = New weitere_benötigte_Kräfte("Feuerwehr")
            FW.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    Private Sub RD_CB_Click(sender As Object, e As EventArgs) Handles RD_CB.Click
        If RD_CB.Checked = True Then
            Dim RD = New weitere_benötigte_Kräfte("Rettungsdienst")
            RD.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    Private Sub THW_CB_Click(sender As Object, e As EventArgs) Handles THW_CB.Click
        If THW_CB.Checked = True Then
            Dim THW = New weitere_benötigte_Kräfte("THW")
            THW.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    Private Sub DLRG_CB_Click(sender As Object, e As EventArgs) Handles DLRG_CB.Click
        If DLRG_CB.Checked = True Then
            Dim DLRG = New weitere_benötigte_Kräfte("DLRG")
            DLRG.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    Private Sub Rettungshundestaffel_CB_Click(sender As Object, e As EventArgs) Handles Rettungshundestaffel_CB.Click
        If Rettungshundestaffel_CB.Checked = True Then
            Dim RHS = New weitere_benötigte_Kräfte("Rettungshundestaffel")
            RHS.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    Private Sub Wasserwacht_CB_Click(sender As Object, e As EventArgs) Handles Wasserwacht_CB.Click
        If Wasserwacht_CB.Checked = True Then
            Dim WW = New weitere_benötigte_Kräfte("Wasserwacht")
            WW.Show(Me)
            Nachforderung_abonnieren()
        End If
    End Sub

    ''' <summary>
    ''' The energy supplier request uses an input box and writes to the text directly, without the
    ''' event. A cancelled or empty input appends nothing but leaves the box checked.
    ''' </summary>
    Private Sub Stadtwerke_CB_Click(sender As Object, e As EventArgs) Handles Energieversorger_CB.Click
        If Energieversorger_CB.Checked = True Then
            Dim ShownText As String = ""
            ShownText = InputBox("Bitte Info zur Nachforderung Energieversorger angeben", "Info Stadtwerke eingeben", ShownText)
            If ShownText <> "" Then
                If Nachforderung_TXT.Text = "" Then
                    Nachforderung_TXT.Text &= "Weitere Einsatzkräfte Energieversorger erforderlich:" & vbNewLine & ShownText
                Else
                    Nachforderung_TXT.Text &= vbNewLine & vbNewLine & "Weitere Einsatzkräfte Energieversorger erforderlich:" & vbNewLine & ShownText
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the energy supplier request, with the police heading.
    ''' </summary>
    Private Sub Polizei_CB_Click(sender As Object, e As EventArgs) Handles Polizei_CB.Click
        If Polizei_CB.Checked = True Then
            Dim ShownText As String = ""
            ShownText = InputBox("Bitte Info zur Nachforderung Polizei angeben", "Info Polizei eingeben", ShownText)
            If ShownText <> "" Then
                If Nachforderung_TXT.Text = "" Then
                    Nachforderung_TXT.Text &= "Weitere Einsatzkräfte Polizei erforderlich:" & vbNewLine & ShownText
                Else
                    Nachforderung_TXT.Text &= vbNewLine & vbNewLine & "Weitere Einsatzkräfte Polizei erforderlich:" & vbNewLine & ShownText
                End If

            End If
        End If
    End Sub

End Class
