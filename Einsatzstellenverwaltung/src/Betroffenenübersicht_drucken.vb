' Prints the rows of a DataGridView as a landscape, multi-page table, with details of the current
' incident read from the Einsatz table above it. Print measures the columns, collects the header
' texts and then starts the PrintDocument. Each PrintPage event queries the database, draws the
' incident block and the column headers, draws as many rows as fit, and then draws the footer. Two
' fields carry state from page to page: m_Pages counts the pages already drawn, and
' m_intRowsToPrint holds the first row of the next page. EndPrint resets the page count when the
' job ends.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms

Class Betroffenenübersicht_drucken

#Region "Eigenschaften"

    ''' <summary>
    ''' Pages already drawn in the current job; 0 means the page now being drawn is the first one.
    ''' </summary>
    Private m_Pages As Integer
    Private m_intTotalWidth As Integer
    Private m_intPageHeight As Integer
    Private m_intPageWidth As Integer
    ''' <summary>
    ''' Index of the grid row the next page starts with; reset to 0 once the last row is drawn.
    ''' </summary>
    Private m_intRowsToPrint As Integer
    ''' <summary>
    ''' Indexed by grid column index; Print fills only indexes 1 and above, so index 0 keeps width
    ''' 0.
    ''' </summary>
    Private m_arColsWidth() As Integer
    Private m_arHeaderText() As String
    Private m_ftHeaderFont As New Font("Arial", 12) ' Schriftart für die Kopfzeile
    Private m_fteinsatzFont As New Font("Arial", 12) ' Schriftart für das Einsatzfenster
    Private m_fttabelleFont As New Font("Arial", 10) ' Schriftart für die Tabelle
    Private m_DataGridView As DataGridView
    Private WithEvents m_PrintDoc As PrintDocument
    ''' <summary>
    ''' The connection and command are shared and reused on every page.
    ''' </summary>
    Dim con As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim reader As OleDb.OleDbDataReader
    Private Einsatzinfo As String

#End Region

#Region "Konstruktoren"

    Public Sub New()
        m_Pages = 0
        m_intTotalWidth = 0
        m_intPageHeight = 0
        m_intPageWidth = 0
        m_intRowsToPrint = 0
        ' Replaces the 12-point header font from the field initializer, so headers are measured
        ' and drawn at 9.75.
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub

    Public Sub New(ByVal dgv As DataGridView)

        Me.New()
        m_DataGridView = dgv
        ' Sized to the column count at construction, so the grid must not gain columns before
        ' Print runs.
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)

    End Sub

#End Region

#Region "Methoden"


    Public Overloads Sub Print()

        ' Drucken der Betroffenendokumentation
        m_PrintDoc = New PrintDocument
        ' The timestamp gives each print job its own document name.
        m_PrintDoc.DocumentName = "Betroffenendokumenatation " & Date.Now.ToString("dd_MM_yyyy HH_mm")

        ' Unless the Standarddrucker setting reads True, the user chooses a printer first;
        ' otherwise the PrintDocument's default printer is used.
        If XML_Verarbeitung.XML_lesen("Standarddrucker", False) <> True Then
            ' User Druckoptionen auswählen lassen
            Dim myDlgPrintDialog As New PrintDialog()
            Dim myDlgPrintDialogResult As DialogResult
            myDlgPrintDialog.Document = m_PrintDoc
            myDlgPrintDialog.AllowSomePages = False
            myDlgPrintDialogResult = myDlgPrintDialog.ShowDialog()
            ' Abort and Cancel both end Print without printing anything.
            If myDlgPrintDialogResult = DialogResult.Abort Then
                Return
            ElseIf myDlgPrintDialogResult = (DialogResult.Cancel) Then
                Return
            ElseIf myDlgPrintDialogResult = DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = myDlgPrintDialog.PrinterSettings
            End If
        End If

        ' Landscape erzwingen wenn nötig
        If m_PrintDoc.DefaultPageSettings.Landscape = False Then m_PrintDoc.DefaultPageSettings.Landscape = True
        ' Each Print call creates a new PrintDocument, so each document gets exactly one EndPrint
        ' handler.
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint

        ' Größe und Breite der Tabelle berechnen
        Dim ColCount As Integer = m_DataGridView.ColumnCount - 1
        ' Column 0 is skipped here and in PrintRows. Columns 4 and 5 get a fixed width of 110
        ' because PrintRows prints them reformatted as dates, not as the raw grid text that
        ' GetColumnsSize measures.
        For col As Integer = 1 To ColCount

            ' Spaltensbreite berechnen
            If col = 4 Or col = 5 Then m_arColsWidth(col) = 110 Else m_arColsWidth(col) = GetColumnsSize(col)

            ' Kopfdaten festlegen
            m_arHeaderText(col) = GetHeaderText(col)

            ' Breite der Tabelle feststellen
            m_intTotalWidth += m_arColsWidth(col)
        Next col

        ' Drucken
        m_PrintDoc.Print()

    End Sub

    ''' <summary>
    ''' Also attached to Funkruf.update_DB_Pfad, so the connection string is applied again whenever
    ''' that event fires during the job.
    ''' </summary>
    Private Sub db_connection()

        ' Verbindung mit der Datenbank herstellen
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con

    End Sub

    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_PrintDoc.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)

        ' Werte für Seite festlegen
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height

        ' PrintPage runs once per page, so removing the handler before adding it keeps exactly one
        ' subscription.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf Me.db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf Me.db_connection
        db_connection()

        ' Daten für Einsatzinfo suchen
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        ' The command is reused on every page, so without this clear each page would add another
        ' parameter. OleDb binds ? by position.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", Einsatz_aktuell)
        Dim Einsatzort As String = ""
        Dim Datum As String = ""
        Dim Beginn As String = ""
        Dim Ende As String = ""
        Dim Einsatzleiter As String = ""
        Dim Wetter As String = ""
        Dim ftStandFont As New Font("Arial", 12) ' Schriftart für die Fußzeile

        con.Open()
        Try
            reader = cmd.ExecuteReader

            ' If several rows match, the last one wins; if none match, every field stays an empty
            ' string.
            While reader.Read
                Einsatzort = reader.Item("Straße").ToString
                Datum = CDate(reader.Item("Einsatzbeginn")).ToString("dd.MM.yyyy")
                Beginn = CDate(reader.Item("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                If IsDBNull(reader.Item("Einsatzende").ToString) Then
                    Ende = ""
                ElseIf reader.Item("Einsatzende").ToString = "" Then
                    Ende = ""
                Else
                    Ende = CDate(reader.Item("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                End If
                Einsatzleiter = reader.Item("Einsatzleiter").ToString
                Wetter = reader.Item("Witterung").ToString
            End While
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try

        ' Einsatzinfo drucken für Seite 1 (Alarmzeit)
        If m_Pages = 0 Then
            Dim Einsatzinfo As String = "Einsatzort: " & Einsatzort & vbNewLine & "Einsatzleiter: " & Einsatzleiter & vbNewLine & "Wetter: " & Wetter
            e.Graphics.DrawString(Einsatzinfo, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            ' Rechte Seite
            e.Graphics.DrawString("Einsatzbeginn:" & vbNewLine & "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(Beginn & vbNewLine & Ende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        Else
            ' Einsatzinfo drucken für Folgeseiten
            Dim Einsatzinfo As String = "Einsatzort: " & Einsatzort
            e.Graphics.DrawString(Einsatzinfo, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

            ' Rechte Seite
            Dim Datumsfeld As String = "Datum: " & Datum
            e.Graphics.DrawString(Datumsfeld, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If

        ' Order matters: PrintHeader reads m_Pages before PrintRows increments it. Afterwards the
        ' footer shows the 1-based number of this page, for example "Seite 1" when m_Pages went
        ' from 0 to 1.
        PrintHeader(e.Graphics)
        PrintRows(e)

        ' Fußzeile drucken
        Dim FpPathSteinmetz As New GraphicsPath
        ' An E-shaped outline, 30 wide and 40 tall, drawn in red in the footer.
        FpPathSteinmetz.AddPolygon(New Point() {New Point(0, 0),
                                    New Point(30, 0),
                                    New Point(30, 8),
                                    New Point(8, 8),
                                    New Point(8, 16),
                                    New Point(30, 16),
                                    New Point(30, 24),
                                    New Point(8, 24),
                                    New Point(8, 32),
                                    New Point(30, 32),
                                    New Point(30, 40),
                                    New Point(0, 40)})
        Dim myMappingMatrixSteinmetz As New Matrix
        ' Moves the shape so it starts 30 left of the left margin, the table's own x, and at the
        ' same height as the first footer line.
        myMappingMatrixSteinmetz.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left - 30, m_intPageHeight - 70)
        FpPathSteinmetz.Transform(myMappingMatrixSteinmetz)
        e.Graphics.FillPath(Brushes.Red, FpPathSteinmetz)

        e.Graphics.DrawString(Funkruf.Text, ftStandFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 70)
        e.Graphics.DrawString("Stand: " & Date.Now.ToString, ftStandFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 15, m_intPageHeight - 50)
        ' The page number sits 80 units in from the right edge of the page.
        e.Graphics.DrawString("Seite " & m_Pages.ToString, ftStandFont, Brushes.Blue, m_intPageWidth - 80, m_intPageHeight - 70) ' Seitenzahlen
        ftStandFont.Dispose()
        myMappingMatrixSteinmetz.Dispose()
        FpPathSteinmetz.Dispose()

    End Sub

    ''' <summary>
    ''' Headers sit at Top+75 on the first page, below the three-line incident block, and at Top+25
    ''' on later pages; in both cases that is 50 above the first row PrintRows draws.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As Graphics)

        Dim intColsStartPos, intRowsHeight As Integer

        intColsStartPos = m_PrintDoc.DefaultPageSettings.Margins.Left - 30

        If m_Pages = 0 Then
            intRowsHeight = m_PrintDoc.DefaultPageSettings.Margins.Top + 75 ' Kopf einer 1. Seite
        Else
            intRowsHeight = m_PrintDoc.DefaultPageSettings.Margins.Top + 25 ' Kopf für die Folgeseite
        End If

        For col As Integer = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(col), m_ftHeaderFont, Brushes.Blue, intColsStartPos, intRowsHeight)
            ' Index 0 has width 0, so column 1's header starts at the same x as column 1's cells.
            intColsStartPos += m_arColsWidth(col)
        Next col
    End Sub

    ''' <summary>
    ''' Draws rows from m_intRowsToPrint, 30 units apart, until the next row would cross the bottom
    ''' limit. Example: page height 850 and margins 100 give a limit of 850-100-30=720. The first
    ''' page starts at 225 and breaks after 17 rows, since 225+30*17=735 is more than 720. Later
    ''' pages start at 175 and fit 19 rows.
    ''' </summary>
    Private Sub PrintRows(ByVal e As PrintPageEventArgs)

        ' Es wird noch Seitenanzahl berechnet.

        Dim intColsStartPos, intRowsHeight As Integer
        Dim Cols As Integer = m_DataGridView.ColumnCount - 1
        ' For an empty grid this is -1, so the loop does not run and HasMorePages keeps its
        ' default.
        Dim Rows As Integer = m_DataGridView.RowCount - 1

        intColsStartPos = m_PrintDoc.DefaultPageSettings.Margins.Left - 30

        intRowsHeight = m_PrintDoc.DefaultPageSettings.Margins.Top + 125

        If m_Pages = 0 Then
            intRowsHeight = m_PrintDoc.DefaultPageSettings.Margins.Top + 125 ' Kopf einer 1. Seite
        Else
            intRowsHeight = m_PrintDoc.DefaultPageSettings.Margins.Top + 75 ' Kopf für die Folgeseite
        End If

        m_Pages += 1

        For row As Integer = m_intRowsToPrint To Rows
            Dim Spalte As Integer = 0   ' Aktuelle Spalte
            'Für jede Spalte drucken
            For col As Integer = 1 To Cols
                Dim kopfdaten As String = m_DataGridView.Rows(row).Cells(col).Value.ToString()
                ' Date columns are shortened to "dd.MM.yy HH:mm"; empty cells stay empty.
                If col = 4 Or col = 5 Then
                    If kopfdaten <> "" Then
                        kopfdaten = Format(CDate(kopfdaten), "dd.MM.yy HH:mm")
                    End If
                End If
                e.Graphics.DrawString(kopfdaten, m_fttabelleFont, Brushes.Black, intColsStartPos, intRowsHeight)
                intColsStartPos += m_arColsWidth(col)
            Next col

            intColsStartPos = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            intRowsHeight += 30

            ' Bedingung prüfen, ob wir die aktuelle Seite drucken können. 
            ' Wenn die Zeilen nicht in aktuelle Seite passen, neue Seite erstellen
            If row < Rows AndAlso intRowsHeight > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30 Then
                e.HasMorePages = True
                m_intRowsToPrint = row + 1
                Exit For
            Else
                e.HasMorePages = False
                ' Reaching the last row resets the start row, so the next print job begins at row
                ' 0.
                m_intRowsToPrint = 0
            End If
        Next row

    End Sub

    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    ''' <summary>
    ''' Starts from the header width plus 10; any cell wider than the current width sets it to that
    ''' cell's width plus 30. Example: header 60 gives 70, a cell of 80 gives 110, a cell of 100
    ''' keeps 110, and a cell of 115 gives 145. Text is measured with the grid window's Graphics,
    ''' not the printer's.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer

        Dim ColWidth As Single = 100
        Dim Rows As Integer = m_DataGridView.RowCount - 1

        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)
            Dim m_tmpWidth As SizeF
            m_tmpWidth = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            ColWidth = m_tmpWidth.Width + 10
            For row As Integer = 0 To Rows
                m_tmpWidth = g.MeasureString(m_DataGridView.Rows(row).Cells(col).Value.ToString(), m_fttabelleFont)
                If m_tmpWidth.Width > ColWidth Then
                    ColWidth = m_tmpWidth.Width + 30
                End If
            Next row
        End Using

        Return ColWidth
    End Function

    ''' <summary>
    ''' Resetting m_Pages makes the next job start with first-page layout and "Seite 1"; the
    ''' database handler added in PrintPage is detached here.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf Me.db_connection
    End Sub

#End Region

End Class
