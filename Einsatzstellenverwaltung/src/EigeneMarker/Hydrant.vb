' Draws a hydrant label on a GMap.NET map: a white rounded rectangle with a red outline and the
' diameter text centred in it. The constructor only stores the text and a starting size. OnRender
' recomputes Size and Offset on every draw from the measured text, so the marker's area follows
' its label. Any error while drawing is shown in a message box, and drawing then continues with
' the next statement.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace EigeneMarker
Public Class Hydrant
    Inherits GMapMarker

    Public Pen As Pen
    Dim _point As PointLatLng
    Private p2 As String
    Public Durchmesser As String
    Private mysize As Size
    ''' <summary>
    ''' Erzeugt einen neuen Hydranten
    ''' </summary>
    ''' <param name="p">Koordinaten</param>
    ''' <param name="m_name">Nummer des Hydranten</param>
    ''' <param name="Bild">Durchmesser des Hydrant</param>
    Public Sub New(p As PointLatLng, m_name As String, ByVal Bild As String)
        MyBase.New(p)
        ' Minimum box of 45 by 35 pixels. OnRender widens it to fit the text but never narrows it
        ' below 45.
        mysize = New System.Drawing.Size(45, 35)
        Pen = New Pen(Brushes.Red, 2)
        Size = New System.Drawing.Size(35, 25)
        Offset = New Point(-Size.Width / 2, -Size.Height / 2)
        Durchmesser = Bild
        p2 = m_name
    End Sub
    ''' <summary>
    ''' zeichnet den Hydranten ein
    ''' </summary>
    ''' <param name="g">Grafik Objekt</param>
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo ErrHandle

        Dim drawFormat = New StringFormat()
        drawFormat.LineAlignment = StringAlignment.Center
        drawFormat.Alignment = StringAlignment.Center
        Dim drawFont = New Font("Arial", 8, FontStyle.Bold)
        Dim p = New Pen(Color.Red, 3)
        Dim myMatrix = New Matrix()

        Dim myWIDTH As Integer = mysize.Width
        ' Adds eight pixels of padding. Example: text measuring 50 pixels gives 58 > 45, so the
        ' box becomes 58 wide. Text measuring 30 pixels keeps the width at 45.
        If g.MeasureString(Durchmesser, drawFont).Width + 8 > mysize.Width Then
            myWIDTH = g.MeasureString(Durchmesser, drawFont).Width + 8
        End If
        Me.Size = New System.Drawing.Size(myWIDTH, mysize.Height)

        Dim path = New GraphicsPath()

        Dim arcdiameter = 4


        Dim Hydrantpath As New Rectangle(0, 0, Size.Width, Size.Height)
        Dim diameter = Convert.ToInt32(Math.Ceiling(p.Width))
        ' Insets the rectangle by the 3-pixel pen width on every side so the stroke stays inside
        ' the box. For the example, 58×35 becomes a 52×29 rectangle at (3,3).
        Hydrantpath = Rectangle.Inflate(Hydrantpath, -diameter, -diameter)
        p.EndCap = LineCap.Round
        p.StartCap = LineCap.Round
        ' Four quarter arcs of 4-pixel diameter, going clockwise from the top-left, form the
        ' rounded corners. CloseAllFigures adds the straight edges between them.
        path.AddArc(Hydrantpath.X, Hydrantpath.Y, arcdiameter, arcdiameter, 180, 90)
        path.AddArc(Hydrantpath.X + Hydrantpath.Width - arcdiameter, Hydrantpath.Y, arcdiameter, arcdiameter, 270, 90)
        path.AddArc(Hydrantpath.X + Hydrantpath.Width - arcdiameter, Hydrantpath.Y + Hydrantpath.Height - arcdiameter, arcdiameter, arcdiameter, 0, 90)
        path.AddArc(Hydrantpath.X, Hydrantpath.Y + Hydrantpath.Height - arcdiameter, arcdiameter, arcdiameter, 90, 90)
        path.CloseAllFigures()


        myMatrix.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)
        path.Transform(myMatrix)

        ' The final size is the path bounds plus 8, for example about 60×37 for the example above.
        ' The Offset then centres the marker horizontally, with its top edge at the point.
        Me.Size = New System.Drawing.Size(CInt(path.GetBounds().Width + 8), CInt(path.GetBounds().Height + 8))
        Me.Offset = New Point((-Size.Width) / 2, 0)

        g.FillPath(Brushes.White, path)
        g.DrawPath(p, path)
        g.DrawString(Durchmesser, drawFont, Brushes.Black, LocalPosition.X + Size.Width / 2, LocalPosition.Y + Size.Height / 2, drawFormat)
        drawFormat.Dispose()
        drawFont.Dispose()
        p.Dispose()
        myMatrix.Dispose()
        path.Dispose()
        Exit Sub
ErrHandle:
        MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, vbExclamation, "Hydranten")
        Resume Next
    End Sub
End Class
End Namespace
