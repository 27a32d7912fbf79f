' Handles the consumption (Verbrauch) part of the casualty documentation control. Material entries
' are added to a grid and saved in two places: a shared Verbrauch catalog, and a per-incident
' table whose name is prefixed with Einsatz_aktuell. A DB_Update_Senden broadcast follows each
' save. The catalog feeds the material and unit combo boxes, which are reloaded and deduplicated
' after each addition. The same control also deletes a casualty record, opens the street directory
' for the address fields, and prints a record by parsing its stored consumption string into
' betr_verbrauch before sizing the print columns from it. Every database step reuses the shared
' con, cmd and reader fields, closing and reopening the connection first.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' DateDiff in months counts calendar-month boundaries and ignores the day, so the division
    ''' gives whole years that can be one too high. For example, someone born on the 20th of June,
    ''' checked on the 10th of June 24 years later, gives 288 months and 24 years, and the day check
    ''' below lowers it to 23.
    ''' </summary>
    Public Function ExactAge(Birthday As Date) As Integer
        ExactAge = Math.Floor(DateDiff(DateInterval.Month, Birthday, Date.Now) / 12)
        Dim Mon As Integer = DatePart(DateInterval.Month, Birthday)
        ' The correction only applies in the birthday month; in other months the month count alone
        ' already gives the completed years.
        If Mon = DatePart(DateInterval.Month, Date.Now) Then
            If DatePart(DateInterval.Day, Birthday) > DatePart(DateInterval.Day, Date.Now) Then
                ExactAge -= 1
            End If
        End If
    End Function

    Private Sub Suche_BTN_Click(sender As Object, e As EventArgs) Handles Suche_BTN.Click
        Dim Suche As New PatBetroffenensuche(PatBetroffenensuche.suche_in.betr)
        Suche.Show()

    End Sub

    Private Sub PatOrtTB_KeyDown(sender As Object, e As KeyEventArgs) Handles PatOrtTB.KeyDown, PatStrTB.KeyDown
        If e.KeyCode = Keys.Enter Then straßenverzeichnis_aufrufen(True)
    End Sub

    ''' <summary>
    ''' When autocomplete is True, the directory first tries to resolve street and city silently,
    ''' and the dialog is shown only if that fails. When it is False, the dialog is always shown.
    ''' The text boxes are overwritten only when both street and city come back non-empty.
    ''' </summary>
    Sub straßenverzeichnis_aufrufen(autocomplete As Boolean)
        Dim Verz As New Straßenverzeichnis
        Verz.Straße = PatStrTB.Text
        Verz.Stadt = PatOrtTB.Text
        ' VB binds And tighter than Or, so this reads (autocomplete And no match) Or not
        ' autocomplete. Neither operator short-circuits, so Check_Autovervollständigung runs even
        ' when autocomplete is False.
        If autocomplete = True And Verz.Check_Autovervollständigung() = False Or autocomplete = False Then Verz.ShowDialog(Me)
        If Verz.Stadt <> "" And Verz.Straße <> "" Then
            PatOrtTB.Text = Verz.Stadt
            PatStrTB.Text = Verz.Straße
        End If
        Verz.Dispose()
    End Sub
    Private Sub Straße_Ort_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PatOrtTB.MouseDoubleClick, PatStrTB.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub

    Private Sub erz_CB_CheckedChanged(sender As Object, e As EventArgs) Handles erz_CB.CheckedChanged
        If erz_CB.Checked = True Then
            erz_CB.Text = "Erziehungsberechtigter vor Ort"
            erz_CB.ForeColor = Color.Green
        Else
            erz_CB.Text = "Erziehungsberechtigter vor Ort ?"
            erz_CB.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Keeps the first occurrence of each value in original order, using a linear Contains check
    ''' per item.
    ''' </summary>
    Private Function DestinctArray(Of T)(arr As T()) As T()
        Dim Liste As New List(Of T)
        For Each itm In arr
            If Not Liste.Contains(itm) Then Liste.Add(itm)
        Next
        Return Liste.ToArray
    End Function

    ''' <summary>
    ''' Appends the catalog rows with Betroffene = -1 to the existing combo items without clearing
    ''' them first. The deduplication afterwards removes repeats left over from earlier loads as
    ''' well as repeats within the table. Units are added only when non-empty.
    ''' </summary>
    Private Sub verbrauch_laden()
        con.Close()
        con.Open()
        cmd.CommandText = "select * from Verbrauch where Betroffene = -1"
        reader = cmd.ExecuteReader
        While reader.Read
            Verbrauch_CB.Items.Add(reader.Item("Name").ToString)

            If Not reader.Item("Einheit").ToString = "" Then Mengeneinheit_CB.Items.Add(reader.Item("Einheit").ToString)
        End While

        reader.Close()
        con.Close()

        Dim Array As ComboBox.ObjectCollection = Verbrauch_CB.Items
        ' With zero items, the upper bound is -1, which declares an empty array, so CopyTo and
        ' AddRange still work.
        Dim strArray(Array.Count - 1) As String
        Array.CopyTo(strArray, 0)
        ' Clear the items
        Array.Clear()

        Array.AddRange(DestinctArray(Of String)(strArray))
        Array = Nothing

        ' Copy items to string array
        Dim Array2 As ComboBox.ObjectCollection = Mengeneinheit_CB.Items
        Dim strArray2(Array2.Count - 1) As String
        Array2.CopyTo(strArray2, 0)
        ' Clear the items
        Array2.Clear()

        Array2.AddRange(DestinctArray(Of String)(strArray2))
        Array2 = Nothing
    End Sub
    ''' <summary>
    ''' Adds the entry to the grid first, then makes sure the material exists in the catalog, then
    ''' records it in the per-incident table, and finally broadcasts and reloads the combos.
    ''' </summary>
    Private Sub verbrauch_hinzufügen_BTN_Click(sender As Object, e As EventArgs) Handles verbrauch_hinzufügen_BTN.Click
        If Verbrauch_CB.Text = Nothing Or anzahl_Verbrauch_TXT.Text = Nothing Then
            Dim info = New Info_Dialog("Kein Verbrauch / keine Anzahl eingegeben", Color.Red)
            info.Show()
            Exit Sub
        Else
            With Verbrauch_DGV.Rows
                .Add(anzahl_Verbrauch_TXT.Text, Mengeneinheit_CB.Text, Verbrauch_CB.Text, Date.Now.ToString("dd.MM.yyyy HH:mm"), Funkruf.Dispo_Kürzel)
            End With
            Dim neu As Boolean = False

            con.Close()
            con.Open()
            cmd.CommandText = "select Name from Verbrauch"
            reader = cmd.ExecuteReader
            While reader.Read
                ' neu becomes True when the typed name already exists in the catalog, so the
                ' insert below runs only for unknown names.
                If Verbrauch_CB.Text = reader.Item("Name").ToString Then neu = True
            End While
            reader.Close()
            con.Close()
            If neu = False Then
                con.Close()
                con.Open()
                ' OleDb binds the ? placeholders by the order of the AddWithValue calls, not by
                ' the parameter names.
                cmd.CommandText = "insert into Verbrauch (Name, Einheit) values (?, ?)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Name", Verbrauch_CB.Text)
                cmd.Parameters.AddWithValue("@Einheit", Mengeneinheit_CB.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                con.Close()
                Adminlog(Me.Name.ToString, "Verbrauch " & Verbrauch_CB.Text & " hinzugefügt")
            End If

            con.Close()
            con.Open()
            cmd.CommandText = "insert into " & Einsatz_aktuell & "_Verbrauch (ENR, Anzahl, Mengeneinheit, Material, FZ, Datum, Organisation, Dispo) values (?, ?, ?, ?, ?, ?, 'Rettungsdienst ', ?)"
            cmd.Parameters.Clear()
            ' ENR is the text before the first colon of the selected incident, so "12: Brand"
            ' yields "12".
            cmd.Parameters.AddWithValue("@ENR", Split(Einsatz_CB.Text, ":").First)
            cmd.Parameters.AddWithValue("@Anzahl", anzahl_Verbrauch_TXT.Text)
            cmd.Parameters.AddWithValue("@Mengeneinheit", Mengeneinheit_CB.Text)
            cmd.Parameters.AddWithValue("@Material", Verbrauch_CB.Text)
            cmd.Parameters.AddWithValue("@FZ", "Betr. Doku " & Sammelstelle_CB.Text)
            cmd.Parameters.AddWithValue("@Datum", Date.Now.ToString())
            cmd.Parameters.AddWithValue("@Dispo", Funkruf.Dispo_Kürzel)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            Funkruf.DB_Update_Senden("Verbrauch")

            Verbrauch_CB.Text = Nothing
            anzahl_Verbrauch_TXT.Text = Nothing
            ' Scrolls to the newly added last row once the grid has more than one row.
            If Verbrauch_DGV.RowCount > 1 Then Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1

            Verbrauch_DGV.ClearSelection()

            ' Reloading here lets a material just added to the catalog show up as a choice.
            verbrauch_laden()
            Mengeneinheit_CB.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' On Enter, looks up the catalog unit for the typed material. If several rows match, the last
    ''' non-empty unit wins. Escape clears both the material and the unit.
    ''' </summary>
    Private Sub Verbrauch_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Verbrauch_CB.KeyDown
        If e.KeyCode = Keys.Enter And Verbrauch_CB.Text <> "" Then
            con.Close()
            con.Open()
            cmd.CommandText = "select Einheit from Verbrauch where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Name", Verbrauch_CB.Text)
            reader = cmd.ExecuteReader
            While reader.Read
                If Not reader.Item("Einheit").ToString = "" Then Mengeneinheit_CB.Text = reader.Item("Einheit").ToString
            End While

            reader.Close()
            cmd.Parameters.Clear()
            con.Close()
        End If
        If e.KeyCode = Keys.Escape Then
            Verbrauch_CB.Text = ""
            Mengeneinheit_CB.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected row from the grid only; this method sends no database statement. The
    ''' question defaults to No (Button2).
    ''' </summary>
    Private Sub Verbrauch_entf_BTN_Click(sender As Object, e As EventArgs) Handles Verbrauch_entf_BTN.Click
        If Verbrauch_DGV.SelectedRows.Count > 0 Then
            Dim fra As DialogResult = MessageBox.Show("Soll der ausgewählte Verbrauch  " & Verbrauch_DGV.SelectedRows(0).Cells(0).Value.ToString & " " & Verbrauch_DGV.SelectedRows(0).Cells(2).Value.ToString & "  entfernt werden ?", "Verbrauch entfernen ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If fra = Windows.Forms.DialogResult.Yes Then
                Verbrauch_DGV.Rows.Remove(Verbrauch_DGV.SelectedRows(0))
                Verbrauch_DGV.ClearSelection()
                Dim info = New Info_Dialog("Verbrauch entfernt", Color.Green)
                info.Show()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets only digits and Backspace through when typing the quantity.
    ''' </summary>
    Private Sub anzahl_Verbrauch_TXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anzahl_Verbrauch_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The gender radio buttons choose the wording of the question and of the success message. If
    ''' none is checked, the text is empty and no success dialog appears.
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        Dim Chef_text As String = ""
        If GeschlMRB.Checked = True Then Chef_text = "den ausgewählten Betroffenen "
        If GeschlWRB.Checked = True Then Chef_text = "die ausgewählte Betroffene "
        If GeschlUnbekannt.Checked = True Then Chef_text = "den ausgewählten Betroffenen / die ausgewählte Betroffene "

        Dim antwort = MsgBox("Wollen Sie " & Chef_text & " " & PatNameTB.Text & " , " & PatVornameTB.Text & " wirklich löschen?", MsgBoxStyle.YesNo)
        If antwort = MsgBoxResult.Yes Then
            ' A pending alarm for the locked entry is removed before the record is deleted.
            If Wecker_BTN.Tag.ToString <> "" Then Wecker_löschen(gesperrt_id, Wecker_Bezeichnung("", gesperrt_id))
            con.Close()
            con.Open()
            cmd.CommandText = "delete from " & Einsatz_aktuell & "_Betroffenendokumentation where ID = ?"
            cmd.Parameters.Clear()
            ' The ID comes from the first cell of the selected casualty row, so a selected row
            ' must exist.
            cmd.Parameters.AddWithValue("@ID", CInt(Betroffenen_DGV.SelectedRows(0).Cells(0).Value))
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            con.Close()
            ' Releases the lock held on gesperrt_id once the record is gone, then clears the form
            ' and tells other clients to reload casualties.
            gesperrte_Einträge.Eintrag_löschen(gesperrt_id)
            If GeschlMRB.Checked = True Then
                Dim info = New Info_Dialog("Betroffener erfolgreich gelöscht", Color.Green)
                info.Show()
            End If
            If GeschlWRB.Checked = True Then
                Dim info = New Info_Dialog("Betroffene erfolgreich gelöscht", Color.Green)
                info.Show()
            End If

            If GeschlUnbekannt.Checked = True Then
                Dim info = New Info_Dialog("Betroffener / Betroffene erfolgreich gelöscht", Color.Green)
                info.Show()
            End If

            leeren()

            Funkruf.DB_Update_Senden("betroffeneladen")
        End If

    End Sub

    Private Sub Betroffenendokumentation_Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Betroffenendokumentation_Drucken_BTN.Click
        Abfrage_vor_Aktion("drucken")
    End Sub

    ''' <summary>
    ''' Stores the ID in BET_ID and reads the record. If several rows match, the last one sets the
    ''' document name and consumption string.
    ''' </summary>
    Private Sub drucken(_BET_ID As String)

        BET_ID = _BET_ID

        Dim betroffene_dok_dokname As String = ""
        Dim betroffene_dok_verbrauch As String = ""

        con.Close()
        con.Open()
        cmd.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation where ID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ID", CInt(BET_ID))
        reader = cmd.ExecuteReader
        While reader.Read
            betroffene_dok_dokname = "Betroffener " & reader("nachname").ToString & " " & reader("vorname").ToString & " " & Date.Now.ToString("dd_MM_yyyy HH_mm")
            betroffene_dok_verbrauch = reader("verbrauch").ToString
        End While
        reader.Close()
        cmd.Parameters.Clear()
        con.Close()

        ' The stored consumption uses "$" between entries and "§" between fields in the order
        ' Anzahl, Einheit, Material, time, Disponent. For example, "2§Stk§Pflaster§<time>§AB$"
        ' yields one entry, and the empty piece after the trailing "$" is skipped.
        Dim Verb As String() = Split(betroffene_dok_verbrauch, "$")

        For Each item In Verb
            Dim Test = item
            If Test <> "" Then
                Dim Mat() As String = Split(Test, "§")

                Dim x As New verbrauchtes_Material
                x.Anzahl = Mat(0)
                x.Einheit = Mat(1)
                x.Material = Mat(2)
                ' The stored time must be parseable by CDate; it is reprinted in short
                ' two-digit-year form.
                x.Uhrzeit = CDate(Mat(3)).ToString("dd.MM.yy HH:mm")
                x.Disponent = Mat(4)
                betr_verbrauch.Add(x)
            End If
        Next
        ' Widths are measured only after betr_verbrauch is filled, because GetColumnsSize sizes
        ' each column from its contents.
        For idx As Integer = 0 To m_arColsWidth.Count - 1
            m_arColsWidth(idx) = GetColumnsSize(idx)
        Next

        If BETR_DRUCK.DefaultPageSettings.Landscape = True Then BETR_DRUCK.DefaultPageSettings.Landscape = False

        ' With the Standarddrucker setting on, the job goes straight to the default printer;
        ' otherwise the print dialog decides, and cancelling it prints nothing. Nummer is reset to
        ' 1 before each Print call.
        If CBool(XML_lesen("Standarddrucker", False)) = True Then
            Dim info = New Info_Dialog("Druckauftrag gestartet", Color.Black)
            info.Show()
            BETR_DRUCK.DocumentName = betroffene_dok_dokname
            Nummer = 1
            BETR_DRUCK.Print()
        Else
            Dim dialog As New PrintDialog
            dialog.Document = BETR_DRUCK

            dialog.AllowSomePages = False
            '...Dialog Ergebnis auswerten...
            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BETR_DRUCK.DocumentName = betroffene_dok_dokname
                Nummer = 1
                BETR_DRUCK.Print()
                Dim info = New Info_Dialog("Druckauftrag gestartet", Color.Black)
                info.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Column indexes 0 to 4 match the field order of verbrauchtes_Material used in GetColumnsSize.
    ''' </summary>
    Private Function GetHeaderText(ByVal col As Integer) As String
        Select Case col
            Case 0
                GetHeaderText = "Anzahl"
            Case 1
                GetHeaderText = "Einheit"
            Case 2
                GetHeaderText = "Material"
            Case 3
                GetHeaderText = "Uhrzeit"
            Case 4
                GetHeaderText = "Disponent"
            Case Else
                GetHeaderText = ""
        End Select
    End Function

    ''' <summary>
    ''' Starts from the header width plus 10. A value wider than the current size replaces it with
    ''' its own width plus 30. The comparison is against the padded size, so for example a header of
    ''' 40 gives 50, a value of 45 leaves 50, a value of 60 gives 90, and a later value of 80 leaves
    ''' 90.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim mesSize As Drawing.SizeF
        Dim colSize As Single = 100

        ' Measurement uses this control's screen Graphics and the schrift font, so the widths are
        ' in screen units.
        Using szF As Drawing.Graphics = Drawing.Graphics.FromHwnd(Me.Handle)
            mesSize = szF.MeasureString(GetHeaderText(col), schrift)
            colSize = mesSize.Width + 10

            If betr_verbrauch.Count > 0 Then
                For Each _verbrauch As verbrauchtes_Material In betr_verbrauch
                    Select Case col
                        Case 0
                            mesSize = szF.MeasureString(_verbrauch.Anzahl, schrift)
                        Case 1
                            mesSize = szF.MeasureString(_verbrauch.Einheit, schrift)
                        Case 2
                            mesSize = szF.MeasureString(_verbrauch.Material, schrift)
                        Case 3
                            mesSize = szF.MeasureString(_verbrauch.Uhrzeit, schrift)
                        Case 4
                            mesSize = szF.MeasureString(_verbrauch.Disponent, schrift)
                    End Select
                    If mesSize.Width > colSize Then colSize = mesSize.Width + 30
                Next
            End If
        End Using
        Return CInt(colSize)
    End Function

End Class
