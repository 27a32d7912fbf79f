' Draws a scale bar and a north arrow in the bottom-right corner of a GMap.NET map control each
' time its overlays are painted. OnPaintOverlays turns the current zoom and the map centre's
' latitude into pixel lengths for a series of round distances. It picks the largest distance that
' fits the bar area and hands it to DrawScale with its step value and unit. DrawScale paints a
' semi-transparent box with a centred header, alternating filled and outlined segments with
' labelled ticks, and the arrow, all placed from the control's current Width and Height. The
' fonts, background brush, text color and box dimensions are fields that both methods share.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports System.Drawing.Drawing2D
Imports System.Runtime.Remoting.Messaging

Namespace Karten
''' <summary>
''' Map control whose added behavior is the scale overlay; panning, zooming and tile loading come
''' from GMapControl.
''' </summary>
Public Class Map
    Inherits GMap.NET.WindowsForms.GMapControl

    ''' <summary>
    ''' Fonts for the tick labels, the header and the N letter are created once and reused on every
    ''' paint.
    ''' </summary>
    Private fontCustomScale As New Font("Arial", 6), fontCustomScaleBold As New Font("Arial", 10, FontStyle.Bold), fontCustomScaleNorth As New Font("Arial", 12, FontStyle.Bold)
    ''' <summary>
    ''' An alpha of 200 out of 255 lets the map tiles show faintly through the box.
    ''' </summary>
    Private brushCustomScaleBackColor As Brush = New SolidBrush(Color.FromArgb(200, 185, 215, 255))
    Private colorCustomScaleText As Color = Color.FromArgb(20, 65, 140)
    ''' <summary>
    ''' The box is 350 by 50 px, and DrawScale places it 10 px in from the right and bottom edges of
    ''' the control.
    ''' </summary>
    Private intScaleRectWidth As Integer = 350
    Private intScaleRectHeight As Integer = 50
    Private intScaleBarHeight As Integer = 10
    Private intScaleLeftPadding As Integer = 10
    ''' <summary>
    ''' The base is called first so the scale is painted on top of markers and routes.
    ''' </summary>
    Protected Overrides Sub OnPaintOverlays(ByVal g As System.Drawing.Graphics)

        MyBase.OnPaintOverlays(g)

        ' Antialiasing smooths the slanted arrow edges and the text.
        g.SmoothingMode = SmoothingMode.HighQuality

        Dim normalText As Boolean = True

        ' Dividing a distance in meters by this value gives its length in pixels, so below it acts
        ' as meters per pixel at the current zoom and centre latitude; Fix truncates toward zero
        ' before CInt.
        Dim shared_pixelPerMeter As Double = MapProvider.Projection.GetGroundResolution(Zoom, Position.Lat)

        ' With the current fields availableWidth is 350 - 2*10 - 50 = 280 px. The bar then ends at
        ' Width-70, which keeps it clear of the north arrow that DrawScale draws between Width-50
        ' and Width-20.
        Dim shared_availableWidth, shared_resLength As Integer

        'how many pixel for 10 meters ?
        Dim shared_res10m As Integer = CInt(Fix(10D / shared_pixelPerMeter))

        'how many pixel for 100 meters ?
        Dim shared_res100m As Integer = CInt(Fix(100D / shared_pixelPerMeter))

        'how many pixel for 1000 meters ?
        Dim shared_res1km As Integer = CInt(Fix(1000D / shared_pixelPerMeter))

        'how many pixel for 10000 meters ?
        Dim shared_res10km As Integer = CInt(Fix(10000D / shared_pixelPerMeter))

        'how many pixel for 100000 meters ?
        Dim shared_res100km As Integer = CInt(Fix(100000D / shared_pixelPerMeter))

        'how many pixel for 1000000 meters ?
        Dim shared_res1000km As Integer = CInt(Fix(1000000D / shared_pixelPerMeter))

        'how many pixel for 5000000 meters ?
        Dim shared_res5000km As Integer = CInt(Fix(5000000D / shared_pixelPerMeter))

        'how many pixels fit ?
        shared_availableWidth = intScaleRectWidth - 2 * intScaleLeftPadding - 50

        'draw a straight line
        If Not shared_availableWidth < shared_res5000km Then
            ' The chain tests from 5000 km downward and takes the first distance whose pixel
            ' length fits, which is the largest step that fits. At 5 m per pixel, 10 km is 2000 px
            ' and too long, while 1 km is 200 px and at most 280, so DrawScale gets 200, 280, 1
            ' and "km". If not even 10 m fits, no scale is drawn.
            shared_resLength = shared_res5000km
            DrawScale(g, shared_resLength, shared_availableWidth, 5000, "km")
        ElseIf Not shared_availableWidth < shared_res1000km Then
            shared_resLength = shared_res1000km
            DrawScale(g, shared_resLength, shared_availableWidth, 1000, "km")
        ElseIf Not shared_availableWidth < shared_res100km Then
            shared_resLength = shared_res100km
            DrawScale(g, shared_resLength, shared_availableWidth, 100, "km")
        ElseIf Not shared_availableWidth < shared_res10km Then
            shared_resLength = shared_res10km
            DrawScale(g, shared_resLength, shared_availableWidth, 10, "km")
        ElseIf Not shared_availableWidth < shared_res1km Then
            shared_resLength = shared_res1km
            DrawScale(g, shared_resLength, shared_availableWidth, 1, "km")
        ElseIf Not shared_availableWidth < shared_res100m Then
            shared_resLength = shared_res100m
            DrawScale(g, shared_resLength, shared_availableWidth, 100, "m")
        ElseIf Not shared_availableWidth < shared_res10m Then
            shared_resLength = shared_res10m
            DrawScale(g, shared_resLength, shared_availableWidth, 10, "m")
        End If


    End Sub
    ''' <summary>
    ''' Draws the whole overlay for one chosen step: resLength is one segment in pixels,
    ''' availableWidth is the bar area, and totalDimenson is the distance one segment stands for in
    ''' unit, used to label each tick as a multiple of it.
    ''' </summary>
    Private Sub DrawScale(ByVal g As Graphics, ByVal resLength As Integer, ByVal availableWidth As Integer, ByVal totalDimenson As Integer, ByVal unit As String)

        ' The box's top-left corner is computed from the current size on each paint, so the box
        ' follows resizes of the control.
        Dim shared_pointStart As Point = New Point(Me.Width - (intScaleRectWidth + 10), Me.Height - (intScaleRectHeight + 10))
        Dim shared_rect As New Rectangle(shared_pointStart, New Size(intScaleRectWidth, intScaleRectHeight))

        g.FillRectangle(brushCustomScaleBackColor, shared_rect)

        ' The pen and brush are created per call and released at the end; one text color serves
        ' both lines and labels.
        Dim shared_pen As Pen = New Pen(colorCustomScaleText, 1)
        Dim shared_brush As Brush = shared_pen.Brush

        g.DrawRectangle(shared_pen, shared_rect)

        Dim shared_dimensionText As SizeF = New SizeF(), shared_startPoint As Point = New Point()

        'Write Scale header
        Dim shared_scaleHeaderText As String = "Maßstab"

        shared_dimensionText = g.MeasureString(shared_scaleHeaderText, fontCustomScaleBold)

        ' The header is centred by shifting it half the unused box width, and it sits 3 px below
        ' the box top.
        shared_startPoint = New Point(shared_pointStart.X + (shared_rect.Width - CInt(Fix(shared_dimensionText.Width))) \ 2, shared_pointStart.Y + 3)

        g.DrawString(shared_scaleHeaderText, fontCustomScaleBold, shared_brush, shared_startPoint)

        'Start point for the straight line
        shared_startPoint = New Point(shared_pointStart.X + intScaleLeftPadding, shared_startPoint.Y + 30)

        ' Whole segments that fit in the bar area; because the caller only passes a resLength no
        ' greater than availableWidth, this is at least 1. For example, 280 and 200 give 1, and
        ' 280 and 60 give 4.
        Dim shared_numberOfLines As Integer = availableWidth \ resLength


        ' Bars are resLength wide and 10 px high and start 10 px in from the box edge and 30 px
        ' below the header top. The start is then moved right by half the unused width, e.g. (280
        ' - 4*60) \ 2 = 20 px, which centres the bar in its area.
        Dim shared_barSize As New Size(resLength, intScaleBarHeight)

        'Draw a straight line
        shared_startPoint.X += (availableWidth - resLength * shared_numberOfLines) \ 2

        Dim offsetCounter As Integer
        ' Each pass draws one segment, a 5 px upward tick at its left end and the distance label
        ' over that tick, then moves one segment to the right.
        For shared_counter As Integer = 0 To shared_numberOfLines - 1

            Dim shared_bar As New Rectangle(shared_startPoint, shared_barSize)

            ' Even segments are filled and odd ones only outlined, which gives the alternating
            ' pattern.
            If shared_counter Mod 2 = 0 Then
                g.FillRectangle(shared_brush, shared_bar)
            Else
                g.DrawRectangle(shared_pen, shared_bar)
            End If

            g.DrawLine(shared_pen, shared_startPoint, New Point(shared_startPoint.X, shared_startPoint.Y - 5))

            'Write unit
            offsetCounter = shared_counter * totalDimenson

            ' The label is measured so it can be centred on the tick and raised 7 px plus its own
            ' height above the bar top; ticks read 0, 1, 2 ... times totalDimenson.
            shared_dimensionText = g.MeasureString(offsetCounter & " " & unit, fontCustomScale)

            g.DrawString(offsetCounter & " " & unit,
                         fontCustomScale,
                         shared_brush,
                         New Point(shared_startPoint.X - CInt(Fix(shared_dimensionText.Width)) \ 2, shared_startPoint.Y - (7 + CInt(Fix(shared_dimensionText.Height)))))



            'Draw a vert line each "shared_resLength"
            shared_startPoint = New Point(shared_startPoint.X + resLength, shared_startPoint.Y)
        Next

        'End of straight line
        g.DrawLine(shared_pen, shared_startPoint, New Point(shared_startPoint.X, shared_startPoint.Y - 5))

        ' After the loop startPoint sits at the bar's right end, so the closing tick and label
        ' show the full length, e.g. 4 * 100 gives "400 m".
        offsetCounter = shared_numberOfLines * totalDimenson

        shared_dimensionText = g.MeasureString(offsetCounter & " " & unit, fontCustomScale)

        g.DrawString(offsetCounter & " " & unit,
                     fontCustomScale,
                     shared_brush,
                     New Point(shared_startPoint.X - CInt(Fix(shared_dimensionText.Width)) \ 2, shared_startPoint.Y - (7 + CInt(Fix(shared_dimensionText.Height)))))


        'Flechen und N auf Karte zeichnen

        'Obere linke Fläche zeichnen.
        g.DrawPolygon(Pens.Black, {New Point(Me.Width - 35, shared_pointStart.Y + 5), New Point(Me.Width - 50, shared_pointStart.Y + 40), New Point(Me.Width - 35, shared_pointStart.Y + 25)})

        'Obere rechte Fläche zeichnen.
        g.DrawPolygon(Pens.Black, {New Point(Me.Width - 35, shared_pointStart.Y + 5), New Point(Me.Width - 20, shared_pointStart.Y + 40), New Point(Me.Width - 35, shared_pointStart.Y + 25)})

        ' The arrow is two triangles sharing a tip at Width-35, 5 px below the box top, with outer
        ' corners at Width-50 and Width-20; only the right triangle is filled, so the left one
        ' stays an outline.
        g.FillPolygon(Brushes.Black, {New Point(Me.Width - 35, shared_pointStart.Y + 5), New Point(Me.Width - 20, shared_pointStart.Y + 40), New Point(Me.Width - 35, shared_pointStart.Y + 25)})

        'Buchstaben N malen
        shared_dimensionText = g.MeasureString("N", fontCustomScaleNorth)
        ' The N is centred on the point Width-35, 40 px below the box top, level with the arrow's
        ' outer corners.
        g.DrawString("N", fontCustomScaleNorth, Brushes.Black, Me.Width - 35 - CInt(Fix(shared_dimensionText.Width)) \ 2, shared_pointStart.Y + 40 - CInt(Fix(shared_dimensionText.Height)) \ 2)

        ' Only the per-call pen and brush are released; the fonts and background brush fields stay
        ' alive for the next paint.
        shared_brush.Dispose()
        shared_pen.Dispose()

    End Sub
End Class
End Namespace
