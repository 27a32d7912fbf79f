' Prints the patient overview grid as a landscape table over as many pages as needed. Print fixes
' column widths and header texts, then the PrintDocument raises PrintPage once per page. Each page
' reloads the incident data, then draws a title block, the column headers, as many rows as fit and
' a footer. m_Pages and m_intRowsToPrint carry state between pages. The first tells whether the
' current page is the first, and the second is the grid row where the next page resumes. EndPrint
' resets the page counter and detaches the database-path handler so the object can print again.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Class Patientenübersicht_drucken
#Region "Kopfdaten"
    ''' <summary>
    ''' Pages finished so far; 0 marks the first page, which gets the full incident block and a
    ''' lower table start.
    ''' </summary>
    Dim m_Pages As Integer = 0
    Dim m_intTotalWidth As Integer = 0 'To calculate the usable area on the page
    Dim m_intPageHeight As Integer = 0 'Height of current page
    Dim m_intPageWidth As Integer = 0 'Width of current page
    ''' <summary>
    ''' Index of the grid row the next page starts at; set when a page overflows and reset to 0
    ''' after the last row.
    ''' </summary>
    Dim m_intRowsToPrint As Integer = 0 'Number of rows that can fit on the current page
    'Arrays that will hold the columns width and header text
    Dim m_arColsWidth() As Integer
    ''' <summary>
    ''' Indexed by grid column and sized in the constructor; Print fills only indexes from 1, so
    ''' index 0 keeps no header text and a width of 0.
    ''' </summary>
    Dim m_arHeaderText() As String
    Dim m_ftHeaderFont As New System.Drawing.Font("Arial", 12) 'The font to print datagridview columns headers
    Dim m_fteinsatzFont As New Font("Arial", 12)
    Dim m_fttabelleFont As New Font("Arial", 10)
    Dim m_DataGridView As DataGridView

    ''' <summary>
    ''' Created anew by each Print call; its PrintPage events drive the page loop.
    ''' </summary>
    Private WithEvents m_PrintDoc As PrintDocument

    ''' <summary>
    ''' This class's own connection objects, set up by db_connection before each page's query.
    ''' </summary>
    Private con As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private reader As OleDb.OleDbDataReader
    Private Einsatzinfo As String

