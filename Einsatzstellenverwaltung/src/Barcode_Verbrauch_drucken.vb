' Prints the rows of a DataGridView as a landscape consumption list. In that list the second
' column shows a barcode image made by Code128Logic.BarcodeErstellenSave from the first column's
' value. Print works out column widths and header texts once, then starts the PrintDocument. The
' PrintPage handler then draws the title, group name, header, rows and footer for each page.
' PrintRows carries the next row index and the page counter between PrintPage calls in fields, and
' EndPrint clears the counter so a later job starts at page one.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Imaging


Class Barcode_Verbrauch_drucken
    ''' <summary>
    ''' Pages started in the current job; PrintRows raises it before drawing rows, so the footer of
    ''' the first page reads 1.
    ''' </summary>
    Dim m_Pages As Integer
    Dim m_intTotalWidth As Integer = 0
    Dim m_intPageHeight As Integer = 0
    Dim m_intPageWidth As Integer = 0
    ''' <summary>
    ''' Index of the first row for the next page. PrintRows sets it when a page fills and puts it
    ''' back to 0 once the last row is drawn.
    ''' </summary>
    Dim m_intRowsToPrint As Integer = 0
    ''' <summary>
    ''' Indexed like the grid's columns. Print fills only indices from 1 up, so index 0 keeps width
    ''' 0 and no header text.
    ''' </summary>
    Dim m_arColsWidth() As Integer
    Dim m_arHeaderText() As String
    Dim m_ftHeaderFont As New Font("Arial", 12)
    Dim m_fteinsatzFont As New Font("Arial", 12)
    Dim m_fttabelleFont As New Font("Arial", 10)
    Dim m_DataGridView As DataGridView

