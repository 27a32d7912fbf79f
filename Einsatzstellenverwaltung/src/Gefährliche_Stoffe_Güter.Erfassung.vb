' Records hazardous-substance data for the deployments of the current operation. Einsatz_CB lists
' the deployments and Übersicht_DGV lists the substances. Selecting a row loads the full record
' into the form, while speichern inserts a new row into a table whose name starts with
' Variable.Einsatz_aktuell. Every database method shares con, cmd and reader, and each one reopens
' con and clears cmd.Parameters before its query. Radio groups are stored as fixed German strings
' and check boxes as CheckState text, so saving and loading must use identical strings. The
' intended flow is Neu (neuer_Eintrag) to unlock and mark the fields, then speichern, which
' validates, inserts, calls Funkruf.DB_Update_Senden and clears the form.
Partial Public Class Gefährliche_Stoffe_Güter
    Inherits Form

    ''' <summary>
    ''' Loads the one selected overview row, whose Cells(0) holds the ID. With zero or several rows
    ''' selected, nothing happens. leeren disables speichern_BTN and nothing here enables it again,
    ''' so a loaded record can be viewed but only an entry started with neuer_Eintrag can be
    ''' inserted.
    ''' </summary>
    Private Sub Übersicht_DGV_Click(sender As Object, e As EventArgs) Handles Übersicht_DGV.Click
        If Übersicht_DGV.SelectedRows.Count = 1 Then

            ' leeren runs first, so a radio group whose stored text matches no option stays
            ' unchecked instead of keeping the previous record's choice. It sets the neutral
            ' colours, which the next line replaces with the mandatory-field colour.
            leeren()
            Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
            ' Closing before opening lets this succeed whether or not an earlier method left the
            ' shared connection open.
            con.Close()
            con.Open()
            ' cmd is shared with the other methods, so leftover parameters must go before @ID is
            ' added.
            cmd.Parameters.Clear()
            cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Stoffinfo where ID = @ID"
            cmd.Parameters.AddWithValue("@ID", Übersicht_DGV.SelectedRows(0).Cells(0).Value)
            reader = cmd.ExecuteReader
            While reader.Read
                ' Items look like "ENR:Straße Ort: Alarmstichwort". Only the text before the first
                ' colon is compared with the stored ENR, e.g. the item "7:Weg Ort: Stichwort"
                ' matches ENR "7". If no item matches, the box stays empty as leeren left it.
                For Each eintrag In Einsatz_CB.Items
                    If CStr(eintrag).Split(":"c).First = reader("ENR").ToString Then Einsatz_CB.Text = CStr(eintrag)
                Next
                ldf_Nummer_TXT.Text = reader("ID").ToString
                ' Datum holds the masked-box text that speichern wrote, so it goes straight back
                ' into Text.
                Datum_Zeit_MB.Text = reader("Datum").ToString
                Gefahrstoffnummer_txt.Text = reader("Gefahrennummer").ToString
                UnNummer_txt.Text = reader("UNNummer").ToString
                Stoffname_RTB.Text = reader("Stoffname").ToString
                AGW_Wert_TXT.Text = reader("AGWWert").ToString
                TRK_Wert_TXT.Text = reader("TRKWert").ToString
                ETW_Wert.Text = reader("ETWWert").ToString
                ' Flags were written as CheckState text by speichern ("1" checked, "0" unchecked),
                ' and CBool turns the stored value back into a Boolean.
                Hautresorptiv_CB.Checked = CBool(reader("Hautresorptiv"))
                Sensiblisierend_CB.Checked = CBool(reader("Sensiblisierend"))
                Geruchswelle_TXT.Text = reader("Geruchswelle").ToString
                Gefahrendiamant1.Gesundheitsgefahr = reader("Gesundheitsgefahr").ToString
                Gefahrendiamant1.Brandgefahr = reader("Brandgefahr").ToString
                Gefahrendiamant1.Reaktionsgefahr = reader("Reaktionsgefahr").ToString
                Gefahrendiamant1.Besondere_Anweisungen = reader("BesondereAnweisungen").ToString
                Hazchem_Code_TXT.Text = reader("HazchemCode").ToString
                Hommel_TXT.Text = reader("Hommel").ToString
                Nüßler_TXT.Text = reader("Nuessler").ToString
                KühnBirett_TXT.Text = reader("KuehnBirett").ToString
                Sonstiger1_Name_TXT.Text = reader("Sonstiger1Name").ToString
                Sonstiger1_Wert_TXT.Text = reader("Sonstiger1Wert").ToString
                Sonstiger2_Name_TXT.Text = reader("Sonstiger2Name").ToString
                Sonstiger2_Wert_TXT.Text = reader("Sonstiger2Wert").ToString
                Sonstiger3_Name_TXT.Text = reader("Sonstiger3Name").ToString
                Sonstiger3_Wert_TXT.Text = reader("Sonstiger3Wert").ToString
                Fachberater_CB.Checked = CBool(reader("Fachberater"))
                TUIS_CB.Checked = CBool(reader("TUIS"))
                FSD_CB.Checked = CBool(reader("FSD"))
                WS_POL_CB.Checked = CBool(reader("WSPol"))
                Begleitpapier_CB.Checked = CBool(reader("Begleitpapier"))
                Zündtemperatur_TXT.Text = reader("Zuendtemperatur").ToString
                Flammpunkt_TXT.Text = reader("Flammpunkt").ToString
                VBF_Klasse_TXT.Text = reader("VBFKlasse").ToString
                brennbares_gemisch_von_TXT.Text = reader("Gemischvon").ToString
                brennbares_gemisch_bis_TXT.Text = reader("Gemischbis").ToString
                ' Radio groups are restored by comparing with the exact strings speichern writes.
                ' A stored empty string leaves every button of the group unchecked.
                If reader("giftig").ToString = "sehr giftig" Then sehr_giftig_RB.Checked = True
                If reader("giftig").ToString = "giftig" Then giftig_RB.Checked = True

                gesundheitsschädlich_CB.Checked = CBool(reader("gesundheitsschaedlich"))
                ätzend_CB.Checked = CBool(reader("aetzend"))
                reizend_CB.Checked = CBool(reader("reizend"))
                explosionsgefährlich_CB.Checked = CBool(reader("explosionsgefaehrlich"))
                brandfördernd_CB.Checked = CBool(reader("brandfoerdernd"))
                If reader("entzuendlich").ToString = "hochentzündlich" Then hochentzündlich_RB.Checked = True
                If reader("entzuendlich").ToString = "leichtentzündlich" Then leichtentzündlich_RB.Checked = True
                If reader("entzuendlich").ToString = "entzündlich" Then entzündlich_RB.Checked = True
                radioaktiv_CB.Checked = CBool(reader("radioaktiv"))
                krebserzeugend_CB.Checked = CBool(reader("krebserzeugend"))
                fortpfplanzungsgefährdend_CB.Checked = CBool(reader("fortpfplanzungsgefaehrdend"))
                erbgutverändernd_CB.Checked = CBool(reader("ergbutveraendernd"))
                umweltgefährlich_CB.Checked = CBool(reader("umweltgefaehrlich"))
                infektiös_CB.Checked = CBool(reader("infektioes"))
                Reaktion_mit_Wasser_CB.Checked = CBool(reader("ReaktionWasser"))
                ' This is set before the WGK buttons, so its CheckedChanged handler runs first.
                ' That handler enables WGK_PNL, or disables it and clears all WGK buttons, before
                ' the stored WGK value is applied.
                Wassergefährdend_CB.Checked = CBool(reader("wassergefaehrdend"))
                If reader("WGK").ToString = "1" Then WGK_1_RB.Checked = True
                If reader("WGK").ToString = "2" Then WGK_2_RB.Checked = True
                If reader("WGK").ToString = "3" Then WGK_3_RB.Checked = True
                If reader("Wasser").ToString = "schwerer als Wasser" Then schwerer_als_wasser_RB.Checked = True
                If reader("Wasser").ToString = "leichter als Wasser" Then leichter_als_wasser_RB.Checked = True
                If reader("Wasser").ToString = "mischbar mit Wasser" Then mischbar_mit_wasser_RB.Checked = True
                If reader("Stoffart").ToString = "fest" Then fest_RB.Checked = True
                If reader("Stoffart").ToString = "flüssig" Then flüssig_RB.Checked = True
                If reader("Stoffart").ToString = "gasförmig" Then gasförmig_RB.Checked = True
                ' These strings must match speichern character for character, including the dot in
                ' "1.000".
                If reader("Menge").ToString = "bis 10 kg" Then Menge_10kg_RB.Checked = True
                If reader("Menge").ToString = "von 10 kg bis 100 kg" Then Menge_10kg_bis_100kg_RB.Checked = True
                If reader("Menge").ToString = "von 100 kg bis 1.000 kg" Then Menge_100kg_bis_1000kg_RB.Checked = True
                If reader("Menge").ToString = "über 1.000 kg" Then Menge_über_1000kg.Checked = True
                Erstellt_von_TXT.Text = reader("erstelltvon").ToString
            End While
            con.Close()
            reader.Close()
            cmd.Parameters.Clear()
            ' Loading unlocks the two group boxes that leeren disabled, so the record's values are
            ' reachable.
            Datenblatt_GB.Enabled = True
            Erfassunsgbericht_GB.Enabled = True
        End If
    End Sub
    Private Sub Gefahrstoffdatenbank_öffnen_BTN_Click(sender As Object, e As EventArgs) Handles Gefahrstoffdatenbank_öffnen_BTN.Click
        ' Raises the menu item's Click on Funkruf, so this button runs whatever handler is
        ' attached to that menu entry.
        Funkruf.GefahrstoffdatenbankToolStripMenuItem.PerformClick()
    End Sub
    ''' <summary>
    ''' Changes the form background. Pflichtfelder_einfärben reads Me.BackColor when it removes the
    ''' marking from radio buttons, so this colour also decides how unmarked radio buttons look.
    ''' </summary>
    Private Sub Hintergrundfarbe(_Hintergrund As Color)
        Me.BackColor = _Hintergrund
    End Sub

    ''' <summary>
    ''' Only digits, comma, minus and Backspace can be typed into the temperature and mixture-limit
    ''' boxes. Setting Handled drops every other key, so "12,5" or "-20" can be typed but a letter
    ''' or a dot cannot.
    ''' </summary>
    Private Sub _KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        brennbares_gemisch_bis_TXT.KeyPress,
        brennbares_gemisch_von_TXT.KeyPress,
        Flammpunkt_TXT.KeyPress, Zündtemperatur_TXT.KeyPress
        Dim zahlen As String = "1234567890,-"
        If Not zahlen.Contains(e.KeyChar) And e.KeyChar <> Chr(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Fills Einsatz_CB with one entry per deployment row, sorted by ENR. Übersicht_DGV_Click
    ''' matches the part before the first colon, and speichern stores that part as ENR.
    ''' </summary>
    Private Sub Einsätze_Laden()
        Einsatz_CB.Items.Clear()
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Einsatz order by ENR"
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            ' Example: ENR 7, street "Weg", place "Ort" and keyword "Stichwort" give "7:Weg Ort:
            ' Stichwort".
            Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ": " & reader("Alarmstichwort").ToString)
        End While
        reader.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Fills the overview with the substances of EinsatzNR; Cells(0) holds the ID that
    ''' Übersicht_DGV_Click looks up.
    ''' </summary>
    Private Sub Stoffinfo_laden()
        Übersicht_DGV.Rows.Clear()
        con.Close()
        con.Open()
        cmd.Parameters.Clear()
        cmd.CommandText = "select ID, Stoffname from " & Variable.Einsatz_aktuell & "_Stoffinfo where ENR = ? order by ID"
        ' EinsatzNR is passed as text, like the ENR prefix that speichern stores.
        cmd.Parameters.AddWithValue("?", EinsatzNR.ToString)
        reader = cmd.ExecuteReader
        While reader.Read
            Übersicht_DGV.Rows.Add(reader("ID"), reader("Stoffname").ToString)
        End While
        reader.Close()
        con.Close()
        cmd.Parameters.Clear()
    End Sub


    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        ' Button2 ("No") is the default, so pressing Enter alone does not clear the form.
        Dim result As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?",
                    "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = System.Windows.Forms.DialogResult.Yes Then
            leeren()
            Übersicht_DGV.ClearSelection()
            Dim Meldung As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            Meldung.Show()
        End If

    End Sub
    ''' <summary>
    ''' Resets every input to empty or unchecked and returns the form to its idle state. Marking is
    ''' removed, the data-sheet and report boxes are disabled, the diamond editing panel is hidden,
    ''' Neu turns red and speichern is disabled. Loading, clearing and saving all start from or end
    ''' in this state.
    ''' </summary>
    Private Sub leeren()
        ' SystemColors.Window makes Pflichtfelder_einfärben restore neutral colours instead of
        ' applying the marking colour.
        Pflichtfelder_einfärben(SystemColors.Window)

        ldf_Nummer_TXT.Text = ""
        Datum_Zeit_MB.Clear()
        Einsatz_CB.SelectedItem = Nothing
        Gefahrstoffnummer_txt.Text = ""
        UnNummer_txt.Text = ""
        Stoffname_RTB.Text = ""
        AGW_Wert_TXT.Text = ""
        TRK_Wert_TXT.Text = ""
        ETW_Wert.Text = ""
        Hautresorptiv_CB.Checked = False
        Sensiblisierend_CB.Checked = False
        Geruchswelle_TXT.Text = ""
        Hazchem_Code_TXT.Text = ""
        Hommel_TXT.Text = ""
        Nüßler_TXT.Text = ""
        KühnBirett_TXT.Text = ""
        Sonstiger1_Name_TXT.Text = ""
        Sonstiger1_Wert_TXT.Text = ""
        Sonstiger2_Name_TXT.Text = ""
        Sonstiger2_Wert_TXT.Text = ""
        Sonstiger3_Name_TXT.Text = ""
        Sonstiger3_Wert_TXT.Text = ""
        Fachberater_CB.Checked = False
        TUIS_CB.Checked = False
        FSD_CB.Checked = False
        WS_POL_CB.Checked = False
        Begleitpapier_CB.Checked = False
        Zündtemperatur_TXT.Text = ""
        Flammpunkt_TXT.Text = ""
        VBF_Klasse_TXT.Text = ""
        brennbares_gemisch_von_TXT.Text = ""
        brennbares_gemisch_bis_TXT.Text = ""
        sehr_giftig_RB.Checked = False
        giftig_RB.Checked = False
        gesundheitsschädlich_CB.Checked = False
        ätzend_CB.Checked = False
        reizend_CB.Checked = False
        explosionsgefährlich_CB.Checked = False
        brandfördernd_CB.Checked = False
        hochentzündlich_RB.Checked = False
        leichtentzündlich_RB.Checked = False
        entzündlich_RB.Checked = False
        radioaktiv_CB.Checked = False
        krebserzeugend_CB.Checked = False
        fortpfplanzungsgefährdend_CB.Checked = False
        erbgutverändernd_CB.Checked = False
        umweltgefährlich_CB.Checked = False
        infektiös_CB.Checked = False
        Reaktion_mit_Wasser_CB.Checked = False
        ' If the box was checked, unchecking it also fires Wassergefährdend_CB_CheckedChanged,
        ' which disables WGK_PNL; the WGK buttons are still cleared explicitly below.
        Wassergefährdend_CB.Checked = False
        WGK_1_RB.Checked = False
        WGK_2_RB.Checked = False
        WGK_3_RB.Checked = False
        schwerer_als_wasser_RB.Checked = False
        leichter_als_wasser_RB.Checked = False
        mischbar_mit_wasser_RB.Checked = False
        fest_RB.Checked = False
        flüssig_RB.Checked = False
        gasförmig_RB.Checked = False
        Menge_10kg_RB.Checked = False
        Menge_10kg_bis_100kg_RB.Checked = False
        Menge_100kg_bis_1000kg_RB.Checked = False
        Menge_über_1000kg.Checked = False
        Gefahrendiamant1.Gesundheitsgefahr = ""
        Gefahrendiamant1.Brandgefahr = ""
        Gefahrendiamant1.Reaktionsgefahr = ""
        Gefahrendiamant1.Besondere_Anweisungen = ""
        ' Red highlights the next expected action: Neu here, speichern after neuer_Eintrag.
        Neu_BTN.BackColor = Color.Red
        speichern_BTN.BackColor = Color.Transparent
        speichern_BTN.Enabled = False
        Datenblatt_GB.Enabled = False
        Erfassunsgbericht_GB.Enabled = False
        Gefahrendiamant_Bearbeitung_PNL.Visible = False
        Erstellt_von_TXT.Text = ""
    End Sub

    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        neuer_Eintrag()
    End Sub
    ''' <summary>
    ''' Starts a blank entry: it clears the form, fills in the current date and time, marks the
    ''' mandatory fields, and unlocks the group boxes and the save button. Within this class it is
    ''' the only place that enables speichern_BTN.
    ''' </summary>
    Private Sub neuer_Eintrag()
        leeren()
        ' Writes the current time as dd.MM.yyyy HH:mm, with two-digit day and month, a four-digit
        ' year and a 24-hour clock; it is saved as text in Datum.
        Datum_Zeit_MB.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm") '----------Datum Uhrzeit------------------
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
        Datenblatt_GB.Enabled = True
        Erfassunsgbericht_GB.Enabled = True
        Neu_BTN.BackColor = Color.Transparent
        speichern_BTN.BackColor = Color.Red
        speichern_BTN.Enabled = True
    End Sub
    ''' <summary>
    ''' Colours the mandatory inputs (deployment, date, substance name, state and quantity buttons)
    ''' with the given colour. For SystemColors.Window, which leeren passes, the combo box gets the
    ''' control colour and the radio buttons take the form background, so they blend in instead of
    ''' showing white boxes.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)
        Einsatz_CB.BackColor = _background
        Datum_Zeit_MB.BackColor = _background
        Stoffname_RTB.BackColor = _background
        fest_RB.BackColor = _background
        flüssig_RB.BackColor = _background
        gasförmig_RB.BackColor = _background
        Menge_10kg_RB.BackColor = _background
        Menge_10kg_bis_100kg_RB.BackColor = _background
        Menge_100kg_bis_1000kg_RB.BackColor = _background
        Menge_über_1000kg.BackColor = _background
        If _background = SystemColors.Window Then
            Einsatz_CB.BackColor = SystemColors.Control
            fest_RB.BackColor = Me.BackColor
            flüssig_RB.BackColor = Me.BackColor
            gasförmig_RB.BackColor = Me.BackColor
            Menge_10kg_RB.BackColor = Me.BackColor
            Menge_10kg_bis_100kg_RB.BackColor = Me.BackColor
            Menge_100kg_bis_1000kg_RB.BackColor = Me.BackColor
            Menge_über_1000kg.BackColor = Me.BackColor
        End If

    End Sub
    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        speichern()

    End Sub
    ''' <summary>
    ''' Validates, then inserts one new row. Saving is refused when the date mask is incomplete, the
    ''' name is empty, or no quantity or no state button is checked. In that case a red Info_Dialog
    ''' appears and the missing inputs turn Funkruf.Pflichtfeldhinweisrot. The CheckedChanged and
    ''' TextChanged handlers below remove that colour once an input is filled.
    ''' </summary>
    Private Sub speichern()



        ' Example: date complete, name entered, "flüssig" checked but no quantity. The third test
        ' is true, so saving is refused and only the four quantity buttons turn red.
        If Datum_Zeit_MB.MaskCompleted = False Or Stoffname_RTB.Text = "" Or (Menge_10kg_RB.Checked = False And Menge_10kg_bis_100kg_RB.Checked = False And Menge_100kg_bis_1000kg_RB.Checked = False And Menge_über_1000kg.Checked = False) Or (fest_RB.Checked = False And flüssig_RB.Checked = False And gasförmig_RB.Checked = False) Then
            Dim Meldung As New Info_Dialog("Eingaben überprüfen", Color.Red)
            Meldung.Show()
            If Datum_Zeit_MB.MaskCompleted = False Then Datum_Zeit_MB.BackColor = Funkruf.Pflichtfeldhinweisrot
            If Einsatz_CB.Text = "" Then Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            If Stoffname_RTB.Text = "" Then Stoffname_RTB.BackColor = Funkruf.Pflichtfeldhinweisrot

            If Menge_10kg_RB.Checked = False And Menge_10kg_bis_100kg_RB.Checked = False And Menge_100kg_bis_1000kg_RB.Checked = False And Menge_über_1000kg.Checked = False Then
                Menge_10kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Menge_10kg_bis_100kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Menge_100kg_bis_1000kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
                Menge_über_1000kg.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If fest_RB.Checked = False And flüssig_RB.Checked = False And gasförmig_RB.Checked = False Then
                fest_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
                flüssig_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
                gasförmig_RB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        Else
            ' Each radio group becomes one string. If no button is checked the string stays "",
            ' and if several were checked the last test would win. Übersicht_DGV_Click compares
            ' against these same strings, so changing one here breaks restoring that choice.
            Dim Stoffart As String = ""
            If fest_RB.Checked Then Stoffart = "fest"
            If flüssig_RB.Checked Then Stoffart = "flüssig"
            If gasförmig_RB.Checked Then Stoffart = "gasförmig"
            Dim Mengenangabe As String = ""
            If Menge_10kg_RB.Checked Then Mengenangabe = "bis 10 kg"
            If Menge_10kg_bis_100kg_RB.Checked Then Mengenangabe = "von 10 kg bis 100 kg"
            If Menge_100kg_bis_1000kg_RB.Checked Then Mengenangabe = "von 100 kg bis 1.000 kg"
            If Menge_über_1000kg.Checked Then Mengenangabe = "über 1.000 kg"
            Dim Giftig As String = ""
            If sehr_giftig_RB.Checked Then Giftig = "sehr giftig"
            If giftig_RB.Checked Then Giftig = "giftig"
            Dim WGK_Wert As String = ""
            If WGK_1_RB.Checked Then WGK_Wert = "1"
            If WGK_2_RB.Checked Then WGK_Wert = "2"
            If WGK_3_RB.Checked Then WGK_Wert = "3"
            Dim in_Wasser As String = ""
            If schwerer_als_wasser_RB.Checked Then in_Wasser = "schwerer als Wasser"
            If leichter_als_wasser_RB.Checked Then in_Wasser = "leichter als Wasser"
            If mischbar_mit_wasser_RB.Checked Then in_Wasser = "mischbar mit Wasser"
            ' Despite its name, this variable holds the flammability group and goes to the
            ' entzuendlich column; the brandfördernd check box is stored separately as CheckState.
            Dim Brandfördernd As String = ""
            If hochentzündlich_RB.Checked Then Brandfördernd = "hochentzündlich"
            If leichtentzündlich_RB.Checked Then Brandfördernd = "leichtentzündlich"
            If entzündlich_RB.Checked Then Brandfördernd = "entzündlich"

            ' Same reopen-and-clear pattern as the other methods, because con and cmd are shared.
            con.Close()
            con.Open()
            cmd.Parameters.Clear()
            ' The parameters below are added in the same order as the columns and placeholders
            ' listed here. Keep that order when adding a column, since some providers bind
            ' parameters by position rather than by name.
            cmd.CommandText = "insert into " & Variable.Einsatz_aktuell & "_Stoffinfo (ENR, Datum, Gefahrennummer, UNNummer, " &
                "Stoffname, AGWWert, TRKWert, ETWWert, Hautresorptiv, Sensiblisierend, Geruchswelle, HazchemCode, Hommel, Nuessler, KuehnBirett, " &
                "Sonstiger1Name, Sonstiger1Wert, Sonstiger2Name, Sonstiger2Wert, Sonstiger3Name, Sonstiger3Wert, Fachberater, TUIS, FSD, WSPol, " &
                "Begleitpapier, Zuendtemperatur, Flammpunkt, VBFKlasse, Gemischvon, Gemischbis, giftig, gesundheitsschaedlich, aetzend, " &
                "reizend, explosionsgefaehrlich, brandfoerdernd, entzuendlich, radioaktiv, krebserzeugend, fortpfplanzungsgefaehrdend, " &
                "ergbutveraendernd, umweltgefaehrlich, infektioes, ReaktionWasser, wassergefaehrdend, WGK, Wasser, Stoffart, Menge, erstelltvon, " &
                "Gesundheitsgefahr, Brandgefahr, Reaktionsgefahr, BesondereAnweisungen) values (@ENR, @Datum, @Gefahrennummer, @UNNummer, " &
                "@Stoffname, @AGWWert, @TRKWert, @ETWWert, @Hautresorptiv, @Sensiblisierend, @Geruchswelle, @HazchemCode, @Hommel, @Nuessler, @KuehnBirett, " &
                "@Sonstiger1Name, @Sonstiger1Wert, @Sonstiger2Name, @Sonstiger2Wert, @Sonstiger3Name, @Sonstiger3Wert, @Fachberater, @TUIS, @FSD, @WSPol, " &
                "@Begleitpapier, @Zuendtemperatur, @Flammpunkt, @VBFKlasse, @Gemischvon, @Gemischbis, @giftig, @gesundheitsschaedlich, @aetzend, " &
                "@reizend, @explosionsgefaehrlich, @brandfoerdernd, @entzuendlich, @radioaktiv, @krebserzeugend, @fortpfplanzungsgefaehrdend, " &
                "@ergbutveraendernd, @umweltgefaehrlich, @infektioes, @ReaktionWasser, @wassergefaehrdend, @WGK, @Wasser, @Stoffart, @Menge, @erstelltvon, " &
                "@Gesundheitsgefahr, @Brandgefahr, @Reaktionsgefahr, @BesondereAnweisungen)"
            ' Takes the ENR prefix of the combo text, e.g. "7:Weg Ort: Stichwort" gives "7"; an
            ' empty combo gives "".
            cmd.Parameters.AddWithValue("@ENR", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("@Datum", Datum_Zeit_MB.Text)
            cmd.Parameters.AddWithValue("@Gefahrennummer", Gefahrstoffnummer_txt.Text)
            cmd.Parameters.AddWithValue("@UNNummer", UnNummer_txt.Text)
            cmd.Parameters.AddWithValue("@Stoffname", Stoffname_RTB.Text)
            cmd.Parameters.AddWithValue("@AGWWert", AGW_Wert_TXT.Text)
            cmd.Parameters.AddWithValue("@TRKWert", TRK_Wert_TXT.Text)
            cmd.Parameters.AddWithValue("@ETWWert", ETW_Wert.Text)
            ' CStr of a CheckState gives its number as text: "1" for Checked, "0" for Unchecked.
            ' The click handler reads this back with CBool.
            cmd.Parameters.AddWithValue("@Hautresorptiv", CStr(Hautresorptiv_CB.CheckState))
            cmd.Parameters.AddWithValue("@Sensiblisierend", CStr(Sensiblisierend_CB.CheckState))
            cmd.Parameters.AddWithValue("@Geruchswelle", Geruchswelle_TXT.Text)
            cmd.Parameters.AddWithValue("@HazchemCode", Hazchem_Code_TXT.Text)
            cmd.Parameters.AddWithValue("@Hommel", Hommel_TXT.Text)
            cmd.Parameters.AddWithValue("@Nuessler", Nüßler_TXT.Text)
            cmd.Parameters.AddWithValue("@KuehnBirett", KühnBirett_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger1Name", Sonstiger1_Name_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger1Wert", Sonstiger1_Wert_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger2Name", Sonstiger2_Name_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger2Wert", Sonstiger2_Wert_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger3Name", Sonstiger3_Name_TXT.Text)
            cmd.Parameters.AddWithValue("@Sonstiger3Wert", Sonstiger3_Wert_TXT.Text)
            cmd.Parameters.AddWithValue("@Fachberater", CStr(Fachberater_CB.CheckState))
            cmd.Parameters.AddWithValue("@TUIS", CStr(TUIS_CB.CheckState))
            cmd.Parameters.AddWithValue("@FSD", CStr(FSD_CB.CheckState))
            cmd.Parameters.AddWithValue("@WSPol", CStr(WS_POL_CB.CheckState))
            cmd.Parameters.AddWithValue("@Begleitpapier", CStr(Begleitpapier_CB.CheckState))
            cmd.Parameters.AddWithValue("@Zuendtemperatur", Zündtemperatur_TXT.Text)
            cmd.Parameters.AddWithValue("@Flammpunkt", Flammpunkt_TXT.Text)
            cmd.Parameters.AddWithValue("@VBFKlasse", VBF_Klasse_TXT.Text)
            cmd.Parameters.AddWithValue("@Gemischvon", brennbares_gemisch_von_TXT.Text)
            cmd.Parameters.AddWithValue("@Gemischbis", brennbares_gemisch_bis_TXT.Text)
            cmd.Parameters.AddWithValue("@giftig", Giftig)
            cmd.Parameters.AddWithValue("@gesundheitsschaedlich", CStr(gesundheitsschädlich_CB.CheckState))
            cmd.Parameters.AddWithValue("@aetzend", CStr(ätzend_CB.CheckState))
            cmd.Parameters.AddWithValue("@reizend", CStr(reizend_CB.CheckState))
            cmd.Parameters.AddWithValue("@explosionsgefaehrlich", CStr(explosionsgefährlich_CB.CheckState))
            cmd.Parameters.AddWithValue("@brandfoerdernd", CStr(brandfördernd_CB.CheckState))
            cmd.Parameters.AddWithValue("@entzuendlich", Brandfördernd)
            cmd.Parameters.AddWithValue("@radioaktiv", CStr(radioaktiv_CB.CheckState))
            cmd.Parameters.AddWithValue("@krebserzeugend", CStr(krebserzeugend_CB.CheckState))
            cmd.Parameters.AddWithValue("@fortpfplanzungsgefaehrdend", CStr(fortpfplanzungsgefährdend_CB.CheckState))
            cmd.Parameters.AddWithValue("@ergbutveraendernd", CStr(erbgutverändernd_CB.CheckState))
            cmd.Parameters.AddWithValue("@umweltgefaehrlich", CStr(umweltgefährlich_CB.CheckState))
            cmd.Parameters.AddWithValue("@infektioes", CStr(infektiös_CB.CheckState))
            cmd.Parameters.AddWithValue("@ReaktionWasser", CStr(Reaktion_mit_Wasser_CB.CheckState))
            cmd.Parameters.AddWithValue("@wassergefaehrdend", CStr(Wassergefährdend_CB.CheckState))
            cmd.Parameters.AddWithValue("@WGK", WGK_Wert)
            cmd.Parameters.AddWithValue("@Wasser", in_Wasser)
            cmd.Parameters.AddWithValue("@Stoffart", Stoffart)
            cmd.Parameters.AddWithValue("@Menge", Mengenangabe)
            ' The creator comes from Funkruf.Dispo_Name, not from a form field; Erstellt_von_TXT
            ' is only filled when a record is loaded.
            cmd.Parameters.AddWithValue("@erstelltvon", Funkruf.Dispo_Name)
            cmd.Parameters.AddWithValue("@Gesundheitsgefahr", Gefahrendiamant1.Gesundheitsgefahr)
            cmd.Parameters.AddWithValue("@Brandgefahr", Gefahrendiamant1.Brandgefahr)
            cmd.Parameters.AddWithValue("@Reaktionsgefahr", Gefahrendiamant1.Reaktionsgefahr)
            cmd.Parameters.AddWithValue("@BesondereAnweisungen", Gefahrendiamant1.Besondere_Anweisungen)


            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            ' Runs after the insert has finished and the connection is closed, passing the table
            ' suffix "Stoffinfo". leeren then disables speichern_BTN again, so one entry leads to
            ' one insert.
            Funkruf.DB_Update_Senden("Stoffinfo")
            leeren()


        End If
    End Sub

    ''' <summary>
    ''' When a state button becomes checked while it is marked red, all three return to the normal
    ''' mandatory colour. Testing the checked button's colour leaves unmarked buttons alone, e.g.
    ''' the form-coloured buttons after leeren.
    ''' </summary>
    Private Sub Stoffart_CheckedChanged(sender As Object, e As EventArgs) Handles fest_RB.CheckedChanged, flüssig_RB.CheckedChanged, gasförmig_RB.CheckedChanged
        If (fest_RB.Checked And fest_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or (flüssig_RB.Checked And flüssig_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or (gasförmig_RB.Checked And gasförmig_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Then
            fest_RB.BackColor = Funkruf.Pflichtfeldbackground
            flüssig_RB.BackColor = Funkruf.Pflichtfeldbackground
            gasförmig_RB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub
    ''' <summary>
    ''' Same rule as Stoffart_CheckedChanged, applied to the four quantity buttons.
    ''' </summary>
    Private Sub Menge_CheckedChanged(sender As Object, e As EventArgs) Handles Menge_10kg_RB.CheckedChanged, Menge_10kg_bis_100kg_RB.CheckedChanged,
        Menge_100kg_bis_1000kg_RB.CheckedChanged, Menge_über_1000kg.CheckedChanged
        If (Menge_10kg_RB.Checked And Menge_10kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or
                (Menge_10kg_bis_100kg_RB.Checked And Menge_10kg_bis_100kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or
                (Menge_100kg_bis_1000kg_RB.Checked And Menge_100kg_bis_1000kg_RB.BackColor = Funkruf.Pflichtfeldhinweisrot) Or
                (Menge_über_1000kg.Checked And Menge_über_1000kg.BackColor = Funkruf.Pflichtfeldhinweisrot) Then

            Menge_10kg_RB.BackColor = Funkruf.Pflichtfeldbackground
            Menge_10kg_bis_100kg_RB.BackColor = Funkruf.Pflichtfeldbackground
            Menge_100kg_bis_1000kg_RB.BackColor = Funkruf.Pflichtfeldbackground
            Menge_über_1000kg.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' A WGK can only be chosen for a water-hazardous substance. Unchecking disables WGK_PNL and
    ''' clears all three buttons, so speichern then stores WGK as "".
    ''' </summary>
    Private Sub Wassergefährdend_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Wassergefährdend_CB.CheckedChanged
        If Wassergefährdend_CB.Checked = True Then
            WGK_PNL.Enabled = True
        Else
            WGK_PNL.Enabled = False
            WGK_1_RB.Checked = False
            WGK_2_RB.Checked = False
            WGK_3_RB.Checked = False
        End If
    End Sub

    Private Sub Datum_Zeit_MB_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles Datum_Zeit_MB.MaskInputRejected
        ' Removes the red date marking only when the mask is also complete, e.g. after an extra
        ' character is rejected by an already filled mask.
        If Datum_Zeit_MB.BackColor = Funkruf.Pflichtfeldhinweisrot And Datum_Zeit_MB.MaskCompleted = True Then Datum_Zeit_MB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub
    Private Sub Stoffname_RTB_TextChanged(sender As Object, e As EventArgs) Handles Stoffname_RTB.TextChanged
        ' Removes the red marking as soon as the substance name is no longer empty.
        If Stoffname_RTB.BackColor = Funkruf.Pflichtfeldhinweisrot And Stoffname_RTB.Text <> "" Then Stoffname_RTB.BackColor = Funkruf.Pflichtfeldbackground
    End Sub
End Class