#End Region


    Sub New()
        ' Replaces the 12-point header font from the field initializer with 9.75 points.
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub

    Sub New(ByVal dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv
        ' Both arrays get one slot per grid column.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Sub Print()
        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Patientendokumenatation " & DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' When the Standarddrucker setting is False, a printer dialog comes first; Abort or Cancel
        ' ends printing before anything is sent.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = False Then
            Dim PrintDialog As New PrintDialog
            PrintDialog.Document = m_PrintDoc
            PrintDialog.AllowSomePages = False
            PrintDialog.PrinterSettings.DefaultPageSettings.Landscape = True

            Dim result As DialogResult = PrintDialog.ShowDialog()
            If result = DialogResult.Abort Then 'Check if the user clicked cancel or not
                Exit Sub
            End If
            If result = DialogResult.Cancel Then
                Exit Sub
            End If
            If result = DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = PrintDialog.PrinterSettings
            End If
        End If
        ' Landscape is forced whatever the dialog left.
        If m_PrintDoc.DefaultPageSettings.Landscape = False Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If

        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint
        'Set columns width and header text arrays
        For i As Integer = 1 To m_DataGridView.ColumnCount - 1
            ' Column 2 gets 70 for the shortened triage text, columns 5 and 6 get 110 for times
            ' formatted as dd.MM.yy HH:mm, and others are measured.
            If i = 2 Then
                m_arColsWidth(i) = 70
            ElseIf i = 5 Or i = 6 Then
                m_arColsWidth(i) = 110
            Else
                m_arColsWidth(i) = GetColumnsSize(i)
            End If
            m_arHeaderText(i) = GetHeaderText(i)
            m_intTotalWidth += m_arColsWidth(i)

        Next
        m_PrintDoc.Print()

    End Sub

    Private Sub db_connection()
        ' Builds the connection from Funkruf.con_text; it is also hooked to Funkruf.update_DB_Pfad
        ' while printing so a changed database path is picked up.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        'Setting some values before printing starts
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        Dim Zeile_drucken As Integer = 0
        ' Removing before adding keeps a single handler attached although this runs on every page;
        ' EndPrint detaches it.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        ' The incident record for the current incident is read again on every page.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = " + Einsatz_aktuell + ""
        Dim Einsatzort = ""
        Dim Einsatzdatum = ""
        Dim Einsatzbeginn = ""
        Dim Einsatzende = ""
        Dim Einsatzleiter = ""
        Dim Wetter = ""
        Dim fteinsatzFont As New Font("Arial", 12)
        con.Open()
        Try
            reader = cmd.ExecuteReader
            While reader.Read
                Einsatzort = reader("Straße").ToString
                Einsatzdatum = CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy")
                Einsatzbeginn = CDate(reader("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                ' The end time stays empty when the field has no text; otherwise it is formatted
                ' like the start.
                If IsDBNull(reader("Einsatzende").ToString) Then
                    Einsatzende = ""
                Else
                    If reader("Einsatzende").ToString = "" Then
                        Einsatzende = ""
                    Else
                        Einsatzende = CDate(reader("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                    End If
                End If
                Einsatzleiter = reader("Einsatzleiter").ToString
                Wetter = reader("Witterung").ToString
            End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        'begin with printing the headers

        'Einsatzdaten
        If m_Pages = 0 Then
            ' First page: a three-line block with place, leader and weather, with start and end
            ' times to its right.
            Dim einsatzText As String = "Einsatzort: " + Einsatzort + vbNewLine + "Einsatzleiter: " + Einsatzleiter + vbNewLine + "Wetter: " + Wetter
            e.Graphics.DrawString(einsatzText, m_fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString("Einsatzbeginn:" + vbNewLine + "Einsatzende:", m_fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(Einsatzbeginn + vbNewLine + CStr(Einsatzende), m_fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            ' Later pages show only place and date, which is why their table starts higher.
            Dim einsatzText As String = "Einsatzort: " + Einsatzort
            e.Graphics.DrawString(einsatzText, m_fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            einsatzText = "Datum: " + Einsatzdatum
            e.Graphics.DrawString(einsatzText, m_fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If

        ' Header and rows run before the footer because PrintRows increments m_Pages, which the
        ' footer's page number reads.
        PrintHeader(e.Graphics)
        'Continue with the datagridview rows
        PrintRows(e)
        ' Footer: a 30 by 40 red polygon moved to the bottom left, with Funkruf's title and the
        ' print time beside it, 70 and 50 units above the page bottom.
        Dim m As Drawing2D.Matrix = New Drawing2D.Matrix
        Dim shape As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath()
        shape.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        m.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        shape.Transform(m)
        e.Graphics.FillPath(Brushes.Red, shape)
        e.Graphics.DrawString(Funkruf.Text, fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " + DateTime.Now.ToString, fteinsatzFont, System.Drawing.Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)

        ' m_Pages was already raised in PrintRows, so the first page reads Seite 1.
        e.Graphics.DrawString("Seite " + m_Pages.ToString, fteinsatzFont, System.Drawing.Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        fteinsatzFont.Dispose()
        m.Dispose()
        shape.Dispose()
    End Sub

    Private Sub PrintHeader(ByVal g As Graphics)
        ' Headers start 30 left of the left margin and advance by each column's width; the first
        ' page starts 75 below the top margin to clear the incident block, later pages 25.
        Dim iTopMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim yTop As Integer
        If m_Pages = 0 Then
            yTop = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            yTop = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If
        For i As Integer = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, System.Drawing.Brushes.Blue, iTopMargin, yTop)
            iTopMargin += m_arColsWidth(i)
        Next

    End Sub

    Private Sub PrintRows(ByVal e As PrintPageEventArgs)

        Dim Cols As Integer = m_DataGridView.ColumnCount - 1
        Dim Rows As Integer = m_DataGridView.RowCount - 1
        Dim iTopMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim yTop As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        ' Either way, rows start 50 below the header line.
        If m_Pages = 0 Then
            yTop = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            yTop = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        ' Counted before the rows are drawn, so the footer number includes this page.
        m_Pages += 1

        ' Resumes at the stored row; columns are drawn from 1, matching the widths set in Print.
        For intRow As Integer = m_intRowsToPrint To Rows
            Dim intCol As Integer = 0 'Reset the column index

            For iCol As Integer = 1 To Cols
                Dim strRowText As String = m_DataGridView.Rows(intRow).Cells(iCol).Value.ToString

                ' Non-empty time cells are parsed with CDate and reprinted as dd.MM.yy HH:mm.
                If iCol = 6 Or iCol = 5 Then ' formatiere die Uhrzeiten von 2019-09-05automatisch... in 05.09.19 13:00 Uhr 
                    If strRowText <> "" Then
                        strRowText = Format(CDate(strRowText), "dd.MM.yy HH:mm")
                    End If
                ElseIf iCol = 2 Then
                    ' Long triage labels are cut to category and color by substring match, e.g.
                    ' "II  | schwer verletzt/erkrankt  | gelb" becomes "II | gelb"; other texts
                    ' print unchanged.
                    If strRowText.Contains("I   | akute, vitale Bedrohung   |  rot") Then
                        strRowText = "I | rot"
                    End If
                    If strRowText.Contains("II  | schwer verletzt/erkrankt  | gelb") Then
                        strRowText = "II | gelb"
                    End If
                    If strRowText.Contains("III | leicht verletzt/erkrankt     | grün") Then
                        strRowText = "III | grün"
                    End If
                    If strRowText.Contains("IV | ohne Überlebenschance |  blau") Then
                        strRowText = "IV | blau"
                    End If
                End If

                e.Graphics.DrawString(strRowText, m_fttabelleFont, System.Drawing.Brushes.Black, iTopMargin, yTop)
                iTopMargin += m_arColsWidth(iCol)

            Next

            'Next row
            iTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            ' Each row takes 30 units. A page ends once yTop passes page height minus bottom
            ' margin minus 30 while rows remain. With height 850, margins 100 and a first-page
            ' start of 225, that happens after 17 rows (735 > 720), and later pages starting at
            ' 175 take 19.
            yTop += 30
            'Check whether we can fit the next row on current page, if not will stop and let know the print controller that we have more pages to print
            If yTop > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 And intRow < Rows Then 'small-bis-footer
                e.HasMorePages = True
                m_intRowsToPrint = intRow + 1
                Exit For
            Else
                ' Reached after every row that fits; after the final row it leaves HasMorePages
                ' False and resets the resume index for the next print.
                e.HasMorePages = False
                m_intRowsToPrint = 0
            End If
        Next


    End Sub

    'Routine to retrieve columns header text
    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    'Routine to retreive the maximum width of a given column from its HeaderText or Cell contents Value
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        ' Width starts at header width plus 10; any cell wider than the current width sets it to
        ' that cell's width plus 30. Example: header 60 gives 70, a 90 cell gives 120, and a later
        ' 100 cell keeps 120.
        Dim isize As Single = 100
        Dim Rows As Integer = m_DataGridView.RowCount - 1

        ' Measured with a Graphics from the grid's window handle, using the same fonts the
        ' printout uses.
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)

            Dim ColHeaderSize As SizeF = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            isize = ColHeaderSize.Width + 10 'Add ten for left and right margins
            For i As Integer = 0 To Rows
                ColHeaderSize = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)
                If ColHeaderSize.Width > isize Then
                    isize = ColHeaderSize.Width + 30
                End If
            Next
        End Using

        ' The Single width is converted to Integer on return.
        Return isize
    End Function

    Private Sub EndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs)
        ' Resetting the counter makes the next Print start with first-page layout again.
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
End Class