#Region "Funkruf Rückmeldung drucken"
    Private WithEvents m_PrintDoc As PrintDocument
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Public Sub New()

        m_Pages = 0
        m_intTotalWidth = 0
        m_intPageHeight = 0
        m_intPageWidth = 0
        m_intRowsToPrint = 0
        ' PrintHeader and GetColumnsSize measure and draw with this 9.75-point font, not the
        ' 12-point initial value.
        m_ftHeaderFont = New Font("Arial", 9.75)


    End Sub
    Public Sub New(ByVal dgv As DataGridView)

        Me.New()
        m_DataGridView = dgv
        ' One slot per grid column; a grid without columns gives empty arrays.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub




    Public Sub Print()
        m_PrintDoc = New PrintDocument()
        m_PrintDoc.DocumentName = "Barcode Verbrauchs Liste " & Date.Now.ToString("dd_MM_yyyy HH_mm")
        ' The dialog appears only when the stored Standarddrucker setting is false; otherwise the
        ' document goes to its default printer. Abort or Cancel leave without printing anything.
        If Not CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) Then
            Dim dlg As PrintDialog = New PrintDialog()
            dlg.Document = m_PrintDoc
            dlg.AllowSomePages = False

            Select Case dlg.ShowDialog()
                Case DialogResult.Abort
                    Exit Sub
                Case DialogResult.Cancel
                    Exit Sub

                Case DialogResult.Yes
                    m_PrintDoc.PrinterSettings = dlg.PrinterSettings

            End Select
        End If
        If Not m_PrintDoc.DefaultPageSettings.Landscape = True Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint
        ' Column 0 gets no column of its own and only feeds the barcode drawn in column 1. Column
        ' 1 is widened to at least 300 so the 300-by-60 barcode bitmap fits.
        For iCol As Integer = 1 To m_DataGridView.ColumnCount - 1
            m_arColsWidth(iCol) = GetColumnsSize(iCol)
            If iCol = 1 Then m_arColsWidth(iCol) = Math.Max(m_arColsWidth(iCol), 300)
            m_arHeaderText(iCol) = GetHeaderText(iCol)
            m_intTotalWidth += m_arColsWidth(iCol)
        Next
        m_PrintDoc.Print()

    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub m_PrintDoc_PrintPage(sender As Object, _
      ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
      Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)

        m_intPageWidth = CInt(e.Graphics.VisibleClipBounds.Width)
        m_intPageHeight = CInt(e.Graphics.VisibleClipBounds.Height)
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        Dim ftHeaderFont As New Font("Arial", 12)
        Dim name As String = ""
        db_connection()
        ' The group name is read again on every page. If several rows match, the last one wins;
        ' with none the name stays empty. Closing before opening makes sure the connection is
        ' opened fresh.
        cmd.CommandText = "SELECT * FROM BarcodeGruppen WHERE GruppenID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@GruppenID", Barcode128VerbrauchDrucken.cmb_gruppierung.SelectedValue)
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader()
        Do While reader.Read()
            name = reader.Item("GruppenName").ToString()
        Loop
        reader.Close()
        con.Close()
        Dim ftTitleFont As New Font("Arial", 20, FontStyle.Regular)
        e.Graphics.DrawString("Barcode Verbrauchs Liste", ftTitleFont, Brushes.Black, 115, 20)
        ftTitleFont.Dispose()
        e.Graphics.DrawString(name, ftHeaderFont, Brushes.Black, 115, 60)
        PrintHeader(e.Graphics)
        PrintRows(e)

        Dim translateMatrix As New Matrix()
        Dim ePath As New GraphicsPath()

        ' The twelve points trace a red E, 30 wide and 40 high. It is moved to 30 left of the left
        ' margin and 70 above the page bottom, and the footer text starts 15 to the right of its
        ' edge.
        ePath.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        translateMatrix.Translate(CSng(m_PrintDoc.DefaultPageSettings.Margins.Left - 30), CSng(m_intPageHeight - 70))

        ePath.Transform(translateMatrix)
        e.Graphics.FillPath(Brushes.Red, ePath)
        e.Graphics.DrawString(Funkruf.Text, ftHeaderFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString(), ftHeaderFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        e.Graphics.DrawString("Seite " & m_Pages.ToString(), ftHeaderFont, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        ftHeaderFont.Dispose()
        translateMatrix.Dispose()
        ePath.Dispose()

    End Sub
    Private Sub PrintHeader(ByVal g As System.Drawing.Graphics)
        'draw row
        Dim iLeftMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim iTopMargin As Integer

        ' The first page leaves 75 below the top margin for the title block; later pages leave 25.
        If m_Pages = 0 Then
            iTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            iTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If


        'print each cell of current row
        For iCell As Integer = 0 To m_arHeaderText.Length - 1


            ' Header cells use the same widths as the rows so labels sit over their data. Index 0
            ' has width 0, so column 1's header also starts at the left margin.
            g.DrawString(m_arHeaderText(iCell), m_ftHeaderFont, Brushes.Blue, iLeftMargin, iTopMargin)
            iLeftMargin += m_arColsWidth(iCell)

        Next
    End Sub
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim cnt As Integer = m_DataGridView.ColumnCount - 1
        Dim cntrow As Integer = m_DataGridView.RowCount - 1

        'draw row
        Dim iLeftMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim iTopMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125

        ' Rows start 50 below the header line: top margin plus 125 on the first page, plus 75 on
        ' later ones.
        If m_Pages = 0 Then
            iTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            iTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If


        m_Pages += 1

        ' Resumes at the row where the previous page stopped.
        For iRow As Integer = m_intRowsToPrint To cntrow
            Dim iCell As Integer = 0
            For iCol As Integer = 1 To cnt

                If iCol = 1 Then
                    ' The barcode is built from the value of cell 0 and scaled to a 300-by-60
                    ' bitmap; both images are disposed right after drawing.
                    Using src As Image = Code128Logic.BarcodeErstellenSave("ver", "0", CStr(m_DataGridView.Rows(iRow).Cells(0).Value)), b As Bitmap = New System.Drawing.Bitmap(src, 300, 60)
                        e.Graphics.DrawImage(b, iLeftMargin, iTopMargin)
                    End Using
                Else
                    Dim strDataCell As String = m_DataGridView.Rows(iRow).Cells(iCol).Value.ToString()
                    e.Graphics.DrawString(strDataCell, m_fttabelleFont, Brushes.Black, iLeftMargin, iTopMargin)
                End If
                iLeftMargin += m_arColsWidth(iCol)

            Next
            iLeftMargin = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            iTopMargin += 80
            ' Each row takes 80. With a page height of 850 and margins of 100, the limit is 720;
            ' the first page starts at 225 and reaches 785 after row 6, so rows 0 to 6 print and
            ' the next page begins at row 7. The last row never sets HasMorePages, even past the
            ' limit.
            If iTopMargin > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 AndAlso iRow < cntrow Then
                'more rows exist
                e.HasMorePages = True
                m_intRowsToPrint = iRow + 1
                Exit For
            Else
                'print finished
                e.HasMorePages = False
                m_intRowsToPrint = 0
            End If
        Next
    End Sub
    Private Function GetHeaderText(ByVal col As Integer) As String
        GetHeaderText = m_DataGridView.Columns(col).HeaderText
    End Function
    ''' <summary>
    ''' Starts from the header width plus 10; any cell wider than the current size sets it to that
    ''' width plus 30. For example, header 60 gives 70, a cell of 90 gives 120, and a later cell of
    ''' 100 stays below 120 and changes nothing.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim mySize As Single = 100

        Dim cntrow As Integer = m_DataGridView.RowCount - 1

        'here we have an Graphic object to measure the text width...
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)

            'temp variable
            Dim tmpSize As SizeF = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            mySize = tmpSize.Width + 10

            'calculate the size of the texts of each row and get the large width
            For iRow As Integer = 0 To cntrow
                tmpSize = g.MeasureString(m_DataGridView.Rows(iRow).Cells(col).Value.ToString(), m_fttabelleFont)

                If tmpSize.Width > mySize Then
                    mySize = tmpSize.Width + 30

                End If
            Next
        End Using

        Return CInt(mySize)

    End Function


    ''' <summary>
    ''' Attached in Print so each finished job resets the page counter used by PrintHeader,
    ''' PrintRows and the footer.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        m_Pages = 0
    End Sub

#End Region
End Class
