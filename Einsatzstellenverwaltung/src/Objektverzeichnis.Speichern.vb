' Handles the save, cancel, clear, print and map actions of the object directory control. The save
' handler checks the required fields and then, depending on the shared Modus string ("neu",
' "ändern" or "entf"), inserts, updates or deletes a row in Objektverzeichnis. It uses the shared
' con, cmd and reader objects, writes an Adminlog entry, and finally returns the control to read
' mode through leeren, Filter_Laden and objekte_laden. Printing is split in two: Drucken stores
' the hazardous-goods text in zuDruckenRTB and resets nummer to 1 before Print. PrintPage then
' draws the object block on page 1 and hands out the stored text page by page through
' HasMorePages.
Imports System.Data.OleDb
Imports System.Text.Json
Imports System.Linq
Imports System.IO

Imports ESV1.Core
Partial Public Class Objektverzeichnis
    Inherits UserControl

    ''' <summary>
    ''' Saving is refused at several gates: required fields, a slash in the name, and duplicates.
    ''' Each refusal shows a red Info_Dialog and leaves the control in edit mode. Only a save that
    ''' passes every check, or a confirmed delete, falls through to the reset at the end of the
    ''' handler.
    ''' </summary>
    Private Sub ObjektvariabelBTN_Click(sender As Object, e As EventArgs) Handles Objektvariabel_BTN.Click
        ' If any of the five required fields is empty, nothing is written. The dialog appears
        ' once, and every empty field is marked, not only the first one found.
        If Objekt_TXT.Text = "" Or Objektart_CB.Text = "" Or Ort_TXT.Text = "" Or Straße_TXT.Text = "" Or Hausnummer_TXT.Text = "" Then
            Dim Hinweis = New Info_Dialog("Eingaben überprüfen", Color.Red)
            Hinweis.Show()
            ' The five checks are independent Ifs, so all empty fields are coloured red together.
            ' Pflichtfelder_einfärben later restores the normal colour on exactly these five
            ' controls.
            If Objekt_TXT.Text = "" Then
                Objekt_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Objektart_CB.Text = "" Then
                Objektart_CB.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Ort_TXT.Text = "" Then
                Ort_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Straße_TXT.Text = "" Then
                Straße_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If

            If Hausnummer_TXT.Text = "" Then
                Hausnummer_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
            End If
        Else
            ' A "/" anywhere in the object name blocks every mode, including delete, because this
            ' test comes before the Modus branches.
            If Objekt_TXT.Text.Contains("/") Then
                Objekt_TXT.BackColor = Funkruf.Pflichtfeldhinweisrot
                Dim Hinweis = New Info_Dialog("Das verwendete Zeichen "" / "" darf nicht verwendet werden", Color.Red)
                Hinweis.Show()
            Else

                ' New objects are checked for duplicates against the database itself, not against
                ' the list view.
                If Modus = "neu" Then

                    ' Closing first lets Open succeed no matter whether an earlier step left the
                    ' shared connection open, because OleDbConnection.Open throws on a connection
                    ' that is already open.
                    con.Close()
                    con.Open()
                    cmd.CommandText = "select Objekt, Ort from Objektverzeichnis"
                    reader = cmd.ExecuteReader
                    While reader.Read()

                        ' A duplicate needs both name and Ort to match exactly. The same name in a
                        ' different Ort is allowed, and "Halle" vs "halle" counts as different
                        ' because the string comparison is ordinal.
                        If Objekt_TXT.Text <> "" And Objekt_TXT.Text = reader.Item("Objekt").ToString And Ort_TXT.Text = reader.Item("Ort").ToString Then


                            Dim ad = New Info_Dialog("Objekt bereits Vorhanden" & vbCrLf & vbCrLf & " Wenn Sie ein vorhandenes Objekt ändern wollen, verwenden Sie bitte den Menüpunkt ""ändern""", Color.Red)
                            ad.Show()
                            ' Returns before anything is written. The user stays in edit mode and
                            ' can correct the input.
                            Exit Sub
                        End If
                    End While
                    reader.Close()
                    con.Close()


                    con.Close()
                    con.Open()
                    cmd.CommandText = "select Nummer from Objektverzeichnis"
                    reader = cmd.ExecuteReader
                    While reader.Read()

                        ' The number only has to be unique when one was entered. Any number of
                        ' objects may be stored with an empty Nummer.
                        If Objektnr_TXT.Text <> "" And Objektnr_TXT.Text = reader.Item("Nummer").ToString Then


                            Dim ad = New Info_Dialog("Objektnummer bereits Vorhanden" & vbCrLf & vbCrLf & " Wenn Sie ein vorhandenes Objekt ändern wollen, verwenden Sie bitte den Menüpunkt ""ändern""", Color.Red)
                            ad.Show()
                            Exit Sub
                        End If
                    End While
                    reader.Close()
                    con.Close()


                    ' The coordinates are kept only if both contain a comma, otherwise both are
                    ' cleared together. For example, Lat "52,5" with Lng "13.4" stores two empty
                    ' strings, because the dot form fails the test.
                    If Lat_TXT.Text.Contains(",") = False Or Lng_TXT.Text.Contains(",") = False Then
                        Lat_TXT.Text = ""
                        Lng_TXT.Text = ""
                    End If

                    ' The four branches cover every combination of the two checkboxes, so
                    ' Wasserversorgung always holds one of four fixed texts before it is written.
                    If Hydrant_CB.Checked = True And offeneWas_CB.Checked = True Then
                        Wasserversorgung = "Hydrant, offene Wasserentnahmestelle"
                    ElseIf Hydrant_CB.Checked = True And offeneWas_CB.Checked = False Then
                        Wasserversorgung = "Hydrant"
                    ElseIf Hydrant_CB.Checked = False And offeneWas_CB.Checked = True Then
                        Wasserversorgung = "offene Wasserentnahmestelle"
                    ElseIf Hydrant_CB.Checked = False And offeneWas_CB.Checked = False Then
                        Wasserversorgung = "keine Wasserentnahmestelle"
                    End If

                    Zahlen_abfrage()

                    con.Close()
                    con.Open()

                    ' Parameters left over on the shared command would shift the positional
                    ' placeholders, so the list is cleared before the new text is set.
                    cmd.Parameters.Clear()
                    ' OleDb binds "?" by position, not by name. The 23 AddWithValue calls below
                    ' must follow the placeholder order exactly: 13 text fields, then Gefahrgüter,
                    ' liegend, sitzend, intensiv, Bewohner, Personal, Patienten, erstellt, lat,
                    ' lng. The CheckState of each checkbox (converted with CStr), the
                    ' Wasserversorgung text and today's date in dd.MM.yyyy form are placed
                    ' directly into the SQL text instead.
                    cmd.CommandText = "insert into Objektverzeichnis (Objekt, Objektart, Nummer, Hinweis, Straße, Hausnummer, Ort, PLZ, " & _
                                       " Ansprechpartner, Telefon, Telefon2, Handy, Fax, FSK, Behandlungsplatz, Wasserversorgung, Photovoltaikanlage, Gefahrgut, Gefahrgüter, Notunterkunft, liegend, sitzend, intensiv, Bewohner, Personal, Patienten, erstellt, lat, lng, Datum ) values (?, ?,?, ?, ?, ?, " & _
                                       " ?, ?, " & _
                                       " ?, ?, ?, ?, ?, " & _
                                       " '" + CStr(FWschlüsselkasten_CB.CheckState) + "', '" + CStr(Behandlungsplatz_CB.CheckState) + "', '" + Wasserversorgung + "', '" + CStr(Photovoltaikanlage_CB.CheckState) + "', '" + CStr(Gefahrgut_CB.CheckState) + "', ?, '" + CStr(Notunterkunft_CB.CheckState) + "', ?, ?, ?,?, ?, " & _
                                       " ?, ?, ?, ?, '" + Date.Now.ToString("dd.MM.yyyy") + "')"
                    cmd.Parameters.AddWithValue("?", Objekt_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Objektart_CB.Text)
                    cmd.Parameters.AddWithValue("?", Objektnr_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Hinweis_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Straße_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Hausnummer_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Ort_TXT.Text)
                    cmd.Parameters.AddWithValue("?", PLZ_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Ansprechpartner_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Telefon1_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Telefon2_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Handy_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Fax_TXT.Text)
                    ' The text of Gefahrstoff_RB fills the Gefahrgüter column, the 14th
                    ' placeholder.
                    cmd.Parameters.AddWithValue("?", Gefahrstoff_RB.Text)
                    cmd.Parameters.AddWithValue("?", liegend_TXT.Text)
                    cmd.Parameters.AddWithValue("?", sitzend_TXT.Text)
                    cmd.Parameters.AddWithValue("?", intensiv_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Bewohner_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Mitarbeiter_TXt.Text)
                    cmd.Parameters.AddWithValue("?", Pat_TXT.Text)
                    ' The erstellt column receives Funkruf.Dispo_Name, the 21st placeholder.
                    cmd.Parameters.AddWithValue("?", Funkruf.Dispo_Name)
                    cmd.Parameters.AddWithValue("?", Lat_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Lng_TXT.Text)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    Dim an = New Info_Dialog("Objekt wurde angelegt", Color.Green)
                    an.Show()
                    con.Close()
                    ' The log entry is written after the connection is closed and uses the name
                    ' and type as entered.
                    Adminlog(Me.Name.ToString, "Objekt " & Objekt_TXT.Text & " ( " & Objektart_CB.Text & " ) hinzugefügt")

                End If

                ' When changing an object, duplicates are searched in the loaded list view rather
                ' than the database. Column 0 holds the ID, 2 the name, 3 the Ort and 4 the
                ' number. The row being edited is skipped by comparing its ID text, and a row must
                ' be selected because SelectedItems(0) throws otherwise.
                If Modus = "ändern" Then
                    Dim liz = 0
                    While liz <= Objekt_LV.Items.Count - 1

                        ' As with inserts, both name and Ort must match for a row to count as a
                        ' duplicate. Only rows other than the selected one are considered.
                        If Objekt_LV.Items(liz).SubItems.Item(2).Text = Objekt_TXT.Text And Objekt_LV.Items(liz).SubItems.Item(3).Text = Ort_TXT.Text And Objekt_LV.Items(liz).Text <> Objekt_LV.SelectedItems(0).Text Then
                            Dim ad = New Info_Dialog("Objekt bereits Vorhanden" & vbCrLf & vbCrLf & " Wenn Sie ein vorhandenes Objekt ändern wollen, verwenden Sie bitte den Menüpunkt ""ändern""", Color.Red)
                            ad.Show()
                            Exit Sub
                        End If
                        liz = liz + 1
                    End While
                    reader.Close()
                    con.Close()
                    ' The number check is skipped when the number field is empty, so several
                    ' objects may share an empty number.
                    If Objektnr_TXT.Text <> "" Then
                        Dim liza = 0
                        While liza <= Objekt_LV.Items.Count - 1

                            If Objekt_LV.Items(liza).SubItems.Item(4).Text = Objektnr_TXT.Text And Objekt_LV.Items(liza).Text <> Objekt_LV.SelectedItems(0).Text Then
                                ' This message names the object that already holds the number,
                                ' using its name and Ort from the list view.
                                Dim ad = New Info_Dialog("Objektnummer bereits Vorhanden" & vbCrLf & "Siehe: " & Objekt_LV.Items(liza).SubItems.Item(2).Text & ", " & Objekt_LV.Items(liza).SubItems.Item(3).Text & vbCrLf & " Wenn Sie ein vorhandenes Objekt ändern wollen, verwenden Sie bitte den Menüpunkt ""ändern""", Color.Red)
                                ad.Show()
                                Exit Sub
                            End If
                            liza = liza + 1
                        End While

                        reader.Close()
                        con.Close()
                    End If
                    ' Same coordinate rule as the insert path, so both paths store the same forms:
                    ' either two comma values or two empty strings.
                    If Lat_TXT.Text.Contains(",") = False Or Lng_TXT.Text.Contains(",") = False Then
                        Lat_TXT.Text = ""
                        Lng_TXT.Text = ""
                    End If

                    If Hydrant_CB.Checked = True And offeneWas_CB.Checked = True Then
                        Wasserversorgung = "Hydrant, offene Wasserentnahmestelle"
                    ElseIf Hydrant_CB.Checked = True And offeneWas_CB.Checked = False Then
                        Wasserversorgung = "Hydrant"
                    ElseIf Hydrant_CB.Checked = False And offeneWas_CB.Checked = True Then
                        Wasserversorgung = "offene Wasserentnahmestelle"
                    ElseIf Hydrant_CB.Checked = False And offeneWas_CB.Checked = False Then
                        Wasserversorgung = "keine Wasserentnahmestelle"
                    End If

                    Zahlen_abfrage()

                    con.Close()
                    con.Open()
                    cmd.Parameters.Clear()
                    ' The placeholder order differs from the insert: sitzend comes before liegend
                    ' here. The AddWithValue calls at 206 and 207 follow this order, and the ID
                    ' for the WHERE clause is the 23rd and last parameter.
                    cmd.CommandText = "update Objektverzeichnis set Objekt = ?, Objektart = ?, " & _
                        "Nummer = ?, Hinweis = ?, Straße = ?, " & _
                        " Hausnummer = ?, Ort = ?, " & _
                        " PLZ = ?, Ansprechpartner = ?, Telefon = ?, Telefon2 = ?, Handy = ?, Fax = ?, " & _
                        "FSK = '" + CStr(FWschlüsselkasten_CB.CheckState) + "', Behandlungsplatz = '" + CStr(Behandlungsplatz_CB.CheckState) + "', Wasserversorgung = '" + Wasserversorgung + "', " & _
                        " Photovoltaikanlage = '" + CStr(Photovoltaikanlage_CB.CheckState) + "', Gefahrgut = '" + CStr(Gefahrgut_CB.CheckState) + "', Gefahrgüter = ? , Notunterkunft = '" + CStr(Notunterkunft_CB.CheckState) + "' , sitzend = ? , liegend = ? , intensiv = ?, Bewohner = ? , Personal = ?, Patienten = ?, lat = ?, lng = ? where ID = ?"
                    cmd.Parameters.AddWithValue("?", Objekt_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Objektart_CB.Text)
                    cmd.Parameters.AddWithValue("?", Objektnr_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Hinweis_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Straße_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Hausnummer_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Ort_TXT.Text)
                    cmd.Parameters.AddWithValue("?", PLZ_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Ansprechpartner_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Telefon1_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Telefon2_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Handy_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Fax_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Gefahrstoff_RB.Text)
                    cmd.Parameters.AddWithValue("?", sitzend_TXT.Text)
                    cmd.Parameters.AddWithValue("?", liegend_TXT.Text)
                    cmd.Parameters.AddWithValue("?", intensiv_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Bewohner_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Mitarbeiter_TXt.Text)
                    cmd.Parameters.AddWithValue("?", Pat_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Lat_TXT.Text)
                    cmd.Parameters.AddWithValue("?", Lng_TXT.Text)
                    ' CInt throws on an ID text that is not numeric, and such an exception is not
                    ' caught here.
                    cmd.Parameters.AddWithValue("?", CInt(Objekt_LV.SelectedItems(0).Text))

                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    con.Close()
                    Dim abc1 = New Info_Dialog("Objekt erfolgreich geändert", Color.Green)
                    abc1.Show()
                    ' alter_name and alter_typ hold the values from before editing. The list view
                    ' has not been reloaded yet, so columns 2 and 1 still show the old name and
                    ' type. For example, renaming "A" to "B" logs "Objekt A ( type ) in B ( type )
                    ' geändert".
                    If alter_name.ToString <> Objekt_TXT.Text Or alter_typ.ToString <> Objektart_CB.Text Then

                        Adminlog(Me.Name.ToString, "Objekt " & Objekt_LV.SelectedItems(0).SubItems.Item(2).Text & " ( " & Objekt_LV.SelectedItems(0).SubItems.Item(1).Text & " ) in " & Objekt_TXT.Text & " ( " & Objektart_CB.Text & " ) geändert")
                    Else
                        Adminlog(Me.Name.ToString, "Objekt " & Objekt_LV.SelectedItems(0).SubItems.Item(2).Text & " ( " & Objekt_LV.SelectedItems(0).SubItems.Item(1).Text & " ) geändert")
                    End If
                End If

                ' After a "No" the handler returns early, and the control stays in its current
                ' state.
                If Modus = "entf" Then
                    Dim Frage As MsgBoxResult = MsgBox("Wollen Sie den ausgewählten Datensatz wirklich löschen?", vbYesNo)
                    If Frage = vbNo Then Exit Sub
                    ' The rows in Verweise that refer to the object are removed before the object
                    ' row itself. Any exception inside the block is shown as a message box, and
                    ' the handler still continues to the reset below.
                    Try
                        con.Close()
                        con.Open()
                        cmd.Parameters.Clear()
                        cmd.CommandText = "delete from Verweise where Objekt_ID = ?"
                        cmd.Parameters.AddWithValue("?", Objekt_LV.SelectedItems(0).Text)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                        con.Close()
                        con.Close()
                        con.Open()
                        cmd.CommandText = "delete from Objektverzeichnis where ID = ?"
                        cmd.Parameters.AddWithValue("?", CInt(Objekt_LV.SelectedItems(0).Text))
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                        Dim abc4 = New Info_Dialog("Objekt gelöscht", Color.Green)
                        abc4.Show()
                        con.Close()
                        ' Still reads the deleted object's name and type from the list, which is
                        ' not reloaded until objekte_laden runs.
                        Adminlog(Me.Name.ToString, "Objekt " & Objekt_LV.SelectedItems(0).SubItems.Item(2).Text & " ( " & Objekt_LV.SelectedItems(0).SubItems.Item(1).Text & " )  gelöscht")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    ' Runs after the Try as well, so the shared command carries no parameters even
                    ' when a delete failed part way.
                    cmd.Parameters.Clear()
                End If
                ' Every successful path, and a failed delete, ends here. It returns to read mode,
                ' clears the fields first and then reloads the filter and the object list.
                con.Close()
                Modus = "read"


                bearbeiten_PNL.Visible = False
                Dateien_verwaltung_PNL.Visible = False
                lesen_PNL.Visible = True


                leeren()
                Filter_Laden()
                objekte_laden()
                Objekt_LV.Enabled = True
                Dateien_PNL.Visible = True
                Filter_GB.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves edit mode without writing anything. Unlike the save handler, it does not reload the
    ''' filter or the list.
    ''' </summary>
    Private Sub ObjektabbruchBTN_Click(sender As Object, e As EventArgs) Handles ObjektabbruchBTN.Click
        Dateien_verwaltung_PNL.Visible = False
        bearbeiten_PNL.Visible = False
        lesen_PNL.Visible = True
        Modus = "read"
        leeren()
        Objekt_LV.Enabled = True
        Filter_GB.Enabled = True
        Dateien_PNL.Visible = True
    End Sub

    ''' <summary>
    ''' Resets both views. Read labels show "-", edit fields are emptied, checkboxes are unchecked,
    ''' required-field colours are restored, and printing and the map stay disabled until an object
    ''' is loaded again.
    ''' </summary>
    Private Sub leeren()
        'lesen
        Objekt_LBL.Text = "-"
        Objektart_LBL.Text = "-"
        Objektnr_LBL.Text = "-"
        Hinweis_LBL.Text = "-"
        Straße_LBL.Text = "-"
        Ort_LBL.Text = "-"
        PLZ_LBL.Text = "-"
        Ansprechpartner_LBL.Text = "-"
        Telefon1_LBL.Text = "-"
        Telefon2_LBL.Text = "-"
        Handy_LBL.Text = "-"
        Fax_LBL.Text = "-"
        ' Gefahrstoff_RB is set to "-" here and to "" further down, so its final text after leeren
        ' is empty.
        Gefahrstoff_RB.Text = "-"
        FSK_LBL.Text = "-"
        Behandlungsplatz_LBL.Text = "-"
        Photovoltaikanlage_LBL.Text = "-"
        Gefahrgut_LBL.Text = "-"
        Wasserentnahmestelle_LBL.Text = "-"
        Notunterkunft_LBL.Text = "-"
        sitzend_LBL.Text = "-"
        liegend_LBL.Text = "-"
        intensiv_LBL.Text = "-"
        Bewohner_LBL.Text = "-"
        Patienten_LBL.Text = "-"
        Mitarbeiter_LBL.Text = "-"
        Personalbestand_LBL.Text = "-"
        Erstellt_LBL.Text = "-"
        Datum_LBL.Text = "-"
        Dateien_LB.Items.Clear()
        LöschenToolStripMenuItem.Enabled = True

        'ändern

        FSK_LBL.ForeColor = Color.Black
        Behandlungsplatz_LBL.ForeColor = Color.Black
        Photovoltaikanlage_LBL.ForeColor = Color.Black
        Wasserentnahmestelle_LBL.ForeColor = Color.Black
        Gefahrgut_LBL.ForeColor = Color.Black
        Notunterkunft_CB.ForeColor = Color.Black
        ' Undoes the red required-field marking that the save handler may have set.
        Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)

        ' The hazardous-goods box and the emergency-shelter panel start hidden after every reset.
        gefahrstoff_GB.Visible = False
        Notunterkunft_PNL.Visible = False

        Objekt_TXT.Text = ""
        Objektart_CB.Text = ""
        Objektnr_TXT.Text = ""
        Hinweis_TXT.Text = ""
        Straße_TXT.Text = ""
        Hausnummer_TXT.Text = ""
        Ort_TXT.Text = ""
        PLZ_TXT.Text = ""
        Ansprechpartner_TXT.Text = ""
        Telefon1_TXT.Text = ""
        Telefon2_TXT.Text = ""
        Handy_TXT.Text = ""
        Fax_TXT.Text = ""
        Gefahrstoff_RB.Text = ""
        sitzend_TXT.Text = ""
        liegend_TXT.Text = ""
        intensiv_TXT.Text = ""
        Bewohner_TXT.Text = ""
        Mitarbeiter_TXt.Text = ""
        Pat_TXT.Text = ""
        Lat_TXT.Text = ""
        Lng_TXT.Text = ""

        FWschlüsselkasten_CB.Checked = False
        Behandlungsplatz_CB.Checked = False
        Photovoltaikanlage_CB.Checked = False
        Gefahrgut_CB.Checked = False
        Hydrant_CB.Checked = False
        offeneWas_CB.Checked = False
        Notunterkunft_CB.Checked = False

        Objektdrucken_BTN.Enabled = False
        Karte_BTN.Enabled = False
    End Sub

    ''' <summary>
    ''' Applies one background colour to the same five controls the save handler checks. The colour
    ''' is passed ByRef but is only read.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)

        Objekt_TXT.BackColor = _background
        Objektart_CB.BackColor = _background
        Straße_TXT.BackColor = _background
        Ort_TXT.BackColor = _background
        Hausnummer_TXT.BackColor = _background

    End Sub

    Private Sub Objektdrucken_BTN_Click(sender As Object, e As EventArgs) Handles Objektdrucken_BTN.Click
        Drucken()
    End Sub

    ''' <summary>
    ''' zuDruckenRTB and nummer must be set before Print. PrintPage uses nummer = 1 to draw the
    ''' object block, and it consumes zuDruckenRTB as pages are printed.
    ''' </summary>
    Private Sub Drucken()

        ' The title is read before printing and used as the document name, for example in the
        ' print queue.
        Dim neu = Objekt_LBL.Text
        zuDruckenRTB = Gefahrstoff_RB.Text
        ' With the "Standarddrucker" setting on, printing starts at once with PrintDocument1's
        ' current settings. Otherwise a PrintDialog is shown, and Cancel prints nothing.
        If XML_lesen("Standarddrucker", False) = True Then
            Dim neu1 = New Info_Dialog("Druckauftrag gestartet", Color.Black)
            neu1.Show()
            PrintDocument1.DocumentName = neu
            nummer = 1

            PrintDocument1.Print()
        Else
            Dim dia4 As New PrintDialog
            dia4.Document = PrintDocument1

            ' No page range can be chosen, because the page count is only known once the text has
            ' been measured while printing.
            dia4.AllowSomePages = False

            If dia4.ShowDialog = DialogResult.OK Then
                PrintDocument1.DocumentName = neu
                nummer = 1

                PrintDocument1.Print()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Runs once for each page. Page 1 draws the object fields and then as much hazardous-goods
    ''' text as fits. Each later page starts that text at the top and continues it, and every page
    ''' gets the header and footer.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        With e.Graphics
            Dim vy As Integer = 100
            'Kopfzeile
            Dim font As New Drawing.Font("Arial", 12)
            .DrawString("Objektdaten " + Objekt_LBL.Text & "", New Drawing.Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
            .DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Drawing.Font("Arial", 10), Brushes.Black, 650, 20)


            'Seite 1
            Dim vy1 As Integer
            If nummer = 1 Then

                vy1 = 590

                .DrawString("Objekt: " & Objekt_LBL.Text, font, Brushes.Black, 115, (vy + 20))
                .DrawString("Art: " & Objektart_LBL.Text, font, Brushes.Black, 115, (vy + 50))
                .DrawString("Nummer: " & Objektnr_LBL.Text, font, Brushes.Black, 115, (vy + 80))
                .DrawString("Zusatz / Hinweis: " & Hinweis_LBL.Text, font, Brushes.Black, 115, (vy + 110))
                .DrawString("Straße: " & Straße_LBL.Text, font, Brushes.Black, 115, (vy + 140))
                .DrawString("Ort: " & Ort_LBL.Text, font, Brushes.Black, 115, (vy + 170))
                .DrawString("PLZ: " & PLZ_LBL.Text, font, Brushes.Black, 115, (vy + 200))
                .DrawString("Ansprechpartner: " & Ansprechpartner_LBL.Text, font, Brushes.Black, 115, (vy + 230))
                .DrawString("Telefon 1: " & Telefon1_LBL.Text, font, Brushes.Black, 115, (vy + 260))
                .DrawString("Telefon 2: " & Telefon2_LBL.Text, font, Brushes.Black, 115, (vy + 290))
                .DrawString("Handy: " & Handy_LBL.Text, font, Brushes.Black, 115, (vy + 320))
                .DrawString("Fax: " & Fax_LBL.Text, font, Brushes.Black, 115, (vy + 350))
                .DrawString("FSK: " & FSK_LBL.Text, font, Brushes.Black, 115, (vy + 380))
                .DrawString("Behandlungsplatz: " & Behandlungsplatz_LBL.Text, font, Brushes.Black, 115, (vy + 410))
                .DrawString("Wasserentnahmestelle: " & Wasserentnahmestelle_LBL.Text, font, Brushes.Black, 115, (vy + 440))
                If Notunterkunft_LBL.Text = "ja" Then
                    .DrawString("Notunterkunft: " & Notunterkunft_LBL.Text & " liegend: " & liegend_LBL.Text & " sitzend: " & sitzend_LBL.Text & " stehend: " & intensiv_LBL.Text, font, Brushes.Black, 115, (vy + 470))
                Else
                    .DrawString("Notunterkunft: " & Notunterkunft_LBL.Text, font, Brushes.Black, 115, (vy + 470))
                End If

                .DrawString("Personen: " & Personalbestand_LBL.Text & " Mitarbeiter: " & Mitarbeiter_LBL.Text & " Bewohner: " & Bewohner_LBL.Text & " Patienten: " & Patienten_LBL.Text, font, Brushes.Black, 115, (vy + 500))
                .DrawString("Photovoltaikanlage: " & Photovoltaikanlage_LBL.Text, font, Brushes.Black, 115, (vy + 530))
                .DrawString("Gefahrgut: " & Gefahrgut_LBL.Text, font, Brushes.Black, 115, (vy + 560))

                .DrawRectangle(Pens.Black, 100, vy, 700, vy1)
                ' A white line covers part of the frame's top edge so that the heading drawn at vy
                ' - 8 sits in a gap in the border.
                .DrawLine(Pens.White, 110, vy, 210, vy)
                .DrawString("Objektdaten", font, Brushes.Black, 115, (vy - 8))
            Else
                vy1 = -20
            End If

            vy = vy + (vy1 + 20)
            Dim g, h As Integer
            g = 0


            ' VB treats Nothing and "" as equal in string comparisons, so this block runs only
            ' when there is text left to print.
            If zuDruckenRTB <> Nothing Then

                Dim printFont As Font = font

                Dim format As New StringFormat()

                ' The text area runs from vy + 15 down to y = 1000. That gives a height of 290 on
                ' page 1 (vy 710) and 900 on later pages (vy 100).
                Dim layoutRectangle As New RectangleF(115, vy + 15, 690, 1000 - vy)

                ' The height is cut down to a whole number of lines so no half line is drawn. With
                ' a line height of 19, 290 becomes 15 × 19 = 285.
                layoutRectangle.Height = ((CLng(layoutRectangle.Height) \ CLng(printFont.GetHeight(e.Graphics))) * printFont.GetHeight(e.Graphics))

                If zuDruckenRTB.Length > 0 Then

                    format.Trimming = StringTrimming.Word

                    .DrawString(zuDruckenRTB, printFont, System.Drawing.Brushes.Black, layoutRectangle, format)


                End If
                format.Trimming = StringTrimming.Word

                ' Measures with the same rectangle and word trimming as the DrawString call. h
                ' receives the number of characters that fit and g the number of lines, so the
                ' frame height g * 20 + 10 and the cut below match what was drawn.
                .MeasureString(zuDruckenRTB, printFont, layoutRectangle.Size, format, h, g)
                .DrawRectangle(Pens.Black, 100, vy, 700, g * 20 + 10)
                .DrawLine(Pens.White, 110, vy, 250, vy)
                .DrawString("Gefahrstoffdaten", font, Brushes.Black, 120, (vy - 8))

                ' Drops the characters already printed. If text remains, HasMorePages asks for
                ' another PrintPage call, which sees nummer > 1 and continues the text at the top.
                zuDruckenRTB = zuDruckenRTB.Substring(h)
                If Not zuDruckenRTB.Length = 0 Then
                    e.HasMorePages = True
                End If

            End If

            ' Seitennummernfähnchen
            Dim matrix As New Drawing2D.Matrix()
            ' A 12-point polygon 30 wide and 40 high. It is moved into the lower left corner and
            ' filled red as the marker in front of the footer text.
            Dim PrintPageNumberVector() As Drawing.Point =
                {New Drawing.Point(0, 0),
                 New Drawing.Point(30, 0),
                 New Drawing.Point(30, 8),
                 New Drawing.Point(8, 8),
                 New Drawing.Point(8, 16),
                 New Drawing.Point(30, 16),
                 New Drawing.Point(30, 24),
                 New Drawing.Point(8, 24),
                 New Drawing.Point(8, 32),
                 New Drawing.Point(30, 32),
                 New Drawing.Point(30, 40),
                 New Drawing.Point(0, 40)}
            Dim gp As New Drawing2D.GraphicsPath()
            gp.AddPolygon(PrintPageNumberVector)
            ' Places the marker 30 units left of the left margin and 70 above the bottom of the
            ' page rectangle from Druckseite. The footer text starts 15 right of the margin on the
            ' same height.
            matrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
            gp.Transform(matrix)
            e.Graphics.FillPath(Brushes.Red, gp)
            e.Graphics.DrawString(Funkruf.Text, New Drawing.Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " & Date.Now.ToString(), font, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
            e.Graphics.DrawString("Seite " & nummer.ToString(), New Drawing.Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)

            ' Counting up after each page is what keeps later pages from drawing the object block
            ' again. Drucken resets the value to 1 for the next print.
            nummer += 1
        End With
    End Sub

    ''' <summary>
    ''' The map needs both GMap.NET DLLs in the startup folder. If either is missing, the download
    ''' is started instead, and no map is opened on this click.
    ''' </summary>
    Private Sub Karte_BTN_Click(sender As Object, e As EventArgs) Handles Karte_BTN.Click

        'aufruf Karte
        If IO.File.Exists(Application.StartupPath & "\GMap.NET.Core.dll") And IO.File.Exists(Application.StartupPath & "\GMap.NET.WindowsForms.dll") Then
            If XML_lesen("lagekarte", False) = True Then
                ' The map tab is opened through its menu item only if no tab with the key
                ' "Lagekarte" exists yet.
                If Funkruf.Hauptform.TabPages.ContainsKey("Lagekarte") = False Then Funkruf.Lagekarte_TSMI.PerformClick()
                ' Columns 5 and 6 of the selected row supply the two coordinate texts, and both
                ' must be non-empty. Otherwise the handler warns and returns before the map tab is
                ' selected.
                If Objekt_LV.SelectedItems(0).SubItems(5).Text <> "" And Objekt_LV.SelectedItems(0).SubItems(6).Text <> "" Then
                    Funkruf.Karte_GeheZu_Koordinate(Objekt_LV.SelectedItems(0).SubItems(5).Text, Objekt_LV.SelectedItems(0).SubItems(6).Text)
                Else
                    Dim Warnung = New Info_Dialog("Keine Koordinaten hinterlegt", Color.Red)
                    Warnung.Show()
                    Exit Sub
                End If

                ' Selects the tab by its visible text "Lagekarte", which is a different check from
                ' the key lookup used above.
                For i As Integer = 0 To Funkruf.Hauptform.TabPages.Count - 1
                    If Funkruf.Hauptform.TabPages.Item(i).Text = "Lagekarte" Then
                        Funkruf.Hauptform.SelectedIndex = i
                    End If
                Next
            Else
                Dim neu = New Info_Dialog("Die Lagekarte wurde vom Konfigurator nicht freigegeben", Color.Red)
                neu.Show()
            End If
        Else
            Funkruf.DLL_Download_Lagekarte()
        End If

    End Sub

    ''' <summary>
    ''' Pressing Enter in either the Ort or the Straße field calls straßenverzeichnis_aufrufen with
    ''' True.
    ''' </summary>
    Private Sub Ort_TXT_KeyDown(sender As Object, e As KeyEventArgs) Handles Ort_TXT.KeyDown, Straße_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then straßenverzeichnis_aufrufen(True)
    End Sub

End Class
