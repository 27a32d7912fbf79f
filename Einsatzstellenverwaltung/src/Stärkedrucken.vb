' Prints a DataGridView of unit strengths as a paged report, grouped by the value in the grid's
' last column, with an incident header and a footer on each page. Print measures every column,
' picks portrait or landscape, then either opens a preview dialog or hands the document to
' mehrfachverwendet.drucker. Each PrintPage event reads the current incident from the database,
' draws the header block, calls PrintHeader and then PrintRows, and ends with the footer. m_Pages,
' m_intRowsToPrint and last_orga carry state from page to page, and EndPrint resets the page count
' and group so a later run starts fresh.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class Stärkedrucken


    ''' <summary>
    ''' Pages already laid out in the current run; it stays 0 while the first page is drawn, which
    ''' selects the fuller incident header and the lower table start.
    ''' </summary>
    Dim m_Pages As Integer = 0
    Dim m_intTotalWidth As Integer = 0

    Dim m_intPageHeight As Integer = 0
    Dim m_intPageWidth As Integer = 0

    ''' <summary>
    ''' Index of the grid row the next page starts with; PrintRows sets it when a page overflows and
    ''' sets it back to 0 whenever a row still fits.
    ''' </summary>
    Dim m_intRowsToPrint As Integer = 0

    ''' <summary>
    ''' Measured width per column, filled in Print and used to advance x in PrintHeader and
    ''' PrintRows.
    ''' </summary>
    Dim m_arColsWidth As Integer()
    Dim m_arHeaderText As String()

    Dim m_ftHeaderFont As New Font("Arial", 14, FontStyle.Bold)
    Dim m_fteinsatzFont As New Font("Arial", 12)
    Dim m_fttabelleFont As New Font("Arial", 12)
    Private WithEvents m_PrintDoc As Printing.PrintDocument
    Dim m_DataGridView As DataGridView
    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim reader As OleDbDataReader
    Dim Einsatzinfo As String
    Private m_vorschau As Boolean

    'save variables
    Dim _Führer_GES As Integer
    Dim _Unterführer_GES As Integer
    Dim _Mannschaft_GES As Integer
    'für anzahl des einzelnen einheiten ! 

    Dim _Führer_ORGA As Integer
    ''' <summary>
    ''' Together with _Führer_ORGA these hold the summed counts of the group whose heading is being
    ''' drawn; they are filled at column 0 of a heading pass, then printed and cleared at column 2.
    ''' </summary>
    Dim _Unterführer_ORGA As Integer
    Dim _Mannschaft_ORGA As Integer
    ''' <summary>
    ''' Group value whose heading was drawn last; it is kept across pages, so a group that runs onto
    ''' a new page gets no second heading there.
    ''' </summary>
    Dim last_orga As String = ""

    ''' <summary>
    ''' Stores the grid, the preview flag and the three totals, and sizes the width and header
    ''' arrays to the grid's column count.
    ''' </summary>
    Public Sub New(ByVal dgv As DataGridView, ByVal vorschau As Boolean, ByRef Führer As Integer, ByVal Unterführer As Integer, ByVal Mannschaft As Integer)
        MyBase.New()
        Me.m_DataGridView = dgv
        Me.m_vorschau = vorschau

        _Führer_GES = Führer
        _Unterführer_GES = Unterführer
        _Mannschaft_GES = Mannschaft
        ' Set the size for the col widths array, 
        ' create array for header texts
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Public Sub Print()

        m_PrintDoc = New PrintDocument

        ' EndPrint runs once the whole document has been rendered, in preview or on the printer,
        ' and resets the per-run state.
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint

        ' Loop through the datagridview columns
        ' Get the sum of their widths for total table
        ' width
        For colCount As Integer = 0 To m_DataGridView.ColumnCount - 1
            m_arColsWidth(colCount) = GetColumnsSize(colCount)
            m_arHeaderText(colCount) = GetHeaderText(colCount)
            m_intTotalWidth += m_arColsWidth(colCount)
        Next

        ' Set the page orientation
        If m_intTotalWidth > m_PrintDoc.DefaultPageSettings.PaperSize.Width Then

            m_PrintDoc.DefaultPageSettings.Landscape = True
            m_PrintDoc.DefaultPageSettings.Margins.Top = 35
            ' Set the page height
            m_intPageHeight = m_PrintDoc.DefaultPageSettings.PaperSize.Width
            m_intPageWidth = m_PrintDoc.DefaultPageSettings.PaperSize.Height

        Else

            ' Set the page height
            m_intPageHeight = m_PrintDoc.DefaultPageSettings.PaperSize.Height
            m_intPageWidth = m_PrintDoc.DefaultPageSettings.PaperSize.Width

        End If
        m_PrintDoc.DocumentName = "Stärkeübersicht " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")

        ' With preview on, the dialog drives printing; otherwise the document goes straight to
        ' mehrfachverwendet.drucker.
        If m_vorschau = True Then
            Dim PV As New PrintPreviewDialog
            PV.Document = m_PrintDoc
            PV.WindowState = FormWindowState.Maximized
            PV.PrintPreviewControl.Zoom = 1
            PV.PrintPreviewControl.UseAntiAlias = True
            PV.Name = "Druchvorschau"
            PV.Icon = Funkruf.Icon
            PV.ShowDialog()
        Else
            Dim druck As New mehrfachverwendet
            druck.drucker(m_PrintDoc)
        End If



    End Sub
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub

    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        mehrfachverwendet.Druckseite(e)
        ' Removing before adding keeps a single registration even though this runs for every page,
        ' so each path change calls db_connection once.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()

        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", Einsatz_aktuell)
        Dim Einsatzort As String = ""

        Dim datum As String = ""
        Dim Einsatzbeginn As String = ""
        Dim Einsatzende As String = ""
        Dim Einsatzleiter As String = ""
        Dim Wetter As String = ""

        Dim iFont As New Font("Arial", 12)

        con.Open()
        Try
            reader = cmd.ExecuteReader
            ' If several rows match, the last one's values remain; if none match, every field
            ' stays an empty string.
            Do While reader.Read


                Einsatzort = reader.Item("Straße").ToString
                datum = CDate(reader.Item("Einsatzbeginn")).ToString("dd.MM.yyyy")
                Einsatzbeginn = CDate(reader.Item("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                ' An empty end time is printed blank instead of being passed to CDate.
                If reader.Item("Einsatzende").ToString = "" Then
                    Einsatzende = ""
                Else
                    Einsatzende = CDate(reader.Item("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                End If
                Einsatzleiter = reader.Item("Einsatzleiter").ToString
                Wetter = reader.Item("Witterung").ToString
            Loop
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try

        ' m_Pages is still 0 on the first page because PrintRows increments it later, so this test
        ' and the ones in PrintHeader and PrintRows have to run before PrintRows does.
        If m_Pages = 0 Then
            Dim Stärkeein As String = "Einsatzort: " + Einsatzort + vbCrLf + "Einsatzleiter: " + Einsatzleiter + vbCrLf + "Wetter: " + Wetter
            e.Graphics.DrawString(Stärkeein, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            e.Graphics.DrawString("Einsatzbeginn:" + vbCrLf + "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            e.Graphics.DrawString(Einsatzbeginn + vbCrLf + Einsatzende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            Dim Stärkeein As String = "Einsatzort: " + Einsatzort

            e.Graphics.DrawString(Stärkeein, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            Dim Einsatz2 As String = "Datum: " + datum
            e.Graphics.DrawString(Einsatz2, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If

        ' Print the table header
        PrintHeader(e.Graphics)

        ' Print the table body
        PrintRows(e)

        Dim matrix As New Drawing2D.Matrix
        Dim gp As New Drawing2D.GraphicsPath
        ' An E-shaped polygon, 30 wide and 40 tall, filled red as a footer mark.
        gp.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        matrix.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        gp.Transform(matrix)

        e.Graphics.FillPath(Brushes.Red, gp)
        e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, (m_PrintDoc.DefaultPageSettings.Margins.Left + 15), m_intPageHeight - 70)


        e.Graphics.DrawString("Stand: " + DateTime.Now.ToString, iFont, Brushes.Black, (m_PrintDoc.DefaultPageSettings.Margins.Left + 15), m_intPageHeight - 50)
        ' PrintRows has already incremented m_Pages, so the first page shows 1.
        e.Graphics.DrawString("Seite " + m_Pages.ToString, New Font("Arial", 12), Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
    End Sub

    ''' <summary>
    ''' The header sits 50 units above where PrintRows starts the rows, on both the first and the
    ''' later pages.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As System.Drawing.Graphics)

        Dim x As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim y As Integer
        If m_Pages = 0 Then
            y = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            y = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If

        ' Length - 2 stops before the last column, which holds the group value and appears only in
        ' group headings.
        For i As Integer = 0 To m_arHeaderText.Length - 2
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, x, y)
            x += m_arColsWidth(i)
        Next

    End Sub

    ''' <summary>
    ''' Draws rows from m_intRowsToPrint until the page is full. A row whose group differs from
    ''' last_orga first gets a heading pass, then the loop steps back and prints the same row as
    ''' data.
    ''' </summary>
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim maxspaltenindex As Integer = m_DataGridView.ColumnCount - 1
        Dim maxzeilenindex As Integer = m_DataGridView.RowCount - 1

        Dim x As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim y As Integer
        If m_Pages = 0 Then
            y = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            y = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        m_Pages += 1

        Dim colIndex As Integer
        For rowIndex As Integer = m_intRowsToPrint To maxzeilenindex
            For colIndex = 0 To maxspaltenindex - 1
                ' A change in the last column turns this pass into a group heading instead of
                ' printing the row's cells.
                If last_orga <> m_DataGridView.Rows(rowIndex).Cells(maxspaltenindex).Value.ToString Then
                    If colIndex = 0 Then
                        y += 20
                        e.Graphics.DrawString(m_DataGridView.Rows(rowIndex).Cells(maxspaltenindex).Value.ToString, m_ftHeaderFont, Brushes.Black, x, y)
                        For i As Integer = 0 To maxzeilenindex
                            ' Sums over the whole grid, not just this page, for rows whose column
                            ' 3 equals the group. Column 2 must hold three integers joined by " /
                            ' ", or CInt throws; "2 / 3 / 10" adds 2, 3 and 10.
                            If m_DataGridView.Rows(i).Cells(3).Value.ToString = m_DataGridView.Rows(rowIndex).Cells(maxspaltenindex).Value.ToString Then
                                Dim einheit As String = m_DataGridView.Rows(i).Cells(2).Value.ToString
                                Dim einheit_split() As String = Split(einheit, " / ")
                                _Führer_ORGA += CInt(einheit_split(0).Trim)
                                _Unterführer_ORGA += CInt(einheit_split(1).Trim)
                                _Mannschaft_ORGA += CInt(einheit_split(2).Trim)
                            End If
                        Next
                    ElseIf colIndex = 2 Then
                        ' With sums 2, 3 and 10 this prints "2 / 3 / 10 / [ 15 ]" at the third
                        ' column's position, then clears the sums for the next group.
                        e.Graphics.DrawString(_Führer_ORGA & " / " & _Unterführer_ORGA & " / " & _Mannschaft_ORGA & " / " & "[ " & _Führer_ORGA + _Unterführer_ORGA + _Mannschaft_ORGA & " ]", m_ftHeaderFont, Brushes.Black, x, y)
                        _Führer_ORGA = 0
                        _Unterführer_ORGA = 0
                        _Mannschaft_ORGA = 0
                    End If
                    x += m_arColsWidth(colIndex)
                    If colIndex = maxspaltenindex - 1 Then
                        last_orga = m_DataGridView.Rows(rowIndex).Cells(maxspaltenindex).Value.ToString
                        y += 20
                        ' Stepping the loop variable back makes Next revisit this row, and since
                        ' last_orga now matches, the second pass prints its cells as data. For
                        ' groups A, A, B, rows 0 and 2 are each visited twice and row 1 once.
                        rowIndex = rowIndex - 1
                    End If
                Else
                    Dim text As String = m_DataGridView.Rows(rowIndex).Cells(colIndex).Value.ToString
                    e.Graphics.DrawString(text, m_fttabelleFont, Brushes.Black, x, y)
                    x += m_arColsWidth(colIndex)
                End If
            Next

            x = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            ' The last grid row gets no trailing gap.
            If rowIndex <> maxzeilenindex Then
                y += 30
            End If
            ' Check whether the current page settings allow more rows to print
            If y > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 50 Then

                e.HasMorePages = True
                m_intRowsToPrint = rowIndex + 1
                Exit For

            Else
                ' Every row that fits sets this, so the values left after the last row mark the
                ' document as finished.
                e.HasMorePages = False
                m_intRowsToPrint = 0

            End If

        Next

    End Sub

    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    ''' <summary>
    ''' Starts from the header width plus 60; a wider cell replaces it with the cell's width plus
    ''' 70. The test compares against the padded value, so a header of 100 gives 160, a cell of 150
    ''' leaves 160, and a cell of 200 gives 270. The last grid row is not measured.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim colWidth As Single = 0
        Dim maxxrows As Integer = m_DataGridView.RowCount - 2
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)

            Dim sz As SizeF = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            colWidth = sz.Width + 60
            ' Measure the size of the header text, then loop 
            ' through the datagridview column's rows to 
            ' return the biggest width
            For rowCount As Integer = 0 To maxxrows

                sz = g.MeasureString(m_DataGridView.Rows(rowCount).Cells(col).Value.ToString(), m_fttabelleFont)
                If sz.Width > colWidth Then
                    colWidth = sz.Width + 70
                End If

            Next

        End Using

        Return CInt(colWidth)

    End Function


    ''' <summary>
    ''' Resets the page count and the group so a repeated run, such as printing from the preview,
    ''' begins again with page 1 and the first heading.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        m_Pages = 0
        last_orga = ""
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

End Class
