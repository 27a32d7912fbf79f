' Prints or previews the radio log of the current incident (Einsatz) as a table: the constructor
' reads the messages, the incident record and the involved dispatchers from the OleDb database and
' measures name widths. Print and Preview first run the whole layout once through a
' PreviewPrintController to count pages, then print for real. Both runs go through
' m_PrintDoc_PrintPage, which draws the page head, column headers, wrapped message rows and
' footer. Paging state (m_Pages, m_intRowsToPrint, m_meldung_Text, Printed_disponents) carries
' from page to page and is cleared by EndPrint, so each run starts again at the first row. A
' closing page holds one signature box per dispatcher.
Imports System.Data.OleDb
Public Class Meldungdrucken
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private reader As OleDbDataReader
    ''' <summary>
    ''' Vehicle filter given to the constructor; "%" selects every message, any other value only
    ''' messages sent from or to that vehicle.
    ''' </summary>
    Private m_Fahrzeug As String
    ''' <summary>
    ''' Query result with the columns by index: 0 Von, 1 An, 2 Meldung, 3 Zeit, 4 Disponent, 5 ENR,
    ''' 6 created, 7 edit, 8 del, 9 Order_datum, 10 edited. PrintRows reads cells by these indexes,
    ''' so the SELECT order must not change.
    ''' </summary>
    Private dt As New DataTable
    Private da As New OleDbDataAdapter
    Private bs As BindingSource = New BindingSource

    'Druckparamenter '''''''''''''''''''''''''''''''''''''''''''''''''

    Private WithEvents m_DataGridView As DataGridView = New DataGridView
    ''' <summary>
    ''' Pages finished so far in the current run; 0 while the first page is being drawn, because
    ''' PrintRows raises it before drawing any rows.
    ''' </summary>
    Private m_Pages As Integer
    Private m_TotalPages As Integer
    Private m_TotalPageWidth As Integer
    Private m_TotalPageHeight As Integer
    Private m_intPageHeight As Integer
    Private m_intPageWidth As Integer
    ''' <summary>
    ''' Index of the first row not yet completely printed; the next page starts here.
    ''' </summary>
    Private m_intRowsToPrint As Integer
    ''' <summary>
    ''' Widths of the six printed columns, filled on the first page of each run and reused on later
    ''' pages.
    ''' </summary>
    Private m_arColsWidth() As Integer
    Private m_arHeaderText() As String
    ''' <summary>
    ''' Unprinted rest of a message cut at the page end; when it is not empty, the next page
    ''' continues that message before it goes on to new rows.
    ''' </summary>
    Private m_meldung_Text As String
    ''' <summary>
    ''' Date of the last printed row, kept across pages so a day change is noted even if it falls on
    ''' a page break.
    ''' </summary>
    Private m_datum_last As String
    Private m_ftHeaderFont As Font = New Font("Arial", 12)
    Private m_fteinsatzFont As Font = New Font("Arial", 12)
    Private m_fttabelleFont As Font = New Font("Arial", 10)
    Private m_ftinfoFont As Font = New Font("Arial", 8)
    Private WithEvents m_PrintDoc As Printing.PrintDocument

    Private Einsatzinfo As String
    Private m_Fußzeile As String
    ''' <summary>
    ''' Number of trailing query columns that are not printed: 11 columns minus 6 leaves indexes 0
    ''' to 5 (Von to ENR).
    ''' </summary>
    Private m_intColsMax As Integer = 6
    Private Druckdatum As String = ""
    Private Disponenten As List(Of cls_disponenten) = New List(Of cls_disponenten)
    Private Dispo_Namen_breite As Integer
    Private Dispo_Kürzel_breite As Integer
    ''' <summary>
    ''' -1 while rows are still printing, 0 when the next page is the signature page, then raised
    ''' once for each signature box drawn.
    ''' </summary>
    Private Printed_disponents As Integer
    ''' <summary>
    ''' Page count from the counting run; shared, so counter can raise it from a shared handler.
    ''' </summary>
    Public Shared count As Integer = 0
    ''' <summary>
    ''' Attached only during Total_Pages; adds one to count for each page the counting run lays out.
    ''' The Math.Max result is discarded.
    ''' </summary>
    Public Shared Sub counter(sender As Object, e As Printing.PrintPageEventArgs)
        Math.Max(Threading.Interlocked.Increment(count), count - 1)
    End Sub
    Private ort As String = ""
    Private Datum As String = ""
    Private ebeginn As String = ""
    Private eende As String = ""
    Private EL As String = ""
    Private Wetter As String = ""

    ''' <summary>
    ''' Resets the counters and widths and builds the footer sentence with the dispatcher name and
    ''' the current time.
    ''' </summary>
    Public Sub INIT()
        count = 0
        Printed_disponents = -1
        Dispo_Namen_breite = 0
        Dispo_Kürzel_breite = 0
        m_intPageHeight = 0
        m_intPageWidth = 0
        m_intRowsToPrint = 0
        m_meldung_Text = ""
        m_datum_last = ""
        m_ftHeaderFont = New Font("Arial", 9.75)
        m_Fußzeile = "Das Einsatztagebuch wurde von " & Funkruf.Dispo_Name & " am " & Date.Now.ToString("dd.MM.yyyy") & " um " & Date.Now.ToString("HH:mm:ss") & " ausgedruckt"
    End Sub
    ''' <summary>
    ''' Puts the paging state back to the first row and first page. EndPrint calls it so the real
    ''' print starts where the counting run started.
    ''' </summary>
    Private Sub reset_pages()
        Printed_disponents = -1
        m_Pages = 0
        m_intRowsToPrint = 0
        m_meldung_Text = ""
        m_datum_last = ""
    End Sub
    ''' <summary>
    ''' Subscribes to the database path change so later queries use the new connection string, then
    ''' loads every piece of data the page layout needs.
    ''' </summary>
    Public Sub New(ByVal _Fahrzeug As String)
        m_Fahrzeug = _Fahrzeug
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        INIT()
        ' Builds the WHERE clause from the print filters read from the XML settings, with true as
        ' the default for each.
        Dim c = Meldungen_aussortieren(CBool(XML_lesen("Stärkedruck", True)), CBool(XML_lesen("Statusdruck", True)), CBool(XML_lesen("Standortdruck", True)), CBool(XML_lesen("atemschutzdruck", True)), CBool(XML_lesen("einsatzdruck", True)), CBool(XML_lesen("Hundedruck", True)), CBool(XML_lesen("Taucherdruck", True)), CBool(XML_lesen("infodruck", True)), True)

        ' A specific vehicle replaces the settings filter completely with a Von/An match.
        If _Fahrzeug <> "%" Then
            c = " Where Von = ? or An = ?"
        End If
        ' Rows are sorted by order_zeit where it is set and by Zeit otherwise, so a message given
        ' a different time stands at that place. The edited column is 1 for such rows and selects
        ' the bold italic font.
        da = New OleDbDataAdapter("SELECT Von, An, Meldung, Zeit, Disponent, ENR,created,edit,del,IIf(IsNull([order_zeit]),[zeit],[order_zeit]) as Order_datum ,IIf(IsNull([order_zeit]),0,1) as edited FROM " & Einsatz_aktuell & c & " ORDER BY IIf(IsNull([order_zeit]),[zeit],[order_zeit]),zeit", con)
        If _Fahrzeug <> "%" Then
            ' OleDb binds the ? placeholders by position, so the two values must be added in the
            ' order of Von and An in the SQL.
            da.SelectCommand.Parameters.AddWithValue("@Von", _Fahrzeug)
            da.SelectCommand.Parameters.AddWithValue("@An", _Fahrzeug)
        End If
        da.Fill(dt)
        bs.DataSource = dt
        ' Reads the incident record for the head of the first page. The same Einsatz_aktuell value
        ' also names the message table in the other queries.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = " & Einsatz_aktuell & ""
        con.Open()
        reader = cmd.ExecuteReader
        ' When more than one record matches, the values of the last one remain.
        While reader.Read
            ort = reader("Straße").ToString
            Datum = CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy")
            ebeginn = CDate(reader("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
            ' A DBNull end time turns into an empty string through ToString, so the inner test
            ' leaves eende empty for an incident that has not ended.
            If IsDBNull(reader("Einsatzende").ToString) Then
                eende = ""
            Else
                If reader("Einsatzende").ToString = "" Then
                    eende = ""
                Else
                    eende = CDate(reader("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                End If
            End If
            EL = reader("Einsatzleiter").ToString
            Wetter = reader("Witterung").ToString
        End While
        reader.Close()
        con.Close()
        ' Lists each dispatcher who wrote at least one message once, with name and short code, for
        ' the signature boxes.
        cmd.CommandText = "SELECT DISTINCT Disponent.Name, Disponent.Kürzel FROM " & Einsatz_aktuell & " INNER JOIN Disponent ON [" & Einsatz_aktuell & "].Disponent = Disponent.Kürzel;"
        con.Open()
        reader = cmd.ExecuteReader
        While reader.Read
            Dim Disponent As cls_disponenten = New cls_disponenten
            Disponent.Kürzel = reader("Kürzel").ToString
            Disponent.Name = reader("Name").ToString
            Disponenten.Add(Disponent)
        End While
        reader.Close()
        con.Close()
        ' Finds the widest name and the widest short code in the table font. Each stored width has
        ' 10 added, and the next text is compared against that padded value.
        For Each Disponent In Disponenten
            Using g = Graphics.FromHwnd(m_DataGridView.Handle)
                Dim sz = g.MeasureString(Disponent.Kürzel, m_fttabelleFont)
                If sz.Width > Dispo_Kürzel_breite Then
                    Dispo_Kürzel_breite = CInt(sz.Width + 10)
                End If
                sz = g.MeasureString(Disponent.Name, m_fttabelleFont)
                If sz.Width > Dispo_Namen_breite Then
                    Dispo_Namen_breite = CInt(sz.Width + 10)
                End If
            End Using
        Next

        Druckdatum = Date.Now.ToString
        ' Upper bound 11 - 6 = 5 gives six entries, one for each printed column 0 to 5.
        ReDim m_arColsWidth((dt.Columns.Count - m_intColsMax))
        ReDim m_arHeaderText((dt.Columns.Count - m_intColsMax))
        m_PrintDoc = New Printing.PrintDocument
        m_PrintDoc.DocumentName = "Funkprotokoll " & Date.Now.ToString("dd_MM_yyyy HH_mm")
    End Sub
    ''' <summary>
    ''' Set by Total_Pages; EndPrint clears count only while this is False.
    ''' </summary>
    Dim counting As Boolean = False

    ''' <summary>
    ''' Counts pages by printing into memory with the given settings. The PrintPage handler runs as
    ''' well and goes through the full layout. The page numbers on the real print depend on this
    ''' count.
    ''' </summary>
    Public Function Total_Pages(settings As Printing.PrinterSettings) As Integer
        counting = True
        m_PrintDoc.PrinterSettings = settings
        ' The preview controller renders pages without sending them to a printer, so the counting
        ' run produces no paper.
        m_PrintDoc.PrintController = New Printing.PreviewPrintController()
        AddHandler m_PrintDoc.PrintPage, AddressOf counter
        m_PrintDoc.Print()
        RemoveHandler m_PrintDoc.PrintPage, AddressOf counter
        m_PrintDoc.Dispose()
        Return count
    End Function


    ''' <summary>
    ''' Prints in landscape. Without the standard printer setting, the user picks a printer first,
    ''' and the page count is taken with that printer's settings so the "Seite x von y" figures
    ''' match its page size.
    ''' </summary>
    Public Sub Print()
        If CBool(XML_lesen("Standarddrucker", False)) = False Then
            Dim PrintDBox As New PrintDialog
            m_PrintDoc.DefaultPageSettings.Landscape = True
            PrintDBox.Document = m_PrintDoc
            PrintDBox.AllowSomePages = False
            Dim result As DialogResult = PrintDBox.ShowDialog
            If result = DialogResult.Abort Then Exit Sub
            If result = DialogResult.Cancel Then Exit Sub
            If result = DialogResult.OK Then
                m_PrintDoc.PrinterSettings = PrintDBox.PrinterSettings
                m_TotalPages = Total_Pages(PrintDBox.PrinterSettings)
                ' The standard controller prints without showing a progress window.
                m_PrintDoc.PrintController = New Printing.StandardPrintController
                m_PrintDoc.Print()
            End If
        Else
            ' The standard printer is used without a dialog, as in the program's other prints.
            m_PrintDoc.DefaultPageSettings.Landscape = True
            m_TotalPages = Total_Pages(m_PrintDoc.PrinterSettings)
            m_PrintDoc.PrintController = New Printing.StandardPrintController
            m_PrintDoc.Print()
        End If
    End Sub
