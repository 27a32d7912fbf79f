' Prints the rows of a DataGridView as barcode labels laid out in a grid on label sheets, through
' either a preview or a printer. Load reads the sheet geometry for the table code in
' DruckDatenUebergabeTabellenCode from the XML file. It fills the margin, copy and range boxes and
' builds one button per label position so the user can pick where printing starts. The preview and
' print buttons both validate the boxes and hand printDoc to a dialog, whose PrintPage event runs
' PrintImage once per page. PrintImage keeps its progress in shared fields (current row, copy
' counter, end row and the eprint flag), so each page continues where the last one stopped, and
' that state is reset only when the last row is done. All text goes through Schreiben, which
' handles printer graphics that have an empty clip area.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Public Class BarcodeDrucken

    ''' <summary>
    ''' Label templates, and the template chosen for each table code, are read from this XML file
    ''' beside the executable. Load closes the form when the file is missing.
    ''' </summary>
    Dim KonfigFile As String = Application.StartupPath + "\Code128.xml"

    ''' <summary>
    ''' These layout and progress fields are Shared, so their values outlive one form instance: the
    ''' next window opens with the last copy count and the range the last job left. AnzahlReihe
    ''' counts labels across a sheet line (X grows per Reihe) and AnzahlSpalte counts lines down the
    ''' sheet. Load sets both, and the sizes below, from the template, all in page millimetres.
    ''' </summary>
    Private Shared AnzahlReihe As Integer = 1
    Private Shared AnzahlSpalte As Integer = 1
    Private Shared EtikettenBreite As Integer = 0
    Private Shared EtikettenHoehe As Integer = 0
    Private Shared AbstandRechtsLinks As Integer = 0
    Private Shared AbstandObenUnten As Integer = 0
    Private Shared LinksRand As Integer = 0
    Private Shared ObenRand As Integer = 0
    Private Shared AnzahlDatensätze As Integer = 0
    Private Shared XStart As Integer = 0
    Private Shared YStart As Integer = 0
    Private Shared XIst As Integer = 0
    Private Shared YIst As Integer = 0
    ''' <summary>
    ''' Font height in millimetres. The layout reserves TextGroesse plus 1 mm for each text line
    ''' under the barcode.
    ''' </summary>
    Private Shared TextGroesse As Integer = 3


    ''' <summary>
    ''' Horizontal offset, in millimetres, of the first and second text line from the label's left
    ''' edge.
    ''' </summary>
    Private Shared TextX1 As Integer = 5
    Private Shared TextX2 As Integer = 5

    ''' <summary>
    ''' Padding in millimetres kept on every side of the barcode image inside a label.
    ''' </summary>
    Private Shared Innenabestand As Integer = 2

    Private Shared TextY1 As Integer = 0
    Private Shared TextY2 As Integer = 0

    ''' <summary>
    ''' Index of the next grid row to print, carried across pages by PrintImage. Druckanzahlist
    ''' counts the copies of the current row already placed; Druckanzahlsoll is the wanted number
    ''' per row.
    ''' </summary>
    Private Shared Datensatz As Integer = 0
    Private Shared Druckanzahlist As Integer = 1
    Private Shared Druckanzahlsoll As Integer = 1

    ''' <summary>
    ''' Row range of the job. DatensatzEnde is exclusive: printing stops when Datensatz reaches it,
    ''' and 0 in the box means up to DGV.RowCount. Both are reset to 0 when a job ends.
    ''' </summary>
    Private Shared DatensatzStart As Integer = 0
    Private Shared DatensatzEnde As Integer = 0

    ''' <summary>
    ''' 1-based label position where the first page starts: SpalteStart is the sheet line and
    ''' ReiheStart the position within it. myButtonClick sets them and Load resets them to 1.
    ''' </summary>
    Private Shared SpalteStart As Integer = 1
    Private Shared ReiheStart As Integer = 1

    ''' <summary>
    ''' Evaluated once at type initialisation from the defaults above, so the array starts with two
    ''' slots. Load recomputes the count and ReDims the array. Index 0 is never filled; buttons sit
    ''' at 1 to Buttonanzahl.
    ''' </summary>
    Private Shared Buttonanzahl As Integer = AnzahlReihe * AnzahlSpalte
    Private Shared myButtons(Buttonanzahl) As Button

    Private Sub btn_druckenVorschau_Click(sender As Object, e As EventArgs) Handles btn_Druckvorschau.Click
        ' Start and end are hidden boxes that Load fills. An empty copy count reads as 0 (Val) and
        ' gets the message for 0 labels. The KeyPress filters block typed non-digits but not pasted
        ' text.
        If CType(txt_DatensatzStart.Text, Integer) > AnzahlDatensätze Then
            MessageBox.Show("Der Start Datensatz ist größer als die vorhandenen Datensätze!!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf CType(txt_DatensatzEnde.Text, Integer) > AnzahlDatensätze Then
            MessageBox.Show("Der End Datensatz ist größer als die vorhandenen Datensätze!!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Val(txt_DruckAnzahl.Text) < 1 Then
            MessageBox.Show("0 Etiketten Drucken? - Druck Anzahl erhöhen!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' A fresh dialog is made for each preview. Showing it renders every page through
            ' PrintImage, so the shared progress has been reset by the time it closes.
            PrintPreviewDialog1 = New PrintPreviewDialog()
            PrintPreviewDialog1.Document = printDoc
            ' Mono: the preview leaves its own print controller on the document, so a print after it
            ' went to the preview only. The controller from before is put back.
            Dim Druckersteuerung As PrintController = printDoc.PrintController
            PrintPreviewDialog1.ShowDialog()
            printDoc.PrintController = Druckersteuerung
        End If
    End Sub
    'Beispiel:
    ' Eine einfache Beispielanwendung zum Starten des Drucks wenn der Benutzer in der Anwendung auf 'Drucken' klickt:

    Private WithEvents printDoc As New PrintDocument()

    ''' <summary>
    ''' False while the first page of a job is drawn and True on each continuation page. PrintImage
    ''' uses it to choose between reading the range and start position and simply continuing at the
    ''' sheet's top left.
    ''' </summary>
    Private Shared eprint As Boolean

    ' Die PrintPage-Ereignishandlerfunktion die Bilder auf die zu druckende Seite zeichnet.

    Private Sub PrintImage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles printDoc.PrintPage
        ' Margins and copy count are re-read from the text boxes on every page. An empty margin
        ' box reads as 0 (Val).
        LinksRand = CInt(Val(txt_AbstandLinks.Text))
        ObenRand = CInt(Val(txt_AbstandOben.Text))
        Druckanzahlsoll = CType(txt_DruckAnzahl.Text, Integer)
        Dim TabellenOptione As Integer = 0
        ' The four hidden boxes carry DGV column indexes for the two text lines. Text that is not
        ' a number leaves the index at 0, which means the part is not shown. Column 0 therefore
        ' can't be picked for text; it feeds the barcode instead.
        Try
            TabellenOptione = CType(DruckDatenUebergabeText1.Text, Integer)
        Catch ex1 As Exception

        End Try

        Dim FirstField As Integer = 0
        Try
            FirstField = CType(DruckDatenUebergabeText2.Text, Integer)
        Catch ex1 As Exception

        End Try

        Dim SecondField As Integer = 0
        Try
            SecondField = CType(DruckDatenUebergabeText3.Text, Integer)
        Catch ex1 As Exception

        End Try

        Dim ThirdField As Integer = 0
        Try
            ThirdField = CType(DruckDatenUebergabeText4.Text, Integer)
        Catch ex1 As Exception

        End Try

        Dim Anzeige1 As String = ""
        Dim Anzeige2 As String = ""

        ' The table code and Einsatznummer go into every barcode, together with the row's first
        ' cell.
        Dim Tabellencode As String = DruckDatenUebergabeTabellenCode.Text
        Dim Einsatznummer As String = DruckDatenUebergabeEinsatznummer.Text

        Dim Anzeigefont As New Font("Arial", TextGroesse, FontStyle.Regular, GraphicsUnit.Millimeter)

        Dim AnzeigeTextX1 As Integer = 0 'Länge des Druckwortes in Pixel
        Dim AnzeigeTextX2 As Integer = 0

        Dim AnzeigeText1 As String = "" ' Das gesamte zu druckende Wort
        Dim AnzeigeText2 As String = "" ' Das gesamte zu druckende Wort

        Dim AnzeigeTextXL1 As Integer = 0 'Länge des Druckwortes in Buchstaben
        Dim AnzeigeTextXL2 As Integer = 0

        Dim AnzeigeAnzahlAbstrahieren1 As Integer = 0 'Anzahl der zu kürzenden Buchstaben
        Dim AnzeigeAnzahlAbstrahieren2 As Integer = 0

        Dim AnzeigeTextGL1 As Integer = 0
        Dim AnzeigeTextGL2 As Integer = 0

        Dim Grafik As Graphics = e.Graphics
        ' All coordinates below are in millimetres, matching the template values.
        Grafik.PageUnit = Drawing.GraphicsUnit.Millimeter
        ' Continuation page: start at the sheet's top left. The range and start position were
        ' applied on the first page, and Datensatz carries on from there.
        If eprint = True Then
            XIst = XStart + LinksRand
            YIst = YStart + ObenRand

        Else
            ' First page: read the range from the boxes. Example: start 2 and end 5 print rows 2,
            ' 3 and 4 because the end is exclusive; start 0 and end 0 print every row from 0.
            DatensatzStart = CType(txt_DatensatzStart.Text, Integer)
            DatensatzEnde = CType(txt_DatensatzEnde.Text, Integer)

            XIst = XStart + LinksRand
            YIst = YStart + ObenRand

            If DatensatzStart = 0 Then
                Datensatz = 0
            Else
                Datensatz = DatensatzStart
            End If

            If DatensatzEnde = 0 Then
                DatensatzEnde = DGV.RowCount
            Else
                DatensatzEnde = DatensatzEnde
            End If

            ' Shift the first label down and right to the chosen start position. Example: labels
            ' 60 mm wide with a 5 mm gap and ReiheStart 3 move X by (60 + 5) * 2 = 130 mm. The
            ' loops below begin at the same line and position, so the grid and the coordinates
            ' stay in step.
            If SpalteStart = 1 Then
            Else
                YIst = YIst + (EtikettenHoehe + AbstandObenUnten) * (SpalteStart - 1)
            End If

            If ReiheStart = 1 Then
            Else
                XIst = XIst + (EtikettenBreite + AbstandRechtsLinks) * (ReiheStart - 1)
            End If
        End If

        ' The chosen start applies to the first page of each job and stays chosen, so a print after
        ' the preview starts at the same label.
        Dim ReiheAb As Integer = If(eprint, 1, ReiheStart)
        ' The outer loop walks sheet lines top to bottom and the inner loop walks labels left to
        ' right. Exit For leaves only the inner loop, so after the end row the remaining lines
        ' just move Y down without drawing.
        For Spalte = If(eprint, 1, SpalteStart) To AnzahlSpalte
            For Reihe = ReiheAb To AnzahlReihe
                Try
                    ' Checked before drawing, so the row equal to DatensatzEnde is never printed.
                    If Datensatz = DatensatzEnde Then
                        Exit For
                    End If

                    If TabellenOptione = 0 Then
                        If FirstField = 0 Then
                        Else
                            Anzeige1 = CStr(DGV.Rows(Datensatz).Cells(FirstField).Value)
                        End If
                    Else
                        If FirstField = 0 Then
                            Anzeige1 = CStr(DGV.Rows(Datensatz).Cells(TabellenOptione).Value)
                        Else
                            Anzeige1 = CStr(DGV.Rows(Datensatz).Cells(TabellenOptione).Value) + ", " + CStr(DGV.Rows(Datensatz).Cells(FirstField).Value)
                        End If
                    End If

                    If SecondField = 0 Then
                        If ThirdField = 0 Then
                        Else
                            Anzeige2 = CStr(DGV.Rows(Datensatz).Cells(ThirdField).Value)
                        End If
                    Else
                        If ThirdField = 0 Then
                            Anzeige2 = CStr(DGV.Rows(Datensatz).Cells(SecondField).Value)
                        Else
                            Anzeige2 = CStr(DGV.Rows(Datensatz).Cells(SecondField).Value) + ", " + CStr(DGV.Rows(Datensatz).Cells(ThirdField).Value)
                        End If
                    End If

                    AnzeigeText1 = Anzeige1
                    AnzeigeText2 = Anzeige2

                    ' Widths come from the MeasureString helper below, which measures on its own
                    ' bitmap Graphics rather than the page's.
                    AnzeigeTextX1 = MeasureString(AnzeigeText1, "Arial", TextGroesse).Width
                    AnzeigeTextX2 = MeasureString(AnzeigeText2, "Arial", TextGroesse).Width

                    AnzeigeTextXL1 = AnzeigeText1.Length
                    AnzeigeTextXL2 = AnzeigeText2.Length

                    AnzeigeAnzahlAbstrahieren1 = 0
                    AnzeigeAnzahlAbstrahieren2 = 0

                    ' Too wide: grow a prefix one character at a time until it is wider than the
                    ' label, then cut the text to one character less than that prefix. Example:
                    ' for a 10-character text whose first 7 characters are too wide,
                    ' AnzeigeAnzahlAbstrahieren1 = 10 - 7 + 1 = 4 and 6 characters are kept. The
                    ' loop consumes AnzeigeText1, so the cut is applied to Anzeige1.
                    If AnzeigeTextX1 > EtikettenBreite Then

                        Dim sb As New System.Text.StringBuilder
                        Do
                            sb.Append(AnzeigeText1.Chars(0))
                            AnzeigeText1 = AnzeigeText1.Remove(0, 1)
                            Dim zw As String = sb.ToString
                            Dim Message As Single = MeasureString(zw, "Arial", TextGroesse).Width
                            If Message > EtikettenBreite Then
                                AnzeigeAnzahlAbstrahieren1 = AnzeigeTextXL1 - sb.Length + 1
                                Exit Do
                            End If

                        Loop Until AnzeigeText1.Length <= 0

                        AnzeigeTextGL1 = Anzeige1.Length
                        AnzeigeTextXL1 = AnzeigeTextGL1 - AnzeigeAnzahlAbstrahieren1
                        Anzeige1 = Mid$(Anzeige1, 1, AnzeigeTextXL1)

                    End If

                    ' The same cut is applied to the second text line.
                    If AnzeigeTextX2 > EtikettenBreite Then
                        Dim sb As New System.Text.StringBuilder
                        Do
                            sb.Append(AnzeigeText2.Chars(0))
                            AnzeigeText2 = AnzeigeText2.Remove(0, 1)
                            Dim zw As String = sb.ToString
                            Dim Messageex As Single = MeasureString(zw, "Arial", TextGroesse).Width
                            If Messageex > EtikettenBreite Then
                                AnzeigeAnzahlAbstrahieren2 = AnzeigeTextXL2 - sb.Length + 1
                                Exit Do
                            End If

                        Loop Until AnzeigeText2.Length <= 0

                        AnzeigeTextGL2 = Anzeige2.Length
                        AnzeigeTextXL2 = AnzeigeTextGL2 - AnzeigeAnzahlAbstrahieren2
                        Anzeige2 = Mid$(Anzeige2, 1, AnzeigeTextXL2)
                    End If

                    If EtikettenHoehe < 20 Then
                        ' Bild
                        e.Graphics.DrawImage(New Bitmap(Code128Logic.BarcodeErstellenSave(Tabellencode, Einsatznummer, CStr(DGV.Rows(Datensatz).Cells(0).Value))),
                                              XIst + Innenabestand,
                                              YIst + Innenabestand,
                                              EtikettenBreite - Innenabestand - Innenabestand,
                                              EtikettenHoehe - Innenabestand - Innenabestand - TextGroesse - 1)

                        TextY1 = EtikettenHoehe - Innenabestand - Innenabestand - TextGroesse - 1 + 1

                        ' Text zeichnen
                        Schreiben(e.Graphics, Anzeige1,
                                              New Font("Arial", TextGroesse, FontStyle.Regular, GraphicsUnit.Millimeter),
                                             Brushes.Black,
                                             XIst + TextX1,
                                             YIst + TextY1)

                    Else
                        ' Bild
                        e.Graphics.DrawImage(New Bitmap(Code128Logic.BarcodeErstellenSave(Tabellencode, Einsatznummer, CStr(DGV.Rows(Datensatz).Cells(0).Value))),
                                              XIst + Innenabestand,
                                              YIst + Innenabestand,
                                              EtikettenBreite - Innenabestand - Innenabestand,
                                              EtikettenHoehe - Innenabestand - Innenabestand - TextGroesse - TextGroesse - 2)

                        TextY2 = EtikettenHoehe - Innenabestand - Innenabestand - TextGroesse - 1 + 2
                        TextY1 = EtikettenHoehe - Innenabestand - Innenabestand - TextGroesse - TextGroesse - 2 + 2

                        ' Text zeichnen
                        Schreiben(e.Graphics, Anzeige1,
                                              New Font("Arial", TextGroesse, FontStyle.Regular, GraphicsUnit.Millimeter),
                                              Brushes.Black,
                                              XIst + TextX1,
                                              YIst + TextY1)
                        Schreiben(e.Graphics, Anzeige2,
                                              New Font("Arial", TextGroesse, FontStyle.Regular, GraphicsUnit.Millimeter),
                                              Brushes.Black,
                                              XIst + TextX2,
                                              YIst + TextY2)
                    End If
                    ' Step right by one label pitch: the width plus the gap.
                    XIst = XIst + EtikettenBreite + AbstandRechtsLinks

                    ' Each row is placed Druckanzahlsoll times consecutively before Datensatz
                    ' moves on. Example: with 2 copies, rows 0, 0, 1, 1 fill the first four
                    ' positions.
                    If Druckanzahlsoll = Druckanzahlist Then
                        Datensatz += 1
                        Druckanzahlist = 1
                    Else
                        Druckanzahlist += 1
                    End If

                Catch ex As Exception
                    ' A label that fails ends the job: the record would fail again on every
                    ' further line and page.
                    DatensatzEnde = Datensatz
                    Exit For
                End Try
            Next
            ' Only the first line of the first page honours ReiheStart. Later lines start at
            ' position 1 on the left margin, one label height plus gap lower.
            ReiheAb = 1
            XIst = XStart + LinksRand
            YIst = YIst + EtikettenHoehe + AbstandObenUnten
        Next

        ' At the end of the job, clearing eprint, DatensatzEnde and DatensatzStart makes the next
        ' job read the boxes again. Otherwise the printing system calls PrintImage for another
        ' page with eprint set.
        If Datensatz = DatensatzEnde Then
            e.HasMorePages = False
            eprint = False
            DatensatzEnde = 0
            DatensatzStart = 0
        Else
            e.HasMorePages = True
            eprint = True
        End If
    End Sub

    ''' <summary>
    ''' The grid whose rows are printed. It must be set before the form loads, since Load reads its
    ''' RowCount.
    ''' </summary>
    Public Property DGV As DataGridView

    ''' <summary>
    ''' Reads the template for the table code into the shared layout fields and the boxes, then
    ''' builds the start-position buttons.
    ''' </summary>
    Private Sub Drucken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Computer.FileSystem.FileExists(KonfigFile) Then
            Dim Vorwahl As String = ""
            ' The table codes hel, fah, pat and ver each name a template number under
            ' /doc/body/Vorwahlen; 0 and -1 mean none was chosen and close the form. Otherwise
            ' eight layout values are read from the node for that number, such as
            ' /doc/body/Code3/AnzahlReihe for 3, each passed through BarcodeKonfig.XML_DECode.
            If DruckDatenUebergabeTabellenCode.Text = "hel" Then
                Vorwahl = BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Helfer"))
                If Vorwahl = "0" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                ElseIf Vorwahl = "-1" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                Else
                    AnzahlReihe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlReihe")), Integer)
                    AnzahlSpalte = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlSpalte")), Integer)
                    EtikettenBreite = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenBreite")), Integer)
                    EtikettenHoehe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenHöhe")), Integer)
                    AbstandRechtsLinks = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandRechtsLinks")), Integer)
                    AbstandObenUnten = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandObenUnten")), Integer)
                    LinksRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/LinksRand")), Integer)
                    ObenRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/ObenRand")), Integer)
                End If
            ElseIf DruckDatenUebergabeTabellenCode.Text = "fah" Then
                Vorwahl = BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Fahrzeuge"))
                If Vorwahl = "0" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                ElseIf Vorwahl = "-1" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                Else
                    AnzahlReihe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlReihe")), Integer)
                    AnzahlSpalte = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlSpalte")), Integer)
                    EtikettenBreite = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenBreite")), Integer)
                    EtikettenHoehe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenHöhe")), Integer)
                    AbstandRechtsLinks = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandRechtsLinks")), Integer)
                    AbstandObenUnten = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandObenUnten")), Integer)
                    LinksRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/LinksRand")), Integer)
                    ObenRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/ObenRand")), Integer)
                End If
            ElseIf DruckDatenUebergabeTabellenCode.Text = "pat" Then
                Vorwahl = BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Patienten"))
                If Vorwahl = "0" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                ElseIf Vorwahl = "-1" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                Else
                    AnzahlReihe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlReihe")), Integer)
                    AnzahlSpalte = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlSpalte")), Integer)
                    EtikettenBreite = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenBreite")), Integer)
                    EtikettenHoehe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenHöhe")), Integer)
                    AbstandRechtsLinks = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandRechtsLinks")), Integer)
                    AbstandObenUnten = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandObenUnten")), Integer)
                    LinksRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/LinksRand")), Integer)
                    ObenRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/ObenRand")), Integer)
                End If
            ElseIf DruckDatenUebergabeTabellenCode.Text = "ver" Then
                Vorwahl = BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Vorwahlen/Verbrauch"))
                If Vorwahl = "0" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                ElseIf Vorwahl = "-1" Then
                    MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                Else
                    AnzahlReihe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlReihe")), Integer)
                    AnzahlSpalte = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AnzahlSpalte")), Integer)
                    EtikettenBreite = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenBreite")), Integer)
                    EtikettenHoehe = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/EtikettenHöhe")), Integer)
                    AbstandRechtsLinks = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandRechtsLinks")), Integer)
                    AbstandObenUnten = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/AbstandObenUnten")), Integer)
                    LinksRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/LinksRand")), Integer)
                    ObenRand = CType(BarcodeKonfig.XML_DECode(XMLWork.XML_Lesen(KonfigFile, "/doc/body/Code" + Vorwahl + "/ObenRand")), Integer)
                End If
            Else
                ' An unknown table code only warns. Loading goes on with the layout values already
                ' in the shared fields.
                MessageBox.Show("Keine Etikettenvorlage Übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' ReDim to Buttonanzahl gives Buttonanzahl + 1 slots, so the buttons can be indexed
            ' from 1.
            Buttonanzahl = AnzahlReihe * AnzahlSpalte
            ReDim myButtons(Buttonanzahl)

            ' Highest valid row index. The print and preview handlers reject a start or end above
            ' it.
            AnzahlDatensätze = DGV.RowCount - 1

            Dim Datensatz As Integer = 1
            Dim EPBockLänge As Integer = 0

            Dim EPButtonSpalte As Integer = 250
            Dim EPButtonReihe As Integer = 60
            ' Margins come from the template. The copy count and range come from the shared
            ' fields, so they show what the last job left (0 after a finished one).
            txt_AbstandLinks.Text = CType(LinksRand, String)
            txt_AbstandOben.Text = CType(ObenRand, String)

            txt_DruckAnzahl.Text = CType(Druckanzahlsoll, String)

            txt_DatensatzStart.Text = CType(DatensatzStart, String)
            txt_DatensatzEnde.Text = CType(DatensatzEnde, String)


            If DGV.RowCount = 0 Then
                MessageBox.Show("Kein Datensatz übergeben!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
            End If
            ' The start is the first label, as button 1 shows, not one chosen in an earlier window.
            SpalteStart = 1
            ReiheStart = 1
            Try
                ' Buttons are 45 px squares at a 50 px pitch from (250, 60), wrapping after
                ' AnzahlReihe buttons so the layout mirrors the sheet. Example: 3 across and 2
                ' lines put buttons 1 to 3 at y 60 and 4 to 6 at y 110.
                For x As Integer = 1 To myButtons.Length - 1
                    myButtons(x) = New Button()
                    ' The Tag property of the button holds its label position
                    myButtons(x).Tag = CType(x, String)
                    myButtons(x).Size = New Size(45, 45)
                    ' Move the button to a set location
                    myButtons(x).Location = New System.Drawing.Point(EPButtonSpalte, EPButtonReihe)
                    myButtons(x).Text = CType(x, String)
                    If x = 1 Then
                        myButtons(x).BackColor = Color.Green
                    Else
                        myButtons(x).BackColor = Color.Gray
                    End If
                    ' Add a handler
                    Me.Controls.Add(myButtons(x))
                    AddHandler myButtons(x).Click, AddressOf myButtonClick
                    EPButtonSpalte = EPButtonSpalte + 50
                    EPBockLänge = EPBockLänge + 1
                    If EPBockLänge = AnzahlReihe Then
                        EPButtonReihe = EPButtonReihe + 50
                        EPButtonSpalte = 250
                        EPBockLänge = 0
                    End If
                Next
                EPButtonSpalte = 10
                EPButtonReihe = 10
                EPBockLänge = 0
                Datensatz = 1
            Catch ex1 As Exception
                MessageBox.Show(ex1.Message)
            End Try
        Else
            MessageBox.Show("Keine Barcode Konfig vorhanden! - Bitte Barcode Konfig Aufrufen!", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Colours the clicked button green and all others gray, then turns its number into SpalteStart
    ''' and ReiheStart. Example with AnzahlReihe 3: button 5 gives line Ceiling(5 / 3) = 2 and
    ''' position 5 - (2 - 1) * 3 = 2. A failure is swallowed and leaves the previous start.
    ''' </summary>
    Private Sub myButtonClick(sender As Object, e As EventArgs)
        ' Get the ID stored in the tag property
        Dim myButton As Button
        Dim myDatensatzNr As Integer = 0
        Dim ySpalteS As Double = 0
        Dim yReiheS As Double = 0
        Try
            For x As Integer = 1 To Buttonanzahl
                myButton = myButtons(x)
                myButton.BackColor = Color.Gray
            Next
            myButton = DirectCast(sender, Button)
            myButton.BackColor = Color.Green
            myDatensatzNr = CType(myButton.Tag, Integer)
            ySpalteS = Math.Ceiling(myDatensatzNr / AnzahlReihe)
            yReiheS = myDatensatzNr - ((ySpalteS - 1) * AnzahlReihe)
            SpalteStart = CType(ySpalteS, Integer)
            ReiheStart = CType(yReiheS, Integer)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Lets only digits and backspace (character 8) through. The end-row and copy-count handlers
    ''' below filter the same way.
    ''' </summary>
    Private Sub txt_DatensatzStart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DatensatzStart.KeyPress
        Dim tKeyAscii As Integer
        tKeyAscii = Asc(e.KeyChar)

        'if it's not a number abort and discard entry
        If tKeyAscii < Asc("0") OrElse tKeyAscii > Asc("9") Then
            'if it's backspace, then do not abort key press as it is needed
            If tKeyAscii <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_DatensatzEnde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DatensatzEnde.KeyPress
        Dim tKeyAscii As Integer
        tKeyAscii = Asc(e.KeyChar)

        'if it's not a number abort and discard entry
        If tKeyAscii < Asc("0") OrElse tKeyAscii > Asc("9") Then
            'if it's backspace, then do not abort key press as it is needed
            If tKeyAscii <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_Druckanzahl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DruckAnzahl.KeyPress
        Dim tKeyAscii As Integer
        tKeyAscii = Asc(e.KeyChar)

        'if it's not a number abort and discard entry
        If tKeyAscii < Asc("0") OrElse tKeyAscii > Asc("9") Then
            'if it's backspace, then do not abort key press as it is needed
            If tKeyAscii <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' DrawString on the millimetre page. Mono's printer Graphics (empty VisibleClipBounds) places text at its coordinates
    ''' taken as points whatever the PageUnit, and 4/3 too large (a font's 96-dpi pixels as points): there the text is drawn
    ''' at the origin of the page's transform moved to its place and scaled by 72/96, its box in those units.
    ''' </summary>
    Private Shared Sub Schreiben(g As Graphics, s As String, f As Font, b As Brush, x As Single, y As Single)
        ' A zero-sized box gives DrawString no layout limit, so the text is drawn from the point
        ' (x, y).
        Schreiben(g, s, f, b, New RectangleF(x, y, 0, 0))
    End Sub

    ''' <summary>
    ''' Example on such a printer: text at (10, 20) mm is drawn at the origin of a transform moved
    ''' to (10, 20) and scaled by 0.75, and a 30 mm wide box becomes 30 * 96 / 25.4, about 113
    ''' units. The previous transform is appended so page scaling still applies, and it is restored
    ''' afterwards so later drawing is unaffected.
    ''' </summary>
    Private Shared Sub Schreiben(g As Graphics, s As String, f As Font, b As Brush, r As RectangleF, Optional sf As StringFormat = Nothing)
        ' Where the clip area is not empty, DrawString is used as is.
        If Not g.VisibleClipBounds.IsEmpty Then g.DrawString(s, f, b, r, sf) : Return
        Dim Vorher As Drawing2D.Matrix = g.Transform
        Dim m As New Drawing2D.Matrix(0.75F, 0, 0, 0.75F, r.X, r.Y)
        m.Multiply(Vorher, Drawing2D.MatrixOrder.Append)
        g.Transform = m
        g.DrawString(s, f, b, New RectangleF(0, 0, r.Width * 96 / 25.4F, r.Height * 96 / 25.4F), sf)
        g.Transform = Vorher
    End Sub

    ''' <summary>
    ''' Measures on a throwaway 1x1 bitmap Graphics, so the result does not depend on the page's
    ''' unit or the printer. The size uses the Font constructor's default unit, points.
    ''' </summary>
    Private Function MeasureString(ByVal Text As String, ByVal FontName As String, ByVal FontSize As Single) As System.Drawing.SizeF

        Dim Schriftart As New Font(FontName, FontSize)
        Dim Bild As New Bitmap(1, 1)
        Dim Graphik As Graphics = Graphics.FromImage(Bild)

        Dim ZielBreite2 As SizeF = Graphik.MeasureString(Text, Schriftart)
        Graphik.Dispose()
        Bild.Dispose()

        Return ZielBreite2
    End Function

    ''' <summary>
    ''' Runs the same checks as the preview. Print runs PrintImage for every page and then closes
    ''' the form. Any dialog result other than OK, including cancel, shows the error message and
    ''' keeps the form open.
    ''' </summary>
    Private Sub btn_Drucken_Click(sender As Object, e As EventArgs) Handles btn_Drucken.Click
        If CType(txt_DatensatzStart.Text, Integer) > AnzahlDatensätze Then
            MessageBox.Show("Der Start Datensatz ist größer als die vorhandenen Datensätze!!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf CType(txt_DatensatzEnde.Text, Integer) > AnzahlDatensätze Then
            MessageBox.Show("Der End Datensatz ist größer als die vorhandenen Datensätze!!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Val(txt_DruckAnzahl.Text) < 1 Then
            MessageBox.Show("0 Etiketten Drucken? - Druck Anzahl erhöhen!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            PrintDialog1.Document = printDoc

            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = DialogResult.OK Then
                printDoc.Print()
                Me.Close()
            Else
                MessageBox.Show("Beim Drucken ist ein Fehler aufgetreten!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

End Class
