' Draws a map pin: a teardrop with a round top and a point at the bottom, outlined in the border
' colour and filled with the fill colour, holding a dot in the point colour. The shape is built in
' a 100×150 design space and scaled to a fifth. Size and Offset are reset on every render so the
' tip sits on the geographic point.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.Drawing.Drawing2D


Namespace EigeneMarker
Public Class Marker


    Inherits GMapMarker

    Private m_BorderColor As Color
    Private m_FillColor As Color
    Private m_Pointcolor As Color

    Private ch_Letter As Char
    Private Marker_ID As Integer
    Private Scale As Integer = 1

    Public Sub New(p As PointLatLng, BorderColor As Color, FillColor As Color, PointColor As Color)
        MyBase.New(p)
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)
        Size = New System.Drawing.Size(20, 20)
        m_BorderColor = BorderColor
        m_FillColor = FillColor
        m_Pointcolor = PointColor
    End Sub

    Public Overrides Sub OnRender(g As Graphics)

        Dim p = New Pen(m_BorderColor, 3)
        Dim solidBrush1 = New SolidBrush(m_BorderColor)
        Dim solidBrush2 = New SolidBrush(m_FillColor)
        Dim Brush = New SolidBrush(m_Pointcolor)
        Dim transform = New Matrix()
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Dim path = New GraphicsPath()

        ' Draws the right side from (100,50) down to the tip at (50,150). The curve mirrors it
        ' back up to (0,50), and the half arc closes the round top.
        path.AddBeziers(New Point() {
                New Point(100, 50),
                New Point(65, 100),
                New Point(55, 120),
                New Point(50, 150)})
        path.AddCurve(New Point() {
                New Point(50, 150),
                New Point(45, 120),
                New Point(35, 100),
                New Point(0, 50)})
        path.AddArc(0, 0, 100, 100, 180, 180)

        path.FillMode = FillMode.Winding

        Dim inner = New GraphicsPath()
        ' A 40-unit dot, centred horizontally, with its bottom at half the shape's height, which
        ' places it inside the round head.
        inner.AddEllipse(path.GetBounds().Width / 2 - 20, path.GetBounds().Height / 2 - 40, 40, 40)

        transform.Translate(LocalPosition.X, LocalPosition.Y)
        ' Scale 0.2 turns the 100×150 design into roughly 20×30 pixels. In the default prepend
        ' order the points are scaled first and then moved to LocalPosition.
        transform.Scale(0.2, 0.2)


        path.Transform(transform)
        inner.Transform(transform)

        Me.Size = New System.Drawing.Size(CInt(path.GetBounds().Width), CInt(path.GetBounds().Height))
        ' Centred horizontally and shifted up by the full height, so the tip marks the point
        ' instead of the top-left corner.
        Me.Offset = New Point((-Size.Width) / 2, -Size.Height)

        g.FillPath(solidBrush2, path)
        g.DrawPath(p, path)

        g.FillPath(Brush, inner)

        p.Dispose()
        solidBrush1.Dispose()
        solidBrush2.Dispose()
        Brush.Dispose()
        path.Dispose()
        inner.Dispose()
        transform.Dispose()
    End Sub

End Class
End Namespace
