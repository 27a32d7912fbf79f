' Draws a circle of a fixed ground radius around a map point, optionally filled, with a small
' cross at its centre and a remark written along the inside of the lower arc. On each render the
' radius in metres is turned into pixels from the current zoom and latitude, so the circle keeps
' its real-world size while zooming. DrawCurvedText places the remark one character at a time,
' using the widths from GetCharacterWidths.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports GMap.NET
Imports GMap.NET.WindowsForms

Namespace EigeneMarker
Public Class Kreis
    Inherits GMapMarker
    Private m_Radius As Integer = 0
    Public m_OutlinePen As Pen = Nothing
    Public m_FillBrush As Brush = Nothing
    Public m_Fill As Boolean = False
    Private m_Bemerkung As String
    Public Sub New(p As PointLatLng, Radius As Integer, OutlinePen As Pen, FillBrush As Brush, Fill As Boolean, Bemerkung As String)
        MyBase.New(p)
        m_OutlinePen = OutlinePen
        m_FillBrush = FillBrush
        m_Radius = Radius
        m_Fill = Fill
        m_Bemerkung = Bemerkung
    End Sub
    Public Overrides Sub OnRender(g As Graphics)

        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        ' Metres divided by the projection's metres per pixel gives the radius in pixels, which is
        ' then doubled to a diameter. Example: 500 m at 2.5 m per pixel gives 200, so the circle
        ' is drawn 400 pixels across.
        Dim RadiusPoint = CInt(m_Radius / Overlay.Control.MapProvider.Projection.GetGroundResolution(CInt(Overlay.Control.Zoom), Position.Lat)) * 2

        If m_Fill = True Then
            ' The +25 on each coordinate matches the 50×50 Size and -25 Offset set at the end of
            ' this method, which places the centre of the drawing on the marker's point.
            g.FillEllipse(m_FillBrush, New Rectangle(LocalPosition.X - RadiusPoint \ 2 + 25, LocalPosition.Y - RadiusPoint \ 2 + 25, RadiusPoint, RadiusPoint))
        End If

        g.DrawEllipse(m_OutlinePen, New Rectangle(LocalPosition.X - RadiusPoint \ 2 + 25, LocalPosition.Y - RadiusPoint \ 2 + 25, RadiusPoint, RadiusPoint))

        g.DrawLine(m_OutlinePen, LocalPosition.X - 1 + 25, LocalPosition.Y + 25, LocalPosition.X + 1 + 25, LocalPosition.Y + 25)
        g.DrawLine(m_OutlinePen, LocalPosition.X + 25, LocalPosition.Y - 1 + 25, LocalPosition.X + 25, LocalPosition.Y + 1 + 25)
        Using captionFont As New Font("Arial", 12, FontStyle.Bold), captionBrush As Brush = m_OutlinePen.Brush
            ' An angle of about pi puts the middle of the text at the bottom of the circle. The
            ' distance from the centre to the text equals the circle's pixel radius.
            DrawCurvedText(g, m_Bemerkung, New Point(LocalPosition.X + 25, LocalPosition.Y + 25), RadiusPoint \ 2, 3.1415, captionFont, captionBrush)
        End Using
        Me.Size = New Size(50, 50)
        Me.Offset() = New System.Drawing.Point(-25, -25)
    End Sub

    Private Sub DrawCurvedText(graphics As Graphics, text As String, centre As Point, distanceFromCentreToBaseOfText As Single, radiansToTextCentre As Single, font As Font, brush As Brush)
        Dim circumference = CSng(2 * Math.PI * distanceFromCentreToBaseOfText)
        Dim characterWidths = GetCharacterWidths(graphics, text, font).ToArray()
        Dim textHeight = graphics.MeasureString(text, font).Height
        Dim arcLength = characterWidths.Sum()
        ' This is the fraction of the full circle that the text occupies. Starting half of that
        ' span past the centre angle centres the text. Example: 62.8 pixels of text on a 100-pixel
        ' radius (628 circumference) gives 0.1, so drawing starts 0.1·pi past the centre.
        Dim arc = arcLength / circumference
        Dim currentRadians = radiansToTextCentre + CSng(Math.PI * arc)

        For i = 0 To text.Length - 1
            Dim character = text.Chars(i)
            ' x = r·sin and y = -r·cos, so at pi the point lies straight below the centre. Angles
            ' above pi lie to its left, which means decreasing angles run left to right along the
            ' bottom.
            Dim x = CSng(distanceFromCentreToBaseOfText * Math.Sin(currentRadians))
            Dim y = -CSng(distanceFromCentreToBaseOfText * Math.Cos(currentRadians))

            Using path = New System.Drawing.Drawing2D.GraphicsPath()
                path.AddString(character.ToString(),
                    font.FontFamily,
                    font.Style,
                    font.Size,
                    Point.Empty,
                    StringFormat.GenericTypographic)
                Dim rectangleOfPath = path.GetBounds()

                Dim matrix = New Matrix()
                matrix.Translate(CSng(centre.X + x), CSng(centre.Y + y))
                ' Converts to degrees and subtracts 180 so a glyph at the bottom stays upright.
                ' The transforms apply in reverse order: the glyph is shifted left by half its
                ' width and up by the text height, then rotated, then moved onto the circle.
                Dim radiansToCentre = currentRadians * 180 / CSng(Math.PI)
                Dim angle = radiansToCentre - 180
                matrix.Rotate(angle)
                matrix.Translate(-rectangleOfPath.Width / 2, -textHeight)
                path.Transform(matrix)
                matrix.Dispose()

                graphics.FillPath(brush, path)


            End Using

            If i <> text.Length - 1 Then
                ' Steps by half of this character plus half of the next, converted to an angle, so
                ' neighbouring glyph centres are spaced by their average width.
                Dim adjacentCharactersCentre = (characterWidths(i) + characterWidths(CInt(i) + 1)) / 2
                Dim adjacentCharactersCentreAsArc = adjacentCharactersCentre / circumference
                currentRadians -= adjacentCharactersCentreAsArc * CSng(2 * Math.PI)
            End If
        Next i
    End Sub

    Private Function GetCharacterWidths(graphics As Graphics, text As String, font As Font) As IEnumerable(Of Single)
        ' Spaces are measured with the default format because the typographic format gives a lone
        ' space zero width.
        Dim whiteSpaceWidth = graphics.MeasureString(" ", font, Point.Empty, StringFormat.GenericDefault).Width
        Return text.[Select](Function(c) If(c = " "c, whiteSpaceWidth, graphics.MeasureString(c.ToString(), font, Point.Empty, StringFormat.GenericTypographic).Width))
    End Function

End Class

End Namespace
