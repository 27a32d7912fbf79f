' Prints one record of the current Einsatz's Betroffenendokumentation table and handles the
' editing form around that table. A PrintDocument calls the page handler once per page, and shared
' fields carry the print across pages: Nummer counts pages, BEMERKUNG_TEXT and BENÖTIGT_TEXT hold
' the text still to print, and each material item's printed flag marks the rows already drawn.
' Clicking a grid row releases the lock this form held, takes a lock on the new record through
' gesperrte_Einträge and loads the record into the controls. The other handlers stamp times,
' compute IDs and show nationality statistics. Every query reuses the shared con, cmd and reader,
' so each handler closes and reopens con before querying.
Imports Einsatzstellenverwaltung.Betroffenendokumentation.verbrauchtes_Material
Imports System.Data
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Linq
Imports System.Xml.Linq
Partial Public Class Betroffenendokumentation
    Inherits System.Windows.Forms.UserControl

    Partial Public Class verbrauchtes_Material
        ''' <summary>
        ''' One material row for the printed table. Each field is drawn as-is in its own column, in
        ''' the order Anzahl, Einheit, Material, Uhrzeit, Disponent, which differs from the order
        ''' declared here.
        ''' </summary>
        Public Anzahl As String
        Public Einheit As String
        Public Material As String
        Public Disponent As String
        Public Uhrzeit As String
    End Class

    ''' <summary>
    ''' Runs once per printed page. Each call reads the record BET_ID again. Only while Nummer is 1
    ''' does it draw the data block, so Nummer must be 1 when a print job starts. It then continues
    ''' the remarks, Benötigt text and material rows from wherever the previous page stopped, and
    ''' sets e.HasMorePages when anything is left over.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As System.Object, e As PrintPageEventArgs) Handles BETR_DRUCK.PrintPage
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        m_intPageWidth = e.Graphics.VisibleClipBounds.Width  'Gives the printable width of the page
        m_intPageHeight = e.Graphics.VisibleClipBounds.Height  'Gives the printable height of the page
        ' Mono: no visible bounds, the page as Druckseite gives it.
        If m_intPageHeight = 0 Then m_intPageWidth = Blatt.Width : m_intPageHeight = Blatt.Height
        ' PaperSize.Height is in hundredths of an inch, like the default page unit. It replaces
        ' the printable height with the full sheet height for every bottom-of-page check below.
        m_intPageHeight = BETR_DRUCK.DefaultPageSettings.PaperSize.Height

        ' The connection is shared with other handlers that may have left it open, so it is closed
        ' before being opened again.
        con.Close()
        con.Open()

        ' The table name is built from the current Einsatz, which gives each Einsatz its own
        ' table.
        cmd.CommandText = "select * from " & Variable.Einsatz_aktuell & "_Betroffenendokumentation where ID =" & BET_ID
        reader = cmd.ExecuteReader

        'Do while so long as there are records in the database
        Do While reader.Read
            With e.Graphics
                ' Start is the vertical cursor. Each drawn section moves it down by its own height
                ' plus a gap.
                Dim Start As Integer = 100
                .DrawString("Betroffenendokumentation", New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)

                .DrawString("Betroffener: " & reader.Item("nachname").ToString & " " & reader.Item("vorname").ToString, schrift, Brushes.Black, 115, 60)
                .DrawString(DateTime.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)

                Dim Hoehe_Einsatzrechteck As Integer
                ' On follow-up pages the block is skipped, so Hoehe_Einsatzrechteck stays 0 and
                ' Start stays 100, and the continued sections begin at the top of the sheet.
                If Not Nummer = 1 Then
                Else
                    Hoehe_Einsatzrechteck = 520
                    For Each item As String In Einsatz_CB.Items
                        ' A combo entry matches when the part before its first colon equals ENR,
                        ' e.g. "12: Name" matches ENR 12.
                        If item.Split(New Char() {":"c}).First = reader.Item("ENR").ToString Then .DrawString("Einsatz: " & item, schrift, Brushes.Black, 115, Start + 20)
                    Next
                    .DrawString("Eingang: " & reader.Item("Anfang").ToString, schrift, Brushes.Black, 115, Start + 50)
                    .DrawString("Ausgang: " & reader.Item("Ende").ToString, schrift, Brushes.Black, 350, Start + 50)
                    .DrawString("Fundort: " & reader.Item("Fundort").ToString, schrift, Brushes.Black, 115, Start + 80)
                    .DrawString("Sammelstelle: " & reader.Item("Sammelstelle").ToString, schrift, Brushes.Black, 115, Start + 110)
                    .DrawString("Betroffenennummer: " & reader.Item("PatID").ToString, schrift, Brushes.Black, 115, Start + 140)
                    .DrawString("Nachname: " & reader.Item("nachname").ToString, schrift, Brushes.Black, 115, Start + 170)
                    .DrawString("Vorname: " & reader.Item("vorname").ToString, schrift, Brushes.Black, 115, Start + 200)
                    .DrawString("Geburtsdatum: " & reader.Item("geb").ToString, schrift, Brushes.Black, 115, Start + 230)
                    .DrawString("Geschlecht: " & reader.Item("Geschlecht").ToString, schrift, Brushes.Black, 115, Start + 260)
                    .DrawString("Straße: " & reader.Item("Straße").ToString, schrift, Brushes.Black, 115, Start + 290)
                    .DrawString("Ort: " & reader.Item("Ort").ToString, schrift, Brushes.Black, 115, Start + 320)
                    .DrawString("PLZ: " & reader.Item("PLZ").ToString, schrift, Brushes.Black, 115, Start + 350)
                    .DrawString("Nationalität: " & reader.Item("Nat").ToString, schrift, Brushes.Black, 115, Start + 380)
                    .DrawString("Verbleib: " & reader.Item("verbleib").ToString, schrift, Brushes.Black, 115, Start + 410)
                    .DrawString("Transportziel: " & reader.Item("Transportziel").ToString, schrift, Brushes.Black, 115, Start + 440)
                    .DrawString("Transport FZ: " & reader.Item("Transportfz").ToString, schrift, Brushes.Black, 115, Start + 470)
                    .DrawString("Angelegt von: " & reader.Item("erstelltvon").ToString, schrift, Brushes.Black, 115, Start + 500)
                    ' Both texts are copied from the record only on the first page. Later pages
                    ' print whatever remainder the Substring calls below left in these fields.
                    BEMERKUNG_TEXT = reader.Item("Bemerkung").ToString
                    BENÖTIGT_TEXT = reader.Item("benötigt").ToString
                    .DrawRectangle(Pens.Black, 100, Start, 700, Hoehe_Einsatzrechteck)
                    ' The white line erases the box's top border behind the heading, and the
                    ' heading is drawn 8 units higher so it sits in that gap.
                    .DrawLine(Pens.White, 110, Start, 325, Start)
                    .DrawString("Einsatz- / Betroffenendaten", schrift, Brushes.Black, 115, Start - 8)
                    ' On the first page Start moves from 100 to 100 + 520 + 20 = 640.
                    Start = Start + (Hoehe_Einsatzrechteck + 20)
                End If


                ' iCounter receives the number of lines MeasureString filled, which later sets the
                ' box height and the move of Start.
                Dim iCounter As Integer = 0
                ' Comparing a string with Nothing also treats an empty string as Nothing, so an
                ' empty remark draws no box.
                If BEMERKUNG_TEXT <> Nothing Then
                    Dim BemerkungCharsFit As Integer
                    Dim Textschrift As Font = schrift
                    Dim Textformat As New StringFormat
                    ' The text area reaches down to y = 1000; on the first page that is 1000 - 640
                    ' = 360 units.
                    Dim Texthoehe As Integer = 1000 - Start
                    Dim Textrechteck As New RectangleF(115, Start + 15, 690, Texthoehe)
                    ' The height is rounded down to whole text lines, so word trimming stops after
                    ' a complete line. With 18-unit lines, a height of 370 becomes 20 lines, or
                    ' 360.
                    Textrechteck.Height = (CLng(Textrechteck.Height) \ CLng(Textschrift.GetHeight(e.Graphics))) * Textschrift.GetHeight(e.Graphics)
                    If BEMERKUNG_TEXT.Length > 0 Then
                        Textformat.Trimming = StringTrimming.Word
                        .DrawString(BEMERKUNG_TEXT, Textschrift, Brushes.Black, Textrechteck, Textformat)
                    End If
                    Textformat.Trimming = StringTrimming.Word
                    ' charactersFitted tells how much of the text was drawn, and linesFilled lands
                    ' in iCounter for the box height of about 20 units per line.
                    .MeasureString(BEMERKUNG_TEXT, Textschrift, Textrechteck.Size, Textformat, BemerkungCharsFit, iCounter)

                    .DrawRectangle(Pens.Black, 100, Start, 700, (iCounter * 20) + 10)
                    .DrawLine(Pens.White, 110, Start, 230, Start)
                    .DrawString("Bemerkungen", schrift, Brushes.Black, 115, Start - 8)
                    ' The drawn part is removed, so the next page's call prints only what did not
                    ' fit.
                    BEMERKUNG_TEXT = BEMERKUNG_TEXT.Substring(BemerkungCharsFit)

                    If BEMERKUNG_TEXT.Length > 0 Then e.HasMorePages = True
                End If


                If iCounter <> 0 Then
                    ' Moves past the box (lines × 20 + 10) plus a 20-unit gap. For example, 5
                    ' lines move Start by 130.
                    Start = Start + ((iCounter * 20) + 30)
                    iCounter = 0

                End If


                ' When the next section would not fit above the bottom margin, the Benötigt text
                ' and material rows wait for the next page. Their fields are still untouched, so
                ' that page prints them in full.
                If Start + 30 > m_intPageHeight - BETR_DRUCK.DefaultPageSettings.Margins.Bottom - 30 Then
                    e.HasMorePages = True
                Else

                    ' Same steps as the remarks block above, applied to the Benötigt text, which
                    ' also continues across pages through its field.
                    If BENÖTIGT_TEXT <> Nothing Then
                        Dim BenötigtCharsFit As Integer
                        Dim Textschrift As Font = schrift
                        Dim Textformat As New StringFormat
                        Dim Texthoehe As Integer = 1000 - Start
                        Dim Textrechteck As New RectangleF(115, Start + 15, 690, Texthoehe)
                        Textrechteck.Height = (CLng(Textrechteck.Height) \ CLng(Textschrift.GetHeight(e.Graphics))) * Textschrift.GetHeight(e.Graphics)
                        If BENÖTIGT_TEXT.Length > 0 Then
                            Textformat.Trimming = StringTrimming.Word
                            .DrawString(BENÖTIGT_TEXT, Textschrift, Brushes.Black, Textrechteck, Textformat)
                        End If
                        Textformat.Trimming = StringTrimming.Word
                        .MeasureString(BENÖTIGT_TEXT, Textschrift, Textrechteck.Size, Textformat, BenötigtCharsFit, iCounter)

                        .DrawRectangle(Pens.Black, 100, Start, 700, (iCounter * 20) + 10)
                        .DrawLine(Pens.White, 110, Start, 185, Start)
                        .DrawString("Benötigt", schrift, Brushes.Black, 115, Start - 8)
                        BENÖTIGT_TEXT = BENÖTIGT_TEXT.Substring(BenötigtCharsFit)

                        If BENÖTIGT_TEXT.Length > 0 Then e.HasMorePages = True
                    End If


                    If iCounter <> 0 Then
                        ' After the Benötigt box the gap is 50 units. Without a box, Start moves
                        ' only 30.
                        Start = Start + ((iCounter * 20) + 50)
                        iCounter = 0

                    Else
                        Start = Start + 30
                    End If


                    If Start + 30 > m_intPageHeight - BETR_DRUCK.DefaultPageSettings.Margins.Bottom - 30 Then
                        e.HasMorePages = True
                    Else

                        ' Where is deferred, so every Count or Any call below runs the filter
                        ' again and skips rows flagged as printed in the meantime.
                        Dim btb As IEnumerable(Of verbrauchtes_Material) = betr_verbrauch.Where(Function(cust) cust.printed = False)

                        ' When every material row has already been printed on earlier pages, no
                        ' table or box is drawn.
                        If btb.Count() > 0 Then

                            Dim iXcoord As Integer = 115 'X padding
                            Dim iYcoord As Integer = Start + 10


                            ' The header uses as many columns as m_arColsWidth has widths. The row
                            ' loop below reads widths 0 to 4, so at least five are needed.
                            For iSpalte As Integer = 0 To m_arColsWidth.Count - 1
                                .DrawString(GetHeaderText(iSpalte), schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(iSpalte)

                            Next

                            ' Each row, including the header, takes 20 units of height.
                            iYcoord += 20


                            For Each cust As verbrauchtes_Material In btb
                                iXcoord = 115 'X padding

                                .DrawString(cust.Anzahl, schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(0)

                                .DrawString(cust.Einheit, schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(1)

                                .DrawString(cust.Material, schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(2)

                                .DrawString(cust.Uhrzeit, schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(3)

                                .DrawString(cust.Disponent, schrift, Brushes.Black, iXcoord, iYcoord)
                                iXcoord += m_arColsWidth(4)


                                iYcoord += 20

                                ' Flagging the row keeps a later page from printing it again.
                                cust.printed = True

                                iCounter = iCounter + 1

                                ' Rows left that would start below the page's end wait for the next page.
                                If iYcoord > m_intPageHeight - BETR_DRUCK.DefaultPageSettings.Margins.Bottom - 30 AndAlso btb.Any() Then
                                    e.HasMorePages = True
                                    Exit For
                                Else
                                    ' This assignment runs for every row, so the branch taken by
                                    ' the last row drawn decides whether another page follows.
                                    e.HasMorePages = False
                                End If


                            Next
                            ' The box height covers the header line plus 20 units per row drawn on
                            ' this page, with 10 units of padding.
                            .DrawRectangle(Pens.Black, 100, Start, 700, iCounter * 20 + 30)
                            .DrawLine(Pens.White, 110, Start, 290, Start)
                            .DrawString("Verbrauchtes Material", schrift, Brushes.Black, 115, Start - 8)



                        End If
                    End If
                End If

                Dim m As New Matrix
                Dim gp As New GraphicsPath
                ' A 30 by 40 E-shaped outline, later moved next to the footer text and filled red.
                gp.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, _
                          8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, _
                          24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, _
                          40)})
                ' Moves the shape 30 units left of the left margin and 70 above the bottom edge of
                ' the sheet.
                m.Translate(BETR_DRUCK.DefaultPageSettings.Margins.Left - 30, BETR_DRUCK.DefaultPageSettings.PaperSize.Height - 70)

                gp.Transform(m)

                'Drucken des Barcodes
                If IO.File.Exists(Application.StartupPath & "\" & "Code128.xml") Then

                    ' The image is scaled to 300 by 60 and placed 150 units above the page height
                    ' at the left margin.
                    .DrawImage(New Bitmap(Code128Logic.BarcodeErstellenSave("bet", Einsatz_aktuell, BET_ID.ToString), 300, 60), BETR_DRUCK.DefaultPageSettings.Margins.Left + 0, m_intPageHeight - 150)

                End If

                .FillPath(Brushes.Red, gp)
                .DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, BETR_DRUCK.DefaultPageSettings.Margins.Left + 15, BETR_DRUCK.DefaultPageSettings.PaperSize.Height - 70)
                .DrawString("Stand: " & DateTime.Now.ToString, schrift, Brushes.Black, BETR_DRUCK.DefaultPageSettings.Margins.Left + 15, BETR_DRUCK.DefaultPageSettings.PaperSize.Height - 50)
                ' The page number is drawn in blue 80 units from the right edge of the sheet.
                .DrawString("Seite " & Nummer.ToString, New Font("Arial", 12), Brushes.Blue, BETR_DRUCK.DefaultPageSettings.PaperSize.Width - 80, BETR_DRUCK.DefaultPageSettings.PaperSize.Height - 70)

            End With
            ' Nummer rises once per record row read. With one row per ID that is once per page,
            ' and it also ends the first-page-only block.
            Nummer += 1
        Loop
        ' The reader is closed before the connection, so the next query on the shared cmd can open
        ' a new reader.
        reader.Close()
        con.Close()

    End Sub

    Private Sub Übersicht_Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Übersicht_Drucken_BTN.Click
        Übersicht_drucken("Betroffene")
    End Sub
    ''' <summary>
    ''' Only the command "Betroffene" is handled; any other value prints nothing.
    ''' </summary>
    Private Sub Übersicht_drucken(Befehl As String)
        If Befehl = "Betroffene" Then
            Dim drucken As New Betroffenenübersicht_drucken(Betroffenen_DGV)
            drucken.Print()
        End If
    End Sub
    Private Sub alle_betroffene_drucken_BTN_Click(sender As Object, e As EventArgs) Handles alle_betroffene_drucken_BTN.Click

        ' And binds tighter than Or, so this reads (one row selected And locked by this
        ' dispatcher) Or Modus = "neu". And does not short-circuit, so the lock lookup runs even
        ' without a selection. In either matching case the user is asked first through
        ' Abfrage_vor_Aktion.
        If Betroffenen_DGV.SelectedRows.Count() = 1 And gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = Funkruf.Dispo_Name Or Modus = "neu" Then
            Abfrage_vor_Aktion("AlleDrucken")
        Else
            Alle_Betroffene_drucken()

        End If
    End Sub
    ''' <summary>
    ''' Saves the open record first under the same condition as the click handler, then prints every
    ''' grid row by the ID in its first cell. The rows print even when the save fails.
    ''' </summary>
    Private Sub Alle_Betroffene_drucken()

        If Betroffenen_DGV.SelectedRows.Count() = 1 And gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = Funkruf.Dispo_Name Or Modus = "neu" Then
            ' After a successful save the form is cleared and other stations are told to reload
            ' the list.
            If speichern(False) = True Then
                Modus = ""
                leeren()
                Funkruf.DB_Update_Senden("betroffeneladen")

            End If
        End If
        For Each row As DataGridViewRow In Betroffenen_DGV.Rows

            drucken(row.Cells(0).Value.ToString)

        Next

    End Sub

    '#########################################
    Private Sub Ende_Datum_Zeit_LBL_Click(sender As Object, e As EventArgs) Handles Ende_Datum_Zeit_LBL.Click
        ' An empty masked field reads as its literal separators. Any other text means a time is
        ' already present, and the user must confirm before it is overwritten.
        If Not Ende_txt.Text.ToString = "  .  .       :" Then
            If MsgBox("Wollen Sie die vorhandende Ausgangszeit " & Ende_txt.Text & " überschreiben ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


            ' The new time uses the same day.month.year hours:minutes layout as the mask.
            Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        Else
            Ende_txt.Text = DateTime.Now.ToString("dd.MM.yyyy HH:mm")

        End If

    End Sub
    Private Sub Ende_txt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Ende_txt.MouseDoubleClick
        ' A double click empties the field and focuses it for typing a new value.
        Ende_txt.Clear()
        Ende_txt.Focus()
    End Sub
    Private Sub Geb_TXT_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Geb_TXT.MouseDoubleClick
        Geb_TXT.Clear()
        Geb_TXT.Focus()
    End Sub
    Private Sub Nummer_automatisch_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Nummer_automatisch_RB.CheckedChanged
        If Nummer_automatisch_RB.Checked = True Then
            ' The marker "00000" from Nummer_unbekannt_RB counts as no number, so replacing it
            ' needs no confirmation.
            If Not Betr_Iden_TXT.Text = Nothing And Not Betr_Iden_TXT.Text = "00000" Then
                If MsgBox("Wollen Sie die vorhandende Identifikationsnummer " & Betr_Iden_TXT.Text & " überschreiben ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


                Betr_Nr_berechnen()
            Else
                Betr_Nr_berechnen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the next PatID. If the grid has no rows the next PatID is 1; otherwise it is the
    ''' table's highest PatID plus one, so a maximum of 41 gives "42".
    ''' </summary>
    Private Sub Betr_Nr_berechnen()
        If Not Betroffenen_DGV.RowCount = 0 Then
            con.Close()
            con.Open()


            cmd.CommandText = "SELECT max(PatID) FROM " & Einsatz_aktuell & "_Betroffenendokumentation"

            Betr_Iden_TXT.Text = CStr(CInt(cmd.ExecuteScalar) + 1)
            con.Close()
        Else
            Betr_Iden_TXT.Text = "1"
        End If
    End Sub
    Private Sub Nummer_unbekannt_RB_CheckedChanged(sender As Object, e As EventArgs) Handles Nummer_unbekannt_RB.CheckedChanged
        If Nummer_unbekannt_RB.Checked = True Then
            ' Unlike the automatic option, any existing text, including "00000", asks before being
            ' replaced with "00000".
            If Not Betr_Iden_TXT.Text = Nothing Then
                If MsgBox("Wollen Sie die vorhandende Identifikationsnummer " & Betr_Iden_TXT.Text & " überschreiben ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


                Betr_Iden_TXT.Text = "00000"
            Else
                Betr_Iden_TXT.Text = "00000"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the selection of one record. The lock is built from the control name plus the record
    ''' ID. An empty lock owner means the record is free. A free record is locked and made editable;
    ''' a record locked by someone else stays read-only. The record's fields are then loaded into
    ''' the controls.
    ''' </summary>
    Private Sub Betroffenen_DGV_Click(sender As Object, e As EventArgs) Handles Betroffenen_DGV.Click
        If Betroffenen_DGV.SelectedRows.Count = 1 Then


            ' A previous record that was not locked by someone else was locked by this form, so
            ' that lock is released before switching.
            If gesperrt_status = False And gesperrt_id <> "" Then

                gesperrte_Einträge.Sperre_Entfernen(gesperrt_id)

                gesperrt_id = ""

            End If
            gesperrt_id = Me.Name.ToString & Betroffenen_DGV.SelectedRows(0).Cells(0).Value.ToString

            If gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id) = "" Then
                gesperrt_status = False
                gesperrt_Name = ""
            Else
                gesperrt_status = True
                ' The lock lookup runs a second time here to get the owner's name for the message
                ' below.
                gesperrt_Name = gesperrte_Einträge.ist_Eintrag_gesperrt(gesperrt_id)

            End If

            Wecker_BTN.Tag = gesperrt_id
            If gesperrt_status = False Then
                speichern_BTN.Enabled = True
                Wecker_BTN.Enabled = True

                Neu_BTN.BackColor = Color.Transparent
                speichern_BTN.BackColor = Color.Red


                ' Deleting is enabled only while Funkruf.angemeldet is True.
                If Funkruf.angemeldet = True Then Löschen_BTN.Enabled = True Else Löschen_BTN.Enabled = False

                gesperrte_Einträge.Sperre_setzen(gesperrt_id)


            Else
                MessageBox.Show("Ausgewählter Betroffener bereits durch " + gesperrt_Name + " geöffnet." + vbCrLf + "Es können keine Änderungen vorgenommen werden.", "Ausgewählter Betroffener bereits geöffnet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                speichern_BTN.Enabled = False
                Wecker_BTN.Enabled = False

            End If

            ' Both CheckedChanged handlers act only when a button becomes checked, so unchecking
            ' here leaves the loaded PatID alone.
            Nummer_automatisch_RB.Checked = False
            Nummer_unbekannt_RB.Checked = False
            verbrauch_laden()
            Einsätze_Fahrzeuge_laden()

            Dim _background As Color = Funkruf.Pflichtfeldbackground
            Pflichtfelder_einfärben(_background)

            con.Close()
            con.Open()

            cmd.CommandText = "select * from " & Einsatz_aktuell & "_Betroffenendokumentation where ID =" & Betroffenen_DGV.SelectedRows(0).Cells(0).Value.ToString
            reader = cmd.ExecuteReader

            Do While reader.Read

                For Each item As String In Einsatz_CB.Items
                    If item.Split(New Char() {":"c}).First = reader.Item("ENR").ToString Then Einsatz_CB.Text = item
                Next
                Anfangtxt.Text = reader.Item("Anfang").ToString
                Ende_txt.Text = reader.Item("Ende").ToString
                Fundort_TXT.Text = reader.Item("Fundort").ToString
                Sammelstelle_CB.Text = reader.Item("Sammelstelle").ToString
                Betr_Iden_TXT.Text = reader.Item("PatID").ToString
                PatNameTB.Text = reader.Item("nachname").ToString
                PatVornameTB.Text = reader.Item("vorname").ToString
                Geb_TXT.Text = reader.Item("geb").ToString
                ' Only the exact values weiblich, männlich and unbekannt check a button. Any other
                ' value leaves the previous choice unchanged.
                If reader.Item("Geschlecht").ToString = "weiblich" Then GeschlWRB.Checked = True
                If reader.Item("Geschlecht").ToString = "männlich" Then GeschlMRB.Checked = True
                If reader.Item("Geschlecht").ToString = "unbekannt" Then GeschlUnbekannt.Checked = True
                PatStrTB.Text = reader.Item("Straße").ToString
                PatPLZMTB.Text = reader.Item("PLZ").ToString
                PatOrtTB.Text = reader.Item("Ort").ToString
                Natioanlität_CB.Text = reader.Item("Nat").ToString
                Bemerkung_RTB.Text = reader.Item("Bemerkung").ToString
                Benötigt_RTB.Text = reader.Item("benötigt").ToString
                verbleib_TXT.Text = reader.Item("verbleib").ToString
                Transportziel_CB.Text = reader.Item("Transportziel").ToString
                Transportfz_CB.Text = reader.Item("Transportfz").ToString
                If Not CBool(reader.Item("u18").ToString) Then erz_CB.Checked = False Else erz_CB.Checked = True
                Verbrauch_DGV.Rows.Clear()
                ' Material is stored as entries separated by "$", each holding its columns
                ' separated by "§". For example "2§Stk§Pflaster$1§Stk§Decke" becomes two grid
                ' rows.
                Dim nEntries() As String = Split(reader.Item("verbrauch").ToString, "$")
                For Each strEntry As String In nEntries
                    If strEntry Is "" Then
                        ' Keine Details, kein Eintrag, unabhängig vom Delimeter.
                    Else
                        Dim nValuesEntries() As String = Split(strEntry, "§")
                        Verbrauch_DGV.Rows.Add(nValuesEntries)
                    End If
                Next
                ' Scrolls to the newest row when the grid holds more than one row.
                If Verbrauch_DGV.RowCount > 1 Then
                    Verbrauch_DGV.FirstDisplayedScrollingRowIndex = Verbrauch_DGV.RowCount - 1
                End If
                Verbrauch_DGV.ClearSelection()

                Erstellt_von_TXT.Text = reader.Item("erstelltvon").ToString
            Loop
            con.Close()
            reader.Close()
            ' A record locked by another dispatcher stays read-only.
            speichern_BTN.Enabled = Not gesperrt_status
            Betroffenendokumentation_Drucken_BTN.Enabled = True
            Betr_Bearbeitung_li_PNL.Enabled = True
            Verbrauch_PNL.Enabled = True
            Betr_Bearbeitung_re_PNL.Enabled = True
            Neu_BTN.BackColor = Color.Transparent
            speichern_BTN.BackColor = Color.Red

            ' An empty Modus marks an existing record being edited rather than a new one.
            Modus = ""
            Update_aktiv = False
        Else
            ' When no single row is selected, the form is cleared.
            leeren()


        End If

    End Sub
    Private Sub Betroffenen_DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles Betroffenen_DGV.MouseUp
        ' The menu is removed first, so only a right click on a selection brings it up.
        Betroffenen_DGV.ContextMenuStrip = Nothing

        If Betroffenen_DGV.SelectedRows.Count > 0 Then

            If e.Button = MouseButtons.Right Then
                Betroffenen_DGV.ContextMenuStrip = Betrdoku_MS

            End If

        End If
    End Sub
    Private Sub Wecker_BTN_Click(sender As Object, e As EventArgs) Handles Wecker_BTN.Click
        ' The lock ID (form name plus record ID) is the key that ties the alarm to the selected
        ' record.
        Dim wecker As New Wecker_anlegen(gesperrt_id, "")
        wecker.Show(Me)
    End Sub
    Private Sub Wecker_Alarm(_WeckerID As String, ID As String)
        ' Only alarm IDs containing "Betroffenendokumentation" are passed on; all others are
        ' ignored here.
        If _WeckerID.Contains("Betroffenendokumentation") Then
            Wecker_code.Wecker_alarm(_WeckerID, ID, False)
        End If
    End Sub
    Private Sub EinsatzCB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged
        ' The red required-field highlight is removed once the combo has a value.
        If Einsatz_CB.BackColor() = Funkruf.Pflichtfeldhinweisrot And Einsatz_CB.Text <> Nothing Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If

    End Sub
    ''' <summary>
    ''' Colors the required fields. When SystemColors.Window is passed, the Einsatz combo, its label
    ''' and the gender buttons take the control's own BackColor instead, so they match the form
    ''' surface.
    ''' </summary>
    Private Sub Pflichtfelder_einfärben(ByRef _background As Color)

        Einsatz_CB.BackColor = _background
        Betr_Iden_TXT.BackColor = _background
        PatVornameTB.BackColor = _background
        PatNameTB.BackColor = _background
        GeschlMRB.BackColor = _background
        GeschlUnbekannt.BackColor = _background
        GeschlWRB.BackColor = _background
        If _background = SystemColors.Window Then
            Einsatz_CB.BackColor = BackColor
            Einsatz_LBL.BackColor = BackColor
            GeschlMRB.BackColor = BackColor
            GeschlUnbekannt.BackColor = BackColor
            GeschlWRB.BackColor = BackColor

        End If

    End Sub
    Private Sub Statistik_Nationalität_schließen_BTN_Click(sender As Object, e As EventArgs) Handles Statistik_Nationalität_schließen_BTN.Click
        Statistik_Nationalität_PNL.Visible = False
    End Sub
    Private Sub Nationalität_Statistik_BTN_Click(sender As Object, e As EventArgs) Handles Nationalität_Statistik_BTN.Click
        ' Lists each distinct non-empty nationality with its total and its counts for männlich,
        ' weiblich and unbekannt. Nationalities with a total of 0 are left out.
        Statistik_Nationalität_PNL.Visible = True
        Statistik_Nationalität_DGV.Rows.Clear()
        Dim nat As String
        con.Close()
        con.Open()

        cmd.CommandText = "select DISTINCT nat from " & Einsatz_aktuell & "_Betroffenendokumentation where nat <> '' order by nat"
        reader = cmd.ExecuteReader
        Do While reader.Read
            Dim betrges As Integer

            nat = reader.Item("nat").ToString
            ' An empty gender argument yields the total for the nationality, and that total
            ' decides whether a row is added.
            betrges = Pat_Betr.Betroffene_Nationalität_Statistik(nat, "")
            If betrges > 0 Then
                Statistik_Nationalität_DGV.Rows.Add(nat, betrges, Pat_Betr.Betroffene_Nationalität_Statistik(nat, "männlich"), Pat_Betr.Betroffene_Nationalität_Statistik(nat, "weiblich"), Pat_Betr.Betroffene_Nationalität_Statistik(nat, "unbekannt"))
            End If

        Loop
        reader.Close()
        Statistik_Nationalität_DGV.ClearSelection()
    End Sub
    Private Sub Betroffenen_DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Betroffenen_DGV.CellContentClick

    End Sub

End Class
