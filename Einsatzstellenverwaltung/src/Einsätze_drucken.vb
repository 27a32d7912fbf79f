' Prints the rows of a DataGridView as a landscape table, with an info block read from the Einsatz
' table at the top and a footer on every page. The constructor sizes the column arrays, and Print
' fixes column widths and header texts once. The PrintDocument then raises PrintPage repeatedly:
' each call loads the Einsatz data, draws the info block, then PrintHeader, then PrintRows, and
' PrintRows decides whether another page follows. m_Pages and m_intRowsToPrint carry state from
' page to page, and EndPrint resets them so the same instance can print again. The connection
' string comes from Funkruf.con_text and follows Funkruf.update_DB_Pfad while printing.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Class Einsätze_drucken
    'Print parameters
    Dim m_Pages As Integer = 0
    Dim m_intTotalWidth As Integer = 0
    Dim m_intPageHeight As Integer = 0
    Dim m_intPageWidth As Integer = 0
    ''' <summary>
    ''' Index of the first grid row for the next page; it is 0 when printing starts and after the
    ''' last row.
    ''' </summary>
    Dim m_intRowsToPrint As Integer = 0

    'Each array index presents columns index
    Dim m_arColsWidth() As Integer
    Dim m_arHeaderText() As String

    'Font and colors
    Dim m_ftHeaderFont As New Font("Arial", 12)
    Dim m_fteinsatzFont As New Font("Arial", 12)
    Dim m_fttabelleFont As New Font("Arial", 10)

    'Object for printing
    Dim m_DataGridView As DataGridView
    Private WithEvents m_PrintDoc As PrintDocument

    Sub New()
        ' Header texts are both measured and drawn in this smaller font, so GetColumnsSize and
        ' PrintHeader agree on widths.
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub

    Sub New(ByVal dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv
        'Allocate the arrays
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Public Sub Print()
        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Einsatzübersicht " & DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' When the Standarddrucker setting is true, the dialog is skipped and the document keeps
        ' its default printer settings.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = False Then
            Dim PrintDialog1 As New PrintDialog()
            PrintDialog1.Document = m_PrintDoc
            PrintDialog1.AllowSomePages = False
            Dim result = PrintDialog1.ShowDialog()
            ' Abort and Cancel end printing without output; only a Yes result copies the dialog's
            ' printer settings onto the document.
            If result = DialogResult.Abort Then
                Return
            ElseIf result = DialogResult.Cancel Then
                Return
            ElseIf result = DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = PrintDialog1.PrinterSettings
            End If
        End If

        ' The table is always printed in landscape, whatever the printer's default orientation.
        If m_PrintDoc.DefaultPageSettings.Landscape = False Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If

        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint

        Dim c As Integer
        For c = 0 To m_DataGridView.ColumnCount - 1
            ' Columns 6 and 7 get a fixed width of 110 because PrintRows reformats their cells as
            ' dd.MM.yy HH:mm, so the measured grid text would not match the printed text.
            If c = 6 Or c = 7 Then
                m_arColsWidth(c) = 110
            Else
                m_arColsWidth(c) = GetColumnsSize(c)
            End If

            m_arHeaderText(c) = GetHeaderText(c)
            m_intTotalWidth += m_arColsWidth(c)
        Next

        ' Raises PrintPage once per page until PrintRows leaves HasMorePages False, then raises
        ' EndPrint.
        m_PrintDoc.Print()
    End Sub
    '------------------------------------------- Datenbankstring ändern bei Pfadänderung -------------------------------------------'

    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim Einsatzinfo As String
    ''' <summary>
    ''' Handler for Funkruf.update_DB_Pfad; it reapplies the connection string when the database
    ''' path changes.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        mehrfachverwendet.Druckseite(e)
        ' The drawable area is truncated to whole numbers; the footer and page-break positions are
        ' measured from it.
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono gives a printer's Graphics no visible bounds (0 x 0): the page is then the margin bounds and their margins.
        If m_intPageHeight = 0 Then m_intPageWidth = e.MarginBounds.Right + e.MarginBounds.Left : m_intPageHeight = e.MarginBounds.Bottom + e.MarginBounds.Top

        Dim Einsatzinfo As String

        ' Removing before adding keeps exactly one registration, since this runs once for every
        ' page.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        'Einsatzinformationen abrufen
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", Einsatz_aktuell)
        Dim Einsatzort As String = ""
        Dim Einsatzdatum As String = ""
        Dim einsatzbeginn As String = ""
        Dim einsatzende As String = ""
        Dim Einsatzleiter As String = ""
        Dim wetter As String = ""
        Dim EinsatzinfoFont As New Font("Arial", 12)

        con.Open()
        Try
            reader = cmd.ExecuteReader
            While reader.Read
                Einsatzort = reader.Item("Straße").ToString
                ' Einsatzbeginn must hold a date; it supplies both the date shown on later pages
                ' and the time-and-date text on the first page.
                Einsatzdatum = CType(reader.Item("Einsatzbeginn"), Date).ToString("dd.MM.yyyy")
                einsatzbeginn = CType(reader.Item("Einsatzbeginn"), Date).ToString("HH:mm | dd.MM.yyyy")
                If IsDBNull(reader.Item("Einsatzende").ToString) Then
                    einsatzende = ""
                ElseIf reader.Item("Einsatzende").ToString = "" Then
                    einsatzende = ""
                Else
                    einsatzende = CType(reader.Item("Einsatzende"), Date).ToString("HH:mm | dd.MM.yyyy")
                End If

                Einsatzleiter = reader.Item("Einsatzleiter").ToString
                wetter = reader.Item("Witterung").ToString
            End While

        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        ' m_Pages is still 0 on the first page because PrintRows increments it later. The first
        ' page shows place, leader, weather and begin and end times, while later pages show only
        ' place and date, so their table can start 50 units higher.
        If m_Pages = 0 Then
            Einsatzinfo = "Einsatzort: " & Einsatzort & vbNewLine & "Einsatzleiter: " & Einsatzleiter & vbNewLine & "Wetter: " & wetter
            e.Graphics.DrawString(Einsatzinfo, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString("Einsatzbeginn:" & vbNewLine & "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(einsatzbeginn & vbNewLine & einsatzende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            Einsatzinfo = "Einsatzort: " & Einsatzort
            e.Graphics.DrawString(Einsatzinfo, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            Dim Datum As String = "Datum: " & Einsatzdatum
            e.Graphics.DrawString(Datum, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If

        ' PrintHeader and PrintRows both read m_Pages before PrintRows increments it, so this
        ' order matters.
        Call PrintHeader(e.Graphics)

        Call PrintRows(e)

        Dim mymatrix As New System.Drawing.Drawing2D.Matrix()
        Dim myPath As New System.Drawing.Drawing2D.GraphicsPath()
        ' Draws a red E-shaped polygon, 30 wide and 40 high, moved to 30 left of the left margin
        ' and 70 above the page bottom, beside the footer text.
        myPath.AddPolygon(New System.Drawing.Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        mymatrix.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        myPath.Transform(mymatrix)
        e.Graphics.FillPath(Brushes.Red, myPath)

        e.Graphics.DrawString(Funkruf.Text, EinsatzinfoFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " & DateTime.Now.ToString, EinsatzinfoFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        ' PrintRows has already incremented m_Pages, so the first page reads Seite 1.
        e.Graphics.DrawString("Seite " & m_Pages.ToString, EinsatzinfoFont, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        EinsatzinfoFont.Dispose()
        mymatrix.Dispose()
        myPath.Dispose()
    End Sub


    Private Sub PrintHeader(ByVal g As Graphics)
        Dim intLeftPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim inttopPos As Integer
        Dim c As Integer

        ' The header sits 75 below the top margin on the first page, under the three-line info
        ' block, and 25 below it on later pages; the first column starts 30 left of the left
        ' margin.
        If m_Pages = 0 Then
            inttopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            inttopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If

        For c = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(c), m_ftHeaderFont, Brushes.Blue, intLeftPos, inttopPos)
            intLeftPos += m_arColsWidth(c)
        Next
    End Sub

    Private Sub PrintRows(ByVal e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim numColumns As Integer = m_DataGridView.ColumnCount - 1
        Dim numRows As Integer = m_DataGridView.RowCount - 1

        Dim inttopPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125

        Dim intLeftPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        ' Rows start 50 below the header line: at the top margin plus 125 on the first page and
        ' plus 75 on later pages.
        If m_Pages = 0 Then
            inttopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            inttopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        ' Incremented before any row is drawn; the footer later prints this value as the page
        ' number.
        m_Pages += 1

        Dim Reihe As Integer
        Dim column As Integer
        Dim strcellText As String
        Dim bNewPage As Boolean

        ' Resumes at the row where the previous page stopped.
        For Reihe = m_intRowsToPrint To numRows
            column = 0
            While column <= numColumns
                strcellText = m_DataGridView.Rows(Reihe).Cells(column).Value.ToString

                ' Cells in date columns 6 and 7 are parsed with CDate and shortened to two-digit
                ' years; empty cells stay empty.
                If column = 6 Or column = 7 Then
                    If strcellText <> "" Then
                        strcellText = Format(CDate(strcellText), "dd.MM.yy HH:mm")
                    End If
                End If
                g.DrawString(strcellText, m_fttabelleFont, Brushes.Black, intLeftPos, inttopPos)
                intLeftPos += m_arColsWidth(column)
                column += 1
            End While

            intLeftPos = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            inttopPos += 30
            ' A new page starts once the next row's top passes the page height minus the bottom
            ' margin minus 30, and only if rows remain. With a page height of 850 and top and
            ' bottom margins of 100, the limit is 720. The first page starts at 225 and reaches
            ' 735 after 17 rows, so 17 rows fit there; later pages start at 175 and hold 19.
            bNewPage = m_intPageHeight - (m_PrintDoc.DefaultPageSettings.Margins.Bottom + 30) < inttopPos And Reihe < numRows

            If (bNewPage) Then
                e.HasMorePages = True
                m_intRowsToPrint = Reihe + 1
                Exit For
            Else
                ' Taken for each row that fits, so after the last row HasMorePages stays False and
                ' the start row is back at 0.
                m_intRowsToPrint = 0
                e.HasMorePages = False
            End If
        Next
    End Sub

    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        ' The width starts at the header text width plus 10 and grows to any wider cell plus 30.
        ' For a header 60 wide and cells of 95 and 110, it becomes 70, then 125; 110 no longer
        ' exceeds 125, so 125 is returned.
        Dim intSize As Single = 100
        Dim numRows As Integer = m_DataGridView.RowCount - 1

        ' Measuring uses a Graphics for the grid's window, which the Using block disposes.
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)
            'First process the Header
            Dim sz As SizeF = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            intSize = sz.Width + 10

            'Now, if needed, increase width based on cell contents.
            Dim r As Integer
            For r = 0 To numRows
                sz = g.MeasureString(m_DataGridView.Rows(r).Cells(col).Value.ToString, m_fttabelleFont)
                If sz.Width > intSize Then
                    intSize = sz.Width + 30
                    'Adding extra margin to provide for various factors that might impact getting parity between the header text and the displayed text. 
                End If
            Next
        End Using
        ' The Single width is rounded to Integer on return.
        Return intSize
    End Function

    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        ' Resetting the page and row counters lets the same instance print again from the first
        ' row; the database handler is also detached here.
        m_Pages = 0
        m_intRowsToPrint = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
End Class
