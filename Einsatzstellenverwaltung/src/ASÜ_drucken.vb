' Prints the rows of a DataGridView as a landscape table, headed by details of the current
' operation that are read from the Einsatz table on every page. Print fixes the column widths and
' header texts, then starts the PrintDocument. Each PrintPage call queries the database, draws the
' page head, calls PrintHeader and then PrintRows, and adds a footer with a red E shape, the print
' time and the page number. PrintRows carries state between pages in m_Pages and m_intRowsToPrint.
' EndPrint resets the page counter and unhooks the database-path handler when the job ends.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Friend Class ASÜ_drucken
    Dim m_ftHeaderFont As Font = New Font("Arial", 12)
    Dim m_fteinsatzFont As Font = New Font("Arial", 12)
    Dim m_fttabelleFont As Font = New Font("Arial", 10)
    Dim m_Pages As Integer = 0
    Dim m_intTotalWidth As Integer = 0
    Dim m_intPageHeight As Integer = 0
    Dim m_intPageWidth As Integer = 0
    Dim m_intRowsToPrint As Integer = 0
    Dim m_arColsWidth() As Integer
    Dim m_arHeaderText() As String
    Dim m_DataGridView As DataGridView
    ''' <summary>
    ''' m_PrintDoc is recreated on every Print call; WithEvents moves the PrintPage handler to
    ''' whichever document is assigned.
    ''' </summary>
    Private WithEvents m_PrintDoc As PrintDocument
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDbDataReader
    Dim Einsatzinfo As String

    Sub New()
        ' Replaces the 12-point header font from the field initializer, so column headers print at
        ' 9.75 points.
        m_ftHeaderFont = New Font("Arial", 9.75F)
    End Sub

    Sub New(ByVal dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv
        ' Both arrays get one slot per grid column, so the grid's column count must stay the same
        ' between construction and Print.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Sub Print()
        Dim PrintDialog1 As PrintDialog

        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Atemschutzübersicht " & Date.Now.ToString("dd_MM_yyyy HH_mm")


        ' When the stored setting is true, no dialog is shown and the document keeps the printer
        ' settings it was created with.
        If XML_lesen("Standarddrucker", False) Then

        Else


            PrintDialog1 = New PrintDialog

            PrintDialog1.Document = m_PrintDoc
            PrintDialog1.AllowSomePages = False

            ' Cancel and Abort end without printing. OK, No and Yes go on to print, and only Yes
            ' copies the dialog's printer settings explicitly.
            Select Case PrintDialog1.ShowDialog()
                Case DialogResult.Cancel
                    Return
                Case DialogResult.OK
                Case DialogResult.No
                Case DialogResult.Abort
                    Return
                Case DialogResult.Yes
                    m_PrintDoc.PrinterSettings = PrintDialog1.PrinterSettings
            End Select


        End If


        ' Landscape is forced for every job, whatever the chosen settings said.
        If m_PrintDoc.DefaultPageSettings.Landscape = False Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If

        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint


        Dim i As Integer

        For i = 0 To m_DataGridView.ColumnCount - 1

            ' Columns 1 to 5 get a fixed width of 110 because PrintRows reformats their values as
            ' dd.MM.yy HH:mm instead of printing the grid text.
            If i = 1 Or i = 2 Or i = 3 Or i = 4 Or i = 5 Then
                m_arColsWidth(i) = 110
            Else
                m_arColsWidth(i) = GetColumnsSize(i)
            End If

            m_arHeaderText(i) = GetHeaderText(i)
            m_intTotalWidth += m_arColsWidth(i)
        Next


        m_PrintDoc.Print()

    End Sub
    ''' <summary>
    ''' Reapplies the connection string from Funkruf to the shared command, so a database path
    ''' changed during printing is used by the next page's query.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)

        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height

        ' Removing before adding keeps a single subscription, even though this handler runs once
        ' per page; EndPrint removes it again.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' The current operation's number goes through CLng, so the SQL text receives a plain
        ' number.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = " & CLng(Einsatz_aktuell) & ""

        Dim Ort As String = ""
        Dim Datum As String = ""
        Dim beginn As String = ""
        Dim ende As String = ""
        Dim EL As String = ""
        Dim Witterung As String = ""
        Dim m_font As New Font("Arial", 12)


        con.Open()

        Try
            reader = cmd.ExecuteReader
            ' If several rows match, the last one's values win. If none match, all fields stay
            ' empty and the head prints only its labels.
            While reader.Read
                Ort = reader.Item("Straße").ToString
                Datum = CType(reader.Item("Einsatzbeginn"), Date).ToString("dd.MM.yyyy")

                beginn = CType(reader.Item("Einsatzbeginn"), Date).ToString("HH:mm | dd.MM.yyyy")
                If IsDBNull(reader.Item("Einsatzende").ToString) Then
                    ende = ""
                ElseIf reader.Item("Einsatzende").ToString = "" Then
                    ende = ""
                Else
                    ende = CType(reader.Item("Einsatzende"), Date).ToString("HH:mm | dd.MM.yyyy")
                End If
                EL = reader.Item("Einsatzleiter").ToString
                Witterung = reader.Item("Witterung").ToString


            End While
        Finally
            ' Closing in Finally frees the shared connection even when a row cannot be read, so
            ' the next page can open it again.
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try

        ' m_Pages is still 0 on the first page because PrintRows increments it only after the head
        ' is drawn. The first page gets the full block with leader, weather, start and end; later
        ' pages show only place and date.
        If m_Pages = 0 Then

            Dim _Einsatzinformationen As String = "Einsatzort: " & Ort & vbNewLine & "Einsatzleiter: " & EL & vbNewLine & "Wetter: " & Witterung

            e.Graphics.DrawString(_Einsatzinformationen, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            e.Graphics.DrawString("Einsatzbeginn:" & vbNewLine & "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(beginn & vbNewLine & ende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

        Else
            Dim _Ort As String = "Einsatzort: " & Ort
            e.Graphics.DrawString(_Ort, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)


            Dim _Datum = "Datum: " & Datum
            e.Graphics.DrawString(_Datum, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If

        ' PrintHeader must run before PrintRows. Both read m_Pages to choose the first-page or
        ' follow-page offsets, and PrintRows then increments it.
        PrintHeader(e.Graphics)
        PrintRows(e)

        Dim mScale As Matrix = New Matrix()


        Dim gp As GraphicsPath = New GraphicsPath()
        ' The twelve points outline a 30 by 40 letter E. The translation places it left of the
        ' footer text, from 30 units before the left margin up to the margin, and from 70 to 30
        ' units above the page bottom.
        gp.AddPolygon(New Point() {
            New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24),
            New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})

        mScale.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        gp.Transform(mScale)


        e.Graphics.FillPath(Brushes.Red, gp)

        e.Graphics.DrawString(Funkruf.Text, m_font, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)

        e.Graphics.DrawString("Stand: " & Date.Now.ToString, m_font, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        ' PrintRows has already incremented m_Pages, so the first page reads Seite 1 and the
        ' second Seite 2.
        e.Graphics.DrawString("Seite " & (m_Pages).ToString, m_font, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70)
        m_font.Dispose()
        mScale.Dispose()
        gp.Dispose()


    End Sub


    ''' <summary>
    ''' Header texts start 30 units left of the margin and advance by the same widths that PrintRows
    ''' uses, so each header sits over its column.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As Graphics)
        Dim intLeftpos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim intToppos As Integer
        If m_Pages = 0 Then
            ' The first page leaves 50 more units above the header for the three-line operation
            ' block drawn at Top - 25.
            intToppos = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            intToppos = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If


        For i As Integer = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, intLeftpos, intToppos)
            intLeftpos += m_arColsWidth(i)
        Next

    End Sub

    ''' <summary>
    ''' Draws rows from m_intRowsToPrint onward, 30 units apart, and stops the page once a drawn row
    ''' pushes the position past the bottom limit. It also advances m_Pages for the footer.
    ''' </summary>
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intColIndex As Integer


        intColIndex = m_DataGridView.ColumnCount - 1

        Dim intRowIndex As Integer = m_DataGridView.RowCount - 1
        Dim intLeftPosition, intTopPosition As Integer

        intLeftPosition = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        intTopPosition = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        If m_Pages = 0 Then
            intTopPosition = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            intTopPosition = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If
        m_Pages += 1
        For i As Integer = m_intRowsToPrint To intRowIndex
            For j As Integer = 0 To intColIndex
                Dim _Zeile As String = m_DataGridView.Rows(i).Cells(j).Value.ToString

                ' Empty date cells stay empty; any other value must parse with CDate and is
                ' printed as dd.MM.yy HH:mm.
                If j = 1 Or j = 2 Or j = 3 Or j = 4 Or j = 5 Then
                    If _Zeile <> "" Then
                        _Zeile = Format(CDate(_Zeile), "dd.MM.yy HH:mm")
                    End If

                End If


                e.Graphics.DrawString(_Zeile, m_fttabelleFont, Brushes.Black, intLeftPosition, intTopPosition)
                intLeftPosition += m_arColsWidth(j)
            Next

            intLeftPosition = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            intTopPosition += 30
            ' With a page height of 827 and margins of 100, the limit is 697. On the first page
            ' rows start at 225, so after row 15 the position is 705, the page breaks and row 16
            ' opens the next page. The last row never triggers a break.
            If intTopPosition > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 And i < intRowIndex Then
                e.HasMorePages = True
                m_intRowsToPrint = i + 1
                Exit For
            Else
                ' Every row that does not break resets the start index, so after the last page the
                ' next job begins again at row 0.
                e.HasMorePages = False
                m_intRowsToPrint = 0
            End If
        Next


    End Sub

    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    ''' <summary>
    ''' The width starts at the header text width plus 10 and becomes a cell's width plus 30
    ''' whenever a cell is wider than the current value. A header of 60 with cells of 80 and 100
    ''' gives 70, then 110, and 100 leaves it at 110. Sizes are measured with the grid's screen
    ''' Graphics, not the printer's.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim intTextSize, intTextLength As Single
        Dim intRowIndex As Integer = m_DataGridView.RowCount - 1


        intTextSize = 100
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)
            Dim objSz As SizeF


            objSz = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            intTextSize = objSz.Width + 10

            For i As Integer = 0 To intRowIndex
                objSz = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)
                intTextLength = objSz.Width

                If intTextLength > intTextSize Then
                    intTextSize = objSz.Width + 30
                End If
            Next
        End Using
        Return intTextSize
    End Function

    ''' <summary>
    ''' Resetting m_Pages lets a later Print on the same object start with the first-page layout.
    ''' Removing the handler stops database-path changes from reaching this object's command after
    ''' the job.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs)
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

End Class
