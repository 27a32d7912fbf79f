' Prints the rows of a DataGridView as a landscape list in which column 1 shows a Code128 barcode
' built from each row's first cell and the later columns show cell text. Print measures column
' widths, may show a print dialog and starts the job. The PrintPage handler then draws, for each
' page, a title with a group name read from the database, the headers, as many rows as fit, and a
' footer. m_Pages and m_intRowsToPrint carry state between PrintPage calls so each page resumes
' after the last row drawn, and EndPrint resets the page count.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Class Helferliste_drucken
    ''' <summary>
    ''' Pages already drawn in the current job; 0 selects the larger first-page offsets in
    ''' PrintHeader and PrintRows.
    ''' </summary>
    Private m_Pages As Integer = 0

    Private m_intTotalWidth As Integer = 0
    Private m_intPageHeight As Integer = 0
    Private m_intPageWidth As Integer = 0
    ''' <summary>
    ''' Index of the first grid row for the next page; 0 when no page break is pending.
    ''' </summary>
    Private m_intRowsToPrint As Integer = 0
    Private m_arColsWidth() As Integer
    Private m_arHeaderText() As String

    Private m_ftHeaderFont As Font = New Font("Arial", 12)
    Private m_fteinsatzFont As Font = New Font("Arial", 12)
    Private m_fttabelleFont As Font = New Font("Arial", 10)


    Private m_DataGridView As DataGridView
    ''' <summary>
    ''' WithEvents lets the Handles clause bind PrintPage to whichever new PrintDocument Print
    ''' assigns here.
    ''' </summary>
    WithEvents m_PrintDoc As PrintDocument

    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader


    Public Sub New(ByVal dgv As DataGridView)
        ' Runs the parameterless constructor first, so the 9.75 header font applies here as well.
        Me.New()
        m_DataGridView = dgv
        ' Arrays are sized to the full column count, but Print fills only index 1 upward, so index
        ' 0 keeps width 0 and no text.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Public Sub New()
        MyBase.New()
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub


  
    Public Sub Print()
        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Barcode Helfer Liste " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        Dim r As DialogResult
        ' The dialog appears only when the stored Standarddrucker setting reads False. Because its
        ' Document is m_PrintDoc, the chosen settings go onto that document, and Abort or Cancel
        ' ends without printing.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = False Then
            Dim dlg As PrintDialog = New PrintDialog
            dlg.Document = m_PrintDoc
            dlg.AllowSomePages = False
            r = dlg.ShowDialog()
            If r = System.Windows.Forms.DialogResult.Abort Then Exit Sub
            If r = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            If r = System.Windows.Forms.DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = dlg.PrinterSettings
            End If
        End If

        If m_PrintDoc.DefaultPageSettings.Landscape = False Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If
        ' Each call creates a new PrintDocument, so this handler is attached once per job.
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint

        ' Column 0 is skipped because its value feeds the barcode rather than its own column.
        ' Column 1 gets at least 300 so the 300-wide barcode bitmap fits.
        For i As Integer = 1 To m_DataGridView.ColumnCount - 1

            m_arColsWidth(i) = GetColumnsSize(i)
            If i = 1 Then m_arColsWidth(i) = Math.Max(m_arColsWidth(i), 300)
            m_arHeaderText(i) = GetHeaderText(i)
            m_intTotalWidth += m_arColsWidth(i)

        Next

        m_PrintDoc.Print()
    End Sub


    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        ' The float clip bounds are narrowed to Integer.
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        Dim drukFont As Font = New Font("Arial", 12)
        Dim gruppierung As String = ""

        'Kopfdaten erzeugen----------------------------------------------------------------------------------------------
        db_connection()
        ' OleDb binds the ? by position, so the parameter name is not matched. If no row matches,
        ' gruppierung stays empty; with several rows, the last GruppenName wins.
        cmd.CommandText = "SELECT * FROM BarcodeGruppen WHERE GruppenID = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@GruppenID", Barcode128HelferDrucken.cmb_gruppierung.SelectedValue)
        ' Closing first keeps Open from failing on a connection left open, since this runs once
        ' per page.
        con.Close()
        con.Open()
        reader = cmd.ExecuteReader
        Do While reader.Read
            gruppierung = reader("GruppenName").ToString
        Loop
        reader.Close()
        con.Close()

        Using titleFont As New Font("Arial", 20, FontStyle.Regular)
            e.Graphics.DrawString($"Barcode Helfer Liste", titleFont, Brushes.Black, 115, 20)
        End Using
        e.Graphics.DrawString($"{gruppierung}", drukFont, Brushes.Black, 115, 60)
        ' PrintHeader must run before PrintRows, which increments m_Pages. On page one, headers
        ' sit at Top+75 and rows at Top+125, and on later pages at Top+25 and Top+75.
        PrintHeader(e.Graphics)

        PrintRows(e)


        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        Dim m As New System.Drawing.Drawing2D.Matrix()

        ' Add the base polygon to the path.
        path.AddPolygon(New Point() {
                            New Point(0, 0), New Point(30, 0),
                            New Point(30, 8), New Point(8, 8),
                            New Point(8, 16), New Point(30, 16),
                            New Point(30, 24), New Point(8, 24),
                            New Point(8, 32), New Point(30, 32),
                            New Point(30, 40), New Point(0, 40)
                        })

        ' Translate the path.
        m.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)

        ' Apply the transformation to the path.
        path.Transform(m)

        ' Draw the result.
        e.Graphics.FillPath(Brushes.Red, path)

        e.Graphics.DrawString(Funkruf.Text, drukFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " + DateTime.Now.ToString, drukFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        ' PrintRows has already incremented m_Pages, so the first page shows 1.
        e.Graphics.DrawString("Seite " + m_Pages.ToString, drukFont, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        path.Dispose()
        m.Dispose()
        drukFont.Dispose()
    End Sub

    Private Sub PrintHeader(ByVal g As Graphics)
        Dim leftMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim topMargin As Integer
        If m_Pages = 0 Then
            topMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            topMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If
        For i As Integer = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, leftMargin, topMargin)
            leftMargin += m_arColsWidth(i)
        Next
    End Sub

    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim col As Integer = 0
        Dim row As Integer = 0
        Dim leftMargin As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim topMargin As Integer
        If m_Pages = 0 Then
            topMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            topMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If
        m_Pages += 1
        ' Each row takes 80 units: a 60-high barcode plus a gap.
        For row = m_intRowsToPrint To m_DataGridView.RowCount - 1
            col = 0
            For x = 1 To m_DataGridView.ColumnCount - 1
                If x = 1 Then
                    ' The barcode is scaled to 300×60, and both images are disposed after drawing.
                    Using src As Image = Code128Logic.BarcodeErstellenSave("hel", "0", m_DataGridView.Rows(row).Cells(0).Value), bmp As New Bitmap(src, 300, 60)
                        e.Graphics.DrawImage(bmp, leftMargin, topMargin)
                    End Using
                Else
                    ' A cell whose Value is Nothing would raise an exception here.
                    Dim bb As String = m_DataGridView.Rows(row).Cells(x).Value.ToString()
                    e.Graphics.DrawString(bb, m_fttabelleFont, Brushes.Black, leftMargin, topMargin)
                End If
                leftMargin += m_arColsWidth(x)
            Next
            leftMargin = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            topMargin += 80
            ' A break happens only when rows remain. For example, with a page height of 827 and a
            ' bottom margin of 100, a next-row top above 697 stops the page and resumes at row +
            ' 1. A row that fits resets the state, so after the last row the next job starts at
            ' row 0.
            If topMargin > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 AndAlso row < m_DataGridView.RowCount - 1 Then
                e.HasMorePages = True
                m_intRowsToPrint = row + 1
                Exit For
            Else
                e.HasMorePages = False
                m_intRowsToPrint = 0
            End If
        Next


    End Sub
    Private Function GetHeaderText(ByVal col As Integer) As String
        GetHeaderText = m_DataGridView.Columns(col).HeaderText
    End Function
    ''' <summary>
    ''' Starts from the header width + 10, then any cell wider than the current width sets the width
    ''' to that cell + 30. For example, header 60 gives 70, a cell of 85 gives 115, and a later cell
    ''' of 100 leaves 115. Measuring uses the grid's screen Graphics.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim sgSize As SizeF
        Dim sgTempSize As SizeF

        sgSize.Width = 100

        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)

            sgTempSize = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)

            sgSize.Width = sgTempSize.Width + 10

            For i = 0 To m_DataGridView.RowCount - 1

                sgTempSize = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)

                If sgTempSize.Width > sgSize.Width Then

                    sgSize.Width = sgTempSize.Width + 30

                End If
            Next

        End Using

        GetColumnsSize = sgSize.Width

    End Function

    ''' <summary>
    ''' Resets the page count so the next job uses first-page offsets again.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        m_Pages = 0
    End Sub
End Class
