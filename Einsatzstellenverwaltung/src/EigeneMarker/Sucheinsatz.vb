' Draws a search-operation symbol: a white square with a black diamond and two short diagonal
' strokes inside it. All parts are placed as fractions of the 30×30 Size. Errors during drawing
' are shown in a message box, and drawing resumes at the next statement.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports GMap.NET.WindowsForms
Imports GMap.NET

Namespace EigeneMarker
Public Class Sucheinsatz
    Inherits GMapMarker

    Public Pen As Pen
    Dim _point As PointLatLng
    Private p2 As String
    Private Property Bitmap As Bitmap
    Public Sub New(p As PointLatLng, m_name As String)
        MyBase.New(p)
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)
        Size = New System.Drawing.Size(30, 30)
        p2 = m_name & "."
    End Sub
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo ErrHandle
        Dim p = New Pen(Color.Black, 2)

        Dim transform = New Matrix()

        Dim path = New GraphicsPath()
        Dim pathOuter = New GraphicsPath()

        pathOuter.AddRectangle(New Rectangle(0, 0, Size.Width, Size.Height))

        path.FillMode = FillMode.Alternate


        ' The diamond's corners sit at the edge midpoints of a square inset by 20 percent. For
        ' 30×30 these corners are (15,6), (6,15), (15,24) and (24,15).
        path.AddLine(Me.Size.Width * 0.5F, Me.Size.Height * 0.2F, Me.Size.Width * 0.2F, Me.Size.Height * 0.5F)
        path.AddLine(Me.Size.Width * 0.2F, Me.Size.Height * 0.5F, Me.Size.Width * 0.5F, Me.Size.Height * 0.8F)
        path.AddLine(Me.Size.Width * 0.5F, Me.Size.Height * 0.8F, Me.Size.Width * 0.8F, Me.Size.Height * 0.5F)
        path.AddLine(Me.Size.Width * 0.8F, Me.Size.Height * 0.5F, Me.Size.Width * 0.5F, Me.Size.Height * 0.2F)
        path.CloseFigure()

        ' Two strokes run parallel to the diamond's upper-left and lower-right edges, at
        ' (12,3)–(3,12) and (18,27)–(27,18) for 30×30.
        path.AddLine(Me.Size.Width * 0.4F, Me.Size.Height * 0.1F, Me.Size.Width * 0.1F, Me.Size.Height * 0.4F)
        path.CloseFigure()
        path.AddLine(Me.Size.Width * 0.6F, Me.Size.Height * 0.9F, Me.Size.Width * 0.9F, Me.Size.Height * 0.6F)

        transform.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)

        path.Transform(transform)
        pathOuter.Transform(transform)

        ' Places the marker with its right edge on the point, centred vertically.
        Me.Offset = New Point(-Size.Width, -Size.Height / 2)

        ' Only the square is filled and only the diamond path is stroked, so the square itself has
        ' no border.
        g.FillPath(Brushes.White, pathOuter)
        g.DrawPath(p, path)
        p.Dispose()
        transform.Dispose()
        path.Dispose()
        pathOuter.Dispose()
        Exit Sub

ErrHandle:
        MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, vbExclamation, "Hydranten")
        Resume Next
    End Sub
End Class
End Namespace
