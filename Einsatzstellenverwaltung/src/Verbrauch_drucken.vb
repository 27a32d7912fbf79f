' Prints the rows of a DataGridView as a landscape consumption list, topped by operation details
' read from the Einsatz table over OleDb. Print measures every column except column 0 and starts
' the job. The PrintPage handler then queries the current operation again for each page, draws a
' full header block on page one and a shorter one after, and hands off to PrintHeader and
' PrintRows. PrintRows advances the shared page counter and stores in m_intRowsToPrint where the
' next page resumes. EndPrint resets the counter and drops the database-path handler so the
' instance can print again.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Friend Class Verbrauch_drucken

    ''' <summary>
    ''' Pages already finished in the current job. It is 0 while page one is drawn, so PrintPage and
    ''' PrintHeader use it to pick the first-page layout; PrintRows raises it and EndPrint sets it
    ''' back to 0.
    ''' </summary>
    Private m_Pages As Integer
    Private m_intTotalWidth As Integer
    Private m_intPageHeight As Integer
    Private m_intPageWidth As Integer
    ''' <summary>
    ''' Index of the grid row where the next page starts; it returns to 0 once the last row is
    ''' drawn.
    ''' </summary>
    Private m_intRowsToPrint As Integer
    ''' <summary>
    ''' Per-column widths, indexed like the grid's columns; Print never fills entry 0, so its width
    ''' stays 0.
    ''' </summary>
    Private m_arColsWidth As Integer()
    Private m_arHeaderText As String()

    Private m_ftHeaderFont As New Font("Arial", 12)
    Private m_fteinsatzFont As New Font("Arial", 12)
    Private m_fttabelleFont As New Font("Arial", 10)

    Private m_DataGridView As DataGridView
    Private WithEvents m_PrintDoc As PrintDocument
    Dim con As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim reader As OleDb.OleDbDataReader
    Dim Einsatzinfo As String
    Sub New()
        m_Pages = 0
        m_intTotalWidth = 0
        m_intPageHeight = 0
        m_intPageWidth = 0
        m_intRowsToPrint = 0
        ' Replaces the 12-point font from the field initializer, so headers are measured and drawn
        ' at 9.75.
        m_ftHeaderFont = New Font("Arial", 9.75)
    End Sub

    ''' <summary>
    ''' Sizes both arrays to the grid's column count; Print relies on the grid set here.
    ''' </summary>
    Sub New(ByVal dgv As DataGridView)
        Me.New()
        m_DataGridView = dgv
        ReDim m_arColsWidth(m_DataGridView.ColumnCount - 1)
        ReDim m_arHeaderText(m_DataGridView.ColumnCount - 1)
    End Sub

    Public Sub Print()
        m_PrintDoc = New PrintDocument
        m_PrintDoc.DocumentName = "Verbrauch " + DateTime.Now.ToString("dd_MM_yyyy HH_mm")
        ' When the stored Standarddrucker setting is true, no dialog is shown and the document
        ' keeps its default printer.
        If Not CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) Then
            Dim dlg As New PrintDialog
            dlg.Document = m_PrintDoc
            dlg.AllowSomePages = False

            Dim dlgResult As DialogResult = dlg.ShowDialog
            ' Abort and Cancel end without printing; any other result goes on to print, and only
            ' Yes copies the dialog's settings explicitly.
            If dlgResult = DialogResult.Abort Then
                Exit Sub
            ElseIf dlgResult = DialogResult.Cancel Then
                Exit Sub
            ElseIf dlgResult = DialogResult.Yes Then
                m_PrintDoc.PrinterSettings = dlg.PrinterSettings
            End If
        End If
        ' Landscape is forced after the dialog, whatever was chosen there.
        If m_PrintDoc.DefaultPageSettings.Landscape = False Then
            m_PrintDoc.DefaultPageSettings.Landscape = True
        End If
        AddHandler m_PrintDoc.EndPrint, AddressOf EndPrint
        ' Starts at 1, like PrintRows, so grid column 0 is neither measured nor printed.
        For i = 1 To m_DataGridView.ColumnCount - 1
            m_arColsWidth(i) = GetColumnsSize(i)
            m_arHeaderText(i) = GetHeaderText(i)
            m_intTotalWidth += m_arColsWidth(i)
        Next i
        m_PrintDoc.Print()
    End Sub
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
        ' Removing before adding keeps a single subscription even though this runs on every page;
        ' EndPrint removes it when the job ends.
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        AddHandler Funkruf.update_DB_Pfad, AddressOf db_connection
        db_connection()
        ' The operation is queried again for every page; the positional ? is filled from the one
        ' parameter added below.
        cmd.CommandText = "select * from Einsatz where Einsatznummer = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Einsatznummer", Variable.Einsatz_aktuell)
        Dim Strasse As String = ""
        Dim datum2 As String = ""
        Dim datum As String = ""
        Dim Ende As String = ""
        Dim Einsatzleiter As String = ""
        Dim Wetter As String = ""
        Dim Font12 As New Drawing.Font("Arial", 12)
        con.Open()
        Try
            reader = cmd.ExecuteReader
            ' If several rows match, the values of the last row read are used.
            Do While reader.Read
                Strasse = reader("Straße").ToString
                datum2 = CDate(reader("Einsatzbeginn")).ToString("dd.MM.yyyy")
                datum = CDate(reader("Einsatzbeginn")).ToString("HH:mm | dd.MM.yyyy")
                ' DBNull's ToString gives an empty string, so a missing end time reaches the empty
                ' check below and Ende stays blank.
                If IsDBNull(reader("Einsatzende").ToString) = True Then
                    Ende = ""
                Else
                    If reader("Einsatzende").ToString = "" Then
                        Ende = ""
                    Else
                        Ende = CDate(reader("Einsatzende")).ToString("HH:mm | dd.MM.yyyy")
                    End If
                End If
                Einsatzleiter = reader("Einsatzleiter").ToString
                Wetter = reader("Witterung").ToString
            Loop
        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        ' m_Pages is still 0 on the first page here because PrintRows raises it only later in this
        ' handler.
        If m_Pages = 0 Then
            Dim Kopftext As String = "Einsatzort: " + Strasse + vbCrLf + "Einsatzleiter: " + Einsatzleiter + vbCrLf + "Wetter: " + Wetter
            e.Graphics.DrawString(Kopftext, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString("Einsatzbeginn:" + vbCrLf + "Einsatzende:", m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 430, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            e.Graphics.DrawString(datum + vbCrLf + Ende, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 550, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)

        Else
            Dim Kopftext As String = "Einsatzort: " + Strasse
            e.Graphics.DrawString(Kopftext, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Left, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
            Dim Datum_Zeit As String = "Datum: " + datum2
            e.Graphics.DrawString(Datum_Zeit, m_fteinsatzFont, Brushes.Black, m_PrintDoc.DefaultPageSettings.Margins.Right + 500, m_PrintDoc.DefaultPageSettings.Margins.Top - 25)
        End If
        ' PrintHeader has to run before PrintRows, which increments m_Pages and would move the
        ' titles to the later-page position.
        PrintHeader(e.Graphics)
        'Und die eigentlichen Zeilen
        PrintRows(e)
        'Unten rechts soll noch die Seitenzahl erscheinen
        e.Graphics.DrawString("Die Verbrauchsübersicht wurde von " + Funkruf.Dispo_Name + " am " + DateTime.Now.ToString("dd.MM.yyyy") + " um " + DateTime.Now.ToString("HH:mm:ss") + " ausgedruckt", Font12, Brushes.Black, 115, m_intPageHeight - 95)
        e.Graphics.DrawImage(Funkruf.Icon.ToBitmap, 115, m_intPageHeight - 70, 40, 40)
        e.Graphics.DrawString(Funkruf.Text, Font12, Brushes.Black, 160, m_intPageHeight - 70)
        ' PrintRows has already incremented m_Pages, so the first page shows Seite 1.
        e.Graphics.DrawString("Seite " & m_Pages.ToString, Font12, Brushes.Blue, 750, m_intPageHeight - 70)
        Font12.Dispose()
    End Sub
    Private Sub PrintHeader(ByVal g As Graphics)
        Dim X As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim Y As Integer
        ' Titles sit 50 units lower on page one to clear the three-line header block; PrintRows
        ' starts rows 50 below them.
        If m_Pages = 0 Then
            Y = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        Else
            Y = m_PrintDoc.DefaultPageSettings.Margins.Top + 25
        End If

        ' Starts at 0, where the unfilled first entry has width 0, so the first measured column
        ' starts at the left edge.
        For i As Integer = 0 To m_arHeaderText.Length - 1
            g.DrawString(m_arHeaderText(i), m_ftHeaderFont, Brushes.Blue, X, Y)
            X += m_arColsWidth(i)
        Next i
    End Sub
    Private Sub PrintRows(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim cols As Integer = m_DataGridView.ColumnCount - 1
        Dim rows As Integer = m_DataGridView.RowCount - 1
        Dim X As Integer = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
        Dim Y As Integer = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        If m_Pages = 0 Then
            Y = m_PrintDoc.DefaultPageSettings.Margins.Top + 125
        Else
            Y = m_PrintDoc.DefaultPageSettings.Margins.Top + 75
        End If
        m_Pages += 1

        ' Each row moves Y down by 30, and the page breaks once Y passes the bottom margin minus
        ' 30 while rows remain. Example with page height 850 and margins of 100: page one starts
        ' at Y 225 with a limit of 720, after 17 rows Y is 735, so index 17 opens page two.
        For intRow As Integer = m_intRowsToPrint To rows
            Dim i As Integer = 0
            For intCol As Integer = 1 To cols
                Dim strText = m_DataGridView.Rows(intRow).Cells(intCol).Value.ToString
                e.Graphics.DrawString(strText, m_fttabelleFont, Brushes.Black, X, Y)
                X += m_arColsWidth(intCol)
            Next
            X = m_PrintDoc.DefaultPageSettings.Margins.Left - 30
            Y += 30
            If (Y > m_intPageHeight - m_PrintDoc.DefaultPageSettings.Margins.Bottom - 30) AndAlso intRow < rows Then
                e.HasMorePages = True
                m_intRowsToPrint = intRow + 1
                Exit For
            Else
                ' Reset on every row that does not break, so after the last row the job ends and a
                ' later Print starts at row 0.
                e.HasMorePages = False
                m_intRowsToPrint = 0
            End If
        Next
    End Sub


    Private Function GetHeaderText(ByVal col As Integer) As String
        Return m_DataGridView.Columns(col).HeaderText
    End Function

    ''' <summary>
    ''' Starts at the header text width plus 10 and grows to a cell's width plus 30 whenever a cell
    ''' is wider than the current value. Example: a header of 60 gives 70, a cell of 80 gives 110,
    ''' and a later cell of 100 leaves 110.
    ''' </summary>
    Private Function GetColumnsSize(ByVal col As Integer) As Integer
        Dim w As Single = 100.0F
        Dim rows As Integer = m_DataGridView.RowCount - 1
        ' Measures with the grid's screen Graphics, before any printer page exists.
        Using g As Graphics = Graphics.FromHwnd(m_DataGridView.Handle)
            'Zuerst die Größe der Header Cell
            Dim s As SizeF = g.MeasureString(GetHeaderText(col), m_ftHeaderFont)
            w = s.Width + 10.0F

            'Dann die Größe aller anderen Cells upd mit der Header Zell vergleichen
            For i As Integer = 0 To rows
                s = g.MeasureString(m_DataGridView.Rows(i).Cells(col).Value.ToString, m_fttabelleFont)
                If s.Width > w Then w = s.Width + 30.0
            Next i
        End Using

        Return CInt(w)
    End Function


    ''' <summary>
    ''' Runs when each job ends; without this reset a second print would start with the later-page
    ''' layout and numbering.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        m_Pages = 0
        RemoveHandler Funkruf.update_DB_Pfad, AddressOf db_connection
    End Sub

End Class
