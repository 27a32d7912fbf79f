' Prints the rows of a DataGridView as a landscape table, with a heading block read from the
' Einsatz table for Einsatz_aktuell. Print works out the header texts and column widths once, then
' starts the job. Each PrintPage event queries the database again and draws the heading block, the
' column headers, as many rows as fit, and a footer. Two fields carry state across pages: m_Pages,
' which picks the first-page layout, and m_intRowsToPrint, the next row to draw. EndPrint resets
' the page counter and removes the database handler when the job ends.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Class Hunde_drucken

    ''' <summary>
    ''' Counts the pages whose rows have been started. It is 0 during the first PrintPage, which
    ''' selects the first-page layout. PrintRows increments it before any footer is drawn.
    ''' </summary>
    Private m_Pages As Int32 = 0
    Private m_intTotalWidth As Int32 = 0
    Private m_intPageHeight As Int32 = 0
    Private m_intPageWidth As Int32 = 0
    ''' <summary>
    ''' Index of the first grid row to draw on the next page. It returns to 0 once the last row has
    ''' been drawn.
    ''' </summary>
    Private m_intRowsToPrint As Int32 = 0
    ''' <summary>
    ''' Column widths by column index, used to space both the header and the row cells. The grid
    ''' constructor sizes this array and m_arHeaderText.
    ''' </summary>
    Private m_arColsWidth As Int32()
    Private m_arHeaderText As String()
    Private m_ftHeaderFont As New Font("Arial", 12)
    Private m_fteinsatzFont As New Font("Arial", 12)
    Private m_fttabelleFont As New Font("Arial", 10)
    Private m_DataGridView As DataGridView
    Private WithEvents m_PrintDoc As PrintDocument
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    Private Einsatzinfo As String

    Public Sub New()
        MyBase.New()

        ' Runs after the field initializers, so the header font is 9.75 rather than 12. Both the
        ' width measurement and PrintHeader use this font.
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub


    Public Sub New(ByVal dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv
        ' The parameterless constructor leaves both arrays unset, so only this constructor
        ' prepares an object that Print can use.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub
    Public Sub Print()
        Dim PrintDialogue As PrintDialog
        Dim PrintResult As DialogResult

        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Hunde " + Date.Now.ToString("dd_MM_yyyy HH_mm")

        ' When XML_lesen returns True for Standarddrucker, no dialog is shown and the new
        ' document's default printer settings are used.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) = False Then
            PrintDialogue = New PrintDialog()
            PrintDialogue.Document = m_PrintDoc
            PrintDialogue.AllowSomePages = False
            PrintResult = PrintDialogue.ShowDialog()

            ' Abort and Cancel end without printing. Any other result, OK included, goes on to
            ' print with the document's current settings.
            If PrintResult = DialogResult.Abort Then
                Return
            ElseIf PrintResult = DialogResult.Cancel Then
                Return
            ElseIf PrintResult = DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = PrintDialogue.PrinterSettings
            End If
        End If

        If Not m_PrintDoc.DefaultPageSettings.Landscape Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If
        ' EndPrint resets m_Pages, so a later Print call on the same object starts again with the
        ' first-page layout.
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint

        Dim i As Integer
        ' Columns 3 to 8 get a fixed width of 110 because PrintRows reformats them as short dates.
        ' Every other column is measured from its content.
        For i = 0 To m_DataGridView.ColumnCount - 1
            'Total Column Size Abweichung
            If i = 3 Or i = 4 Or i = 5 Or i = 6 Or i = 7 Or i = 8 Then
                m_arColsWidth(i) = 110
            Else
                m_arColsWidth(i) = GetColumnsSize(i)
            End If

            m_arHeaderText(i) = GetHeaderText(i)
            m_intTotalWidth = m_intTotalWidth + m_arColsWidth(i)
        Next i

        m_PrintDoc.Print()
    End Sub

    ''' <summary>
    ''' Points the shared command at the connection string in Funkruf.con_text. It runs again
    ''' whenever update_DB_Pfad fires during a job.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub


    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        ' The page from Druckseite is used only when VisibleClipBounds reports a height of 0.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        m_intPageWidth = CInt(e.Graphics.VisibleClipBounds.Width)
        m_intPageHeight = CInt(e.Graphics.VisibleClipBounds.Height)
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height



        ' PrintPage runs once per page, so removing before adding keeps a single subscription.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        'Einsatzort ,Einsatzbeginn und Einsatzleiter aus Datenbank auslesen 
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        ' The same command is reused on every page, so old parameters must be cleared before
        ' Einsatz_aktuell fills the positional placeholder.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", Einsatz_aktuell)
        Dim strort As String = ""
        Dim strdatum As String = ""
        Dim strEinsatzbgn As String = ""
        Dim strEinsatzende As String = ""
        Dim Einsatzleiter As String = ""
        Dim Wetter As String = ""
        Dim standFont As Font = New Font("Arial", 12)

        con.Open()
        Try
            reader = cmd.ExecuteReader()


            ' If several rows match, the last one's values win. If none match, the strings stay
            ' empty and the heading shows its labels only.
            While reader.Read()
                strort = reader("Straße").ToString
                strdatum = CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy")
                strEinsatzbgn = CDate(reader("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                If IsDBNull(reader("Einsatzende").ToString) Then
                    strEinsatzende = ""
                ElseIf reader("Einsatzende").ToString = "" Then
                    strEinsatzende = ""
                Else
                    strEinsatzende = CDate(reader("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                End If
                Einsatzleiter = reader("Einsatzleiter").ToString
                Wetter = reader("Witterung").ToString
            End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try

        ' The first page shows place, leader and weather, with begin and end times to the right.
        ' Later pages show only the place and the date.
        If m_Pages = 0 Then
            Dim strorteinsatzauswertung As String = "Einsatzort: " & strort & vbNewLine & "Einsatzleiter: " & Einsatzleiter & vbNewLine & "Wetter: " & Wetter
            e.Graphics.DrawString(strorteinsatzauswertung, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString("Einsatzbeginn:" & vbNewLine & "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(strEinsatzbgn & vbNewLine & strEinsatzende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            Dim strorteinsatzauswertung As String = "Einsatzort: " & strort
            e.Graphics.DrawString(strorteinsatzauswertung, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            Dim strdatumauswertung As String = "Datum: " & strdatum
            e.Graphics.DrawString(strdatumauswertung, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If


        ' The order matters: PrintHeader reads m_Pages before PrintRows increments it, while the
        ' footer reads it after.
        PrintHeader(e.Graphics)
        PrintRows(e)


        ' Grafik wird immer abgespielt bei jeder Seite
        Dim graf As New Matrix
        Dim path As New GraphicsPath
        ' A red polygon 30 wide and 40 tall, moved to 30 left of the left margin and 70 above the
        ' page bottom. The footer text sits to its right.
        path.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8),
    New Point(8, 8), New Point(8, 16), New Point(30, 16),
    New Point(30, 24), New Point(8, 24), New Point(8, 32),
    New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        graf.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        path.Transform(graf)
        e.Graphics.FillPath(Brushes.Red, path)
        e.Graphics.DrawString(Funkruf.Text, standFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString, standFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        ' m_Pages has already been incremented, so the first page shows "Seite 1".
        e.Graphics.DrawString("Seite " & m_Pages.ToString, standFont, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        standFont.Dispose()
        graf.Dispose()
        path.Dispose()

    End Sub

    ''' <summary>
    ''' The header row sits at top margin +75 on the first page and +25 on later pages. In both
    ''' cases that is 50 above where PrintRows starts.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As Graphics)
        Dim m_intLeftMargin As Int32 = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim m_intTopMargin As Int32
        If m_Pages = 0 Then
            m_intTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            m_intTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If

        Dim i As Int32
        For i = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, m_intLeftMargin, m_intTopMargin)
            m_intLeftMargin = m_intLeftMargin + m_arColsWidth(i)

        Next i

    End Sub

    ''' <summary>
    ''' Rows are drawn 30 apart, starting at m_intRowsToPrint. For example, with top and bottom
    ''' margins of 100 and a page height of 850, the limit is 720. Rows then start at 225 and
    ''' advance by 30; after the row at 705, the next position is 735, so the page breaks after 17
    ''' rows.
    ''' </summary>
    Private Sub PrintRows(ByVal e As PrintPageEventArgs)
        Dim numColumns As Integer = m_DataGridView.ColumnCount - 1
        Dim numRows As Integer = m_DataGridView.RowCount - 1
        Dim cellValue As String
        Dim m_intLeftMargin As Int32 = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim m_intTopMargin As Int32 = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        If m_Pages = 0 Then
            m_intTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            m_intTopMargin = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        m_Pages += 1

        For i As Integer = m_intRowsToPrint To numRows

            For j As Integer = 0 To numColumns
                ' Columns 3 to 8 are parsed with CDate and printed as dd.MM.yy HH:mm. Empty cells
                ' stay blank.
                cellValue = m_DataGridView.Rows(i).Cells(j).Value.ToString

                If j = 3 Or j = 4 Or j = 5 Or j = 6 Or j = 7 Or j = 8 Then
                    If Not cellValue = "" Then
                        cellValue = Format(CDate(cellValue), "dd.MM.yy HH:mm")
                    End If
                End If
                e.Graphics.DrawString(cellValue, m_fttabelleFont, Brushes.Black, m_intLeftMargin, m_intTopMargin)
                m_intLeftMargin += m_arColsWidth(j)
            Next

            m_intLeftMargin = m_PrintDoc.DefaultPageSettings.Margins.Left - 30

            m_intTopMargin = m_intTopMargin + 30
            ' A break is taken only while rows remain, so the last row always ends the job.
            If m_intTopMargin > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 And i < numRows Then

                e.HasMorePages = True
                m_intRowsToPrint = i + 1
                Exit For

            Else

                ' This branch runs after every row that fits, so the final row leaves HasMorePages
                ' False and the index back at 0.
                e.HasMorePages = False
                m_intRowsToPrint = 0

            End If

        Next
    End Sub

    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText

    End Function

    ''' <summary>
    ''' The width starts at the header width plus 10. Any cell wider than the current width sets it
    ''' to that cell plus 30. For example, a header of 60 gives 70; a cell of 80 raises it to 110; a
    ''' later cell of 100 leaves it at 110. Measurement uses the grid's screen Graphics, not the
    ''' printer's.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim intWidth As Single = 100
        Dim intNumRows As Integer = m_DataGridView.RowCount - 1
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)
            Dim measuredSize As SizeF

            measuredSize = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            intWidth = measuredSize.Width + 10

            For i As Integer = 0 To intNumRows
                measuredSize = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)

                If measuredSize.Width > intWidth Then
                    intWidth = measuredSize.Width + 30

                End If

            Next
        End Using

        Return CInt(intWidth)
    End Function

    ''' <summary>
    ''' Handler for the document's EndPrint event, so a later job starts from the first-page layout
    ''' with no leftover database subscription.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub
End Class