#Disable Warning IDE1006 ' Benennungsstile
    ''' <summary>
    ''' Runs after both the counting run and the real print and clears the paging state so the next
    ''' run starts at row 0.
    ''' </summary>
    Sub EndPrint(sender As Object, e As Printing.PrintEventArgs) Handles m_PrintDoc.EndPrint
#Enable Warning IDE1006 ' Benennungsstile
        reset_pages()
        If counting = False Then
            count = 0
        End If
    End Sub
    ''' <summary>
    ''' Shows the log in a maximized preview window at 100% zoom, after counting pages with the
    ''' changed paper size.
    ''' </summary>
    Public Sub Preview()
        Dim PVD As New PrintPreviewDialog
        ' Swaps the width and height of the current paper to lay the page out in landscape; the page
        ' is not turned as well, which would make it portrait again.
        m_PrintDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize("A4 Q", m_PrintDoc.DefaultPageSettings.PaperSize.Height, m_PrintDoc.DefaultPageSettings.PaperSize.Width)
        m_PrintDoc.DefaultPageSettings.Landscape = False
        m_TotalPages = Total_Pages(m_PrintDoc.PrinterSettings)
        PVD.Document = m_PrintDoc
        PVD.WindowState = FormWindowState.Maximized
        PVD.PrintPreviewControl.Zoom = 1
        PVD.PrintPreviewControl.UseAntiAlias = True
        PVD.Name = "Druchvorschau"
        PVD.Icon = Funkruf.Icon
        PVD.VerticalScroll.SmallChange = 1
        PVD.VerticalScroll.LargeChange = 1
        PVD.ShowDialog()
    End Sub
    ''' <summary>
    ''' Also runs when Funkruf reports a new database path; the next query opens with the new
    ''' connection string.
    ''' </summary>
    Private Sub db_connection()
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
    End Sub
