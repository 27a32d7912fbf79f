Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Einsatzstellenverwaltung.Funkruf
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Class einsatzkräfte_drucken
    Private m_Pages As Integer = 0
    Private m_intTotalWidth As Integer = 0
    Private m_intPageHeight As Integer = 0
    Private m_intPageWidth As Integer = 0

    Private m_intRowsToPrint As Integer = 0
    Private m_arColsWidth() As Integer
    Private m_arHeaderText() As String
    Private m_ftHeaderFont, m_fteinsatzFont, m_fttabelleFont As Font

    Private m_DataGridView As DataGridView
    Private WithEvents m_PrintDoc As PrintDocument
    Private con As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private reader As OleDb.OleDbDataReader
    Private Einsatzinfo As String


    Public Sub New()
        m_ftHeaderFont = New Font("Arial", 12)
        m_fteinsatzFont = New Font("Arial", 12)
        m_fttabelleFont = New Font("Arial", 10)
        m_ftHeaderFont = New Font("Arial", 9.75F)
    End Sub

    Public Sub New(dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv

        ' The number of columns in the DataGridView
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 2)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 2)
        ' These arrays are indexed directly by grid column, from 0 to ColumnCount - 1. Print fills
        ' them from index 1.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub
    Public Sub Print()
        m_PrintDoc = New PrintDocument()
        ' se the name of the doc
        m_PrintDoc.DocumentName = "Einsatzkräfteregistrierung " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' When the Standarddrucker setting is true, the dialog is skipped and the document prints
        ' with its default printer settings.
        If Not CBool(XML_lesen("Standarddrucker", False)) Then

            ' The PrintDialog used to print the doc
            Dim PrintDoc_sel As New PrintDialog()
            PrintDoc_sel.Document = m_PrintDoc
            PrintDoc_sel.AllowSomePages = False

            ' Declared as System.Windows.Forms.DialogResutl
            Dim PrintAction As DialogResult = PrintDoc_sel.ShowDialog()

            ' Check what was the result of the user we Abort we do nothing
            If PrintAction = Windows.Forms.DialogResult.Abort Then
                Return
            ElseIf PrintAction = Windows.Forms.DialogResult.Cancel Then ' Same thing with Cancel
                Return
            ElseIf PrintAction = Windows.Forms.DialogResult.Yes Then ' If Yes then set the print settings accordinly to what the user choose
                Me.m_PrintDoc.PrinterSettings = PrintDoc_sel.PrinterSettings
            End If
        End If

        ' Landscape is forced after the dialog, whatever page setup was chosen there.
        If Not m_PrintDoc.DefaultPageSettings.Landscape Then
            m_PrintDoc.DefaultPageSettings.Landscape = True

        End If

        ' How many columns of the DataGridView shoudl I print, well all of them here 

        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint
        Dim Columns As Integer = m_DataGridView.ColumnCount - 1

        ' Calculate the width of the columns that have to be printed
        For j = 1 To Columns
            ' Columns 10 and 11 are reprinted as "dd.MM.yy HH:mm" in PrintRows, so measuring their
            ' raw cell text would give the wrong width; they get a fixed 110 instead.
            If j = 10 Or j = 11 Then
                m_arColsWidth(j) = 110
            Else
                m_arColsWidth(j) = GetColumnsSize(j)
            End If

            '*****************************************************************
            m_arHeaderText(j) = GetHeaderText(j)
            m_intTotalWidth = m_intTotalWidth + m_arColsWidth(j)
            '*****************************************************************
        Next

        m_PrintDoc.Print()

    End Sub

    Private Sub db_connection()
        con.ConnectionString = con_text
        cmd.Connection = con
    End Sub

    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        ' The page's width
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        ' The page's height
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' The query runs again on every page. If several rows match, the last one wins; if none
        ' match, the fields stay empty.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", Einsatz_aktuell)
        Dim einsatzort As String = ""
        Dim einsatzdatum As String = ""
        Dim einsatzbeginn_time As String = ""
        Dim einsatzende_time As String = ""
        Dim einsatzleiter As String = ""
        Dim einsatzwetter As String = ""
        Dim drucktext_schrift As New Font("Arial", 12)
        con.Open()
        Try
            reader = cmd.ExecuteReader
            While reader.Read
                einsatzort = reader("Straße").ToString

                ' Einsatzbeginn must hold a date; CDate throws on DBNull or on text that is not a
                ' date.
                einsatzdatum = CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy")
                einsatzbeginn_time = CDate(reader("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                If IsDBNull(reader("Einsatzende").ToString()) Then
                    einsatzende_time = ""
                ElseIf reader("Einsatzende").ToString() = "" Then
                    einsatzende_time = ""
                Else
                    einsatzende_time = CDate(reader("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                End If

                einsatzleiter = reader("Einsatzleiter").ToString
                einsatzwetter = reader("Witterung").ToString
            End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        ' m_Pages is still 0 only while the first page is being drawn, because PrintRows
        ' increments it afterwards.
        If m_Pages = 0 Then
            Dim einsatzinfo_text As String = "Einsatzort: " & einsatzort &
                vbNewLine & "Einsatzleiter: " & einsatzleiter & vbNewLine & "Wetter: " & einsatzwetter
            e.Graphics.DrawString(einsatzinfo_text, Me.m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            ' The x positions come from the right margin value. With a margin of 100 the labels
            ' start at 530 and the times at 650.
            e.Graphics.DrawString("Einsatzbeginn:" & vbNewLine & "Einsatzende:", Me.m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(einsatzbeginn_time & vbNewLine & einsatzende_time, Me.m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            Dim einsatzinfo_text As String = "Einsatzort: " & einsatzort
            e.Graphics.DrawString(einsatzinfo_text, Me.m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            Dim einsatzdatum_text As String = "Datum: " & einsatzdatum
                e.Graphics.DrawString(einsatzdatum_text, Me.m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If


        ' PrintHeader has to run before PrintRows, because PrintRows increments m_Pages and the
        ' header reads it to choose its first-page or later-page offset.
        PrintHeader(e.Graphics)
        PrintRows(e)

        'sternchen einbauen
        Dim matrix As New System.Drawing.Drawing2D.Matrix()
        Dim myPath As New GraphicsPath
        ' This draws an E-shaped outline, 30 wide and 40 high. It is shifted to the table's left
        ' edge, 70 above the page bottom, on the same line as the footer text.
        myPath.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8),
                          New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24),
                          New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40),
                          New Point(0, 40)})
        matrix.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, (m_intPageHeight - 70))
        myPath.Transform(matrix)
        e.Graphics.FillPath(Brushes.Red, myPath)

        e.Graphics.DrawString(Funkruf.Text, drucktext_schrift, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, (m_intPageHeight - 70))

        e.Graphics.DrawString("Stand: " + Date.Now.ToString, drucktext_schrift, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, (m_intPageHeight - 50))
        e.Graphics.DrawString("Seite " & m_Pages.ToString, drucktext_schrift, Brushes.Blue, m_intPageWidth - 80, (m_intPageHeight - 70))
        drucktext_schrift.Dispose()
        matrix.Dispose()
        myPath.Dispose()
    End Sub

    Private Sub PrintHeader(ByVal g As Graphics)


        ' A variable to hold the "left" position
        Dim intLeftPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim intTopPos As Integer

        If m_Pages = 0 Then
            intTopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            intTopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If


        ' Loop on # of columns
        For Col = 0 To m_arHeaderText.Length - 1
            If Col <> 6 Then
                ' Print the column
                g.DrawString(m_arHeaderText(Col), m_ftHeaderFont, Brushes.Blue, intLeftPos, intTopPos)
                ' Increment the X or left position column by column
                intLeftPos += m_arColsWidth(Col)
            End If

        Next

    End Sub
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Figure out how many columns, will be using that number to loop instead of using the dgv.columns.count property
        Dim Columns As Integer = m_DataGridView.ColumnCount - 1

        ' Figure out how many rows and loop them
        Dim Rows As Integer = m_DataGridView.RowCount - 1

        ' Varible left of the area where to print
        Dim intLeftPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        ' Variable Top of the area
        Dim intTopPos As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125

        ' Rows start 50 below the header line on every page, because PrintHeader uses Top + 75 and
        ' Top + 25.
        If m_Pages = 0 Then
            intTopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            intTopPos = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        ' m_Pages now counts the current page, so the footer below prints "Seite 1" on the first
        ' page.
        m_Pages += 1

        'Loop on Rows
        For Row As Integer = m_intRowsToPrint To Rows

            ' Loop on columns
            For Col = 1 To Columns
                If Col <> 6 Then
                    'Print the text
                    Dim _celltext As String = m_DataGridView.Rows(Row).Cells(Col).Value.ToString()


                    If Col = 10 Or Col = 11 Then
                        If _celltext <> "" Then
                            ' Any non-empty text in these columns must parse as a date, or CDate
                            ' throws.
                            _celltext = Format(CDate(_celltext), "dd.MM.yy HH:mm")

                        End If

                    End If

                    e.Graphics.DrawString(_celltext, m_fttabelleFont, Brushes.Black, intLeftPos, intTopPos)

                    'Increment the LeftPost Column by column
                    intLeftPos += m_arColsWidth(Col)

                End If
            Next

            ' Reset the x as in the left margin
            intLeftPos = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            ' Increment the y as in moving one row down (work as a typewriter)

            intTopPos += 30
            ' Check to see if you reach the bottom margin
            If intTopPos > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 And Row < Rows Then
                ' If so, then store the rowts that have already been printed 
                e.HasMorePages = True
                ' Store the last row that has been printed, row currently being processed is not 
                ' printed in this page
                m_intRowsToPrint = Row + 1
                Exit For
            End If
            ' Reached only by rows that did not force a break. After the last row this ends the
            ' job and resets the start row for the next print.
            e.HasMorePages = False
            Me.m_intRowsToPrint = 0

        Next
    End Sub
    Private Function GetHeaderText(ByVal col As Integer) As String

        Return m_DataGridView.Columns(col).HeaderText

    End Function
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim BiggestSize As Single = 100

        'Calculate header length in pixels

        Dim Rows As Integer = m_DataGridView.RowCount - 1


        'Get the Graphic component for the DGV
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)

            Dim s As SizeF = g.MeasureString(GetHeaderText(col), Me.m_ftHeaderFont)

            ' Calculate header length in pixels. + 10 to make more space between the columns
            BiggestSize = s.Width + 10

            ' Loop thru each row
            For i As Integer = 0 To Rows
                ' cell length is greater than biggest length then reset
                s = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, Me.m_fttabelleFont)
                ' Only a winning cell adds 30 of padding. Example: a header of 60 gives 70, a cell
                ' of 80 gives 110, and a later cell of 100 leaves it at 110.
                If s.Width > BiggestSize Then
                    BiggestSize = s.Width + 30
                End If

            Next
        End Using
        Return CInt(BiggestSize)
    End Function

    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        ' Resets the counter so the next Print starts again with the first-page layout and
        ' numbering.
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

End Class
