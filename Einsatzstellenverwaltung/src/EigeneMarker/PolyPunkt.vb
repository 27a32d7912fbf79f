Imports System.Drawing
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET

Imports System.Drawing.Drawing2D
Namespace EigeneMarker
''' <summary>
''' A map marker that draws a small white dot with a caller-supplied outline pen at its coordinate.
''' The constructor stores the pen and related settings. OnRender builds a circle at the origin,
''' moves it to the marker's screen position, and recomputes Size and Offset from its bounds before
''' filling and outlining it.
''' </summary>
Public Class PolyPunkt
    Inherits GMapMarker

    Public m_OutlinePen As Pen = Nothing
    Public m_FillBrush As Brush = Nothing
    Public m_Fill As Boolean = False
    Public Polygon_ID As String
    Public Marker_ID As Integer
    Public Sub New(p As PointLatLng, OutlinePen As Pen, FillBrush As Brush, Fill As Boolean)
        MyBase.New(p)

        ' This uses Size before the next line sets it, but OnRender recomputes both on every draw.
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)
        Size = New System.Drawing.Size(10, 10)
        m_OutlinePen = OutlinePen
        m_FillBrush = FillBrush
        m_Fill = Fill

    End Sub


    ''' <summary>
    ''' Draws a 10 px white circle with the given outline, centred on the point.
    ''' </summary>
    Public Overrides Sub OnRender(g As Graphics)

        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        Dim transform = New Matrix()

        Dim path = New GraphicsPath()

        path.AddEllipse(New Rectangle(0, 0, 10, 10))

        ' The circle is built at (0,0), so translating by LocalPosition places it on screen.
        transform.Translate(LocalPosition.X, LocalPosition.Y)


        path.Transform(transform)
        transform.Dispose()

        ' Bounds of the 10 x 10 ellipse give Size 10 x 10 and so an offset of (-5, -5).
        Size = New System.Drawing.Size(CInt(path.GetBounds().Width), CInt(path.GetBounds().Height))
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)

        g.FillPath(Brushes.White, path)
        g.DrawPath(m_OutlinePen, path)
        path.Dispose()
    End Sub

End Class
End Namespace
