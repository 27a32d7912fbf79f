' Backs a data-entry control for affected persons in the current operation, using tables whose
' names start with Einsatz_aktuell. It lists all records in a grid, loads a record into the form,
' checks the required fields and then inserts or updates a row. Every database step goes through
' the shared con, cmd and reader fields, and each method closes and reopens the connection before
' it queries. Update_aktiv and ignoriertes_Update hold back grid reloads while a new record is
' being typed: Betroffene_laden skips and records the skip, and leeren runs the missed reload.
' Modus decides between insert and update in speichern, and gesperrt_id carries the new row's ID
' to gesperrte_Einträge.
Imports System.Data.Common
Imports System.Data.OleDb

Partial Public Class Betroffenendokumentation
    Inherits UserControl

    ''' <summary>
    ''' Rebuilds the grid from every row ordered by PatID and collects the non-empty Sammelstelle
    ''' values into the combo. It tints finished Ende cells and reselects the row whose column-0 ID
    ''' equals the argument. With an empty ID no row is selected.
    ''' </summary>
    Private Sub Betroffene_laden(Optional ByVal ID As String = "")
        ' neuer_Betroffener sets Update_aktiv to False, so a reload here would wipe the grid while
        ' a new record is being typed. The skip is recorded instead, and leeren performs the
        ' reload later.
        If Update_aktiv = False Then

            ignoriertes_Update = True
            Exit Sub
        End If


        ' Both lists are emptied first so that repeated loads don't pile up rows or items.
        Betroffenen_DGV.Rows.Clear()
        Sammelstelle_CB.Items.Clear()
        ' Closing first lets Open succeed whether or not an earlier call left the connection open.
        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation order by PatID"
        reader = cmd.ExecuteReader
        While reader.Read
            ' Column order is 0 ID, 1 PatID, 2 nachname, 3 vorname, 4 Anfang, 5 Ende, 6 geb, 7
            ' Geschlecht. Other methods read cells by these indexes: 0 for the record ID, 1 for
            ' the duplicate number check, and 2 and 3 for the name in messages.
            Betroffenen_DGV.Rows.Add(reader("ID").ToString, reader("PatID").ToString, reader("nachname").ToString, reader("vorname").ToString, reader("Anfang").ToString, reader("Ende").ToString, reader("geb").ToString, reader("Geschlecht").ToString)

            ' Rows without a collection point add nothing, so the combo only offers values that
            ' were actually entered.
            If reader("Sammelstelle").ToString = "" Then

            Else
                Sammelstelle_CB.Items.Add(reader("Sammelstelle"))
            End If

        End While
        reader.Close()
        con.Close()
        For Each reihe As DataGridViewRow In Betroffenen_DGV.Rows
            ' An Ende cell is tinted only when its text is neither this pattern of spaces and
            ' separators nor empty.
            If reihe.Cells(5).Value.ToString <> "  .  .       :" And reihe.Cells(5).Value.ToString <> "" Then
                reihe.Cells(5).Style.BackColor = Color.Cornsilk
            End If

        Next
        Betroffenen_DGV.ClearSelection()
        ' Compares each row's column 0 with the requested ID. Select gives the grid focus so the
        ' highlighted row is visible.
        If ID <> "" Then
            For i = 0 To Betroffenen_DGV.Rows.Count - 1

                If Betroffenen_DGV.Rows(i).Cells(0).Value.ToString = ID Then
                    Betroffenen_DGV.Rows(Betroffenen_DGV.Rows(i).Index).Selected = True
                    Betroffenen_DGV.Select()

                End If
            Next
        End If
        ' The items are copied into an array sized to the item count, cleared, and replaced by
        ' what DestinctArray returns for that array.
        With Sammelstelle_CB.Items
            Dim ar(.Count - 1) As String
            .CopyTo(ar, 0)
            .Clear()
            .AddRange(DestinctArray(ar))
        End With

    End Sub


    ''' <summary>
    ''' Clears the form, reloads the operation and vehicle lists, and fills the fields from the
    ''' _Patientendokumentation row with this ID. It leaves Modus at "neu", so the next save inserts
    ''' a new affected-person row and does not update an existing one.
    ''' </summary>
    Private Sub Patient_laden(ID As String)

        leeren()
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

        ' Must run before reading, so that Einsatz_CB already holds the "ENR:..." items that the
        ' loop below matches against.
        Einsätze_Fahrzeuge_laden()
        con.Close()
        con.Open()
        ' The ID is written into the SQL text as it is, so it must be a bare number for the where
        ' clause to parse.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where ID = " & ID
        reader = cmd.ExecuteReader
        While reader.Read
            ' An item matches when the part before its first colon equals ENR. For ENR 12, an item
            ' "12:Hauptstr Ort:Aufgabe" is chosen.
            For Each item As String In Einsatz_CB.Items
                If item.Split(":").First = reader("ENR").ToString Then
                    Einsatz_CB.Text = item
                End If
            Next

            ' The start time is set to the current time and is not taken from the source record.
            Anfangtxt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
            PatNameTB.Text = reader("nachname").ToString
            PatVornameTB.Text = reader("vorname").ToString

            Geb_TXT.Text = reader("geb").ToString

            ' Only these two exact values check a button; any other value leaves all gender
            ' buttons unchecked.
            If reader("Geschlecht").ToString = "weiblich" Then
                GeschlWRB.Checked = True
            End If
            If reader("Geschlecht").ToString = "männlich" Then
                GeschlMRB.Checked = True
            End If
            PatStrTB.Text = reader("Straße").ToString
            PatPLZMTB.Text = reader("PLZ").ToString
            PatOrtTB.Text = reader("Ort").ToString
            Bemerkung_RTB.Text = reader("Bemerkung").ToString
            Transportziel_CB.Text = reader("Transportziel").ToString
            Erstellt_von_TXT.Text = reader("erstelltvon").ToString
            ' verbrauch separates rows with "$" and cells with "§", which is the format speichern
            ' writes. For example, "a§b§c§d§e$f§g§h§i§j" produces two grid rows of five cells.
            Dim params As String() = Split(reader("verbrauch").ToString, "$")

            For Each entitiy As String In params


                ' Empty pieces, such as the single piece from an empty verbrauch value, are
                ' skipped so no blank row is added.
                If entitiy Is "" Then

                Else

                    Dim ar As String() = Split(entitiy, "§")

                    Verbrauch_DGV.Rows.Add(ar)

                End If
            Next
            ' With more than one consumption row, the grid scrolls so the last row is in view.
            If Verbrauch_DGV.RowCount > 1 Then
                Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1
            End If

            Verbrauch_DGV.ClearSelection()


        End While
        con.Close()

        reader.Close()


        ' Enables editing and saving, and marks the form as unsaved by painting the save button
        ' red. The delete button is enabled only while Funkruf.angemeldet is True.
        speichern_BTN.Enabled = True
        alle_betroffene_drucken_BTN.Enabled = True
        Betr_Bearbeitung_re_PNL.Enabled = True
        Verbrauch_PNL.Enabled = True
        Betr_Bearbeitung_li_PNL.Enabled = True
        Neu_BTN.BackColor = Color.Transparent

        speichern_BTN.BackColor = Color.Red
        Modus = "neu"
        If Funkruf.angemeldet Then
            Löschen_BTN.Enabled = True
        Else
            Löschen_BTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills Transportfz_CB with the Funkruf names of Rettungsdienst vehicles in status 4 or 7. It
    ''' fills Einsatz_CB with "ENR:Straße Ort:Aufgabe" strings. Callers split these on ":" and take
    ''' the first part to get the ENR back.
    ''' </summary>
    Private Sub Einsätze_Fahrzeuge_laden()

        Transportfz_CB.Items.Clear()

        con.Close()


        con.Open()
        ' AND binds tighter than OR, so this selects Rettungsdienst vehicles whose status is '4'
        ' or '7'.
        cmd.CommandText = "select * from  " & Einsatz_aktuell & "_Fahrzeuge where BOS = 'Rettungsdienst' and Status = '4' or  BOS = 'Rettungsdienst' and Status = '7' order by Funkruf "
        reader = cmd.ExecuteReader

        While reader.Read

            Transportfz_CB.Items.Add(reader("Funkruf").ToString)

        End While
        reader.Close()
        con.Close()

        ' Setting CommandText before reopening the connection is harmless, because the text only
        ' runs at ExecuteReader.
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Einsatz order by ENR"
        con.Open()
        Einsatz_CB.Items.Clear()
        reader = cmd.ExecuteReader
        While reader.Read
            Einsatz_CB.Items.Add(reader("ENR").ToString & ":" & reader("Straße").ToString & " " & reader("Ort").ToString & ":" & reader("Aufgabe").ToString)

        End While
        reader.Close()
        con.Close()


    End Sub

    Private Sub Felder_leeren_BTN_Click(sender As Object, e As EventArgs) Handles Felder_leeren_BTN.Click
        ' No is the default button, so only an explicit Yes clears the form, deselects the grid
        ' row and shows the confirmation.
        Dim re As DialogResult = MessageBox.Show("Sollen alle Felder geleert werden?", "Alle Felder leeren ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)


        If re = Windows.Forms.DialogResult.Yes Then


            leeren()

            Betroffenen_DGV.ClearSelection()


            Dim fw4 As New Info_Dialog("Alle Felder wurden geleert", Color.Black)
            fw4.Show()
        End If


    End Sub

    ''' <summary>
    ''' Empties every input, disables the editing panels and buttons, sets Modus to "" and refreshes
    ''' the counters. It releases the tracked entry unless gesperrt_status is set. Finally it turns
    ''' grid reloads back on and runs any reload that was skipped.
    ''' </summary>
    Public Sub leeren()
        Pflichtfelder_einfärben(SystemColors.Window)

        Einsatz_CB.Text = Nothing
        Anfangtxt.Clear()
        Ende_txt.Clear()
        Betr_Iden_TXT.Text = Nothing
        PatNameTB.Text = Nothing
        PatVornameTB.Text = Nothing
        Geb_TXT.Text = ""
        GeschlMRB.Checked = False
        GeschlWRB.Checked = False
        PatStrTB.Text = Nothing
        PatOrtTB.Text = Nothing
        PatPLZMTB.Text = ""
        Natioanlität_CB.Text = Nothing
        erz_CB.Checked = False
        Bemerkung_RTB.Text = Nothing
        Verbrauch_CB.Text = Nothing
        Verbrauch_DGV.Rows.Clear()
        Verbrauch_DGV.ClearSelection()
        anzahl_Verbrauch_TXT.Text = Nothing

        u18_PNL.Visible = False
        Benötigt_RTB.Text = ""
        Erstellt_von_TXT.Text = ""
        verbleib_TXT.Text = ""
        Fundort_TXT.Text = ""
        Sammelstelle_CB.Text = ""
        Transportziel_CB.Text = ""
        Transportfz_CB.Text = ""


        Mengeneinheit_CB.Text = ""
        Nummer_automatisch_RB.Checked = False
        Nummer_unbekannt_RB.Checked = False
        Wecker_BTN.Enabled = False


        speichern_BTN.Enabled = False

        ' With Modus empty, the next speichern takes the update branch unless neuer_Betroffener or
        ' Patient_laden sets "neu" again.
        Modus = ""
        speichern_BTN.Enabled = False
        Betroffenendokumentation_Drucken_BTN.Enabled = False

        Neu_BTN.BackColor = Color.Red
        speichern_BTN.BackColor = Color.Transparent
        Löschen_BTN.Enabled = False
        Betr_Bearbeitung_li_PNL.Enabled = False
        Verbrauch_PNL.Enabled = False
        Betr_Bearbeitung_re_PNL.Enabled = False

        Statistik_Nationalität_PNL.Visible = False
        statisitik()

        ' Passes gesperrt_id to gesperrte_Einträge.Sperre_Entfernen and then clears it, so the
        ' same ID is not passed a second time.
        If gesperrt_status = False Then
            gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)

            gesperrt_id = ""

        End If
        ' Update_aktiv has to be True before the deferred call below, or Betroffene_laden would
        ' skip again. ignoriertes_Update is only True when a reload was skipped during entry.
        Update_aktiv = True
        If ignoriertes_Update Then
            Betroffene_laden()
            ignoriertes_Update = False
        End If
    End Sub



    ''' <summary>
    ''' Gate shared by the "speichern", "drucken" and "AlleDrucken" actions. If a required field is
    ''' missing, every empty one is painted red and no action runs.
    ''' </summary>
    Private Sub Abfrage_vor_Aktion(Aktion As String)

        ' And binds tighter than Or, so gender counts as missing only when all three buttons are
        ' unchecked. Any other empty required field is enough on its own to fail the check.
        If PatNameTB.Text = "" Or PatVornameTB.Text = "" Or GeschlMRB.Checked = False And GeschlWRB.Checked = False And GeschlUnbekannt.Checked = False Or Betr_Iden_TXT.Text = "" Or Einsatz_CB.Text = "" Then
            Dim fw0 As New Info_Dialog("Bitte Eingaben überprüfen!", Color.Red)
            fw0.Show()

            If PatNameTB.Text = "" Then
                PatNameTB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If PatVornameTB.Text = "" Then
                PatVornameTB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If Betr_Iden_TXT.Text = "" Then
                Betr_Iden_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
            If GeschlMRB.Checked = False And GeschlWRB.Checked = False And GeschlUnbekannt.Checked = False Then
                GeschlMRB.BackColor = Funkruf.Pflichtfeldhinweisrot
                GeschlWRB.BackColor = Funkruf.Pflichtfeldhinweisrot
                GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Einsatz_CB.Text = "" Then
                Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

        Else

            ' Only a complete, parseable birth date is checked. If it lies in the future, Yes
            ' aborts and puts the focus on the field, while No carries on with the action.
            If Geb_TXT.MaskCompleted AndAlso IsDate(Geb_TXT.Text) Then
                If Geb_TXT.Text > Date.Now Then
                    If MsgBox("Geburtsdatum liegt in der Zukunft." & vbNewLine & " Möchten Sie dieses ändern ?", MsgBoxStyle.YesNo) = vbYes Then
                        Geb_TXT.Focus()

                        Exit Sub
                    End If

                End If
            End If

            If Aktion = "drucken" Then

                ' Unless gesperrt_status is set, the record is saved first with Druck True, which
                ' suppresses the success messages. Printing then uses the selected row's ID, so a
                ' row must be selected.
                If gesperrt_status = False Then

                    speichern(True)
                End If


                drucken(Betroffenen_DGV.SelectedRows(0).Cells(0).Value.ToString)


            End If

            If Aktion = "speichern" Then

                ' On success the form is reset and "betroffeneladen" is sent through
                ' Funkruf.DB_Update_Senden. On failure, which is a duplicate number, the number is
                ' selected so it can be corrected.
                If speichern() = True Then
                    Modus = ""
                    leeren()
                    Funkruf.DB_Update_Senden("betroffeneladen")
                Else
                    speichern_BTN.BackColor = Color.Red
                    Betr_Iden_TXT.Focus()
                    Betr_Iden_TXT.SelectAll()
                End If


            End If
            If Aktion = "AlleDrucken" Then
                Alle_Betroffene_drucken()
            End If



        End If
    End Sub

    Private Sub speichern_BTN_Click(sender As Object, e As EventArgs) Handles speichern_BTN.Click
        Abfrage_vor_Aktion("speichern")

    End Sub
    ''' <summary>
    ''' Collects the form values and inserts a row when Modus is "neu", or updates the selected row
    ''' otherwise. It returns False only when the number is already used by another row, before
    ''' anything is written. Druck True suppresses the success dialogs.
    ''' </summary>
    Private Function speichern(Optional Druck As Boolean = False) As Boolean

        Dim Geschlcht As String = ""
        ' Maps the checked button to the stored text that Patient_laden and the gender statistics
        ' query by.
        If GeschlMRB.Checked = True Then
            Geschlcht = "männlich"
        End If
        If GeschlWRB.Checked = True Then
            Geschlcht = "weiblich"
        End If

        If GeschlUnbekannt.Checked = True Then
            Geschlcht = "unbekannt"
        End If


        Dim Ende As String = ""
        ' An incomplete masked date is stored as an empty string, not as partial text. The same
        ' rule applies to geb below.
        If Ende_txt.MaskCompleted = True Then
            Ende = Ende_txt.Text

        Else
            Ende = ""
        End If

        Dim Geb As String = ""
        If Geb_TXT.MaskCompleted = True Then
            Geb = Geb_TXT.Text

        Else
            Geb = ""
        End If
        Dim Verbrauch_string As String = ""

        ' Joins the five cells of each consumption row with "§" and ends each row with "$", then
        ' trims the final "$". For example, two rows give "a§b§c§d§e$f§g§h§i§j", which
        ' Patient_laden splits back. Every one of the five cells needs a value.
        For Each zeile As DataGridViewRow In Verbrauch_DGV.Rows

            Verbrauch_string = Verbrauch_string & zeile.Cells(0).Value.ToString & "§" & zeile.Cells(1).Value.ToString & "§" & zeile.Cells(2).Value.ToString & "§" & zeile.Cells(3).Value.ToString & "§" & zeile.Cells(4).Value.ToString & "$"
        Next
        Verbrauch_string = Verbrauch_string.Trim("$")

        If Modus = "neu" Then

            ' A number that is neither empty nor "00000" must not match the PatID in column 1 of
            ' any listed row, while "00000" may repeat. The first match names the holder and
            ' returns False.
            For i = 0 To Betroffenen_DGV.Rows.Count - 1

                If Betr_Iden_TXT.Text <> Nothing And Betr_Iden_TXT.Text <> "00000" Then



                    If Betroffenen_DGV.Rows(i).Cells(1).Value.ToString = Betr_Iden_TXT.Text Then
                        Dim fw9 As New Info_Dialog("Patienten-Nummer bereits Vorhanden." & vbNewLine & "Siehe: " & Betroffenen_DGV.Rows(i).Cells(2).Value.ToString & ", " & Betroffenen_DGV.Rows(i).Cells(3).Value.ToString, System.Drawing.Color.Red)
                        fw9.Show()
                        Return False
                    End If

                End If
            Next

            con.Close()


            con.Open()

            ' OleDb binds "?" placeholders by position, so the AddWithValue calls must follow this
            ' 22-column list exactly.
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Betroffenendokumentation (ENR, Anfang, Ende, Fundort, Sammelstelle, PatID , nachname , vorname , geb , geschlecht, Straße, Ort, PLZ, nat, Bemerkung, Transportziel, verbleib, benötigt, verbrauch, u18, erstelltvon, Transportfz) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("?", Anfangtxt.Text)
            cmd.Parameters.AddWithValue("?", Ende)
            cmd.Parameters.AddWithValue("?", Fundort_TXT.Text)
            cmd.Parameters.AddWithValue("?", Sammelstelle_CB.Text)
            cmd.Parameters.AddWithValue("?", Betr_Iden_TXT.Text)
            cmd.Parameters.AddWithValue("?", PatNameTB.Text)
            cmd.Parameters.AddWithValue("?", PatVornameTB.Text)
            cmd.Parameters.AddWithValue("?", Geb)
            cmd.Parameters.AddWithValue("?", Geschlcht)
            cmd.Parameters.AddWithValue("?", PatStrTB.Text)
            cmd.Parameters.AddWithValue("?", PatOrtTB.Text)
            cmd.Parameters.AddWithValue("?", PatPLZMTB.Text)
            cmd.Parameters.AddWithValue("?", Natioanlität_CB.Text)
            cmd.Parameters.AddWithValue("?", Bemerkung_RTB.Text)
            cmd.Parameters.AddWithValue("?", Transportziel_CB.Text)
            cmd.Parameters.AddWithValue("?", verbleib_TXT.Text)
            cmd.Parameters.AddWithValue("?", Benötigt_RTB.Text)
            cmd.Parameters.AddWithValue("?", Verbrauch_string)
            ' CInt(True) is -1 in Visual Basic, so a checked box is stored as "-1" and an
            ' unchecked one as "0".
            cmd.Parameters.AddWithValue("?", CStr(CInt(erz_CB.Checked)))
            cmd.Parameters.AddWithValue("?", Erstellt_von_TXT.Text)
            cmd.Parameters.AddWithValue("?", Transportfz_CB.Text)

            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            ' Runs on the still-open connection right after the insert, so it returns that
            ' insert's generated ID. gesperrt_id keeps the ID for the registration at the end.
            cmd.CommandText = "select @@IDENTITY"
            gesperrt_id = cmd.ExecuteScalar

            con.Close()

            If Not Druck Then
                If GeschlMRB.Checked = True Then
                    Dim fwg6 As New Info_Dialog("Betroffener erfolgreich angelegt", Color.Green)
                    fwg6.Show()
                End If
                If GeschlWRB.Checked = True Then
                    Dim fwg7 As New Info_Dialog("Betroffene erfolgreich angelegt", Color.Green)
                    fwg7.Show()
                End If
                If GeschlUnbekannt.Checked = True Then
                    Dim fwg1 As New Info_Dialog("Betroffener / Betroffene erfolgreich angelegt", Color.Green)
                    fwg1.Show()
                End If
            End If

        Else

            ' Same duplicate check, but a match is accepted when the selected row already holds
            ' that number, so a record can keep its own PatID.
            For i = 0 To Betroffenen_DGV.Rows.Count - 1

                If Betr_Iden_TXT.Text <> Nothing And Betr_Iden_TXT.Text <> "00000" Then

                    If Betroffenen_DGV.Rows(i).Cells(1).Value.ToString = Betr_Iden_TXT.Text And Betroffenen_DGV.SelectedRows(0).Cells(1).Value.ToString <> Betr_Iden_TXT.Text Then
                        Dim fw9 As New Info_Dialog("Betroffenen-Nummer bereits Vorhanden." & vbNewLine & "Siehe: " & Betroffenen_DGV.Rows(i).Cells(2).Value.ToString & ", " & Betroffenen_DGV.Rows(i).Cells(3).Value.ToString, System.Drawing.Color.Red)
                        fw9.Show()
                        Return False
                    End If
                End If

            Next
            con.Close()
            con.Open()


            ' The update orders benötigt before verbleib and omits erstelltvon, and the parameters
            ' below follow this 21-column order. The row ID comes from the selected row's column
            ' 0.
            cmd.CommandText = "Update " & Einsatz_aktuell & "_Betroffenendokumentation set ENR = ?, Anfang = ?,  Ende = ?, Fundort = ?,  Sammelstelle = ?,   PatID  = ? , nachname  = ? , vorname  = ?, geb  = ?, geschlecht  = ?, Straße  = ?, Ort  = ?, PLZ  = ?, nat  = ?, Bemerkung  = ?, Transportziel  = ?, benötigt  = ?, verbleib  = ?, verbrauch  = ? , u18  = ? , Transportfz= ? where ID = " & Betroffenen_DGV.SelectedRows(0).Cells(0).Value.ToString
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("?", Anfangtxt.Text)
            cmd.Parameters.AddWithValue("?", Ende)
            cmd.Parameters.AddWithValue("?", Fundort_TXT.Text)
            cmd.Parameters.AddWithValue("?", Sammelstelle_CB.Text)
            cmd.Parameters.AddWithValue("?", Betr_Iden_TXT.Text)
            cmd.Parameters.AddWithValue("?", PatNameTB.Text)
            cmd.Parameters.AddWithValue("?", PatVornameTB.Text)
            cmd.Parameters.AddWithValue("?", Geb)
            cmd.Parameters.AddWithValue("?", Geschlcht)
            cmd.Parameters.AddWithValue("?", PatStrTB.Text)
            cmd.Parameters.AddWithValue("?", PatOrtTB.Text)
            cmd.Parameters.AddWithValue("?", PatPLZMTB.Text)
            cmd.Parameters.AddWithValue("?", Natioanlität_CB.Text)
            cmd.Parameters.AddWithValue("?", Bemerkung_RTB.Text)
            cmd.Parameters.AddWithValue("?", Transportziel_CB.Text)
            cmd.Parameters.AddWithValue("?", Benötigt_RTB.Text)
            cmd.Parameters.AddWithValue("?", verbleib_TXT.Text)
            cmd.Parameters.AddWithValue("?", Verbrauch_string)
            cmd.Parameters.AddWithValue("?", CStr(CInt(erz_CB.Checked)))
            cmd.Parameters.AddWithValue("?", Transportfz_CB.Text)

            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            con.Close()
            If Not Druck Then
                If GeschlMRB.Checked = True Then
                    Dim fwg6 As New Info_Dialog("Betroffener erfolgreich gespeichert", Color.Green)
                    fwg6.Show()
                End If
                If GeschlWRB.Checked = True Then
                    Dim fwg7 As New Info_Dialog("Betroffene erfolgreich gespeichert", Color.Green)
                    fwg7.Show()
                End If
                If GeschlUnbekannt.Checked = True Then
                    Dim fwg1 As New Info_Dialog("Betroffener / Betroffene erfolgreich gespeichert", Color.Green)
                    fwg1.Show()
                End If

            End If
            ' Only the update branch sends "Lagekarte" here; after an insert, the caller sends
            ' "betroffeneladen" instead.
            Funkruf.DB_Update_Senden("Lagekarte")

        End If
        ' After an insert, the ID generated by that insert on the same connection is registered
        ' under the control name plus that ID.
        If Modus = "neu" Then
            gesperrte_Einträge.DB_insert(Me.Name & gesperrt_id)
        End If
        Return True
    End Function

    Private Sub PatNameTB_TextChanged(sender As Object, e As EventArgs) Handles PatNameTB.TextChanged
        ' Only the red marker is reset, and only once text is present, so other background colors
        ' stay as they are.
        If PatNameTB.Text <> "" And PatNameTB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            PatNameTB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub PatVornameTB_TextChanged(sender As Object, e As EventArgs) Handles PatVornameTB.TextChanged
        If PatVornameTB.Text <> "" And PatVornameTB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            PatVornameTB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Geschlecht_CheckedChanged(sender As Object, e As EventArgs) Handles GeschlWRB.CheckedChanged, GeschlMRB.CheckedChanged, GeschlUnbekannt.CheckedChanged
        ' As soon as any checked button still shows red, all three buttons go back to the normal
        ' background.
        If GeschlWRB.Checked = True And GeschlWRB.BackColor = Funkruf.Pflichtfeldhinweisrot Or GeschlMRB.Checked = True And GeschlMRB.BackColor = Funkruf.Pflichtfeldhinweisrot Or GeschlUnbekannt.Checked = True And GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            GeschlWRB.BackColor = Funkruf.Pflichtfeldbackground
            GeschlMRB.BackColor = Funkruf.Pflichtfeldbackground
            GeschlUnbekannt.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub


    Private Sub Betr_Iden_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Betr_Iden_TXT.KeyPress
        ' Digits and Backspace pass; every other typed key is swallowed.
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then

            e.Handled = True
        End If
    End Sub

    Private Sub Pat_Iden_TXT_TextChanged(sender As Object, e As EventArgs) Handles Betr_Iden_TXT.TextChanged
        If Betr_Iden_TXT.Text <> "" And Betr_Iden_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Betr_Iden_TXT.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub PatPLZMTB_KeyDown(sender As Object, e As KeyEventArgs) Handles PatPLZMTB.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter looks up the postal code with PLZ_suchen only while Netzwerk.internet(False)
            ' is True. The lookup needs both street and city, and without them a hint is shown.
            If Netzwerk.internet(False) Then

                If e.KeyCode = Keys.Enter And PatStrTB.Text <> "" And PatOrtTB.Text <> "" Then

                    PatPLZMTB.Text = PLZ_suchen(PatStrTB.Text, PatOrtTB.Text, PatPLZMTB.Text)
                Else
                    Dim fwg As New Info_Dialog("Straße / Ort eingeben", Color.Red)
                    fwg.Show()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the counter labels from Pat_Betr. The on-site label shows the total minus the
    ''' Betroffene_VorOrt value, so 10 and 3 give 7. Both values must be integer text for CInt.
    ''' </summary>
    Private Sub statisitik()

        gesamt_LBL.Text = Pat_Betr.Betroffene_Gesamt("")
        vor_ort_Zahl_LBK.Text = (CInt(gesamt_LBL.Text) - CInt(Pat_Betr.Betroffene_VorOrt(""))).ToString
        männlich_Zahl_LBL.Text = Pat_Betr.Betroffene_Geschlecht_Statistik("männlich", "")
        weiblich_Zahl_LBL.Text = Pat_Betr.Betroffene_Geschlecht_Statistik("weiblich", "")
        unbekannt_Zahl_LBL.Text = Pat_Betr.Betroffene_Geschlecht_Statistik("unbekannt", "")


    End Sub

    Private Sub Neu_BTN_Click(sender As Object, e As EventArgs) Handles Neu_BTN.Click
        ' leeren sets Update_aktiv to True, then neuer_Betroffener sets it to False, so grid
        ' reloads stay held back while the new record is typed. The required fields are recolored
        ' after leeren reset them to the window color.
        leeren()
        neuer_Betroffener()
        Betroffenen_DGV.ClearSelection()
        Neu_BTN.BackColor = Color.Transparent
        speichern_BTN.BackColor = Color.Red
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
    End Sub

    ''' <summary>
    ''' Puts the form into "neu" mode with the current time and the Funkruf.Dispo_Name creator,
    ''' reloads the selection lists and blocks grid reloads until leeren runs.
    ''' </summary>
    Private Sub neuer_Betroffener()
        Modus = "neu"
        Anfangtxt.Text = Date.Now.ToString("dd.MM.yyyy HH:mm")
        Erstellt_von_TXT.Text = Funkruf.Dispo_Name
        speichern_BTN.Enabled = True
        Einsätze_Fahrzeuge_laden()
        verbrauch_laden()
        Betr_Bearbeitung_li_PNL.Enabled = True
        Verbrauch_PNL.Enabled = True
        Betr_Bearbeitung_re_PNL.Enabled = True
        Wecker_BTN.Enabled = False
        Update_aktiv = False
    End Sub

    Private Sub Vorlage_PatientendokumentationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Vorlage_PatientendokumentationToolStripMenuItem.Click

        ' Continues only when XML_lesen allows "patientendokumentation". It opens the tab through
        ' the menu item if no tab has that key, or otherwise selects the tab whose text matches.
        ' It then hands the selected row's ID to Funkruf.Betroffener_zu_Patatienten.
        If XML_Verarbeitung.XML_lesen("patientendokumentation", False) Then

            If Funkruf.Hauptform.TabPages.ContainsKey("patientendokumentation") = False Then
                Funkruf.Patientendokumentation_TSMI.PerformClick()
            Else
                For i = 0 To Funkruf.Hauptform.TabPages.Count - 1
                    If Funkruf.Hauptform.TabPages(i).Text = "Patientendokumentation" Then
                        Funkruf.Hauptform.SelectedIndex = i
                    End If
                Next
            End If

            Funkruf.Betroffener_zu_Patatienten(Betroffenen_DGV.SelectedRows(0).Cells(0).Value.ToString)
        Else
            Dim fw2 As New Info_Dialog("Die Patientendokumentation wurde vom Konfigurator nicht freigegeben.", Color.Red)
            fw2.Show()
        End If
    End Sub

    Private Sub Geb_TXT_TextChanged(sender As Object, e As EventArgs) Handles Geb_TXT.TextChanged
        ' The under-18 panel shows only for a complete, valid date whose ExactAge is below 18. An
        ' age of 17 shows it, while 18, an incomplete date or an invalid date hides it.
        If Geb_TXT.MaskCompleted = True AndAlso IsDate(Geb_TXT.Text) Then
            If ExactAge(CDate(Geb_TXT.Text)) < 18 Then
                u18_PNL.Visible = True
            Else
                u18_PNL.Visible = False
            End If
        Else
            u18_PNL.Visible = False
        End If

    End Sub


End Class
