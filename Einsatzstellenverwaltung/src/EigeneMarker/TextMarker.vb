' Draws the given name in bold black Arial over a red square outline centred on the marker's
' point. The fonts are created and released on each render.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace EigeneMarker
Public Class TextMarker
    Inherits GMapMarker

    Public Pen As Pen
    Dim point As PointLatLng
    Private p2 As String

    Public Sub New(p As PointLatLng, m_name As String)
        MyBase.New(p)
        Pen = New System.Drawing.Pen(Brushes.Red, 2)
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)
        Size = New System.Drawing.Size(35, 35)
        p2 = m_name
        point = p

    End Sub
    Public Overrides Sub OnRender(g As Graphics)
        ' The square is centred on LocalPosition, while the text starts 13 pixels left of it and 8
        ' pixels above it.
        g.DrawRectangle(Pen, New Rectangle(LocalPosition.X - Size.Width \ 2, LocalPosition.Y - Size.Height \ 2, Size.Width, Size.Height))
        Dim myFont = New Font("Arial", 12)
        Dim myBoldFont = New Font(myFont, FontStyle.Bold)
        g.DrawString(p2, myBoldFont, Brushes.Black, LocalPosition.X - 13, LocalPosition.Y - 8)
        myBoldFont.Dispose()
        myFont.Dispose()
    End Sub

End Class
End Namespace