#Disable Warning IDE1006 ' Benennungsstile
    ''' <summary>
    ''' Lays out one page. It draws the incident head, the column headers unless this is the
    ''' signature page, the rows and then the footer. The rows pick up from the state that the
    ''' previous page left behind.
    ''' </summary>
    Private Sub m_PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDoc.PrintPage
#Enable Warning IDE1006 ' Benennungsstile
        mehrfachverwendet.Druckseite(e)
        ' Visible bounds give the printable size of the page in page units.
        m_TotalPageWidth = CInt(e.Graphics.VisibleClipBounds.Width)
        m_TotalPageHeight = CInt(e.Graphics.VisibleClipBounds.Height)
        ' Mono gives a printer's Graphics no visible bounds (0 x 0): the page is then the margin bounds and their margins.
        If m_TotalPageHeight = 0 Then m_TotalPageWidth = e.MarginBounds.Right + e.MarginBounds.Left : m_TotalPageHeight = e.MarginBounds.Bottom + e.MarginBounds.Top

        ' Example: a page of 1100 x 850 with 100 margins on all sides gives 650 usable height and
        ' 900 usable width.
        m_intPageHeight = m_TotalPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - m_PrintDoc.DefaultPageSettings.Margins.Top
        m_intPageWidth = m_TotalPageWidth - m_PrintDoc.DefaultPageSettings.Margins.Left - m_PrintDoc.DefaultPageSettings.Margins.Right

        ' Highest printed column index, 5 for the eleven query columns.
        Dim ColMax = dt.Columns.Count - m_intColsMax
        ' Column widths and the full incident head are set only on the first page of a run; later
        ' pages reuse the widths and show a shorter head.
        If m_Pages = 0 Then
            ' Runs downward so that column 1 already has its width when column 0 is measured,
            ' because GetColumnsSize compares against it.
            For intIndex = ColMax To 0 Step -1
                If Not intIndex = 2 Then
                    m_arColsWidth(intIndex) = GetColumnsSize(intIndex)
                End If
                m_arHeaderText(intIndex) = GetHeaderText(intIndex)
            Next
            ' The message column takes the remaining width. Example: 900 usable width with other
            ' columns of 120, 120, 150, 90 and 60 leaves 360 for the messages.
            m_arColsWidth(2) = m_intPageWidth - m_arColsWidth(0) - m_arColsWidth(1) - m_arColsWidth(3) - m_arColsWidth(4) - m_arColsWidth(5)
            m_arHeaderText(2) = GetHeaderText(2)
            ' First-page head: location, incident leader and weather on the left, start and end on
            ' the right.
            Dim txt As String = "Einsatzort: " & ort & vbNewLine &
                    "Einsatzleiter: " & EL & vbNewLine &
                    "Wetter: " & Wetter

            Dim sz1 = e.Graphics.MeasureString(txt, m_fteinsatzFont)
            e.Graphics.DrawString(txt, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top)
            Dim txt1 As String = "Einsatzbeginn: " & ebeginn & vbNewLine &
                  "Einsatzende:" & eende
            Dim sz = e.Graphics.MeasureString(txt1, m_fteinsatzFont)
            ' Right-aligned by subtracting the measured text width from the right margin edge.
            e.Graphics.DrawString(txt1, m_fteinsatzFont, Brushes.Black, m_TotalPageWidth - m_PrintDoc.DefaultPageSettings.Margins.Right - sz.Width, m_PrintDoc.DefaultPageSettings.Margins.Top)
        Else
            ' Later pages only repeat location and start so the table can begin higher.
            Dim txt1 As String = "Einsatzort: " & ort
            Dim sz = e.Graphics.MeasureString(txt1, m_fteinsatzFont)
            e.Graphics.DrawString(txt1, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top)
            Dim txt2 As String = "Einsatzbeginn: " & ebeginn
            Dim sz1 = e.Graphics.MeasureString(txt2, m_fteinsatzFont)
            e.Graphics.DrawString(txt2, m_fteinsatzFont, Brushes.Black, m_TotalPageWidth - m_PrintDoc.DefaultPageSettings.Margins.Right - sz1.Width, m_PrintDoc.DefaultPageSettings.Margins.Top)
        End If
        PrintHeader(e.Graphics)
        PrintRows(e)

        Dim m As New Drawing2D.Matrix
        Dim newPath As New Drawing2D.GraphicsPath
        ' Red logo polygon 30 wide and 40 high, moved to the lower-left margin corner, with the
        ' program title to its right.
        newPath.AddPolygon({New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        m.Translate(m_PrintDoc.DefaultPageSettings.Margins.Left, m_TotalPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30)
        newPath.Transform(m)
        e.Graphics.FillPath(Brushes.Red, newPath)
        e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 40, m_TotalPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30)
        e.Graphics.DrawString("Stand: " & Druckdatum, schrift, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left + 40, m_TotalPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 5)

        ' The width is measured with the total in both places, so the page number stands at the
        ' same right-aligned place on every page.
        Dim seitenzahl = e.Graphics.MeasureString("Seite " & m_TotalPages & " von " & m_TotalPages, New Font("Arial", 12))
        ' m_Pages has already been raised by PrintRows, so this is the 1-based number of the
        ' current page.
        Dim seitenText = "Seite " & m_Pages & " von " & m_TotalPages
        e.Graphics.DrawString(seitenText, New Font("Arial", 12), Brushes.Blue, m_TotalPageWidth - m_PrintDoc.DefaultPageSettings.Margins.Right - seitenzahl.Width, m_TotalPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 5)
    End Sub
    ''' <summary>
    ''' Draws the column names across the table start: 75 below the top margin on the first page and
    ''' 25 on later pages. The signature page gets none.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As Graphics)
        If Printed_disponents = -1 Then
            Dim intCurrentX As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left
            Dim intCurrentY As Integer
            If m_Pages = 0 Then
                intCurrentY = m_PrintDoc.DefaultPageSettings.Margins.Top + 75

            Else
                intCurrentY = m_PrintDoc.DefaultPageSettings.Margins.Top + 25

            End If
            For intIndex = 0 To m_arHeaderText.Length - 1
                g.DrawString(m_arHeaderText(intIndex), m_ftHeaderFont, Brushes.Blue, intCurrentX, intCurrentY)
                intCurrentX += m_arColsWidth(intIndex)
            Next 'Spaltenüberschriften aufgezeigt
        End If
    End Sub
    Dim schrift As Font = New Font("Arial", 12)
    ''' <summary>
    ''' Fills the page with rows from m_intRowsToPrint onward and sets HasMorePages. When all rows
    ''' are done, it adds the signature page. Each text line takes 15 units and each row is followed
    ''' by a gap of 30. A page is full once y passes the usable height minus 30.
    ''' </summary>
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ColMax = dt.Columns.Count - m_intColsMax
        Dim RowMax As Integer = dt.Rows.Count - 1
        Dim intCurrentX As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left
        ' Table rows start 50 below the column headers: top + 125 on the first page and top + 75
        ' on later ones.
        Dim intCurrentY As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        If m_Pages = 0 Then
            intCurrentY = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            intCurrentY = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If

        m_Pages += 1
        For j As Integer = m_intRowsToPrint To RowMax
            'Zelleninhalt am Drucker ausgeben

            Dim speechern As Double = 0
            ' Rows whose time was changed (edited = 1) print in bold italic.
            If dt.Rows(j).Item(10).ToString = "1" Then
                m_fttabelleFont = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Italic)
            Else
                m_fttabelleFont = New Font("Arial", 10)

            End If
            ' A deleted row prints struck through, even if it was also edited.
            If Not dt.Rows(j).Item(8).ToString = "" Then
                m_fttabelleFont = New Font("Arial", 10, FontStyle.Strikeout)
            End If
            ' A message left over from the previous page goes first, in the message column under a
            ' "continued from page" note. Zeit, Disponent and ENR are not repeated for it.
            If Not m_meldung_Text = "" Then

                intCurrentX = m_arColsWidth(0) + m_arColsWidth(1) + m_PrintDoc.DefaultPageSettings.Margins.Left
                Dim Zeile As New System.Text.StringBuilder
                Dim Zeile1 As New System.Text.StringBuilder
                e.Graphics.DrawString("Fortsetzung von Seite " & m_Pages - 1, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                intCurrentY += 30
                ' Wraps the text one character at a time. A CR LF pair ends the line, and
                ' overflowing the column width less 30 breaks it at the last space. Each finished
                ' line moves y down by 15 and raises speechern.
                Do
                    ' vbNewLine is two characters, so two are removed before the next line starts.
                    If m_meldung_Text.StartsWith(vbNewLine) Then
                        m_meldung_Text = m_meldung_Text.Substring(2, m_meldung_Text.Length - 2)


                        Dim z = Zeile.ToString

                        e.Graphics.DrawString(z, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                        Zeile = New System.Text.StringBuilder()
                        speechern += 1
                        intCurrentY += 15
                        If intCurrentY > m_intPageHeight - 30 Then
                            Exit Do
                        End If
                    Else
                        Zeile.Append(m_meldung_Text.Chars(0))
                        m_meldung_Text = m_meldung_Text.Remove(0, 1)
                        Dim txt = Zeile.ToString
                        ' The text past the last space goes back to the front of the remaining
                        ' message and starts the next line. A word with no space is drawn whole
                        ' with a hyphen added.
                        If e.Graphics.MeasureString(txt, m_fttabelleFont).Width > m_arColsWidth(2) - 30 Then
                            txt = txt.TrimEnd()
                            Dim breaker As Integer = txt.LastIndexOf(" ")
                            If breaker = -1 Then txt = txt & "-" Else m_meldung_Text = txt.Substring(breaker + 1) + m_meldung_Text : txt = txt.Remove(breaker)
                            e.Graphics.DrawString(txt, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                            intCurrentY += 15
                            speechern += 1
                            If intCurrentY > m_intPageHeight - 30 Then
                                Exit Do
                            End If
                            Zeile = New System.Text.StringBuilder()
                        End If
                    End If
                Loop While m_meldung_Text.Length > 0
                ' Unless the loop stopped at the page end, the text is used up and its last line goes here.
                If Not intCurrentY > m_intPageHeight - 30 Then
                    e.Graphics.DrawString(Zeile.ToString().Trim(" "c), m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                    m_meldung_Text = ""
                    m_intRowsToPrint = j + 1
                End If
            Else
                ' Before the first row of a new day, this prints a line naming both dates with
                ' their weekdays in the current culture. The first row of the run only records its
                ' date.
                If Not dt.Rows(j).Item(9) Is Nothing Then
                    Dim test = CDate(dt.Rows(j).Item(9).ToString).ToString("dd.MM.yyyy")
                    If test <> m_datum_last Then
                        If Not m_datum_last = "" Then
                            ' No extra space is added when the row is the first on a later page.
                            If Not intCurrentY = m_PrintDoc.DefaultPageSettings.Margins.Top + 75 Then
                                intCurrentY += 30
                            End If
                            e.Graphics.DrawString("Tageswechsel " & m_datum_last & " (" & CDate(m_datum_last).ToString("dddd") & ") -> " & test & " (" & CDate(test).ToString("dddd") & ")", m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                            m_datum_last = test
                            intCurrentY += 60
                        Else
                            m_datum_last = test
                        End If
                    End If
                End If
                ' Estimates the row's height from its start plus 15 for each created, edited or
                ' deleted note. This check subtracts the bottom margin as well, so it is stricter
                ' than the wrap loop.
                Dim test1 As Integer = intCurrentY

                If Not dt.Rows(j).Item(6) Is Nothing Then
                    If Not dt.Rows(j).Item(6).ToString = "" Then test1 += 15
                End If
                If Not dt.Rows(j).Item(7) Is Nothing Then
                    If Not dt.Rows(j).Item(7).ToString = "" Then test1 += 15
                End If
                If Not dt.Rows(j).Item(8) Is Nothing Then
                    If Not dt.Rows(j).Item(8).ToString = "" Then test1 += 15
                End If
                ' The row does not fit: the page ends without drawing it, and m_intRowsToPrint
                ' still points to it.
                If test1 > (m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30) Then
                    e.HasMorePages = True


                    Exit Sub
                End If

                ' Draws the six cells left to right, moving x by each column width.
                For intIndex = 0 To ColMax

                    Dim Zelleninhalt As String = dt.Rows(j)(intIndex).ToString
                    If intIndex = 2 Then
                        Dim Zeile = New System.Text.StringBuilder()
                        Dim ZeileDisplay = New System.Text.StringBuilder()
                        ' A row cut in this column keeps its rest in m_meldung_Text; otherwise the
                        ' cell text starts the wrap.
                        If m_meldung_Text = "" Then
                            m_meldung_Text = Zelleninhalt
                        End If

                        Do
                            If m_meldung_Text.StartsWith(vbNewLine) Then
                                m_meldung_Text = m_meldung_Text.Substring(2, m_meldung_Text.Length - 2)
                                Dim xc = Zeile.ToString
                                e.Graphics.DrawString(xc, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                                Zeile = New System.Text.StringBuilder
                                speechern += 1
                                intCurrentY += 15
                                If intCurrentY > m_intPageHeight - 30 Then
                                    Exit Do
                                End If
                            Else
                                Zeile.Append(m_meldung_Text.Chars(0))
                                m_meldung_Text = m_meldung_Text.Remove(0, 1)
                                Dim txt = Zeile.ToString
                                If e.Graphics.MeasureString(txt, m_fttabelleFont).Width > m_arColsWidth(2) - 30 Then
                                    txt = txt.TrimEnd()
                                    Dim breaker As Integer = txt.LastIndexOf(" ")
                                    If breaker = -1 Then txt = txt & "-" Else m_meldung_Text = txt.Substring(breaker + 1) + m_meldung_Text : txt = txt.Remove(breaker)
                                    e.Graphics.DrawString(txt, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                                    intCurrentY += 15
                                    speechern += 1
                                    If intCurrentY > m_intPageHeight - 30 Then
                                        Exit Do
                                    End If
                                    Zeile = New System.Text.StringBuilder()
                                End If
                            End If
                        Loop While m_meldung_Text.Length > 0
                        ' The last partial line is drawn only if it fits with 10 points to spare. If the text ran
                        ' out above the page end without it, that line is kept for the next page.
                        If intCurrentY + 10 < m_intPageHeight - 30 Then
                            e.Graphics.DrawString(Zeile.ToString().Trim(" "c), m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                            m_meldung_Text = ""
                        ElseIf intCurrentY <= m_intPageHeight - 30 Then
                            m_meldung_Text = Zeile.ToString()
                        End If
                    Else

                        ' Zeit, Disponent and ENR are drawn at the row's first line by moving y up
                        ' by the lines the message used, then back down. Example: a message of
                        ' three lines gives speechern = 2, so they go 30 back up.
                        If intIndex = 3 Or intIndex = 4 Or intIndex = 5 Then
                            intCurrentY = CInt(intCurrentY - (speechern * 15))

                        End If
                        If intIndex = 3 Then
                            ' Zeit is shown as time and two-digit date.
                            Zelleninhalt = CDate(Zelleninhalt).ToString("HH:mm:ss | dd.MM.yy")
                        End If
                        e.Graphics.DrawString(Zelleninhalt, m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
                        If intIndex = 3 Or intIndex = 4 Or intIndex = 5 Then
                            intCurrentY = CInt(intCurrentY + (speechern * 15))
                        End If
                    End If

                    intCurrentX += m_arColsWidth(intIndex)
                Next
            End If
            ' The notes under a row appear only once the whole message has been printed.
            If m_meldung_Text = "" Then

                If Not dt.Rows(j).Item(6) Is Nothing Then
                    If Not dt.Rows(j).Item(6).ToString = "" Then
                        ' The creation note appears only when creation time and message time
                        ' differ to the second. It shows the row's dispatcher in the Disponent
                        ' column.
                        If Not CDate(dt.Rows(j).Item(6).ToString).ToString("HH:mm:ss | dd.MM.yy") = CDate(dt.Rows(j).Item(3).ToString).ToString("HH:mm:ss | dd.MM.yy") Then
                            intCurrentY += 15
                            intCurrentX = m_arColsWidth(0) + m_arColsWidth(1) + m_PrintDoc.DefaultPageSettings.Margins.Left
                            e.Graphics.DrawString("Meldung erstellt am:", m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                            intCurrentX += m_arColsWidth(2)
                            e.Graphics.DrawString(CDate(dt.Rows(j).Item(6).ToString).ToString("HH:mm:ss | dd.MM.yy"), m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                            intCurrentX += m_arColsWidth(3)
                            e.Graphics.DrawString(dt.Rows(j).Item(4).ToString, m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)

                        End If
                    End If
                End If
                If Not dt.Rows(j).Item(7) Is Nothing Then
                    If Not dt.Rows(j).Item(7).ToString = "" Then
                        intCurrentY += 15
                        intCurrentX = m_arColsWidth(0) + m_arColsWidth(1) + m_PrintDoc.DefaultPageSettings.Margins.Left
                        e.Graphics.DrawString("Meldung geändert am:", m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                        intCurrentX += m_arColsWidth(2)
                        ' Edit and delete cells hold "who@time": part 1 is parsed as the time,
                        ' part 0 is printed in the Disponent column.
                        e.Graphics.DrawString(CDate(dt.Rows(j).Item(7).ToString.Split("@"c)(1)).ToString("HH:mm:ss | dd.MM.yy"), m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                        intCurrentX += m_arColsWidth(3)
                        e.Graphics.DrawString(dt.Rows(j).Item(7).ToString.Split("@"c)(0), m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)

                    End If
                End If
                If Not dt.Rows(j).Item(8) Is Nothing Then
                    If Not dt.Rows(j).Item(8).ToString = "" Then
                        intCurrentY += 15
                        intCurrentX = m_arColsWidth(0) + m_arColsWidth(1) + m_PrintDoc.DefaultPageSettings.Margins.Left
                        e.Graphics.DrawString("Meldung gelöscht am:", m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                        intCurrentX += m_arColsWidth(2)
                        e.Graphics.DrawString(CDate(dt.Rows(j).Item(8).ToString.Split("@"c)(1)).ToString("HH:mm:ss | dd.MM.yy"), m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)
                        intCurrentX += m_arColsWidth(3)
                        e.Graphics.DrawString(dt.Rows(j).Item(8).ToString.Split("@"c)(0), m_ftinfoFont, Brushes.Black, intCurrentX, intCurrentY)

                    End If
                End If
            End If

            'Positionszähler zurücsetzen und zum nächsten Datensatz weitergehen
            intCurrentX = m_PrintDoc.DefaultPageSettings.Margins.Left
            ' Gap of 30 before the next row.
            intCurrentY += 30

            ' m_intRowsToPrint advances only once the message is complete, so a message cut at the
            ' page end resumes at the same row, the last row too.
            If intCurrentY > m_intPageHeight - 30 Then
                ' More pages follow while rows remain or a message is unfinished; an unfinished
                ' message leaves the row index where it is.
                If m_intRowsToPrint < RowMax Or m_meldung_Text <> "" Then
                    e.HasMorePages = True
                    If m_meldung_Text = "" Then
                        m_intRowsToPrint = j + 1
                    End If
                    Exit Sub
                ElseIf m_meldung_Text = "" Then
                    ' The last row is done at the page end too, so a signature page does not print it again.
                    m_intRowsToPrint = j + 1
                End If
            Else
                If m_meldung_Text = "" Then
                    m_intRowsToPrint = j + 1
                End If
                ' Ending the pages here is provisional; a later row that reaches the page end sets
                ' it back to True.
                e.HasMorePages = False
            End If

        Next
        ' On the signature page the row loop draws nothing because every row is past
        ' m_intRowsToPrint, so the statement begins at the top of the table area.
        If Printed_disponents = 0 Then
            e.Graphics.DrawString("Mit meiner Unterschrift bestätige ich die Richtigkeit meiner Angaben", m_fttabelleFont, Brushes.Black, intCurrentX, intCurrentY)
            intCurrentY += 25
            For Disponent_Nr As Integer = Printed_disponents To Disponenten.Count - 1
                ' Each box spans the usable width and is 50 high. Two dividers split it into name,
                ' short code and an empty field for the signature.
                e.Graphics.DrawRectangle(Pens.Black, intCurrentX, intCurrentY, m_intPageWidth, 50)
                ' The name field is 20 wider than the widest measured name, and the code field
                ' likewise.
                e.Graphics.DrawLine(Pens.Black, intCurrentX + 20 + Dispo_Namen_breite, intCurrentY, intCurrentX + 20 + Dispo_Namen_breite, intCurrentY + 50)
                e.Graphics.DrawLine(Pens.Black, intCurrentX + 20 + Dispo_Namen_breite + 20 + Dispo_Kürzel_breite, intCurrentY, intCurrentX + 20 + Dispo_Namen_breite + 20 + Dispo_Kürzel_breite, intCurrentY + 50)
                intCurrentY += 25
                e.Graphics.DrawString(Disponenten(Disponent_Nr).Name, m_fttabelleFont, Brushes.Black, intCurrentX + 10, intCurrentY)
                e.Graphics.DrawString(Disponenten(Disponent_Nr).Kürzel, m_fttabelleFont, Brushes.Black, intCurrentX + 20 + Dispo_Namen_breite + 10, intCurrentY)
                intCurrentY += 25
                Printed_disponents += 1
            Next
            e.HasMorePages = False
        End If
        ' After the last row, any dispatchers still without a box get a page of their own:
        ' HasMorePages is set and Printed_disponents switches from -1 to 0. No dispatchers means
        ' no signature page.
        If Disponenten.Count > 0 And Printed_disponents < Disponenten.Count Then
            If e.HasMorePages = False Then
                e.HasMorePages = True
                Printed_disponents = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Column headers are the query's column names.
    ''' </summary>
    Private Function GetHeaderText(ByVal col As Integer) As String
        Return dt.Columns(col).ColumnName
    End Function
    ''' <summary>
    ''' Widest text of a column in its header or cells, with 10 padding for the header and 30 for
    ''' cells. It measures the header and every row but the last.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim maxSZ As Single = 100
        Dim RowMax As Integer = dt.Rows.Count - 2

        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)


            Dim sz2 = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            ' The header width replaces the starting value of 100, so the header sets the minimum.
            maxSZ = sz2.Width + 10

            For j As Integer = 0 To RowMax
                Dim sz = g.MeasureString(dt.Rows(j)(col).ToString, m_fttabelleFont)
                If sz.Width > maxSZ Then
                    ' A Von cell in a row with an empty An can run on into the An column. That row
                    ' widens column 0 only if its text is wider than both columns together, and
                    ' then gets no padding.
                    If col = 0 Then
                        If dt.Rows(j).Item(1).ToString = "" Then


                            If m_arColsWidth(1) + maxSZ < sz.Width Then maxSZ = sz.Width
                        Else
                            maxSZ = sz.Width + 30
                        End If
                    Else
                        maxSZ = sz.Width + 30
                    End If


                End If
            Next
        End Using

        Return CInt(maxSZ)
    End Function

    ''' <summary>
    ''' Dispatcher name and short code for one signature box.
    ''' </summary>
    Public Class cls_disponenten
        Public Name As String
        Public Kürzel As String
    End Class
End Class
