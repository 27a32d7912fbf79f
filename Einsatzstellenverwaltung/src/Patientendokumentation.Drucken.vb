' Prints, deletes and loads patient records of the current operation, and keeps the on-screen form
' and record locks in step. PrintDocument1's PrintPage handler lays out one page at a time. Three
' pieces of state carry over from one page to the next: the page counter nummer, the remark text
' still to print in BEMERKUNG_TEXT, and the printed flag on each pat_verbrauch item. The grid
' click handler first releases the previous lock, then locks the newly selected record and fills
' the form from it. Delete and batch print work on the selected grid row or on all grid rows, and
' then broadcast "patientenladen" through Funkruf so that other views reload.
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports ESV1.Core.ESV1_SQLite
Imports System.Drawing.StringFormat
Imports System.Text.Json
Imports System.Text.Json.Serialization
Partial Public Class Patientendokumentation
    Inherits System.Windows.Forms.UserControl

#Region "Druckfunktionen"
    ''' <summary>
    ''' Runs once per printed page. It reads the record whose ID is Pat_ID and draws the header. The
    ''' data box appears only on page 1. After that it draws whatever remark text is left, then the
    ''' material rows not yet printed, and last the footer. HasMorePages is set whenever remark text
    ''' or material rows are left over for a following page.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Blatt only serves as the fallback page size when the visible clip bounds come back
        ' empty.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        ' These dimensions drive every overflow test and the position of the footer, the barcode
        ' and the page number further down.
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        Dim pointer As Integer
        ' Closing first means Open succeeds even if an earlier handler left the shared connection
        ' open.
        con.Close()
        con.Open()

        ' Each operation has its own table, named from the Variable.Einsatz_aktuell prefix plus
        ' "_Patientendokumentation".
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Patientendokumentation where ID =" & Pat_ID
        reader = cmd.ExecuteReader
        While (reader.Read())

            Dim g As Graphics = e.Graphics
            ' pointer is the vertical drawing cursor. Each block draws at it and then moves it
            ' down.
            pointer = 100
            g.DrawString("Patientendokumentation", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
            g.DrawString("Patient: " & reader("nachname").ToString & " " & reader("vorname").ToString, schrift, Brushes.Black, 115, 60)
            g.DrawString(DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)
            Dim x As Integer = 0

            ' nummer is incremented at the end of each page, so this block runs only on the first
            ' page. x is the fixed height of the data box.
            If nummer = 1 Then 'Box, Einsatzdaten, Patientendaten nur auf der 1 Seite drucken
                x = 490
                'Einsatznummer holen
                For Each einsatz As String In Einsatz_CB.Items

                    'Einsatznummer mit Uhrzeit ausgeben-----------------------------------------------------------------
                    If einsatz.Split(":").First = reader("ENR").ToString Then
                        g.DrawString("Einsatz: " & einsatz, schrift, Brushes.Black, 115, pointer + 20)

                    End If
                Next
                ' The fields sit 30 units apart, from pointer+20 to pointer+470, which fits inside
                ' the 490-high box drawn below.
                g.DrawString("Eingang: " & reader("Anfang").ToString, schrift, Brushes.Black, 115, pointer + 50)
                g.DrawString("Ausgang: " & reader("Ende").ToString, schrift, Brushes.Black, 350, pointer + 50)
                g.DrawString("Fahrzeug: " & reader("Fahrzeug").ToString, schrift, Brushes.Black, 115, pointer + 80)

                g.DrawString("Patientennummer: " & reader("PatID").ToString, schrift, Brushes.Black, 115, pointer + 110)
                g.DrawString("Nachname: " & reader("nachname").ToString, schrift, Brushes.Black, 115, pointer + 140)
                g.DrawString("Vorname: " & reader("vorname").ToString, schrift, Brushes.Black, 115, pointer + 170)
                g.DrawString("Geburtsdatum: " & reader("geb").ToString, schrift, Brushes.Black, 115, pointer + 200)
                g.DrawString("Geschlecht: " & reader("Geschlecht").ToString, schrift, Brushes.Black, 115, pointer + 230)
                g.DrawString("Straße: " & reader("Straße").ToString, schrift, Brushes.Black, 115, pointer + 260)
                g.DrawString("Ort: " & reader("Ort").ToString, schrift, Brushes.Black, 115, pointer + 290)
                g.DrawString("PLZ: " & reader("PLZ").ToString, schrift, Brushes.Black, 115, pointer + 320)
                g.DrawString("Arbeitsdiagnose: " & reader("Diagnose").ToString, schrift, Brushes.Black, 115, pointer + 350)

                g.DrawString("​Sichtungskategorie: " & reader("Sichtung").ToString, schrift, Brushes.Black, 115, pointer + 380)

                g.DrawString("Transportziel: " & reader("Transportziel").ToString, schrift, Brushes.Black, 115, pointer + 410)


                g.DrawString("Transport FZ: " & reader("Transportfz").ToString, schrift, Brushes.Black, 115, pointer + 440)

                g.DrawString("Angelegt von: " & reader("erstelltvon").ToString, schrift, Brushes.Black, 115, pointer + 470)

                ' The remark is loaded only on page 1. Later pages keep cutting down this same
                ' field.
                BEMERKUNG_TEXT = reader("Bemerkung").ToString

                ' After drawing the frame, a white line covers part of its top edge, so the title
                ' drawn 8 units higher appears set into the border.
                g.DrawRectangle(Pens.Black, 100, pointer, 700, x)
                g.DrawLine(Pens.White, 110, pointer, 315, pointer)
                g.DrawString("Einsatz- / Patientendaten", schrift, Brushes.Black, 115, pointer - 8)

                ' On page 1 the cursor ends at 100 + 490 + 30 = 620.
                pointer += x + 30

            End If
            Dim Zeilenanzahl As Integer = 0

            ' A VB string compared with Nothing counts as empty, so a remark that is empty or
            ' fully printed skips this block.
            If BEMERKUNG_TEXT <> Nothing Then
                Dim [Font] = schrift
                Dim [FormatBemerkung] = New StringFormat()
                ' The bottom of the rectangle always lands at y = 1015. From pointer 620 its
                ' height is 380.
                Dim [LayoutRectBemerkung] = New RectangleF(115, pointer + 15, 690, 1000 - pointer)
                ' Truncates the height to whole font lines, so no line of text is drawn half
                ' clipped.
                LayoutRectBemerkung.Height = (CLng(LayoutRectBemerkung.Height) \ [Font].GetHeight(g)) * [Font].GetHeight(g)
                If (BEMERKUNG_TEXT.Length > 0) Then
                    FormatBemerkung.Trimming = StringTrimming.Word
                    g.DrawString(BEMERKUNG_TEXT, [Font], Brushes.Black, LayoutRectBemerkung, FormatBemerkung)

                End If
                Dim chars As Integer
                FormatBemerkung.Trimming = StringTrimming.Word
                ' Measures with the same rectangle and format as the draw call. chars is how much
                ' text fit, and Zeilenanzahl is how many lines it filled.
                g.MeasureString(BEMERKUNG_TEXT, [Font], LayoutRectBemerkung.Size, FormatBemerkung, chars, Zeilenanzahl)

                ' The box height assumes 20 units per line plus 10 of padding.
                g.DrawRectangle(Pens.Black, 100, pointer, 700, Zeilenanzahl * 20 + 10)
                g.DrawLine(Pens.White, 110, pointer, 230, pointer)
                g.DrawString("Bemerkungen", schrift, Brushes.Black, 115, pointer - 8)

                ' Cuts away the part already printed. Any remainder continues at the top of the
                ' next page.
                BEMERKUNG_TEXT = BEMERKUNG_TEXT.Substring(chars)
                If BEMERKUNG_TEXT.Length > 0 Then
                    e.HasMorePages = True
                End If
            End If

            ' Moves past the remark box, then resets the counter so that it counts material rows
            ' alone.
            If Zeilenanzahl <> 0 Then
                pointer += (Zeilenanzahl * 20) + 30
                Zeilenanzahl = 0
            End If
            ' If the table header no longer fits above the bottom margin, the whole material table
            ' waits for the next page.
            If pointer + 30 > m_intPageHeight - PrintDocument1.DefaultPageSettings.Margins.Bottom - 30 Then
                e.HasMorePages = True
            Else
                ' The query is lazy, so it is evaluated again on every use. Marking rows as
                ' printed shrinks it while the loop runs.
                Dim query As IEnumerable(Of verbrauchtes_Material) = pat_verbrauch.Where(Function(cust) cust.printed = False)
                If query.Count > 0 Then
                    Dim x2 As Integer = 115
                    Dim y As Integer = pointer + 10
                    ' Header cells are placed one after another from x = 115, each shifted by the
                    ' running sum of m_arColsWidth.
                    For c As Integer = 0 To m_arColsWidth.Count - 1
                        e.Graphics.DrawString(GetHeaderText(c), schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(c)
                    Next c
                    y += 20
                    For Each line In query
                        'Zeilen
                        x2 = 115

                        ' The column order Anzahl, Einheit, Material, Uhrzeit, Disponent matches
                        ' the width indices 0 to 4.
                        e.Graphics.DrawString(line.Anzahl, schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(0)

                        e.Graphics.DrawString(line.Einheit, schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(1)

                        e.Graphics.DrawString(line.Material, schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(2)

                        e.Graphics.DrawString(line.Uhrzeit, schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(3)

                        e.Graphics.DrawString(line.Disponent, schrift, Brushes.Black, x2, y)
                        x2 += m_arColsWidth(4)

                        y += 20
                        ' The flag makes a later page skip this row.
                        line.printed = True
                        Zeilenanzahl += 1
                        ' Rows left that would start below the page's end wait for the next page.
                        If y > m_intPageHeight - PrintDocument1.DefaultPageSettings.Margins.Bottom - 30 AndAlso query.Any() Then
                            e.HasMorePages = True
                            Exit For
                        Else
                            e.HasMorePages = False
                        End If
                    Next
                    ' The box encloses the header row plus the rows printed on this page: rows ×
                    ' 20 + 30.
                    g.DrawRectangle(Pens.Black, 100, pointer, 700, Zeilenanzahl * 20 + 30)
                    g.DrawLine(Pens.White, 110, pointer, 290, pointer)
                    g.DrawString("Verbrauchtes Material", schrift, Brushes.Black, 115, pointer - 8)

                End If

            End If

            'Nummernfeld zeichnen

            Dim zeichnung_nummerfeld As New Drawing2D.Matrix()
            Dim geg_nr As New Drawing2D.GraphicsPath()
            ' An E-shaped outline, 30 wide and 40 high, built from twelve points.
            geg_nr.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            ' Shifts the shape to 30 left of the left margin and 70 above the page bottom, beside
            ' the footer text.
            zeichnung_nummerfeld.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
            geg_nr.Transform(zeichnung_nummerfeld)

            'Einsatznummer als Barcode
            If File.Exists(Application.StartupPath & "\Code128.xml") Then
                e.Graphics.DrawImage(New Bitmap(Code128Logic.BarcodeErstellenSave("pat", Variable.Einsatz_aktuell, Pat_ID.ToString), 300, 60), PrintDocument1.DefaultPageSettings.Margins.Left + 0, m_intPageHeight - 150)
            End If


            e.Graphics.FillPath(Brushes.Red, geg_nr)

            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)

            e.Graphics.DrawString("Stand: " & Date.Now.ToString(), schrift, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
            ' Shows the counter before it is incremented, so the first page reads "Seite 1".
            e.Graphics.DrawString("Seite " & nummer.ToString, New Font("Arial", 12), Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)


            ' Incremented once for each record row drawn. Since the query is by ID, that means
            ' once per page.
            nummer += 1


        End While
        reader.Close()
        con.Close()

    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so this reads as (one row selected And lock held by this
    ''' dispatcher) Or new mode. In that case Abfrage_vor_Aktion asks before printing. Otherwise
    ''' printing starts at once.
    ''' </summary>
    Private Sub alle_Patienten_drucken_BTN_Click(sender As Object, e As EventArgs) Handles alle_Patienten_drucken_BTN.Click
        If Patienten_DGV.SelectedRows.Count = 1 And gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = Funkruf.Dispo_Name Or Modus = "neu" Then
            Abfrage_vor_Aktion("AlleDrucken")
        Else
            Alle_Patienten_drucken()
        End If

    End Sub

    ''' <summary>
    ''' Under the same condition as the button, the open record is saved, the form is reset and
    ''' other views are told to reload. Printing follows whatever speichern returned.
    ''' </summary>
    Private Sub Alle_Patienten_drucken()
        If Patienten_DGV.SelectedRows.Count = 1 And gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = Funkruf.Dispo_Name Or Modus = "neu" Then

            If speichern(False) = True Then


                Modus = ""
                leeren()

                Funkruf.DB_Update_Senden("patientenladen")


            End If
        End If
        '---------------
        For Each row As DataGridViewRow In Patienten_DGV.Rows

            ' Each grid row is printed by the ID in its first cell.
            drucken(row.Cells(0).Value.ToString)

        Next
    End Sub
    Private Sub Übersicht_Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Übersicht_Drucken_BTN.Click

        Übersicht_drucken("Patienten")
    End Sub
    ''' <summary>
    ''' Only "Patienten" is handled. Any other value does nothing.
    ''' </summary>
    Private Sub Übersicht_drucken(Befehl As String)

        If Befehl = "Patienten" Then
            Dim druckobjekt As New Patientenübersicht_drucken(Patienten_DGV)
            druckobjekt.Print()
        End If
    End Sub
#End Region
#Region "Funktionen"
    ''' <summary>
    ''' Deletes the selected grid row's record. Beforehand it removes any alarm tied to the lock
    ''' key. Afterwards it shows a confirmation, releases the lock, resets the form and broadcasts a
    ''' reload.
    ''' </summary>
    Private Sub Löschen_BTN_Click(sender As Object, e As EventArgs) Handles Löschen_BTN.Click
        ' If no gender option is checked, klasse stays empty and the question leaves out the noun.
        Dim klasse As String = ""
        If GeschlMRB.Checked = True Then
            klasse = "den ausgewählten Patienten "
        End If
        If GeschlWRB.Checked = True Then
            klasse = "die ausgewählte Patientin "
        End If
        If GeschlUnbekannt.Checked = True Then
            klasse = "den ausgewählten Patienten / die ausgewählte Patientin "
        End If

        If MsgBox("Wollen Sie " & klasse & " " & PatNameTB.Text & " , " & PatVornameTB.Text & " wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The Tag is set in Patienten_DGV_Click from is_wecker_active, so an empty value means no
        ' alarm to remove.
        If Wecker_BTN.Tag.ToString <> "" Then
            Wecker_code.Wecker_löschen(gesperrt_id, Wecker_code.Wecker_Bezeichnung("", gesperrt_id))
        End If
        con.Close()
        con.Open()
        ' The ID comes from the selected grid row, not from Pat_ID.
        cmd.CommandText = "delete from " & Einsatz_aktuell & "_Patientendokumentation where ID = " & Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString & ""
        cmd.ExecuteNonQuery()
        con.Close()
        If GeschlMRB.Checked = True Then
            Dim dialog As New Info_Dialog("Patient erfolgreich gelöscht", Color.Green)
            dialog.Show()
        End If
        If GeschlWRB.Checked = True Then
            Dim dialog As New Info_Dialog("Patientin erfolgreich gelöscht", Color.Green)
            dialog.Show()
        End If
        If GeschlUnbekannt.Checked = True Then
            Dim dialog As New Info_Dialog("Patient / Patientin erfolgreich gelöscht", Color.Green)
            dialog.Show()
        End If
        ' The lock entry is removed only after the row itself is gone.
        gesperrte_Einträge.Eintrag_löschen(gesperrt_id)
        leeren()

        Funkruf.DB_Update_Senden("patientenladen")
    End Sub

    Private Sub statisitik()


        gesamt_LBL.Text = Pat_Betr.Patienten_Gesamt("")
        ' The on-site figure is the total minus the value from Patienten_VorOrt. CInt throws if
        ' either text is not numeric.
        vor_ort_Zahl_LBK.Text = (CInt(gesamt_LBL.Text) - CInt(Pat_Betr.Patienten_VorOrt(""))).ToString
        rot_LBL.Text = Pat_Betr.Patienten_Triage("rot", "")
        gelb_LBL.Text = Pat_Betr.Patienten_Triage("gelb", "")
        grün_LBL.Text = Pat_Betr.Patienten_Triage("grün", "")
        blau_LBL.Text = Pat_Betr.Patienten_Triage("blau", "")


    End Sub

    ''' <summary>
    ''' Works only when the XML setting "betroffenendokumentation" reads True (default False). It
    ''' opens or selects the tab, then hands the selected patient's ID to
    ''' Funkruf.Patatienten_zu_Betroffener.
    ''' </summary>
    Private Sub VorlageBetroffendokumentationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorlageBetroffendokumentationToolStripMenuItem.Click
        'Prüfen ob das Modul Betroffenendokumentation freigeschalten ist
        If CBool(XML_Verarbeitung.XML_lesen("betroffenendokumentation", False)) = True Then
            ' Presence is checked by tab key, but selection below goes by tab text, so both must
            ' match.
            If Not Funkruf.Hauptform.TabPages.ContainsKey("betroffenendokumentation") = True Then
                ' Wechsle zum neuen Tab (Betroffenendokumentation anlegen)
                Funkruf.Betroffenendokumentation_TSMI.PerformClick()
            Else
                'Wechsel auf vorhandenen Tab
                For i = 0 To Funkruf.Hauptform.TabPages.Count - 1
                    ' If several tabs share this text, the last one is selected.
                    If Funkruf.Hauptform.TabPages(i).Text = "Betroffenendokumentation" Then
                        Funkruf.Hauptform.SelectedIndex = i
                    End If
                Next

            End If

            Funkruf.Patatienten_zu_Betroffener(Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString)
        Else
            Dim dialog As New Info_Dialog("Die Betroffenendokumentation wurde vom Konfigurator nicht freigegeben.", Color.Red)
            dialog.Show()
        End If
    End Sub

    ''' <summary>
    ''' Stamps the current time as the exit time. It asks for confirmation only when the mask
    ''' already holds a complete value.
    ''' </summary>
    Private Sub Ende_Datum_Zeit_LBL_Click(sender As Object, e As EventArgs) Handles Ende_Datum_Zeit_LBL.Click
        If Ende_txt.MaskCompleted = True Then
            If MsgBox("Wollen Sie die vorhandende Ausgangszeit " & Ende_txt.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' A double-click empties the field for manual entry.
    ''' </summary>
    Private Sub Ende_txt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Ende_txt.MouseDoubleClick
        Ende_txt.Clear()
        Ende_txt.Focus()
    End Sub
    Private Sub Geb_TXT_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Geb_TXT.MouseDoubleClick

        Geb_TXT.Clear()
        Geb_TXT.Focus()
    End Sub
    Private Sub Nummer_automatisch_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Nummer_automatisch_RB.CheckedChanged
        If Nummer_automatisch_RB.Checked = True Then
            ' "00000" is the placeholder set for an unknown number, so overwriting it needs no
            ' confirmation.
            If Pat_Nummer_TXT.Text <> Nothing And Pat_Nummer_TXT.Text <> "00000" Then
                If MsgBox("Wollen Sie die vorhandende Identifikationsnummer " & Pat_Nummer_TXT.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Pat_nr_berechnen()
            Else
                Pat_nr_berechnen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The next number is the table's highest PatID plus 1; for example, a maximum of 41 gives 42.
    ''' An empty grid gives "1" without querying.
    ''' </summary>
    Private Sub Pat_nr_berechnen()
        If Patienten_DGV.RowCount <> 0 Then

            con.Close()
            con.Open()


            cmd.CommandText = "SELECT max(PatID) FROM " & Einsatz_aktuell & "_Patientendokumentation"

            Pat_Nummer_TXT.Text = CInt(cmd.ExecuteScalar()) + 1
            con.Close()
        Else
            Pat_Nummer_TXT.Text = "1"
        End If
    End Sub
    Private Sub Nummer_unbekannt_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Nummer_unbekannt_RB.CheckedChanged
        If Nummer_unbekannt_RB.Checked = True Then
            ' Any existing text, including "00000" itself, triggers the overwrite question.
            If Pat_Nummer_TXT.Text <> Nothing Then
                If MsgBox("Wollen Sie die vorhandende Identifikationsnummer " & Pat_Nummer_TXT.Text & " überschreiben ? " & "", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Pat_Nummer_TXT.Text = "00000"
            Else
                Pat_Nummer_TXT.Text = "00000"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Handles the selection of a patient row. It releases the lock this form held, locks the newly
    ''' selected record if nobody else holds it, and otherwise switches to read-only. It then loads
    ''' the lists and fills the form from the record.
    ''' </summary>
    Private Sub Patienten_DGV_Click(sender As Object, e As EventArgs) Handles Patienten_DGV.Click
        If Patienten_DGV.SelectedRows.Count = 1 Then
            'wenn gesperrter status False
            If gesperrt_status = False And gesperrt_id <> "" Then
                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)
                gesperrt_id = ""
            End If
            ' The key combines the control name with the record ID, so locks are kept per form and
            ' per record.
            gesperrt_id = Me.Name.ToString & Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString
            ' The call returns the name of the lock holder, or "" when the record is free.
            If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
                gesperrt_status = False
                gesperrt_Name = ""
            Else
                gesperrt_status = True
                gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)
            End If
            ' Löschen_BTN_Click later checks this Tag to decide whether an alarm must be removed.
            Wecker_BTN.Tag = Wecker_code.is_wecker_active(gesperrt_id)
            If gesperrt_status = False Then
                speichern_BTN.Enabled = True


                Wecker_BTN.Enabled = True


                Neu_BTN.BackColor = Color.Transparent
                speichern_BTN.BackColor = Color.Red
                Transportverweigerung_BTN.Enabled = True
                ' Deleting is allowed only for a logged-in user.
                If Funkruf.angemeldet = True Then
                    Löschen_BTN.Enabled = True
                Else
                    Löschen_BTN.Enabled = False
                End If
                gesperrte_Einträge.Sperre_setzen(gesperrt_id)
            Else
                MessageBox.Show("Ausgewählter Patient bereits durch " & gesperrt_Name & " geöffnet." & vbCrLf & "Es können keine Änderungen vorgenommen werden.", "Ausgewählter Patient bereits geöffnet", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                speichern_BTN.Enabled = False

                Transportverweigerung_BTN.Enabled = False

                Wecker_BTN.Enabled = False

            End If

            Update_aktiv = False
            ' Unchecking fires the CheckedChanged handlers, but they act only when Checked is
            ' True, so the number is not touched.
            Nummer_automatisch_RB.Checked = False
            Nummer_unbekannt_RB.Checked = False
            ' The lists are loaded before the record is read, so the combo boxes already hold the
            ' items the stored values must match.
            verbrauch_laden()
            Fahrzeuge_Einsätze_laden()
            UHS_laden()
            Pflichtfelder_einfärben(Funkruf.Pflichtfeldbackground)
            con.Close()
            con.Open()
            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Patientendokumentation where ID = " & Patienten_DGV.SelectedRows(0).Cells(0).Value.ToString
            reader = cmd.ExecuteReader
            While (reader.Read())
                'Einsatznummer holen
                For Each einsatz As String In Einsatz_CB.Items

                    'Einsatznummer mit Uhrzeit ausgeben-----------------------------------------------------------------
                    If einsatz.Split(":").First = reader("ENR").ToString Then
                        Einsatz_CB.Text = einsatz
                    End If
                Next

                Anfangtxt.Text = reader("Anfang").ToString
                Ende_txt.Text = reader("Ende").ToString

                HelferLB.Items.Clear()
                ' Helpers are stored separated by "$". Empty pieces, such as one after a trailing
                ' "$", are skipped.
                Dim aktive_helfer As String() = Split(reader("Helfer").ToString, "$")
                For Each satz2 In aktive_helfer
                    If satz2 = "" Then Continue For

                    HelferLB.Items.Add(satz2)


                Next

                Fzg_CB.Text = reader("Fahrzeug").ToString
                Pat_Nummer_TXT.Text = reader("PatID").ToString
                PatNameTB.Text = reader("nachname").ToString
                PatVornameTB.Text = reader("vorname").ToString
                Geb_TXT.Text = reader("geb").ToString
                ' A stored value other than these three leaves the gender options as they were.
                If reader("Geschlecht").ToString = "weiblich" Then GeschlWRB.Checked = True
                If reader("Geschlecht").ToString = "männlich" Then GeschlMRB.Checked = True
                If reader("Geschlecht").ToString = "unbekannt" Then GeschlUnbekannt.Checked = True
                PatStrTB.Text = reader("Straße").ToString
                PatPLZMTB.Text = reader("PLZ").ToString
                PatOrtTB.Text = reader("Ort").ToString
                DiagnoseTB.Text = reader("Diagnose").ToString
                Sichtungskategorie_CB.Text = reader("Sichtung").ToString

                Bemerkung_RTB.Text = reader("Bemerkung").ToString

                Transportziel_CB.Text = reader("Transportziel").ToString

                Transportfz_CB.Text = reader("Transportfz").ToString


                Erstellt_von_LBL.Text = reader("erstelltvon").ToString


                UHS_ID = reader("UHS").ToString
                Verbrauch_DGV.Rows.Clear()
                ' Rows are separated by "$" and cells by "§". For example, "a§b$c§d$" adds two
                ' grid rows.
                Dim aktive_einträge As String() = Split(reader("verbrauch").ToString, "$")
                For Each satz In aktive_einträge
                    If satz = "" Then Continue For
                    Dim rowArray As String()
                    rowArray = Split(satz, "§")
                    Verbrauch_DGV.Rows.Add(rowArray)
                Next

            End While
            con.Close()
            reader.Close()

            ' With more than one row, the grid scrolls to the last entry.
            If Verbrauch_DGV.RowCount > 1 Then
                Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1
            End If
            Verbrauch_DGV.ClearSelection()

            ' The matching shelter row is marked by colouring cell 1, and the selection is then
            ' cleared, so only the colour remains. The shelter tab opens when neither a transport
            ' target nor a transport vehicle is set.
            If UHS_ID.ToString <> Nothing Then
                For Each UHS_row As DataGridViewRow In UHS_DGV.Rows
                    If UHS_row.Cells(0).Value.ToString = UHS_ID Then
                        UHS_DGV.ClearSelection()

                        UHS_DGV.Rows(UHS_row.Index).Selected = True
                        UHS_DGV.FirstDisplayedScrollingRowIndex = UHS_row.Index
                        UHS_DGV.Rows(UHS_row.Index).Cells(1).Style.BackColor = Color.LightCoral
                        UHS_DGV.ClearSelection()
                        UHS_zuordnung_leeren_BTN.Enabled = False
                        If Transportziel_CB.Text = "" And Transportfz_CB.Text = "" Then
                            Transportziel_TC.SelectTab("UHS_col")
                        Else
                            Transportziel_TC.SelectTab("Krankenhaus")
                        End If
                    End If
                Next
            End If
            ''---------------------------------------------------------------------------------------
            Pat_Bearbeitung_mitte_re_PNL.Enabled = True
            Pat_Bearbeitung_li_PNL.Enabled = True
            Pat_Bearbeitung_re_PNL.Enabled = True

            Verbrauch_PNL.Enabled = True

            Patientendokumentation_Drucken_BTN.Enabled = True
        Else
            ' Without exactly one selected row, the form is reset instead of loaded.
            leeren()
        End If

    End Sub

#End Region

End Class
