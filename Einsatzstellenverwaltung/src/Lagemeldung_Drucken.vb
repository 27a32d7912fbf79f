' Prints Lagemeldung rows from the current operation's database, one report per row, with
' continuation pages when a row's text is long. Drucken builds the query from Typ and ID, loads
' the joined rows into dt, resets the row cursor and starts the print job;
' PrintDocument1_PrintPage then runs once for each page. The two methods share dt, cmd, con and
' the cursor fields CurrentRowID, newRow, nummer and zuDrucken, so Typ and ID must be set before
' Drucken is called, and the page handler relies on Drucken having loaded at least one row. Every
' page draws a header and the incident box; only a row's first page adds the keyword,
' extra-forces, casualty and triage boxes, and the report text flows over as many pages as it
' needs before the cursor moves to the next row.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class Lagemeldung_Drucken
    ''' <summary>
    ''' con and cmd are shared by Drucken and the page handler; the page handler overwrites cmd's
    ''' text and parameters, so Drucken rebuilds both on every call.
    ''' </summary>
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Display names of the additionally requested services for the current row; rebuilt when a new
    ''' row starts and laid out on that row's first page.
    ''' </summary>
    Dim Nachalarm As New List(Of String)
    Dim _typ As Typ_enum = Typ_enum.einzeln
    Dim _ID As String
    Dim dt As New DataTable
    Dim da As OleDbDataAdapter
    Dim WithEvents Printdocument1 As New PrintDocument

    ''' <summary>
    ''' Index into dt of the row being printed; it only advances once that row's text has been
    ''' printed completely.
    ''' </summary>
    Dim CurrentRowID As Integer = 0
    ''' <summary>
    ''' True when the next page begins a new row, so the per-row values (text, page number, MANV
    ''' level, Nachalarm) must be rebuilt before drawing.
    ''' </summary>
    Dim newRow As Boolean = True

    Dim Manv_Status As String = ""

    ''' <summary>
    ''' Report text still waiting to be printed for the current row; each text page cuts off what it
    ''' drew, and an empty value means the row is finished.
    ''' </summary>
    Dim zuDrucken As String
    ''' <summary>
    ''' Page number within the current row, reset to 1 for each row; only page 1 carries the extra
    ''' boxes.
    ''' </summary>
    Dim nummer As Integer

    Enum Typ_enum
        einsatz
        untereinsatz
        einzeln
    End Enum
    Public Property Typ() As Typ_enum
        Set(value As Typ_enum)
            Me._typ = value
        End Set
        Get
            Return Me._typ
        End Get
    End Property
    Public Property ID() As String
        Set(value As String)
            Me._ID = value
        End Set
        Get
            Return Me._ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the rows for the current Typ and ID and starts the print job; it returns without
    ''' printing when no rows match or the print dialog is not confirmed.
    ''' </summary>
    Sub Drucken()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        Dim Einsatz_aktuell As String = Variable.Einsatz_aktuell

        'Befehl zusammensetzen
        Dim where As String = ""
        ' Cleared because cmd still holds parameters from the last call or from the strength query
        ' in the page handler; OleDb binds ? by position, so each case adds exactly one value for
        ' its one placeholder, and the einsatz case adds none and selects every report ordered by
        ' ENR, then time.
        cmd.Parameters.Clear()
        Select Case Typ
            Case Typ_enum.einzeln
                where = " WHERE ((([" + Einsatz_aktuell + "_Lagemeldung].ID)=?))"
                cmd.Parameters.AddWithValue("@ID", ID)
            Case Typ_enum.einsatz
                where = " order by [" + Einsatz_aktuell + "_Lagemeldung].ENR asc, [" + Einsatz_aktuell + "_Lagemeldung].Zeit asc"
            Case Typ_enum.untereinsatz
                where = "WHERE ((([" + Einsatz_aktuell + "_Lagemeldung].ENR)=?)) order by [" + Einsatz_aktuell + "_Lagemeldung].Zeit asc"
                cmd.Parameters.AddWithValue("@ENR", ID)
        End Select
        ' Table names are built from the current operation's prefix; the inner join adds Straße,
        ' Ort and Alarmstichwort from the matching Einsatz row, so a report whose ENR has no
        ' Einsatz row is not returned.
        cmd.CommandText = "SELECT [" + Einsatz_aktuell + "_Einsatz].Straße, [" + Einsatz_aktuell + "_Einsatz].Ort, [" + Einsatz_aktuell + "_Einsatz].Alarmstichwort, [" + Einsatz_aktuell + "_Lagemeldung].* FROM " + Einsatz_aktuell + "_Lagemeldung INNER JOIN " + Einsatz_aktuell + "_Einsatz ON [" + Einsatz_aktuell + "_Lagemeldung].ENR = [" + Einsatz_aktuell + "_Einsatz].ENR " + where + ";"

        da = New OleDbDataAdapter(cmd)
        Dim ds As New DataSet("Lage")
        ' AddWithKey also loads the primary key information into the filled table's schema.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        da.Fill(ds, "Lagemeldung")
        dt = ds.Tables("Lagemeldung")

        If dt.Rows.Count = 0 Then
            MessageBox.Show("Keine Daten verfügbar.")
            Exit Sub
        End If


        ' Every Typ value overwrites this default, so it only names the job if a further enum
        ' value is added.
        Dim dokname As String = "Lagemeldung " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        Select Case Typ
            Case Typ_enum.einzeln
                dokname = "Lagemeldung " + dt.Rows(0)("von").ToString.Replace(".", "_") + " " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
            Case Typ_enum.einsatz
                dokname = "Lagemeldung " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
            Case Typ_enum.untereinsatz
                dokname = "Lagemeldung Untereinsatz " + ID + " " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        End Select

        ' Resetting the cursor lets a second call on the same instance start again at row 0 with
        ' fresh per-row state.
        CurrentRowID = 0
        newRow = True

        ' With the Standarddrucker setting true, the job goes straight to the PrintDocument's
        ' current printer; otherwise a cancelled dialog ends without printing, and page ranges are
        ' disabled because the page count is only known while printing.
        If CBool(XML_lesen("Standarddrucker", False)) Then
            'standardmässig drucken
        Else
            'Druckdialog anzeigen
            Dim DruckDialog As New PrintDialog
            With DruckDialog
                .Document = Printdocument1
                .AllowSomePages = False
                If .ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If
            End With
        End If
        Dim d As New Info_Dialog("Druckauftrag gestartet", Color.Black)
        d.Show()
        Printdocument1.DocumentName = dokname
        ' Print raises PrintPage repeatedly until a handler call leaves HasMorePages false.
        Printdocument1.Print()
    End Sub

    ''' <summary>
    ''' Draws one page for dt.Rows(CurrentRowID) and sets HasMorePages so the job either continues
    ''' the same row's text, moves to the next row, or ends after the last row.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles Printdocument1.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim row As DataRow = dt.Rows(CurrentRowID)

        Dim einsatzort As String

        'Variablen einsortieren
        If newRow = True Then
            ' Only an empty ID is filled, so the first printed row's ID is kept for all later rows
            ' of this job.
            If ID = "" Then ID = row("ID").ToString
            zuDrucken = row("Lagetext").ToString
            If row("Nachforderung").ToString <> "" Then
                ' The blank-line separator is added only when there is report text before the
                ' requested-resources block.
                If zuDrucken <> "" Then zuDrucken += vbNewLine + vbNewLine
                zuDrucken += "Nachforderungen:" + vbNewLine + row("Nachforderung").ToString
            End If

            nummer = 1
            Dim meldung As Integer
            Manv_Status = ""
            ' The casualty level is worked out only for rows with ENR "0", and not while a MANV
            ' stage is unset (as the main window's manvAuslesen). Empty counts are skipped because CInt would throw on them.
            If row("ENR").ToString = "0" And Not (XML_lesen("Manv1", False) = Nothing Or XML_lesen("Manv2", False) = Nothing Or XML_lesen("Manv3", False) = Nothing Or XML_lesen("Manv4", False) = Nothing) Then
                If row("verletzte").ToString = "" Then
                    meldung = 0
                Else
                    meldung = CInt(row("verletzte").ToString)
                End If
                If CBool(XML_lesen("tote", False)) And row("tote").ToString <> "" Then
                    meldung += CInt(row("tote").ToString)
                End If
                If CBool(XML_lesen("vermisste", False)) Then
                    If row("Vermgesucht").ToString <> "" Then
                        meldung += CInt(row("Vermgesucht").ToString)
                    End If
                    If row("Vermgefunden").ToString <> "" Then
                        meldung -= CInt(row("Vermgefunden").ToString)
                    End If
                End If
                ' Levels are checked from the lowest upward and below Manv1 none is set. Example:
                ' verletzte 7 and tote 2 with the tote setting on and vermisste off give meldung
                ' 9; with Manv1 5 and Manv2 10, 5 ≤ 9 < 10 yields "MANV 1".
                If meldung >= CDbl(XML_lesen("Manv1", False)) And meldung < CDbl(XML_lesen("Manv2", False)) Then
                    Manv_Status = "MANV 1"
                ElseIf meldung >= CDbl(XML_lesen("Manv2", False)) And meldung < CDbl(XML_lesen("Manv3", False)) Then
                    Manv_Status = "MANV 2"
                ElseIf meldung >= CDbl(XML_lesen("Manv3", False)) And meldung < CDbl(XML_lesen("Manv4", False)) Then
                    Manv_Status = "MANV 3"
                ElseIf meldung >= CDbl(XML_lesen("Manv4", False)) Then
                    Manv_Status = "MANV 4"
                Else
                    Manv_Status = ""
                End If

            End If


            Nachalarm.Clear()
            ' Each flag column is read as text and turned into a Boolean; the order of these
            ' checks is the order the names are laid out on the page.
            If CBool(row("FW").ToString) Then Nachalarm.Add("Feuerwehr")
            If CBool(row("RD").ToString) Then Nachalarm.Add("Rettungsdienst")
            If CBool(row("KMRD").ToString) Then Nachalarm.Add("Kampfmittelräumdienst")
            If CBool(row("POL").ToString) Then Nachalarm.Add("Polizei")
            If CBool(row("THW").ToString) Then Nachalarm.Add("THW")
            If CBool(row("DLRG").ToString) Then Nachalarm.Add("DLRG")
            If CBool(row("Stadtwerke").ToString) Then Nachalarm.Add("Energieversorger")
            If CBool(row("DBNot").ToString) Then Nachalarm.Add("DB Notfallmanager")
            If CBool(row("Seelsorge").ToString) Then Nachalarm.Add("Notfallseelsorge")
            If CBool(row("Rettungshundestaffel").ToString) Then Nachalarm.Add("Rettungshundestaffel")
            If CBool(row("Wasserwacht").ToString) Then Nachalarm.Add("Wasserwacht")
            ' Cleared so continuation pages of this row reuse these values and do not reset
            ' nummer.
            newRow = False
        End If

        einsatzort = row("Straße").ToString + " " + row("Ort").ToString

        Dim grafik As Graphics = e.Graphics
        ' Vertical drawing cursor; each box is drawn at Schnitt and then moves it down by the box
        ' height plus a gap.
        Dim Schnitt As Integer = 100
        Dim myfont As New Font("Arial", 12)
        Dim Senden_Passwort As Boolean = False
        Dim Senden_Text As Boolean = False

        'Kopfdaten ausgeben
        grafik.DrawString("Lagemeldung", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
        grafik.DrawString(DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)

        'Einsatzdaten
        grafik.DrawRectangle(Pens.Black, 100, Schnitt, 700, 110)
        ' The white line erases part of the box's top border so the heading drawn at Schnitt - 8
        ' sits in that gap; every box below repeats this pattern.
        grafik.DrawLine(Pens.White, 110, Schnitt, 220, Schnitt)
        grafik.DrawString("Einsatzdaten", myfont, Brushes.Black, 115, Schnitt - 8)
        grafik.DrawString("Meldung von: " + row("von").ToString, myfont, Brushes.Black, 115, Schnitt + 20)
        grafik.DrawString("Uhrzeit: " + row("Uhrzeit").ToString, myfont, Brushes.Black, 115, Schnitt + 50)

        grafik.DrawString("Einsatz: " + row("ENR").ToString + ", " + einsatzort, myfont, Brushes.Black, 330, Schnitt + 50)

        grafik.DrawString("Erstellt von: " + row("erstelltvon").ToString, myfont, Brushes.Black, 115, Schnitt + 80)


        ' For ENR "0" rows the same report is re-read by ID to print the strength figures; this
        ' runs on every page of such a row, and con is closed before opening so Open is not called
        ' on an already open connection.
        If row("ENR").ToString = "0" Then
            'Stärke ausgeben
            cmd.CommandText = "select * from " + Variable.Einsatz_aktuell + "_Lagemeldung where ID = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ID", row("ID").ToString)
            con.Close()
            con.Open()
            reader = cmd.ExecuteReader()
            While reader.Read = True
                grafik.DrawString("Gesamtstärke  : " + reader("gesamtStärke").ToString, myfont, Brushes.Black, 400, Schnitt + 80)
                grafik.DrawString("aktuelle Stärke : " + reader("aktuelleStärke").ToString, myfont, Brushes.Black, 588, Schnitt + 80)
            End While
            reader.Close()
            con.Close()

        End If
        ' The hazardous-material numbers fill the free space to the right of "Meldung von" in the
        ' incident box.
        If CBool(row("GSG")) Then   'gefahrstoff
            grafik.DrawString("Gefahrstoffnummer: " + row("GSGNR").ToString, myfont, Brushes.Black, 330, Schnitt + 20)
            grafik.DrawString("UN-Nummer: " + row("UNNR").ToString, myfont, Brushes.Black, 550, Schnitt + 20)
        End If

        ' 110 for the incident box plus a 20 gap.
        Schnitt += 130


        ' nummer is 1 only on a row's first page, because it is incremented after each page that
        ' prints text.
        If nummer = 1 Then 'wenn auf 2. Seite, nicht nochmal
            'Einsatzstichwort
            grafik.DrawRectangle(Pens.Black, 100, Schnitt, 700, 50)
            grafik.DrawLine(Pens.White, 110, Schnitt, 235, Schnitt)
            grafik.DrawString("Alarmstichwort", myfont, Brushes.Black, 115, Schnitt - 8)
            grafik.DrawString("Alarmstichwort: " + row("Alarmstichwort").ToString, myfont, Brushes.Black, 115, Schnitt + 20)
            Schnitt += 70

            'Weitere Kräfte
            Dim anfangx As Integer = 650
            Dim anfangy As Integer = Schnitt
            If Nachalarm.Count > 0 Then
                For Each kraft As String In Nachalarm
                    anfangx += 175
                    If anfangx > 640 Then anfangy += 20 : anfangx = 115

                    grafik.DrawString(kraft, myfont, Brushes.Black, anfangx, anfangy)
                Next
                ' One to four names give anfangy = Schnitt + 20, so the box is 40 high, and the
                ' cursor moves 40 below the last name line.
                grafik.DrawRectangle(Pens.Black, 100, Schnitt, 700, anfangy + 20 - Schnitt)
                grafik.DrawLine(Pens.White, 110, Schnitt, 320, Schnitt)
                grafik.DrawString("Weitere Kräfte erforderlich", myfont, Brushes.Black, 115, Schnitt - 8)
                Schnitt = anfangy + 40
            End If


            'Rettungsdienst
            If row("tote").ToString <> Nothing Or row("Verletzte").ToString <> Nothing Or row("Vermgesucht").ToString <> Nothing Or row("Betroffene").ToString <> "" Then
                grafik.DrawRectangle(Pens.Black, 100, Schnitt, 700, 140)
                grafik.DrawLine(Pens.White, 110, Schnitt, 230, Schnitt)
                grafik.DrawString("Rettungsdienst", myfont, Brushes.Black, 115, Schnitt - 8)
                grafik.DrawString("Verletzte: " + row("Verletzte").ToString, myfont, Brushes.Black, 115, Schnitt + 20)
                grafik.DrawString("Vermisste: " + row("Vermgesucht").ToString + " / " + row("Vermgefunden").ToString, myfont, Brushes.Black, 115, Schnitt + 50)
                grafik.DrawString("Tote: " + row("tote").ToString, myfont, Brushes.Black, 115, Schnitt + 80)
                grafik.DrawString("Betroffene: " + row("Betroffene").ToString, myfont, Brushes.Black, 115, Schnitt + 110)
                If Manv_Status <> Nothing Then
                    grafik.DrawString(Manv_Status, myfont, Brushes.Black, 300, Schnitt + 50)
                End If

                Schnitt += 150

            Else
                Senden_Passwort = True
            End If


            'erste Sichtung
            grafik.DrawRectangle(Pens.Black, 100, Schnitt, 325, 185)
            grafik.DrawLine(Pens.White, 110, Schnitt, 225, Schnitt)
            grafik.DrawString("erste Sichtung", myfont, Brushes.Black, 115, Schnitt - 8)
            grafik.DrawLine(Pens.Black, 100, Schnitt + 35, 425, Schnitt + 35)
            grafik.DrawLine(Pens.Black, 100, Schnitt + 65, 425, Schnitt + 65)
            grafik.DrawLine(Pens.Black, 100, Schnitt + 95, 425, Schnitt + 95)
            grafik.DrawLine(Pens.Black, 100, Schnitt + 125, 425, Schnitt + 125)
            grafik.DrawLine(Pens.Black, 100, Schnitt + 155, 425, Schnitt + 155)
            ' Later checks override earlier ones, so with several flags set the last one wins;
            ' with none set only the label is printed.
            Dim gesichtet As String = Nothing
            If CBool(row("Sicht_FW")) Then gesichtet = "Feuerwehr"
            If CBool(row("Sicht_NA")) Then gesichtet = "Notarzt"
            If CBool(row("Sicht_RA")) Then gesichtet = "Rettungsassisstent"
            grafik.DrawString("Gesichtet durch: " + gesichtet, myfont, Brushes.Black, 115, Schnitt + 10)
            grafik.DrawString("Tot: " + row("schwarz1").ToString, myfont, Brushes.Black, 115, Schnitt + 40)
            grafik.DrawString("schwer verletzt/erkrankt: " + row("rot1").ToString, myfont, Brushes.Black, 115, Schnitt + 70)
            grafik.DrawString("verletzt/erkrankt: " + row("gelb1").ToString, myfont, Brushes.Black, 115, Schnitt + 100)
            grafik.DrawString("leicht verletzt/erkrankt: " + row("grün1").ToString, myfont, Brushes.Black, 115, Schnitt + 130)
            grafik.DrawString("ohne Überlebenschance, sterbend: " + row("blau1").ToString, myfont, Brushes.Black, 115, Schnitt + 160)

            'zweite Sichtung
            grafik.DrawRectangle(Pens.Black, 475, Schnitt, 325, 185)
            grafik.DrawLine(Pens.White, 485, Schnitt, 610, Schnitt)
            grafik.DrawString("zweite Sichtung", myfont, Brushes.Black, 490, Schnitt - 8)
            grafik.DrawLine(Pens.Black, 475, Schnitt + 35, 800, Schnitt + 35)
            grafik.DrawLine(Pens.Black, 475, Schnitt + 65, 800, Schnitt + 65)
            grafik.DrawLine(Pens.Black, 475, Schnitt + 95, 800, Schnitt + 95)
            grafik.DrawLine(Pens.Black, 475, Schnitt + 125, 800, Schnitt + 125)
            grafik.DrawLine(Pens.Black, 475, Schnitt + 155, 800, Schnitt + 155)
            If CBool(row("Sicht_LNA")) Then
                grafik.DrawString("Gesichtet durch: LNA", myfont, Brushes.Black, 490, Schnitt + 10)
            Else
                grafik.DrawString("Gesichtet durch: ", myfont, Brushes.Black, 490, Schnitt + 10)
            End If
            grafik.DrawString("Tot: " + row("schwarz2").ToString, myfont, Brushes.Black, 490, Schnitt + 40)
            grafik.DrawString("schwer verletzt/erkrankt: " + row("rot2").ToString, myfont, Brushes.Black, 490, Schnitt + 70)
            grafik.DrawString("verletzt/erkrankt: " + row("gelb2").ToString, myfont, Brushes.Black, 490, Schnitt + 100)
            grafik.DrawString("leicht verletzt/erkrankt: " + row("grün2").ToString, myfont, Brushes.Black, 490, Schnitt + 130)
            grafik.DrawString("ohne Überlebenschance, sterbend: " + row("blau2").ToString, myfont, Brushes.Black, 490, Schnitt + 160)

            ' 185 for the triage boxes plus a 20 gap.
            Schnitt += 205

        End If

        If zuDrucken <> "" Then
            Dim stringF As Font = myfont
            Dim fmt As StringFormat = New StringFormat()
            ' The text may use the space down to y 1000; continuation pages have no extra boxes,
            ' so they restart the text at 220 with a height of 780.
            Dim wie_viele As Integer = 1000 - Schnitt
            Dim chars_fitted As Integer
            Dim Zeilen_fitted As Integer
            If nummer > 1 Then
                Schnitt = 220
                wie_viele = 780
            End If

            Dim textBoundaryRect As RectangleF = New RectangleF((115), (Schnitt + 15), (690), (wie_viele))
            ' The height is cut to whole lines so no partial line is drawn. Example: a height of
            ' 395 with a line height of 20 gives 395 \ 20 = 19 lines, so 380.
            textBoundaryRect.Height = (CLng(textBoundaryRect.Height) \ CLng(stringF.GetHeight(e.Graphics))) * stringF.GetHeight(e.Graphics)

            If zuDrucken.Length >= 0 Then
                fmt.Trimming = StringTrimming.Word
                grafik.DrawString(zuDrucken, stringF, Brushes.Black, textBoundaryRect, fmt)
            End If
            'Text abschneiden, je nachdem wie viel in das Rechteck passt
            Dim print_string As String
            fmt.Trimming = StringTrimming.Word
            ' Measuring with the same rectangle and word trimming as the drawing gives how many
            ' characters fit; the rest stays in zuDrucken for the next page and becomes empty when
            ' everything fit.
            grafik.MeasureString(zuDrucken, stringF, textBoundaryRect.Size, fmt, chars_fitted, Zeilen_fitted)
            print_string = zuDrucken.Substring(chars_fitted)
            zuDrucken = print_string

            ' The text box is 20 per fitted line plus 10.
            grafik.DrawRectangle(Pens.Black, 100, Schnitt, 700, Zeilen_fitted * 20 + 10)
            grafik.DrawLine(Pens.White, 110, Schnitt, 190, Schnitt)
            grafik.DrawString("Lagetext", myfont, Brushes.Black, 115, Schnitt - 8)

            'Seitenzahl einfügen
            Dim rotpath As New Drawing2D.Matrix
            Dim rotpolygon As New System.Drawing.Drawing2D.GraphicsPath
            ' The footer is a fixed 30 by 40 red polygon placed 30 left of the left margin and 70
            ' above the bottom of Blatt, with Funkruf.Text and the print time beside it.
            rotpolygon.AddPolygon({New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            rotpath.Translate(Printdocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
            rotpolygon.Transform(rotpath)
            e.Graphics.FillPath(Brushes.Red, rotpolygon)
            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " + DateTime.Now.ToString, myfont, Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)

            e.Graphics.DrawString("Seite " + nummer.ToString, New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
            ' Only pages that print text increase the page number.
            nummer += 1

            ' Remaining text keeps this true, and the final check below then leaves it as is, so
            ' the same row continues on the next page.
            If zuDrucken.Length > 0 Then e.HasMorePages = True


        Else
            ' A row without text still gets the same footer; its page number stays 1.
            Dim rotpath As New Drawing2D.Matrix
            Dim rotpolygon As New System.Drawing.Drawing2D.GraphicsPath
            rotpolygon.AddPolygon({New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
            rotpath.Translate(Printdocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
            rotpolygon.Transform(rotpath)
            e.Graphics.FillPath(Brushes.Red, rotpolygon)
            e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)
            e.Graphics.DrawString("Stand: " + DateTime.Now.ToString, myfont, Brushes.Black, Printdocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)

            e.Graphics.DrawString("Seite " + nummer.ToString, New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        End If

        ' Schlussgeschichten
        If (zuDrucken.Length = 0) And Not CurrentRowID = dt.Rows.Count - 1 Then
            e.HasMorePages = True
            newRow = True
            CurrentRowID += 1
        ElseIf (zuDrucken.Length = 0) And CurrentRowID = dt.Rows.Count - 1 Then
            e.HasMorePages = False
        End If
        grafik = Nothing
    End Sub


End Class
