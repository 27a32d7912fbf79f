' Draws a message form (Meldung) on an A4 page in millimetre units whenever PrintDocument1 raises
' PrintPage. The output is a fixed grid of boxes and captions, a translucent diagonal band
' coloured by the copy number in durchschlag, and the values read from the control's text boxes,
' radio buttons, check box and list view. Most text goes through Schreiben, which draws directly
' when the printer Graphics has visible clip bounds and otherwise scales and moves the text
' itself. Long text in zuDruckenRTB is used up page by page: the part that fits is cut off the
' field and HasMorePages asks for another PrintPage call, while nummer counts pages across those
' calls.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ESV1

Partial Public Class Meldung
    Inherits UserControl

    ''' <summary>
    ''' Runs once for each printed page. State that must survive between pages (zuDruckenRTB, nummer
    ''' and the two Vermerk fields) lives in class fields, not in locals.
    ''' </summary>
    Private Sub PrintDocumentBrief_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Copies the chosen pickup kind into the Aufnahmevermerk field. If no button is checked,
        ' the field keeps whatever value it held before.
        If Auf_Fernmelder_RB.Checked Then
            Aufnahmevermerk = "Fernmelder"
        ElseIf Auf_Funker_RB.Checked Then
            Aufnahmevermerk = "Funker"
        ElseIf Auf_Melder_RB.Checked Then
            Aufnahmevermerk = "Melder"
        End If

        ' Same pattern with four choices, Fax included; with nothing checked, Beförderungsvermerk
        ' keeps its earlier value.
        If Bef_Fernmelder_RB.Checked Then
            Beförderungsvermerk = "Fernmelder"
        ElseIf Bef_Funker_RB.Checked Then
            Beförderungsvermerk = "Funker"
        ElseIf Bef_Melder_RB.Checked Then
            Beförderungsvermerk = "Melder"
        ElseIf Bef_Fax_RB.Checked Then
            Beförderungsvermerk = "Fax"
        End If

        Dim Gesprächsnotiz As String = ""
        If Gesprächsnotiz_CB.Checked Then
            Gesprächsnotiz = "ja"
        Else
            Gesprächsnotiz = "nein"
        End If

        Dim g As Graphics = e.Graphics
        ' Size is in points, the default font unit, and this font is used only by the continuation
        ' block near the end; the form itself uses fonts sized in millimetres.
        Dim schrift As Font = New Font("Arial", 12)
        ' Starts at 100 and is moved by 370 further down before the continuation block reads it.
        Dim y As Integer = 100 ' Abstand Y-Achse

        ' Margins in millimetres, which matches the PageUnit set below.
        Dim Papierdaten As New Dictionary(Of String, Integer) From {
            {"left", 25},
            {"right", 20},
            {"top", 20},
            {"bottom", 20}
           }

        Dim Papierformat As New Dictionary(Of String, Integer) From {
            {"x", 210}, ' DIN A4 horizontal
            {"y", 297} ' DIN A4 vertikal
           }

        ' Printable area: 210 − (25 + 20) = 165 wide and 297 − (20 + 10 + 20 + 20) = 227 high,
        ' close to the 165.1 by 227.19 outer frame drawn further down.
        Dim Druckbereich As New Dictionary(Of String, Integer) From {
            {"x", Papierformat("x") - (Papierdaten("left") + Papierdaten("right"))},
            {"y", Papierformat("y") - (Papierdaten("top") + 10 + Papierdaten("bottom") + 20)}
           }


        ' StringFormat mittig
        Dim formatCenter As StringFormat = New StringFormat()
        ' Centres text in its box both ways; it is used for one-line values such as Absender,
        ' Zeichen and the receipt time.
        formatCenter.Alignment = StringAlignment.Center
        formatCenter.LineAlignment = StringAlignment.Center
        ' Mono's printer Graphics clips away text drawn into these millimetre boxes: the text is not clipped to its box.
        formatCenter.FormatFlags = StringFormatFlags.NoClip
        ' NoClip only, with default near alignment, so multi-line fields start at the top-left
        ' corner of their box.
        Dim ohneKappen As New StringFormat(StringFormatFlags.NoClip)

        ' Pageunits in Millimeter festlegen
        g.PageUnit = GraphicsUnit.Millimeter
        Dim FontInMillimeter As New Font("Arial", 20, FontStyle.Bold, GraphicsUnit.Millimeter)

        Dim mx As New Matrix()
        ' Alpha 128 turns each colour into a pale, half-transparent tint for the band.
        Dim GrünerText As Color = Color.FromArgb(128, 96, 163, 31)
        Dim RoterText As Color = Color.FromArgb(128, 255, 159, 159)
        Dim GelberText As Color = Color.FromArgb(128, 251, 217, 0)

        ' 54.75° is about atan(297 / 210), so after this rotation about the page centre (105,
        ' 148.5) a horizontal line runs along the page diagonal.
        mx.RotateAt(-54.75, New PointF(Papierformat("x") / 2, Papierformat("y") / 2))
        g.Transform = mx

        Dim FarbeText As Color


        ' durchschlag picks the band colour: "1" gives green, "2" red and "3" yellow. Any other
        ' value gives white, which does not stand out on white paper.
        Select Case durchschlag
            Case "1"
                FarbeText = GrünerText
            Case "2"
                FarbeText = RoterText
            Case "3"
                FarbeText = GelberText
            Case Else
                FarbeText = Color.White
        End Select
        Dim BrushU As New SolidBrush(FarbeText)
        Dim PenU As New Pen(FarbeText, 10)
        ' A 10 mm wide line from x = −150 to 500 through the centre. At 650 mm it is longer than
        ' the page diagonal of about 363.7 mm, so the band reaches past both corners.
        g.DrawLine(PenU, -150, Papierformat("y") / 2F - 0, 500, Papierformat("y") / 2F - 0)

        ' Rotating back by the same angle about the same point cancels the first rotation, so
        ' everything after this is drawn in plain page coordinates.
        mx.RotateAt(54.75, New PointF(Papierformat("x") / 2, Papierformat("y") / 2))
        g.Transform = mx
        ' Title at the left margin, 20 mm from the top and 7.05 mm high, just above the frame that
        ' starts at y 29.99.
        Schreiben(g, "Meldung ", New Font("Arial", 7.05, FontStyle.Regular, GraphicsUnit.Millimeter), Brushes.Black, Papierdaten("left"), 20)

        ' The boxes below sit at fixed millimetre positions and share edges; for example, x 58.21
        ' and 105.84 split the upper rows. Moving one box therefore means moving its neighbours
        ' and the captions placed inside them.
        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 29.99F, 165.1F, 227.19F) ' Rechteck um die gesamte Seite

        g.DrawRectangle(New Pen(Color.Black, 0.75), 24.69F, 98.78F, 165.1F, 109.01F) ' Inhalt

        g.DrawLine(New Pen(Color.Black, 0.75), 14.69F, 98.78F, 24.69F, 98.78F) ' Obere Linie links neben der Tabelle Verkehr
        g.DrawLine(New Pen(Color.Black, 0.75), 14.69F, 207.79F, 24.69F, 207.79F) ' Untere Linie links neben der Tabelle Verkehr
        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 29.99F, 33.51F, 5.29F) ' Eingang Vordruck
        g.DrawRectangle(New Pen(Color.Black, 0.1), 58.21F, 29.99F, 94.54F, 5.29F) ' Ausgang Vordruck
        g.DrawRectangle(New Pen(Color.Black, 0.1), 152.75F, 29.99F, 37.04F, 25.04F) ' Nachweisung-Nr.

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 35.28F, 33.51F, 15.52F) ' Aufnahmevermerk
        g.DrawRectangle(New Pen(Color.Black, 0.1), 58.21F, 35.28F, 47.63F, 15.52F) ' Annahmevermerk
        g.DrawRectangle(New Pen(Color.Black, 0.1), 105.84F, 35.28F, 46.92F, 15.52F) ' Beförderungsvermerk

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 50.8F, 33.51F, 4.23F) ' Aufnahmevermerk
        g.DrawRectangle(New Pen(Color.Black, 0.1), 58.21F, 50.8F, 47.63F, 4.23F) ' Annahmevermerk
        g.DrawRectangle(New Pen(Color.Black, 0.1), 105.84F, 50.8F, 46.92F, 4.23F) ' Beförderungsvermerk

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 55.03F, 165.1F, 14.11F) ' Tabelle mit Absender, Ditsteladresse etc.

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 69.14F, 25.75F, 29.63F) ' Vorrangstufe
        g.DrawRectangle(New Pen(Color.Black, 0.1), 50.45F, 69.14F, 111.48F, 29.63F) ' Ditsteladresse
        g.DrawRectangle(New Pen(Color.Black, 0.1), 161.92F, 69.14F, 27.87F, 29.63F) ' Gesprächsnotiz

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 185.56F, 165.1F, 9.17F) ' Abfassungszeit

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 194.73F, 95.96F, 13.41F) ' Absender
        g.DrawRectangle(New Pen(Color.Black, 0.75), 121, 195.05F, 68.79F, 12.75F) ' Verkehr

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 207.79F, 96.31F, 10.58F) ' Quittung
        g.DrawRectangle(New Pen(Color.Black, 0.1), 121, 207.79F, 68.79F, 49.38F) ' Verkehr

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 218.37F, 96.31F, 5.64F) ' Selektion

        g.DrawRectangle(New Pen(Color.Black, 0.1), 24.69F, 224.01F, 96.31F, 33.16F) ' Zeilen für Zeichen

        Dim font5 As Font = New Font("Arial", 2.82, FontStyle.Bold, GraphicsUnit.Millimeter)
        Dim m As New Matrix
        ' Turns the page −90° about its centre so the three signature captions run upward along
        ' the left margin. Their y of 148.5 − (105 − 25) − 5 = 63.5 maps to page x = 20 mm, just
        ' left of the frame at 24.69 mm. The x values 15, 95 and 178 map to page heights 238.5,
        ' 158.5 and 75.5 mm.
        m.RotateAt(-90, New PointF(Papierformat("x") / 2, Papierformat("y") / 2))
        g.Transform = m
        Schreiben(g, "Sichter", font5, Brushes.Black, 15, Papierformat("y") / 2 - (Papierformat("x") / 2 - Papierdaten("left")) - 5)
        Schreiben(g, "Verfasser", font5, Brushes.Black, Papierformat("x") / 2 - 10, Papierformat("y") / 2 - (Papierformat("x") / 2 - Papierdaten("left")) - 5)
        Schreiben(g, "Fernmeldebetriebsstelle", font5, Brushes.Black, Papierformat("x") - 32, Papierformat("y") / 2 - (Papierformat("x") / 2 - Papierdaten("left")) - 5)


        ' RotateAt(90) about the same centre undoes the −90° turn and restores page coordinates
        ' for the rest of the form.
        m.RotateAt(90, New PointF(Papierformat("x") / 2, Papierformat("y") / 2))
        g.Transform = m
        Schreiben(g, "EINGANG", New Font("Courier New", 2.82, FontStyle.Bold, GraphicsUnit.Millimeter), Brushes.Black, 35.22, 31.04)
        Schreiben(g, "AUSGANG", New Font("Courier New", 2.82, FontStyle.Bold, GraphicsUnit.Millimeter), Brushes.Black, 99.37, 31.04)
        ' The small 1.41 mm digits number the form's fields and are placed inside a corner of each
        ' box.
        Schreiben(g, "4", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 153.81, 52.56)
        Schreiben(g, "Nachweisung-Nr.", New Font("Courier New", 2.82, FontStyle.Bold, GraphicsUnit.Millimeter), Brushes.Black, 158.04, 31.04)
        Schreiben(g, "Aufnahmevermerk", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.16, 35.63)
        Schreiben(g, "Annahmevermerk", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 69.85, 35.63)
        Schreiben(g, "Beförderungsvermerk", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 113.59, 35.63)

        Schreiben(g, "5", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 25.75, 67.03)
        Schreiben(g, "6", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 26.11, 97.01)
        Schreiben(g, "Vorrangstufe", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 70.56)
        Schreiben(g, "7", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 51.86, 97.01)
        Schreiben(g, "Anschrift", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 53.62, 70.56)
        Schreiben(g, "8", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 163.34, 97.01)

        Schreiben(g, "1", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 25.75, 52.56)
        Schreiben(g, "Datum", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 27.87, 51.86)
        Schreiben(g, "Uhrzeit", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 36.69, 51.86)
        Schreiben(g, "Zeichen", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 47.27, 51.86)

        Schreiben(g, "2", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 60.32, 52.56)
        Schreiben(g, "Uhrzeit", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 67.03, 51.86)
        Schreiben(g, "Zeichen", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 88.19, 51.86)

        Schreiben(g, "3", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 107.6, 52.56)
        Schreiben(g, "Datum", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 111.13, 51.86)
        Schreiben(g, "Uhrzeit", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 125.94, 51.86)
        Schreiben(g, "Zeichen", New Font("Courier New", 2.12, GraphicsUnit.Millimeter), Brushes.Black, 140.76, 51.86)

        Schreiben(g, "INHALT:", New Font("Courier New", 2.82, FontStyle.Bold, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 101.25)
        Schreiben(g, "9", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 26.11, 192.62)
        Schreiben(g, "Abfassungszeit", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 189.44)
        Schreiben(g, "10", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 26.46, 206.02)
        Schreiben(g, "Absender", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 197.91)
        Schreiben(g, "Einheit / Einrichtung / Stelle", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 57.5, 204.26)
        Schreiben(g, "11", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 122.41, 205.67)
        Schreiben(g, "Zeichen", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 127.71, 204.26)
        Schreiben(g, "Funktion", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 161.57, 204.26)
        Schreiben(g, "Quittung", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 209.9)
        Schreiben(g, "12", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 26.81, 222.25)
        Schreiben(g, "Uhrzeit", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 56.09, 220.13)
        Schreiben(g, "Zeichen", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 95.25, 220.13)
        Schreiben(g, "14", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 124.18, 255.41)
        Schreiben(g, "Vermerke", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 123.82, 209.9)
        Schreiben(g, "13", New Font("Courier New", 1.41, GraphicsUnit.Millimeter), Brushes.Black, 26.46, 255.41)

        ' Aufnahmevermerk

        g.DrawEllipse(New Pen(Color.Black, 0.1), 26.81F, 39.19F, 3.17F, 3.17F)
        Schreiben(g, "Fe", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 30.34, 39.56)
        ' Each option is an outline circle with a caption. The circle is filled at the same
        ' position and size when its radio button is checked.
        If Auf_Fernmelder_RB.Checked Then
            g.FillEllipse(Brushes.Black, 26.81F, 39.19F, 3.17F, 3.17F)
        End If
        g.DrawEllipse(New Pen(Color.Black, 0.1), 35.28F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Fu", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 39.16, 39.56)

        If Auf_Funker_RB.Checked Then
            g.FillEllipse(Brushes.Black, 35.28F, 39.16F, 3.17F, 3.17F)
        End If
        g.DrawEllipse(New Pen(Color.Black, 0.1), 45.16F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Me", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 49.04, 39.56)
        If Auf_Melder_RB.Checked Then
            g.FillEllipse(Brushes.Black, 45.16F, 39.16F, 3.17F, 3.17F)
        End If

        ' Beförderungsvermerk

        g.DrawEllipse(New Pen(Color.Black, 0.1), 110.07F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Fe", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 113.59, 39.56)
        If Bef_Fernmelder_RB.Checked Then
            g.FillEllipse(Brushes.Black, 110.07F, 39.16F, 3.17F, 3.17F)
        End If
        g.DrawEllipse(New Pen(Color.Black, 0.1), 118.89F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Fu", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 122.41, 39.51)
        If Bef_Funker_RB.Checked Then
            g.FillEllipse(Brushes.Black, 118.89F, 39.16F, 3.17F, 3.17F)
        End If
        g.DrawEllipse(New Pen(Color.Black, 0.1), 128.41F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Me", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 132.64, 39.51)
        If Bef_Melder_RB.Checked Then
            g.FillEllipse(Brushes.Black, 128.41F, 39.16F, 3.17F, 3.17F)
        End If
        g.DrawEllipse(New Pen(Color.Black, 0.1), 137.93F, 39.16F, 3.17F, 3.17F)
        Schreiben(g, "Fax", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 142.87, 39.51)
        If Bef_Fax_RB.Checked Then
            g.FillEllipse(Brushes.Black, 137.93F, 39.16F, 3.17F, 3.17F)
        End If

        ' Eingang Ausgang

        g.DrawEllipse(New Pen(Color.Black, 0.1), 158.4F, 39.16F, 3.53F, 3.53F)
        Schreiben(g, "E", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 162.98, 39.51)
        ' The entry or exit number is printed only beside the chosen circle, in a one-line box
        ' 21.17 mm wide inside the Nachweisung-Nr. field.
        If Eingang_RB.Checked Then
            g.FillEllipse(Brushes.Black, 158.4F, 39.16F, 3.53F, 3.53F)
            Schreiben(g, Eingang_NR_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(166.16, 39.51, 21.17, 2.82), ohneKappen)
        End If

        g.DrawEllipse(New Pen(Color.Black, 0.1), 158.4F, 45.51F, 3.53F, 3.53F)
        Schreiben(g, "A", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 162.98, 45.86)
        If Ausgang_RB.Checked Then
            g.FillEllipse(Brushes.Black, 158.4F, 45.51F, 3.53F, 3.53F)
            Schreiben(g, Ausgang_NR_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(166.16, 45.86, 21.17, 2.82), ohneKappen)
        End If

        ' Rufname der Gegenstelle
        Schreiben(g, "Rufname der Gegenstelle:", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 57.15)
        Schreiben(g, Funkruf_txt.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 70.2, 57.15)

        Schreiben(g, "Spruchkopf:", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 27.52, 63.15)
        Schreiben(g, Spruchkopf_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 48.33, 63.15)

        ' Vorrangstufe
        Schreiben(g, Vorrangstufe_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(26.11, 77.44, 22.93, 21.17), ohneKappen)

        ' Ditsteladresse
        Schreiben(g, Anschrift_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(53.62, 77.52, 105.13, 21.52), ohneKappen)

        ' Gesprächsnotiz

        Schreiben(g, "Gesprächsnotiz", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 163, 70.56)
        ' Gesprächsnotiz is shown as a larger 6.7 mm circle, filled directly from the check box.
        g.DrawEllipse(New Pen(Color.Black, 0.1), 172.16F, 81.84F, 6.7F, 6.7F)
        If Gesprächsnotiz_CB.Checked Then
            g.FillEllipse(Brushes.Black, 172.16F, 81.84F, 6.7F, 6.7F)
        End If

        ' Inhalt
        Schreiben(g, Inhalt_RTB.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(26.46, 105.42, 161.22, 80.08), ohneKappen)

        ' Abfassungszeit
        Schreiben(g, Abfassungszeit_MB.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(53.62, 189.44, 100.19, 2.82), ohneKappen)

        ' Absender
        Schreiben(g, Absender_TXT.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(44.8, 197.91, 66.67, 2.82), formatCenter)
        ' A label that still reads its default caption means nothing was entered, so nothing is
        ' printed for it. The same test guards Funktion and the receipt time below.
        If Zeichen_LBL.Text <> "Zeichen" Then
            Schreiben(g, Zeichen_LBL.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(122.06, 197.91, 29.28, 2.82), formatCenter)
        End If
        If Funktion_LBL.Text <> "Funktion" Then
            Schreiben(g, Funktion_LBL.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(154.54, 197.91, 26.46, 2.82), formatCenter)
        End If

        ' Quittung - Uhrzeit
        If Quittung_Uhrzeit_LBL.Text <> "Uhrzeit" Then

            Dim PR As DateTime = New DateTime
            ' DateTime.Parse follows the current culture and throws when the label holds text
            ' other than the "Uhrzeit" caption that is not a date or time.
            PR = DateTime.Parse(Quittung_Uhrzeit_LBL.Text)
            ' Builds a date-time group: day without a leading zero, hour and minute, a "#"
            ' placeholder escaped so it stays literal, the culture's month abbreviation and a
            ' two-digit year. For day 5 at 14:07 it begins "51407#".
            Dim DP As String = PR.ToString("dHHmm\#MMMyy")
            ' The placeholder becomes "B" when the parsed time falls in daylight saving time of
            ' the local time zone, and "A" otherwise. That gives, for example, "51407A" followed
            ' by month and year.
            If PR.IsDaylightSavingTime() Then
                DP = DP.Replace("#", "B")
            Else
                DP = DP.Replace("#", "A")
            End If

            Schreiben(g, DP, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(42.69, 213.78, 37.04, 2.82), formatCenter)
        End If

        Schreiben(g, Quittung_Zeichen_LBL.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(85.37, 213.78, 32.1, 2.82), formatCenter)

        ' Einsatzstelle y 227.54 mm
        ' Einsatzstelle text 229.65 mm
        ' Textabstand 6.35 mm
        ' Kreis y 226.84

        ' Einsatzstelle x 33.16 mm
        ' Einsatzstelle text 35.99 mm
        ' Textabstand 22.58 mm
        ' Kreis x 27.16

        Dim Kreis_y As Single = 6.35
        ' Kreis_y is the row step and Kreis_x the column step of a grid with 2 columns and 4 rows:
        ' column 0 holds Leiter and S1 to S3, column 1 holds S4 to S7.
        Dim Kreis_x As Single = 22.58

        ' The Leiter circle sits at the grid origin (27.16, 226.84). Every caption is placed 6 mm
        ' to the right and 0.7 mm lower than its circle, here at (33.16, 227.54).
        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F, 226.84F, 4.23F, 4.23F)
        Schreiben(g, "Leiter", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16, 227.54)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F, 226.84F + 1 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S1", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16, 227.54 + 1 * Kreis_y)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F, 226.84F + 2 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S2", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16, 227.54 + 2 * Kreis_y)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F, 226.84F + 3 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S3", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16, 227.54 + 3 * Kreis_y)


        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F + 1 * Kreis_x, 226.84F + 0 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S4", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16 + 1 * Kreis_x, 227.54 + 0 * Kreis_y)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F + 1 * Kreis_x, 226.84F + 1 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S5", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16 + 1 * Kreis_x, 227.54 + 1 * Kreis_y)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F + 1 * Kreis_x, 226.84F + 2 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S6", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16 + 1 * Kreis_x, 227.54 + 2 * Kreis_y)

        g.DrawEllipse(New Pen(Color.Black, 0.1), 27.16F + 1 * Kreis_x, 226.84F + 3 * Kreis_y, 4.23F, 4.23F)
        Schreiben(g, "S7", New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 33.16 + 1 * Kreis_x, 227.54 + 3 * Kreis_y)

        ' Fills the circle of each assigned item by its text, using the same grid. S6, for
        ' instance, is column 1, row 2, at x 27.16 + 22.58 = 49.74 and y 226.84 + 2 × 6.35 =
        ' 239.54. Texts without a case are ignored, and a repeated text fills the same circle
        ' again.
        For Each artikel As ListViewItem In zugeteilt_LV.Items
            Select Case artikel.Text
                Case "Leiter"
                    g.FillEllipse(Brushes.Black, 27.16F, 226.84F, 4.23F, 4.23F)
                Case "S1"
                    g.FillEllipse(Brushes.Black, 27.16F + 0 * Kreis_x, 226.84F + 1 * Kreis_y, 4.23F, 4.23F)
                Case "S2"
                    g.FillEllipse(Brushes.Black, 27.16F + 0 * Kreis_x, 226.84F + 2 * Kreis_y, 4.23F, 4.23F)
                Case "S3"
                    g.FillEllipse(Brushes.Black, 27.16F + 0 * Kreis_x, 226.84F + 3 * Kreis_y, 4.23F, 4.23F)
                Case "S4"
                    g.FillEllipse(Brushes.Black, 27.16F + 1 * Kreis_x, 226.84F + 0 * Kreis_y, 4.23F, 4.23F)
                Case "S5"
                    g.FillEllipse(Brushes.Black, 27.16F + 1 * Kreis_x, 226.84F + 1 * Kreis_y, 4.23F, 4.23F)
                Case "S6"
                    g.FillEllipse(Brushes.Black, 27.16F + 1 * Kreis_x, 226.84F + 2 * Kreis_y, 4.23F, 4.23F)
                Case "S7"
                    g.FillEllipse(Brushes.Black, 27.16F + 1 * Kreis_x, 226.84F + 3 * Kreis_y, 4.23F, 4.23F)
            End Select
        Next

        ' Vermerke text is laid out from the top-left of the notes box and wraps within its 65.62
        ' mm width.
        Schreiben(g, Vermerke_RTB.Text, New Font("Courier New", 2.82, GraphicsUnit.Millimeter), Brushes.Black, New RectangleF(122.77, 213.78, 65.62, 41.27), ohneKappen)

        Dim FontGroesseY As Integer = 350
        ' y becomes 100 + (350 + 20) = 470 for the continuation block.
        y = y + (FontGroesseY + 20)
        Dim AnzahlZeilen As Integer = 0

        ' For a String, <> Nothing compares against the empty string, so this block runs only when
        ' zuDruckenRTB has text.
        If zuDruckenRTB <> Nothing Then

            Dim font2 As Font = schrift
            Dim x As Integer
            Dim f As New StringFormat()
            ' With y = 470 this gives a box at (115, 485) that is 690 wide and 1000 − 470 = 530
            ' high.
            Dim rectf As New RectangleF(115, y + 15, 690, (1000 - y))
            ' The \ operator works on whole numbers, rounding both sides to Long first. The height
            ' is therefore trimmed to a whole count of line steps times the line height that
            ' GetHeight reports for this Graphics.
            rectf.Height = rectf.Height \ font2.GetHeight(e.Graphics) * font2.GetHeight(e.Graphics)

            If (zuDruckenRTB.Length > 0) Then
                f.Trimming = StringTrimming.Word
                g.DrawString(zuDruckenRTB, font2, Brushes.Black, rectf, f)
            End If

            f.Trimming = StringTrimming.Word
            ' Uses the same box and Word trimming as the DrawString call. x receives the number of
            ' characters that fit and AnzahlZeilen the number of lines they fill; the frame height
            ' below is 20 units per line plus 10.
            g.MeasureString(zuDruckenRTB, font2, rectf.Size, f, x, AnzahlZeilen)
            g.DrawRectangle(Pens.Black, 100, y, 700, AnzahlZeilen * 20 + 10)
            ' A white line over the frame's top edge clears a gap behind the "Inhalt" caption
            ' drawn next.
            g.DrawLine(Pens.White, 110, y, 164, y)
            g.DrawString("Inhalt", schrift, Brushes.Black, 120, y - 8)

            ' Drops the characters that fit. x must come from the same box and format as the
            ' DrawString call, otherwise text would be skipped or repeated on the next page.
            zuDruckenRTB = zuDruckenRTB.Substring(x)

            ' Any remainder makes the print system raise PrintPage again. The next call draws the
            ' whole form once more and continues with the rest of zuDruckenRTB.
            If zuDruckenRTB.Length > 0 Then
                e.HasMorePages = True
            End If

        End If

        Schreiben(g, "Die Meldung wurden von " & Funkruf.Dispo_Name & " am " & DateTime.Now.ToString("dd.MM.yyyy") & " um " & DateTime.Now.ToString("HH:mm:ss") & " ausgedruckt", New Font("Arial", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 41.57, 259.64)
        g.DrawImage(Funkruf.Icon.ToBitmap(), 22.69F, 259.64F, 11.29F, 12)
        Schreiben(g, Funkruf.Text, New Font("Arial", 2.82, GraphicsUnit.Millimeter), Brushes.Black, 41.57, 268.11)
        ' nummer is printed before it is increased and is not reset here, so the page count
        ' continues from whatever value it held when printing started.
        Schreiben(g, "Seite " & nummer, New Font("Arial", 2.82, GraphicsUnit.Millimeter), Brushes.Blue, 170.16, 268.11)
        nummer += 1
    End Sub

    ''' <summary>
    ''' DrawString on the millimetre page. Mono's printer Graphics (empty VisibleClipBounds) places text at its coordinates
    ''' taken as points whatever the PageUnit, and 4/3 too large (a font's 96-dpi pixels as points): there the text is drawn
    ''' at the origin of the page's transform moved to its place and scaled by 72/96, its box in those units.
    ''' </summary>
    Private Shared Sub Schreiben(g As Graphics, s As String, f As Font, b As Brush, x As Single, y As Single)
        ' Wraps the point in a zero-size box, which DrawString treats as having no size limit, so
        ' the text starts at (x, y) and does not wrap.
        Schreiben(g, s, f, b, New RectangleF(x, y, 0, 0))
    End Sub

    Private Shared Sub Schreiben(g As Graphics, s As String, f As Font, b As Brush, r As RectangleF, Optional sf As StringFormat = Nothing)
        ' When the printer reports visible clip bounds, the text is drawn directly with the given
        ' box and format. sf may be Nothing, which gives the default layout.
        If Not g.VisibleClipBounds.IsEmpty Then g.DrawString(s, f, b, r, sf) : Return
        Dim Vorher As Matrix = g.Transform
        ' Scale 0.75 (72 / 96) shrinks the oversized glyphs, and the offset (r.X, r.Y) moves the
        ' drawing origin to the box's corner so the text can be drawn at (0, 0).
        Dim m As New Matrix(0.75F, 0, 0, 0.75F, r.X, r.Y)
        ' Appending the saved transform applies it after the scale and offset. Text drawn inside a
        ' rotated frame, such as the signature captions, therefore keeps that rotation.
        m.Multiply(Vorher, MatrixOrder.Append)
        g.Transform = m
        ' Converts the box size from millimetres to 96-dpi units to match the scaled space; a box
        ' 21.17 mm wide becomes about 80.0. A zero-size box stays zero and so stays unbounded.
        g.DrawString(s, f, b, New RectangleF(0, 0, r.Width * 96 / 25.4F, r.Height * 96 / 25.4F), sf)
        ' Restores the caller's transform; without this, each later call would stack another scale
        ' and offset onto the page.
        g.Transform = Vorher
    End Sub
End Class
