' Prints an incident report for the incident edit form and handles several input events of the
' same form. Drucken saves and reloads the incident unless it is locked. It then takes the vehicle
' grid's column widths and headers, copies the remarks into zuDruckenRTB and starts
' PrintDocument1, either on the default printer or after a print dialog. Each PrintPage call draws
' one page using form fields shared across pages: nummer counts pages, m_intRowsToPrint is the
' next vehicle row, Fahrzeuge_printed marks the page where the vehicle table ends, and
' zuDruckenRTB holds the remarks not yet printed. The remaining handlers clear required-field
' highlighting, filter input and open the street directory.
Imports System.Math
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Printing
Imports System.Net.WebRequestMethods
Imports System.Drawing.Drawing2D

Partial Public Class Einsatzbearbeitung
    Inherits System.Windows.Forms.Form


    Private Sub Drucken()
        Dim Druckname As String = Nothing
        Dim tempfilepath As String = Nothing

        If gesperrt_status = False Then 'wenn Einsatz nicht gesperrt ist
            ' A refused save (its hint is shown) ends the print: the edits stay in the form, a new incident stays new.
            If speichern(False) = False Then Exit Sub
            Daten_laden() 'nach dem speichern, daten aus der Datenbank neu laden, diese könnten sich geändert haben
            If Einsatzstatus_CB.Text <> "abgeschlossen" Then
                Alte_FZ_laden() 'wenn Einsatz nicht abgeschlossen ist FZ laden
            End If
        Else
        End If

        '------------------ Variablen defnieren
        ReDim m_arColsWidth(Me.Alle_FZ_DGV.ColumnCount - 1)
        ReDim m_arHeaderText(Me.Alle_FZ_DGV.ColumnCount - 1)

        ' The widths are measured once per print job from the grid's contents after the reload
        ' above, so PrintHeader and PrintRows place the columns at the same offsets on every page.
        For i = 0 To Me.Alle_FZ_DGV.ColumnCount - 1
            Me.m_arColsWidth(i) = GetColumnsSize(i)
            Me.m_arHeaderText(i) = GetHeaderText(i)
        Next
        ' --------------------------------
        Druckname = Einsatznummer_TXT.Text + " " + Einsatzort_txt.Text + "," + Straße_TXT.Text + " " + Date.Now.ToString("dd_MM_yyyy HH_mm")


        ' zuDruckenRTB is used up page by page: each page cuts off the characters it drew, and
        ' printing goes on while anything is left.
        zuDruckenRTB = Bemerkungen_RTB.Text
        '-------------------


        If CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) Then 'wenn in der programmkonfiguration der Schalter Standarddrucker gesetzt ist.
            Dim in_D As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            PrintDocument1.DocumentName = Druckname
            ' nummer must be 1 before Print, because PrintPage draws the full incident box only
            ' when nummer is 1 and then counts it up once per page.
            nummer = 1
            PrintDocument1.Print()
            in_D.Show() 'kleines Info am unteren Bildschirmrand
        Else
            Dim Printdialog As New PrintDialog

            Printdialog.Document = PrintDocument1

            Printdialog.AllowSomePages = False 'setzt die Druckauswahl auf "alles Drucken"

            If (Printdialog.ShowDialog() = DialogResult.OK) Then
                PrintDocument1.DocumentName = Druckname
                nummer = 1
                PrintDocument1.Print()
            End If
        End If

        ' This runs on both paths, including when the print dialog was cancelled; by this point
        ' the incident has been saved unless it is locked.
        If neuereinsatz = True Then
            Einsatznummer_TXT.Enabled = False
            neuereinsatz = False
        End If
    End Sub

    Private Sub Einsatzdrucken_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einsatzdrucken_BTN.Click
        Drucken()
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

    End Sub

    ''' <summary>
    ''' Draws one page of the report; PrintDocument calls it again while e.HasMorePages is True.
    ''' Page 1 carries the full incident data, plus a search or transport block for those incident
    ''' types, while later pages repeat only number, place and street. The vehicle table and the
    ''' remarks follow, and every page ends with the same footer.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        ' zeilen starts at 1 to count the table's header row, so the box height zeilen * 30 + 10
        ' covers the header and the rows; a value above 1 later means rows were drawn on this
        ' page.
        zeilen = 1
        Seitenbreite = e.Graphics.VisibleClipBounds.Width
        ' Mono gives a printer's Graphics no visible bounds (0 x 0): the page width is then the margin bounds and their margins.
        If Seitenbreite = 0 Then Seitenbreite = e.MarginBounds.Right + e.MarginBounds.Left

        With e.Graphics

            Dim y As Integer = 100
            'Kopfdaten eintragen Ort und datum
            .DrawString("Einsatzdaten", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
            Dim aktuell As String = Date.Now.ToString("dd.MM.yyyy   HH:mm:ss")
            ' Right-aligned: x is the page width minus the text width minus 30.
            .DrawString(aktuell, New Font("Arial", 10), Brushes.Black, Me.Seitenbreite - .MeasureString(aktuell, New Font("Arial", 10)).Width - 30, 20)
            'Box für Kopfdaten zeichnen
            Dim Boxheight As Integer = 470
            Dim Sondersignal_info As String = Nothing
            If Sondersignal_CB.Checked Then
                Sondersignal_info = "mit Sondersignal"
            Else
                Sondersignal_info = "ohne Sondersignal"
            End If

            'Text einfügen

            .DrawString("Einsatznummer: " + Einsatznummer_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 20)
            .DrawString("Ort: " + Einsatzort_txt.Text, m_ftHeaderFont, Brushes.Black, 115, y + 50)
            .DrawString("Straße: " + Straße_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 80)
            ' Lines sit 30 apart from y + 20. An open incident has 15 lines, the last at y + 440,
            ' inside a 470-high box; a closed one adds Ende, so its last line is at y + 470 and
            ' the box grows to 500.
            If nummer = 1 Then 'drucken der Einsatzdaten nur bei der ersten Seite
                .DrawString("Einsatz Art: " & Einsatzart_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 110)
                .DrawString("Priorität: " + Prio_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 140)
                .DrawString("Aufgabe: " + Aufgabe_txt.Text, m_ftHeaderFont, Brushes.Black, 115, y + 170)
                .DrawString("Alarmstichwort: " + Alarmstichwort_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 200)
                .DrawString("Anfang: " + Anfang_MB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 230)
                If Einsatzstatus_CB.Text = "abgeschlossen" Then
                    Boxheight = 500
                    .DrawString("Ende: " + Ende_MB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 260)
                    .DrawString("Status: " + Einsatzstatus_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 290)
                    .DrawString("Disponent aktuell: " + Dispo_cb.Text, m_ftHeaderFont, Brushes.Black, 115, y + 320)
                    .DrawString("Sondersignal: " + Sondersignal_info, m_ftHeaderFont, Brushes.Black, 115, y + 350)
                    .DrawString("Erstellt von: " + Erstellt_von_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 380)
                    .DrawString("Melder / Name: " + Melder_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 410)
                    .DrawString("Telefonnummer: " + Telefonnummer_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 440)
                    .DrawString("Abschnittsleiter " + Abschnittsleiter_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 470)
                Else
                    .DrawString("Status: " + Einsatzstatus_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 260)
                    .DrawString("Disponent: " + Dispo_cb.Text, m_ftHeaderFont, Brushes.Black, 115, y + 290)
                    .DrawString("Sondersignal: " + Sondersignal_info, m_ftHeaderFont, Brushes.Black, 115, y + 320)
                    .DrawString("Erstellt von: " + Erstellt_von_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 350)
                    .DrawString("Name / Melder: " + Melder_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 380)
                    .DrawString("Telefonnummer: " + Telefonnummer_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 410)
                    .DrawString("Abschnittsleiter: " + Abschnittsleiter_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 440)
                End If
                .DrawRectangle(Pens.Black, 100, y, Seitenbreite - 130, Boxheight)
                ' The white line blanks part of the box's top edge behind the caption drawn at y -
                ' 8, so the title sits in a gap in the frame; every box on the page uses this
                ' pattern.
                .DrawLine(Pens.White, 110, y, 220, y)
                .DrawString("Einsatzdaten", m_ftHeaderFont, Brushes.Black, 115, y - 8)
                ' The next block starts 20 below the box: y = 100 + 470 + 20 = 590, or 620 for a
                ' closed incident.
                y += Boxheight + 20
                'Box für Sucheinsatz daten zeichnen

                'Eintragen der Sucheinsazt Daten, wenn gegeben
                If Einsatzart_CB.Text = "Sucheinsatz" Then
                    .DrawString("Name: " + Sucheinsatz_Name_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 20)
                    .DrawString("Geschlecht: " + Sucheinsatz_geschlecht_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 50)
                    .DrawString("Alter: " + Sucheinsatz_Alter_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 80)
                    .DrawString("Anzahl Vermisster: " + Sucheinsatz_Anzahlvermisste_TXT.Text, m_ftHeaderFont, Brushes.Black, 115, y + 110)
                    .DrawString("Suchgrund: " + Sucheinsatz_Suchgrund_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 140)
                    .DrawString("Medis / VE: " + Sucheinsatz_Medis_RTB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 170)
                    ' Six lines from y + 20 to y + 170 fit in a 200-high box; y then moves down
                    ' 220.
                    .DrawRectangle(Pens.Black, 100, y, Seitenbreite - 130, 200)
                    .DrawLine(Pens.White, 110, y, 220, y)
                    .DrawString("Sucheinsatz", m_ftHeaderFont, Brushes.Black, 115, y - 8)
                    y += 220
                End If
                ' Three lines in a 140-high box, then y moves down 160; only one of these two
                ' blocks can match, because both test the same text.
                If Einsatzart_CB.Text = "Transportauftrag" Then
                    .DrawString("Transportziel: " + Transportziel_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 20)
                    .DrawString("Ort: " + Transportziel_Ort_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 50)
                    .DrawString("Straße: " + Transportziel_Straße_CB.Text, m_ftHeaderFont, Brushes.Black, 115, y + 80)
                    .DrawRectangle(Pens.Black, 100, y, Seitenbreite - 130, 140)
                    .DrawLine(Pens.White, 110, y, 220, y)
                    .DrawString("Transportauftrag", m_ftHeaderFont, Brushes.Black, 115, y - 8)
                    y += 160
                End If
            Else
                ' Later pages draw only the three header lines and no box; y still moves, so the
                ' table or remarks start at 100 + 110 + 20 = 230, below the last line at y + 80.
                Boxheight = 110
                y += Boxheight + 20
            End If

            'Zeichnen der Fahrzeuge auf dem Einsatzbericht
            ' Fahrzeuge_printed is the page on which the table ended (or the next page while it
            ' runs on), so pages of remarks after it print no vehicles again.
            If Alle_FZ_DGV.RowCount >= 1 And nummer <= Fahrzeuge_printed Then ' wenn Fahrzeuge vorhanden sind -> Fahrzeuge Print
                ' Headers go at y + 20; PrintRows adds 20 to y + 30, so rows start at y + 50.
                PrintHeader(e.Graphics, y)
                PrintRows(e, y + 30)


                ' With 3 rows, zeilen is 4, giving a box 130 high whose bottom is 20 below the
                ' last row at y + 110. When the page fills, zeilen counts only the rows drawn on
                ' this page.
                .DrawRectangle(Pens.Black, 100, y, Me.Seitenbreite - 130, Me.zeilen * 30 + 10)
                .DrawLine(Pens.White, 110, y, 200, y)
                .DrawString("Fahrzeuge", m_ftHeaderFont, Brushes.Black, 115, y - 8)

            End If


            ' y moves by the table box height plus 20 only when rows were drawn; otherwise the
            ' remarks start directly at y.
            If zeilen > 1 Then
                y += zeilen * 30 + 30
            End If

            ' In VB a string compared with Nothing counts as equal when it is empty, so this block
            ' runs only while remarks remain. It runs from the page where the table ended onward;
            ' while the table continues, Fahrzeuge_printed is nummer + 1 and no remarks are drawn.
            If Not zuDruckenRTB = Nothing And nummer >= Fahrzeuge_printed Then
                Dim m_ft = m_ftHeaderFont
                Dim strfm As New StringFormat
                Dim zeichencount As Integer
                Dim newRect As New RectangleF
                ' The text area ends at 1100 page units; for example, y = 590 with no table rows
                ' leaves 510.
                Dim rect_height As Integer = 1100 - y

                ' Reset so that MeasureString below reports the remark lines on this page, not the
                ' table rows.
                zeilen = 0

                newRect = New RectangleF(115, y + 15, Seitenbreite - 140, rect_height)

                ' The height is cut down to whole font lines, so word trimming never leaves a
                ' half-visible last line; 510 with a line height of 20 becomes 25 * 20 = 500.
                newRect.Height = (newRect.Height \ m_ft.GetHeight(e.Graphics)) * m_ft.GetHeight(e.Graphics)

                If zuDruckenRTB.Length > 0 Then
                    strfm.Trimming = StringTrimming.Word
                    .DrawString(zuDruckenRTB, m_ftHeaderFont, Brushes.Black, newRect, strfm)

                End If

                strfm.Trimming = StringTrimming.Word

                ' Measuring with the same rectangle and format as the drawing returns how many
                ' characters fit (zeichencount) and how many lines they fill (zeilen); the frame
                ' then allows 20 per line plus 20.
                .MeasureString(zuDruckenRTB, m_ft, newRect.Size, strfm, zeichencount, zeilen)
                .DrawRectangle(Pens.Black, 100, y, Me.Seitenbreite - 130, Me.zeilen * 20 + 20)
                .DrawLine(Pens.White, 110, y, 230, y)
                .DrawString("Bemerkungen", m_ftHeaderFont, Brushes.Black, 115, y - 8)
                ' Only the part that did not fit is kept: if 1,200 of 1,800 characters fit, 600
                ' remain, and HasMorePages makes PrintDocument call this method again for them.
                zuDruckenRTB = zuDruckenRTB.Substring(zeichencount)

                If zuDruckenRTB.Length > 0 Then e.HasMorePages = True

            End If

            Dim matrix As New Matrix

            Dim marker As GraphicsPath

            marker = New GraphicsPath
            ' An E-shaped outline 30 wide and 40 high: three 8-high bars at 0, 16 and 32 joined by
            ' an 8-wide spine on the left, later filled red.
            marker.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            ' Moves the shape to 30 left of the left margin and 70 above the bottom of Blatt, so
            ' it stands just left of the two footer lines drawn at margin + 15.
            matrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70.0F)

            marker.Transform(matrix)


            e.Graphics.FillPath(Brushes.Red, marker)


            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " + Date.Now.ToString, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
            ' The page number is right-aligned like the timestamp; nummer then moves on for the
            ' next page.
            .DrawString("Seite " + nummer.ToString, New Font("Arial", 12, FontStyle.Regular), Brushes.Blue, Me.Seitenbreite - .MeasureString("Seite " + nummer.ToString, New Font("Arial", 12, FontStyle.Regular)).Width - 30, Blatt.Height - 70)
            nummer += 1
        End With


    End Sub

    ''' <summary>
    ''' Draws the headers from the arrays filled in Drucken at y + 20, stepping x by each measured
    ''' width from the same left edge of 115 that PrintRows uses, so headers and cells line up.
    ''' </summary>
    Private Sub PrintHeader(g As Graphics, _y As Integer)
        Dim x As Integer = 115
        Dim y As Integer = _y + 20

        For i As Integer = 0 To Me.m_arHeaderText.Length - 1
            g.DrawString(Me.m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, x, y)
            x += Me.m_arColsWidth(i)
        Next
    End Sub

    ''' <summary>
    ''' Draws vehicle rows 30 apart, starting from m_intRowsToPrint. Columns 0 to 2 use the table
    ''' font and later columns the time font, matching how GetColumnsSize measured them. Each row
    ''' drawn is added to zeilen, and when the page is full the method records where to resume.
    ''' </summary>
    Private Sub PrintRows(e As PrintPageEventArgs, _y As Integer)
        Dim colmax As Integer = Alle_FZ_DGV.ColumnCount - 1
        Dim rowmax As Integer = Alle_FZ_DGV.RowCount - 1
        Dim x As Integer = 115
        Dim y As Integer = _y + 20

        For r As Integer = m_intRowsToPrint To rowmax

            For c As Integer = 0 To colmax
                If (c <= 2) Then
                    Dim str As String = Me.Alle_FZ_DGV.Rows(r).Cells(c).Value.ToString()
                    e.Graphics.DrawString(str, m_fttabelleFont, Brushes.Black, x, y)
                    x += Me.m_arColsWidth(c)
                Else
                    Dim str As String = Me.Alle_FZ_DGV.Rows(r).Cells(c).Value.ToString()
                    e.Graphics.DrawString(str, m_fttimeFont, Brushes.Black, x, y)
                    x += Me.m_arColsWidth(c)
                End If

            Next
            Me.zeilen += 1 'Einträge in Tabelle zählen


            x = 115
            y += 30

            ' Page units are hundredths of an inch. With the default 100 bottom margin, rows stop
            ' once y passes 1050, unless this was the last row.
            If (y > 1150 - PrintDocument1.DefaultPageSettings.Margins.Bottom) And r < rowmax Then
                e.HasMorePages = True
                Me.m_intRowsToPrint = r + 1
                ' Pointing Fahrzeuge_printed past this page keeps the table going on the next page
                ' and holds the remarks back until the table ends.
                Fahrzeuge_printed = nummer + 1
                Exit For

            End If
            ' Reached after each row that fits and after the last row. After the last row this
            ' leaves the state reset for the next print job and marks this page as the one where
            ' the table ended.
            e.HasMorePages = False
            Me.m_intRowsToPrint = 0
            Fahrzeuge_printed = nummer
        Next
    End Sub

    Private Function GetHeaderText(col As Integer) As String
        Return Me.Alle_FZ_DGV.Columns(col).HeaderText
    End Function

    ''' <summary>
    ''' Width for a column: the header's width in the header font plus 10. Whenever a cell is wider
    ''' than the current value, the width becomes that cell's width plus 20 for columns 0 to 2
    ''' (table font) or plus 10 for the rest (time font). Example: a header of 60 gives 70; a cell
    ''' of 80 makes it 100; a later cell of 90 leaves 100; one of 105 makes it 125.
    ''' </summary>
    Private Function GetColumnsSize(col As Integer) As Integer
        Dim size As Single = 100.0
        Dim new_size As New SizeF
        Dim rowmax As Integer = Alle_FZ_DGV.RowCount - 1


        ' Damit wir die Spaltengröße bestimmen können müssen wir mit dem Graphics

        ' Objekt des Formulars die Texte messen um die Texte in der Tabelle

        ' optimal platzieren zu können.
        Using g As Graphics = Graphics.FromHwnd(Alle_FZ_DGV.Handle)
            ' Text is measured with a Graphics created for the grid's window handle, not the
            ' printer's.
            size = g.MeasureString(GetHeaderText(col), Me.m_ftHeaderFont).Width + 10

            ' Jetzt messen wir die maximale Breite der Zellentexte der jeweiligen Zelle

            For i As Integer = 0 To rowmax
                If (col <= 2) Then
                    new_size = g.MeasureString(Me.Alle_FZ_DGV.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)
                    If (new_size.Width > size) Then
                        size = new_size.Width + 20
                    End If
                Else
                    new_size = g.MeasureString(Me.Alle_FZ_DGV.Rows(i).Cells(col).Value.ToString, m_fttimeFont)
                    If (new_size.Width > size) Then
                        size = new_size.Width + 10
                    End If
                End If
            Next
        End Using
        Return CInt(size)
    End Function

    ''' <summary>
    ''' Prints the situation reports for this incident through Lagemeldung_Drucken, keyed by the
    ''' incident number as currently shown in the form, then shows the short notice that the job has
    ''' started.
    ''' </summary>
    Private Sub Lagemeldungen_Drucken_BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lagemeldungen_Drucken_BTN.Click
        Dim drucken As New Lagemeldung_Drucken
        drucken.Typ = Lagemeldung_Drucken.Typ_enum.untereinsatz
        drucken.ID = Einsatznummer_TXT.Text
        drucken.Drucken()
        Dim in_D As New Info_Dialog("Druckauftrag gestartet", Color.Black)
        in_D.Show()
    End Sub

    ''' <summary>
    ''' Enter in the place or street field tries autocomplete first; a double-click always opens the
    ''' directory dialog.
    ''' </summary>
    Private Sub Einsatzort_txt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Einsatzort_txt.KeyDown, Straße_TXT.KeyDown
        If e.KeyCode = Keys.Enter Then
            straßenverzeichnis_aufrufen(True)
        End If
    End Sub

    Private Sub Einsatzorttxt_MouseDoubleClick(ByVal sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Einsatzort_txt.MouseDoubleClick, Straße_TXT.MouseDoubleClick
        straßenverzeichnis_aufrufen(False)
    End Sub

    ''' <summary>
    ''' Passes the street and city to the street directory and copies its results back. The dialog
    ''' opens when autocomplete is off or the autocomplete check returns False. Because And and Or
    ''' do not short-circuit in VB, Check_Autovervollständigung runs on every call, including when
    ''' autocomplete is False.
    ''' </summary>
    Sub straßenverzeichnis_aufrufen(ByVal autocomplete As Boolean)

        Dim D_Stvz As New Straßenverzeichnis 'Anfügen der Formulars unter dem Namen D_Stvz

        D_Stvz.Straße = Straße_TXT.Text
        D_Stvz.Stadt = Einsatzort_txt.Text


        If autocomplete And Not D_Stvz.Check_Autovervollständigung() Or Not autocomplete Then D_Stvz.ShowDialog(Me) 'Straßenverzeichnis als Dialog aufrufen


        ' City and street are only taken over as a pair: a result with only one part leaves both
        ' fields unchanged, and coordinates follow the same rule.
        If D_Stvz.Stadt <> "" And D_Stvz.Straße <> "" Then   'Wenn die Position in der Straße eine Stadt enthält, wird diese als Ort gespeichert
            Einsatzort_txt.Text = D_Stvz.Stadt
            Straße_TXT.Text = D_Stvz.Straße
        End If

        If D_Stvz.Lat <> "" And D_Stvz.Lng <> "" Then   'Wenn die Koordinaten in der Straße eine Position enthält, wird diese als Koordinaten gespeichert und eingetragen
            Lat_TXT.Text = D_Stvz.Lat
            Lng_TXT.Text = D_Stvz.Lng
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values have been read.
        D_Stvz.Dispose()
    End Sub

    ''' <summary>
    ''' Shared by the required text fields: once a red-highlighted field gets text, it returns to
    ''' the normal background, and fields in any other colour keep it.
    ''' </summary>
    Private Sub pflichtfelder_Text_TextChanged(sender As Object, e As EventArgs) Handles Einsatznummer_TXT.TextChanged, Einsatzort_txt.TextChanged, Straße_TXT.TextChanged, Transportziel_Ort_CB.TextChanged, Transportziel_Straße_CB.TextChanged
        Dim box As TextBox = sender
        If Not box.Text = "" And box.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            box.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' The same rule for the required combo boxes.
    ''' </summary>
    Private Sub pflichtfelder_CB_TextChanged(sender As Object, e As EventArgs) Handles Prio_CB.TextChanged, Alarmstichwort_CB.TextChanged, Transportziel_CB.TextChanged
        Dim box As ComboBox = sender
        If Not box.Text = "" And box.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            box.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Only digits and Backspace get through when typing; any other typed character is dropped by
    ''' setting Handled.
    ''' </summary>
    Private Sub Einsatznummertxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Einsatznummer_TXT.KeyPress
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The caret goes to the start on entry, so masked input fills from the first position.
    ''' </summary>
    Private Sub Anfangtxt_Enter(sender As Object, e As System.EventArgs) Handles Anfang_MB.Enter, Anfang_MB.GotFocus
        Anfang_MB.SelectionStart = 0
    End Sub

    Private Sub Anfangtxt_TextChanged(sender As Object, e As EventArgs) Handles Anfang_MB.TextChanged
        ' The highlight is cleared once the masked text is longer than 15 characters.
        If Anfang_MB.Text.Length > 15 And Anfang_MB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Anfang_MB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' status_check runs only while Status_check_freigabe is True, so status changes made while it
    ''' is False do not trigger it.
    ''' </summary>
    Private Sub Einsatzstatus_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Einsatzstatus_CB.SelectedIndexChanged
        If Status_check_freigabe = True Then
            status_check()
        End If
    End Sub

    Private Sub Anfangtxt_MouseClick(sender As Object, e As MouseEventArgs) Handles Anfang_MB.MouseClick
        Anfang_MB.SelectionStart = 0
    End Sub

    Private Sub Endetxt_MouseClick(sender As Object, e As MouseEventArgs) Handles Ende_MB.MouseClick
        Ende_MB.SelectionStart = 0
    End Sub

    Private Sub Endetxt_TextChanged(sender As Object, e As EventArgs) Handles Ende_MB.TextChanged
        ' Unlike Anfang_MB, the end time clears its highlight only when the mask is complete.
        If Ende_MB.MaskCompleted = True And Ende_MB.BackColor = Funkruf.Pflichtfeldhinweisrot Then
            Ende_MB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Enter with a destination loads its data through Transportziel_Daten; Escape clears the
    ''' destination, place and street together.
    ''' </summary>
    Private Sub Transportziel_CB_KeyDown(sender As Object, e As KeyEventArgs) Handles Transportziel_CB.KeyDown
        If e.KeyCode = Keys.Enter And Not Transportziel_CB.Text = "" Then
            Transportziel_Daten()

        End If
        If e.KeyCode = Keys.Escape Then
            Transportziel_CB.Text = ""
            Transportziel_Ort_CB.Text = ""
            Transportziel_Straße_CB.Text = ""
        End If
    End Sub

End Class
