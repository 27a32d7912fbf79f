' Records hazardous-substance data for one incident and prints it as a sheet of several pages. The
' constructor stores the incident number, points the connection and command at Funkruf's
' connection string, subscribes to two Funkruf events and runs the initial loads. The Disposed
' handler removes those same subscriptions. Clicking the hazard diamond opens an edit panel whose
' four grids preselect the diamond's current values, and the accept button writes the grid
' selections back. Printing resets the page counter nummer and copies the substance name into
' zuDruckenRTB. PrintPage then reads nummer to choose which blocks to draw and consumes
' zuDruckenRTB page by page, so both fields carry state between PrintPage calls.
Partial Public Class Gefährliche_Stoffe_Güter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the sheet for incident ENR (Lagemeldung). The overview lists the substances saved for
    ''' that ENR.
    ''' </summary>
    Public Sub New(ENR As Integer)
        InitializeComponent()
        EinsatzNR = ENR
        ' The connection string and command connection are set before Einsätze_Laden and
        ' Stoffinfo_laden run, so those calls find the command already wired.
        con.ConnectionString = Funkruf.con_text
        cmd.Connection = con
        ' Funkruf's events keep a delegate to this instance; the Disposed handler removes both
        ' handlers again so a closed form is no longer called.
        AddHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        AddHandler Funkruf.Update_Stoffinfo, AddressOf Stoffinfo_laden
        ' The Ansicht subscription only reacts to later raises of that event, so an already active
        ' night view is applied here once.
        If Funkruf.NachtAnsichtToolStripMenuItem.Checked = True Then Hintergrundfarbe(Funkruf.Hintergrundsfarbe)
        Einsätze_Laden()
        Stoffinfo_laden()
        leeren()
    End Sub

    Private Sub Gefährliche_Stoffe_Güter_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Funkruf.Ansicht, AddressOf Hintergrundfarbe
        RemoveHandler Funkruf.Update_Stoffinfo, AddressOf Stoffinfo_laden
    End Sub

    Private Sub Gefahrendiamant1_Click(sender As Object, e As EventArgs) Handles Gefahrendiamant1.Click
        ' The grids are only reloaded when the panel opens; a second click while it is open keeps
        ' the selections the user has made.
        If Gefahrendiamant_Bearbeitung_PNL.Visible = False Then
            Gefahrendiamant_Bearbeitung_PNL.Visible = True
            ' Each grid gets the diamond's current value to preselect and a fill colour for all of
            ' its rows.
            Gefahrendiamant_Bearbeitung_laden(Gesundheitsgefahr_DGV, Gefahrendiamant1.Gesundheitsgefahr, Color.RoyalBlue)
            Gefahrendiamant_Bearbeitung_laden(Brandgefahr_DGV, Gefahrendiamant1.Brandgefahr, Color.Red)
            Gefahrendiamant_Bearbeitung_laden(Reaktionsgefahr_DGV, Gefahrendiamant1.Reaktionsgefahr, Color.Yellow)
            Gefahrendiamant_Bearbeitung_laden(Besondere_Anweisungen_DGV, Gefahrendiamant1.Besondere_Anweisungen, Color.White)
        End If
    End Sub
    Private Sub Gefahrendiamant_übernehmen_BTN_Click(sender As Object, e As EventArgs) Handles Gefahrendiamant_übernehmen_BTN.Click
        ' Each field takes the first cell of the first selected row; a grid with no selection sets
        ' its field to an empty string.
        If Gesundheitsgefahr_DGV.SelectedRows.Count <> 0 Then
            Gefahrendiamant1.Gesundheitsgefahr = Gesundheitsgefahr_DGV.SelectedRows(0).Cells(0).Value.ToString
        Else
            Gefahrendiamant1.Gesundheitsgefahr = ""
        End If
        If Brandgefahr_DGV.SelectedRows.Count <> 0 Then
            Gefahrendiamant1.Brandgefahr = Brandgefahr_DGV.SelectedRows(0).Cells(0).Value.ToString
        Else
            Gefahrendiamant1.Brandgefahr = ""
        End If
        If Reaktionsgefahr_DGV.SelectedRows.Count <> 0 Then
            Gefahrendiamant1.Reaktionsgefahr = Reaktionsgefahr_DGV.SelectedRows(0).Cells(0).Value.ToString
        Else
            Gefahrendiamant1.Reaktionsgefahr = ""
        End If
        If Besondere_Anweisungen_DGV.SelectedRows.Count <> 0 Then
            Gefahrendiamant1.Besondere_Anweisungen = Besondere_Anweisungen_DGV.SelectedRows(0).Cells(0).Value.ToString
        Else
            Gefahrendiamant1.Besondere_Anweisungen = ""
        End If
        ' Hiding the panel ends editing; the next diamond click reloads the grids from the values
        ' just written.
        Gefahrendiamant_Bearbeitung_PNL.Visible = False
    End Sub
    ''' <summary>
    ''' Colours both cells of every row and selects and scrolls to the row whose first cell equals
    ''' Bezeichnung. If several rows match, the last one stays selected. If none match, the grid's
    ''' previous selection is left as it was.
    ''' </summary>
    Private Sub Gefahrendiamant_Bearbeitung_laden(ByVal DGV As DataGridView, ByVal Bezeichnung As String, ByVal Hintergrundsfarbe As Color)
        For Each Zeile As DataGridViewRow In DGV.Rows
            Zeile.Cells(0).Style.BackColor = Hintergrundsfarbe
            Zeile.Cells(1).Style.BackColor = Hintergrundsfarbe

            If Zeile.Cells(0).Value.ToString = Bezeichnung.ToString Then
                ' Clearing first means exactly one row is selected after a match, which is the row
                ' the accept button later reads.
                DGV.ClearSelection()
                DGV.Rows(Zeile.Index).Selected = True
                DGV.FirstDisplayedScrollingRowIndex = Zeile.Index
            End If
        Next
    End Sub
    ''' <summary>
    ''' Closes the panel without writing anything back, so the diamond keeps its previous values.
    ''' </summary>
    Private Sub Gefahrendiamant_abbruch_BTN_Click(sender As Object, e As EventArgs) Handles Gefahrendiamant_abbruch_BTN.Click
        Gefahrendiamant_Bearbeitung_PNL.Visible = False
    End Sub

    Private Sub Einsatz_CB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Einsatz_CB.SelectedIndexChanged
        ' Removes the red required-field highlight once an incident is chosen. An empty Text
        ' compares equal to Nothing in VB, so a blank entry keeps the highlight.
        If Einsatz_CB.BackColor = Funkruf.Pflichtfeldhinweisrot And Einsatz_CB.Text <> Nothing Then
            Einsatz_CB.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub Drucken_BTN_Click(sender As Object, e As EventArgs) Handles Drucken_BTN.Click
        drucken()

    End Sub

    Private Sub drucken()
        ' The timestamp in the document name uses the pattern dd_MM_yyyy HH_mm, with underscores
        ' instead of dots and colons.
        Dim dokumentname As String = "Gefährliche Stoffe und Güter " & Stoffname_RTB.Text & " " & Date.Now.ToString("dd_MM_yyyy HH_mm")
        ' PrintPage removes the printed part from zuDruckenRTB on each page, so the text is copied
        ' here rather than read from the control.
        zuDruckenRTB = Stoffname_RTB.Text

        ' When the stored Standarddrucker setting is true, printing goes straight to the default
        ' printer; otherwise a print dialog asks first and printing only starts on OK.
        If CBool(XML_Verarbeitung.XML_lesen("Standarddrucker", False)) = True Then
            Dim info As New Info_Dialog("Druckauftrag gestartet", Color.Black)
            info.Show()
            PrintDocument1.DocumentName = dokumentname
            ' nummer must be 1 before Print, because PrintPage chooses the page content from it;
            ' without the reset, a second print run would continue from the previous page count.
            nummer = 1
            PrintDocument1.Print()
        Else
            Dim pdi As New PrintDialog
            pdi.Document = PrintDocument1
            pdi.AllowSomePages = False
            If pdi.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DocumentName = dokumentname
                nummer = 1
                PrintDocument1.Print()
            End If
        End If

    End Sub
    Private Sub PrintDocumentBrief_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Blatt is only used for the footer positions: its height for the bottom lines and its
        ' width for the page number.
        Dim Blatt As RectangleF = mehrfachverwendet.Druckseite(e)
        Dim g As Graphics = e.Graphics
        Dim Schriftart As New Font("Arial", 12)
        Dim ZeilenPosition As Integer = 100

        ' In each radio group a later check wins if several are set. With none checked the text
        ' stays empty, except WGK, which stays "Keine".
        Dim Stoff_Art As String = ""
        If fest_RB.Checked Then Stoff_Art = "fest"
        If flüssig_RB.Checked Then Stoff_Art = "flüssig"
        If gasförmig_RB.Checked Then Stoff_Art = "gasförmig"
        Dim Menge As String = ""
        If Menge_10kg_RB.Checked Then Menge = "bis 10 kg"
        If Menge_10kg_bis_100kg_RB.Checked Then Menge = "von 10 kg bis 100 kg"
        If Menge_100kg_bis_1000kg_RB.Checked Then Menge = "von 100 kg bis 1.000 kg"
        If Menge_über_1000kg.Checked Then Menge = "über 1.000 kg"
        '------- Toxität
        Dim Toxität As String = ""
        If sehr_giftig_RB.Checked Then Toxität = "sehr giftig"
        If giftig_RB.Checked Then Toxität = "giftig"
        '----- WGK
        Dim WGK_Wert As String = "Keine"
        If WGK_1_RB.Checked Then WGK_Wert = "1"
        If WGK_2_RB.Checked Then WGK_Wert = "2"
        If WGK_3_RB.Checked Then WGK_Wert = "3"
        Dim Wasser As String = ""
        If schwerer_als_wasser_RB.Checked Then Wasser = "schwerer als Wasser"
        If leichter_als_wasser_RB.Checked Then Wasser = "leichter als Wasser"
        If mischbar_mit_wasser_RB.Checked Then Wasser = "mischbar mit Wasser"
        Dim Entzündbarkeit As String = ""
        If hochentzündlich_RB.Checked Then Entzündbarkeit = "hochentzündlich"
        If leichtentzündlich_RB.Checked Then Entzündbarkeit = "leichtentzündlich"
        If entzündlich_RB.Checked Then Entzündbarkeit = "entzündlich"
        ' Each checkbox is printed as "ja" or "nein".
        Dim Hautresorption As String
        If Hautresorptiv_CB.Checked Then Hautresorption = "ja" Else Hautresorption = "nein"
        Dim Sensibiliserend As String
        If Sensiblisierend_CB.Checked Then Sensibiliserend = "ja" Else Sensibiliserend = "nein"
        Dim Gesundheitsschädlich As String
        If gesundheitsschädlich_CB.Checked Then Gesundheitsschädlich = "ja" Else Gesundheitsschädlich = "nein"
        Dim ätzend As String
        If ätzend_CB.Checked Then ätzend = "ja" Else ätzend = "nein"
        Dim reizend As String
        If reizend_CB.Checked Then reizend = "ja" Else reizend = "nein"
        Dim explosionsgefährlich As String
        If explosionsgefährlich_CB.Checked Then explosionsgefährlich = "ja" Else explosionsgefährlich = "nein"
        Dim brandfördernd As String
        If brandfördernd_CB.Checked Then brandfördernd = "ja" Else brandfördernd = "nein"
        Dim Radioaktiv As String
        If radioaktiv_CB.Checked Then Radioaktiv = "ja" Else Radioaktiv = "nein"
        Dim krebserzeugend As String
        If krebserzeugend_CB.Checked Then krebserzeugend = "ja" Else krebserzeugend = "nein"
        Dim fortpflanzungsgefährdend As String
        If fortpfplanzungsgefährdend_CB.Checked Then fortpflanzungsgefährdend = "ja" Else fortpflanzungsgefährdend = "nein"
        Dim erbgutverändernd As String
        If erbgutverändernd_CB.Checked Then erbgutverändernd = "ja" Else erbgutverändernd = "nein"
        Dim Umweltgefährlich As String
        If umweltgefährlich_CB.Checked Then Umweltgefährlich = "ja" Else Umweltgefährlich = "nein"
        Dim Infektiös As String
        If infektiös_CB.Checked Then Infektiös = "ja" Else Infektiös = "nein"
        Dim Reaktion_Wasser As String
        If Reaktion_mit_Wasser_CB.Checked Then Reaktion_Wasser = "ja" Else Reaktion_Wasser = "nein"
        Dim Wassergefährdend As String
        If Wassergefährdend_CB.Checked Then Wassergefährdend = "ja" Else Wassergefährdend = "nein"

        ' The title and the current time are drawn on every page, above the page-specific blocks.
        g.DrawString("Gefährliche Stoffe und Güter " & Stoffname_RTB.Text, New Font("Arial", 20, FontStyle.Regular), Brushes.Black, 115, 20)
        g.DrawString(Date.Now.ToString("dd.MM.yyyy   HH:mm:ss"), New Font("Arial", 10), Brushes.Black, 650, 20)
        ' Page 1 holds the data sheet and the technical data. Rows are 30 units apart, starting at
        ' ZeilenPosition + 20 = 120.
        If nummer = 1 Then
            g.DrawString("Einsatzstelle: " & Einsatz_CB.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 20)
            g.DrawString("Aufgenommen: " & Datum_Zeit_MB.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 50)
            g.DrawString("Gefahrennummer: " & Gefahrstoffnummer_txt.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 80)
            g.DrawString("UN Nummer: " & UnNummer_txt.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 110)
            g.DrawString("Brandgefahr: " & Gefahrendiamant1.Brandgefahr, Schriftart, Brushes.Black, 115, ZeilenPosition + 140)
            g.DrawString("Gesundheitsgefahr: " & Gefahrendiamant1.Gesundheitsgefahr, Schriftart, Brushes.Black, 115, ZeilenPosition + 170)
            g.DrawString("Reaktionsgefahr: " & Gefahrendiamant1.Reaktionsgefahr, Schriftart, Brushes.Black, 115, ZeilenPosition + 200)
            g.DrawString("Besondere Anweisung: " & Gefahrendiamant1.Besondere_Anweisungen, Schriftart, Brushes.Black, 115, ZeilenPosition + 230)
            g.DrawString("AGW Wert: " & AGW_Wert_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 260)
            g.DrawString("TRK Wert: " & TRK_Wert_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 290)
            g.DrawString("Hautresorptiv: " & Hautresorption, Schriftart, Brushes.Black, 115, ZeilenPosition + 320)
            g.DrawString("Sensibilisierend: " & Sensibiliserend, Schriftart, Brushes.Black, 115, ZeilenPosition + 350)
            g.DrawString("Geruchswelle: " & Geruchswelle_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 380)
            g.DrawString("Hazchem Code: " & Hazchem_Code_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 410)
            g.DrawString("Hommel: " & Hommel_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 440)
            g.DrawString("Nüßler: " & Nüßler_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 470)
            g.DrawString("Kühn - Birett: " & KühnBirett_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 500)
            g.DrawString(Sonstiger1_Name_TXT.Text & " " & Sonstiger1_Wert_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 530)
            g.DrawString(Sonstiger2_Name_TXT.Text & " " & Sonstiger2_Wert_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 560)
            g.DrawString(Sonstiger3_Name_TXT.Text & " " & Sonstiger3_Wert_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 590)

            ' The white line erases part of the box's top border, and the caption is drawn 8 units
            ' above it so the caption sits in that gap.
            g.DrawRectangle(Pens.Black, 100, ZeilenPosition, 700, 620)
            g.DrawLine(Pens.White, 110, ZeilenPosition, 200, ZeilenPosition)
            g.DrawString("Datenblatt", Schriftart, Brushes.Black, 115, ZeilenPosition - 8)


            ' The data box spans 100 to 720, so 100 + 660 = 760 starts the technical box 40 units
            ' below it.
            ZeilenPosition = ZeilenPosition + 660

            g.DrawString("Zündtemperatur: " & Zündtemperatur_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 20)
            g.DrawString("Flammpunkt: " & Flammpunkt_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 50)
            g.DrawString("VbF Klasse: " & VBF_Klasse_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 80)
            g.DrawString("Brennbares Gemisch von: " & brennbares_gemisch_von_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 110)
            g.DrawString("Brennbares Gemisch bis: " & brennbares_gemisch_bis_TXT.Text, Schriftart, Brushes.Black, 115, ZeilenPosition + 140)

            g.DrawRectangle(Pens.Black, 100, ZeilenPosition, 700, 170)
            g.DrawLine(Pens.White, 110, ZeilenPosition, 270, ZeilenPosition)
            g.DrawString("Technische Daten", Schriftart, Brushes.Black, 115, ZeilenPosition - 8)

            ' 760 + 210 = 970; page 1 has no further block that uses this position.
            ZeilenPosition = ZeilenPosition + 210

            ' Page 1 always requests a second page, because the properties and the substance name
            ' only print from nummer 2 on.
            e.HasMorePages = True
        End If

        ' Page 2 starts again at ZeilenPosition 100. Its properties box spans 100 to 690, and the
        ' position then moves to 730.
        If nummer = 2 Then
            g.DrawString("giftig: " & Toxität, Schriftart, Brushes.Black, 115, ZeilenPosition + 20)
            g.DrawString("gesundheitsschädlich: " & Gesundheitsschädlich, Schriftart, Brushes.Black, 115, ZeilenPosition + 50)
            g.DrawString("ätzend: " & ätzend, Schriftart, Brushes.Black, 115, ZeilenPosition + 80)
            g.DrawString("reizend: " & reizend, Schriftart, Brushes.Black, 115, ZeilenPosition + 110)
            g.DrawString("explosionsgefährlich: " & explosionsgefährlich, Schriftart, Brushes.Black, 115, ZeilenPosition + 140)
            g.DrawString("brandfördernd: " & brandfördernd, Schriftart, Brushes.Black, 115, ZeilenPosition + 170)
            g.DrawString("entzündlich: " & Entzündbarkeit, Schriftart, Brushes.Black, 115, ZeilenPosition + 200)
            g.DrawString("radioaktiv: " & Radioaktiv, Schriftart, Brushes.Black, 115, ZeilenPosition + 230)
            g.DrawString("krebserzeugend: " & krebserzeugend, Schriftart, Brushes.Black, 115, ZeilenPosition + 260)
            g.DrawString("fortpflanzungsgefährdend: " & fortpflanzungsgefährdend, Schriftart, Brushes.Black, 115, ZeilenPosition + 290)
            g.DrawString("erbgutverändernd: " & erbgutverändernd, Schriftart, Brushes.Black, 115, ZeilenPosition + 320)
            g.DrawString("umweltgefährlich: " & Umweltgefährlich, Schriftart, Brushes.Black, 115, ZeilenPosition + 350)
            g.DrawString("infektiös: " & Infektiös, Schriftart, Brushes.Black, 115, ZeilenPosition + 380)
            g.DrawString("Reaktion mit Wasser: " & Reaktion_Wasser, Schriftart, Brushes.Black, 115, ZeilenPosition + 410)
            g.DrawString("wassergefährdend: " & Wassergefährdend, Schriftart, Brushes.Black, 115, ZeilenPosition + 440)
            g.DrawString("WGK: " & WGK_Wert, Schriftart, Brushes.Black, 115, ZeilenPosition + 470)
            g.DrawString("Wasser: " & Wasser, Schriftart, Brushes.Black, 115, ZeilenPosition + 500)
            g.DrawString("Stoff Art: " & Stoff_Art, Schriftart, Brushes.Black, 115, ZeilenPosition + 530)
            g.DrawString("Menge: " & Menge, Schriftart, Brushes.Black, 115, ZeilenPosition + 560)

            g.DrawRectangle(Pens.Black, 100, ZeilenPosition, 700, 590)
            g.DrawLine(Pens.White, 110, ZeilenPosition, 235, ZeilenPosition)
            g.DrawString("Eigenschaften", Schriftart, Brushes.Black, 115, ZeilenPosition - 8)
            ZeilenPosition = ZeilenPosition + 630
        End If


        ' Pages 2 and later print the remaining substance name. An empty string equals Nothing in
        ' VB, so an empty name skips this block and printing ends after page 2.
        If nummer > 1 Then
            If zuDruckenRTB <> Nothing Then
                Dim Font As Font = Schriftart
                Dim Stringformat As New StringFormat
                Dim Rechteck As New RectangleF
                ' The text area runs down to y 1060. On page 2 it starts at 745 with height 1060 -
                ' 730 = 330; on later pages it starts at 115 with height 960.
                Rechteck = New RectangleF(115, ZeilenPosition + 15, 690, 1060 - ZeilenPosition)
                ' The height is cut to whole lines so no half line is drawn. With a line height of
                ' 20, 330 \ 20 = 16 lines, giving 320 units.
                Rechteck.Height = (Rechteck.Height \ Font.GetHeight(e.Graphics)) * Font.GetHeight(e.Graphics)
                Dim ausgedruckteZeichen As Integer
                If zuDruckenRTB.Length > 0 Then
                    Stringformat.Trimming = StringTrimming.Word
                    g.DrawString(zuDruckenRTB, Font, Brushes.Black, Rechteck, Stringformat)
                End If
                Stringformat.Trimming = StringTrimming.Word
                ' Measuring with the same size and trimming returns how many characters fit and
                ' how many lines they filled. The line count sizes the box at 20 units per line
                ' plus 20.
                g.MeasureString(zuDruckenRTB, Font, Rechteck.Size, Stringformat, ausgedruckteZeichen, zeilen)
                g.DrawRectangle(Pens.Black, 100, ZeilenPosition, 700, zeilen * 20 + 20)
                g.DrawLine(Pens.White, 110, ZeilenPosition, 200, ZeilenPosition)
                g.DrawString("Stoffname", Schriftart, Brushes.Black, 115, ZeilenPosition - 8)


                ' The drawn characters are removed. Any rest requests another page, where the loop
                ' continues with nummer increased.
                zuDruckenRTB = zuDruckenRTB.Substring(ausgedruckteZeichen)
                If zuDruckenRTB.Length > 0 Then e.HasMorePages = True
            End If
        End If

        ZeilenPosition = ZeilenPosition + 200


        Dim Matrix As New Drawing2D.Matrix
        Dim GraphicsPath As New Drawing2D.GraphicsPath
        ' A comb-shaped polygon, 30 wide and 40 tall, drawn in red as a footer mark.
        GraphicsPath.AddPolygon(New Point() {New Point(0, 0), New Point(30, 0), New Point(30, 8), New Point(8, 8), New Point(8, 16), New Point(30, 16), New Point(30, 24), New Point(8, 24), New Point(8, 32), New Point(30, 32), New Point(30, 40), New Point(0, 40)})
        ' Moves the mark 30 units left of the left margin and 70 units above the bottom of Blatt,
        ' to sit beside the Funkruf text.
        Matrix.Translate(PrintDocument1.DefaultPageSettings.Margins.Left - 30, Blatt.Height - 70)
        GraphicsPath.Transform(Matrix)
        e.Graphics.FillPath(Brushes.Red, GraphicsPath)
        e.Graphics.DrawString(Funkruf.Text, New Font("Arial", 12), Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 70)

        e.Graphics.DrawString("Stand: " & Date.Now.ToString, Schriftart, Brushes.Black, PrintDocument1.DefaultPageSettings.Margins.Left + 15, Blatt.Height - 50)
        e.Graphics.DrawString("Seite " & nummer.ToString, New Font("Arial", 12), Brushes.Blue, Blatt.Width - 80, Blatt.Height - 70)
        ' The counter is advanced after each page, so the next PrintPage call draws the following
        ' page's content.
        nummer += 1

    End Sub
End Class
