' Draws custom map markers, each a GMapMarker subclass whose OnRender paints a shape in screen
' pixels at LocalPosition. Every OnRender builds its shapes around the origin, moves them to
' LocalPosition with a Matrix, and then overwrites Size and Offset from the result. So the hit
' area and anchor are recalculated on each render instead of being fixed by the constructor.
' Einheit shows an image file, or a placeholder cross, with a label coloured by status; the other
' classes draw fixed symbols. Errors during rendering resume at the next statement, and some
' classes first show a message box.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports GMap.NET
Imports System.Drawing.Imaging
Imports GMap.NET.WindowsForms

Namespace EigeneMarker


''' <summary>
''' Marker drawn from an image file when cBild names an existing file, otherwise as a white box with
''' a red cross; the name in p2 is written below it in a colour taken from that name's status.
''' </summary>
Public Class Einheit
    Inherits GMapMarker

    Public Pen As New Pen(Brushes.Red, 2)

    Public Sub New(p As GMap.NET.PointLatLng, m_name As String, Bild As String)
        MyBase.New(p)

        Me.Size = New Size(40, 30)
        ' Centres the 40x30 box on the point: Offset becomes (-20, -15).
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Me.cBild = Bild
        p2 = m_name
    End Sub
    Public cBild As String
    Private _point As GMap.NET.PointLatLng
    Dim p2 As String

    Private Property Bitmap As Bitmap
    Private ID As String

    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo FEHLER
        Dim format As New StringFormat()
        format.LineAlignment = StringAlignment.Center
        format.Alignment = StringAlignment.Center
        Dim sans As New Font("Arial", 10)
        Dim sans_bold As New Font(sans, FontStyle.Bold)
        Dim nFarbe As Color = Color.DarkBlue
        ' The image is opened and decoded again on every render; FileShare.ReadWrite lets it open
        ' even while another handle has the file open for writing.
        If FileIO.FileSystem.FileExists(Me.cBild) Then
            Dim grafik As Image
            Using stream As New FileStream(Me.cBild, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                grafik = Image.FromStream(stream)
                ' Size follows the image, so the Offset set further down and the label position
                ' use the image's pixel dimensions.
                Me.Size = New Size(grafik.Width, grafik.Height)
                Dim punkt As New Point(Me.LocalPosition.X, Me.LocalPosition.Y)
                g.DrawImage(grafik, punkt)
                grafik.Dispose()
            End Using
        Else
            Dim posm As New Matrix
            Dim p As New GraphicsPath
            Dim gp As New GraphicsPath()
            gp.AddRectangle(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
            p.FillMode = FillMode.Alternate
            p.AddLine(0, 0, Me.Size.Width, Me.Size.Height)
            ' CloseFigure splits the path, so the two diagonals form an X across the box instead
            ' of one connected polyline.
            p.CloseFigure()
            p.AddLine(0, Me.Size.Height, Me.Size.Width, 0)
            ' Both paths are built at the origin and moved to LocalPosition in one step.
            posm.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)
            p.Transform(posm)
            gp.Transform(posm)
            g.FillPath(Brushes.White, gp)
            Dim kreuzStift As New Pen(Brushes.Red, 5)
            g.DrawPath(kreuzStift, p)
            kreuzStift.Dispose()
        End If

        If Me.cBild <> Nothing Then
            ' The colour lookup by the name in p2 runs only when an image path is set; an empty
            ' status keeps dark blue.
            Dim Status As String = Fahrzeuge.get_FZ_Status(p2)
            If Status <> "" Then
                nFarbe = Fahrzeuge.get_farbe(Status)
            Else
                nFarbe = Color.DarkBlue
            End If
        End If

        ' Recomputed because Size may now be the image size: a 64x48 image gives Offset (-32, -24)
        ' and is centred on the point.
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Dim schrift As New SolidBrush(nFarbe)
        ' Horizontally centred on the marker; with LineAlignment Center the text's vertical middle
        ' sits 6 px below the bottom edge.
        g.DrawString(Me.p2, sans_bold, schrift, Me.LocalPosition.X + Me.Size.Width / 2, Me.LocalPosition.Y + Me.Size.Height + 6, format)

        format.Dispose()
        schrift.Dispose()
        sans_bold.Dispose()
        sans.Dispose()
        Exit Sub
' Any failing statement is skipped without notice, and drawing continues with the next one.
FEHLER:
        Resume Next
    End Sub

End Class
''' <summary>
''' Marker drawn as a yellow pentagon with a black outline, its tip on the geo point, turned by the
''' constructor's angle in degrees, with the name and a trailing period in its middle.
''' </summary>
Public Class Schadenskonto
    Inherits GMapMarker
    Public Pen As New Pen(Brushes.Red, 2)
    Public Sub New(p As GMap.NET.PointLatLng, m_name As String, m_rotation As Single)
        MyBase.New(p)

        ' Do not forget to set Size of the marker
        ' Otherwise it will be just empty, placed as 1x1 px
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Me.Size = New Size(30, 30)
        ' Keeps the unrotated 30x30 size so OnRender can restore it.
        grundGroesse = Me.Size
        rotation = m_rotation
        p2 = m_name & "."

    End Sub
    Private _point As GMap.NET.PointLatLng
    Dim p2 As String
    Dim rotation As Single
    Dim grundGroesse As Size

    Private Property Bitmap As Bitmap
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo FEHLER
        ' Size is overwritten with the rotated bounds at the end of each render; without this
        ' reset those bounds would become the base of the next shape, and it would keep growing.
        Me.Size = grundGroesse
        Dim stift As New Pen(Color.Black, 3)
        Dim A, B, C, D, E As Point
        ' With 30x30 the points are A(15,30), B(30,15), C(30,0), D(0,0), E(0,15): a box whose
        ' bottom narrows to the tip A.
        A = New Point(Me.Size.Width / 2, Me.Size.Height)
        B = New Point(Me.Size.Width, Me.Size.Height / 2)
        C = New Point(Me.Size.Width, 0)
        D = New Point(0, 0)
        E = New Point(0, Me.Size.Height / 2)
        Dim Points1() As Point = {A, B, C, D, E}
        Dim rotmatrix As New Matrix
        Dim m_translationMatrix As New Matrix
        ' Translate and then RotateAt with Append place P_1's tip A exactly on LocalPosition and
        ' turn it about that point; P_1 is never drawn and only feeds the Offset.
        m_translationMatrix.Translate(Me.LocalPosition.X - CInt(Me.Size.Width / 2), Me.LocalPosition.Y - Me.Size.Height)
        m_translationMatrix.RotateAt(rotation, New PointF(Me.LocalPosition.X, Me.LocalPosition.Y), MatrixOrder.Append)

        Dim P_1 As New GraphicsPath
        P_1.AddPolygon(Points1)
        Dim gp As New GraphicsPath()
        gp.AddPolygon(Points1)

        ' gp, the path that is drawn, is moved so its top-left is at LocalPosition and turned
        ' about its own centre, LocalPosition plus (15, 15).
        rotmatrix.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)
        rotmatrix.RotateAt(rotation, New PointF(Me.LocalPosition.X + CInt(Me.Size.Width / 2), Me.LocalPosition.Y + CInt(Me.Size.Height / 2)), MatrixOrder.Append)


        gp.Transform(rotmatrix)
        P_1.Transform(m_translationMatrix)
        Me.Size = New Size(gp.GetBounds.Width, gp.GetBounds.Height)
        ' With rotation 0, P_1's bounds start at (X-15, Y-30), which gives Offset (-15, -30) and
        ' puts the tip on the point.
        Me.Offset = New Point(P_1.GetBounds.X - Me.LocalPosition.X, P_1.GetBounds.Y - Me.LocalPosition.Y)
        g.DrawPath(stift, gp)
        g.FillPath(Brushes.Yellow, gp)

        Dim format As New StringFormat()
        format.LineAlignment = StringAlignment.Center
        format.Alignment = StringAlignment.Center
        Dim sans As New Font("Arial", 12)
        Dim sans_bold As New Font(sans, FontStyle.Bold)

        ' The label is centred in the bounds of the rotated shape.
        g.DrawString(p2, sans_bold, Brushes.Black, gp.GetBounds.X + gp.GetBounds.Width / 2, gp.GetBounds.Y + gp.GetBounds.Height / 2, format)
        format.Dispose()
        sans_bold.Dispose()
        sans.Dispose()
        stift.Dispose()
        Exit Sub
' Shows the error text and then continues after the failing statement, so an error that recurs
' shows a box on every render.
FEHLER: MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Hydranten")
        Resume Next
    End Sub

End Class
''' <summary>
''' Marker drawn as a 30x30 circle containing an arc and an open three-sided box, filled according
''' to Status.
''' </summary>
Public Class Bereitstellungsraum
    Inherits GMapMarker
    Public Pen As New Pen(Brushes.Red, 2)
    Private Status As String
    Public Sub New(p As GMap.NET.PointLatLng, m_name As String, _Status As String)
        MyBase.New(p)
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Me.Size = New Size(30, 30)
        p2 = m_name & "."
        Me.Status = _Status
    End Sub
    Private _point As GMap.NET.PointLatLng
    Dim p2 As String
    Private Property Bitmap As Bitmap
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo FEHLER1
        Dim stift As New Pen(Color.Black, 2)
        Dim Farbe As Color
        Dim A, B, C, D As Point
        A = New Point(Me.Size.Width * 0.2, Me.Size.Height * 0.3)
        B = New Point(Me.Size.Width * 0.2, Me.Size.Height * 0.7)
        C = New Point(Me.Size.Width * 0.8, Me.Size.Height * 0.7)
        D = New Point(Me.Size.Width * 0.8, Me.Size.Height * 0.3)
        Dim Points1() As Point = {A, B, C, D}
        Dim m_translationMatrix As New Matrix
        Dim P_1 As New GraphicsPath
        Dim Fläche As New GraphicsPath
        Fläche.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))

        P_1.FillMode = FillMode.Winding

        P_1.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
        ' GDI+ measures arc angles clockwise from the x axis, so 0 to 180 draws the lower half of
        ' the small ellipse near the top; the arc runs into the polyline A-B-C-D, which has no top
        ' side.
        P_1.AddArc(New Rectangle(Me.Size.Width * 0.2, Me.Size.Height * 0.2, Me.Size.Width * 0.6, Me.Size.Height * 0.25), 0, 180)
        P_1.AddLines(Points1)


        m_translationMatrix.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)

        P_1.Transform(m_translationMatrix)
        Fläche.Transform(m_translationMatrix)
        ' The shifted path's bounds are the circle's, so Size stays about 30x30; Offset (-W, -H/2)
        ' puts the point at the right edge, halfway down.
        Me.Size = New Size(P_1.GetBounds.Width, P_1.GetBounds.Height)
        Me.Offset = New Point(-Me.Size.Width, -Me.Size.Height / 2)

        ' Any other Status leaves Farbe as Color.Empty, whose alpha is 0, so the circle gets no
        ' visible fill.
        Select Case Status
            Case "offen", "läuft"
                Farbe = Color.Yellow
            Case "abgeschlossen"
                Farbe = Color.Gray
        End Select

        Dim füllung As New SolidBrush(Farbe)
        g.FillPath(füllung, Fläche)
        g.DrawPath(stift, P_1)
        füllung.Dispose()
        stift.Dispose()

        Exit Sub
FEHLER1: MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Hydranten")
        Resume Next
    End Sub
End Class
''' <summary>
''' White circle crossed by a horizontal and a vertical diameter.
''' </summary>
Public Class Behandlungsplatz
    Inherits GMapMarker
    Public Pen As New Pen(Brushes.Red, 2)
    Public Sub New(p As GMap.NET.PointLatLng, m_name As String)
        MyBase.New(p)
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Me.Size = New Size(30, 30)
        p2 = m_name & "."
    End Sub
    Private _point As GMap.NET.PointLatLng
    Dim p2 As String
    Private Property Bitmap As Bitmap
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo FEHLER
        Dim stift As New Pen(Color.Black, 2)

        Dim m_translationMatrix As New Matrix
        Dim P_1 As New GraphicsPath
        Dim Fläche As New GraphicsPath
        Fläche.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
        P_1.FillMode = FillMode.Alternate
        P_1.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
        P_1.AddLine(0, Me.Size.Height / 2F, Me.Size.Width, Me.Size.Height / 2F)
        ' Separates the two diameters so they are not joined into one line.
        P_1.CloseFigure()
        P_1.AddLine(Me.Size.Width / 2F, 0, Me.Size.Width / 2F, Me.Size.Height)

        m_translationMatrix.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)
        P_1.Transform(m_translationMatrix)
        Fläche.Transform(m_translationMatrix)
        ' Uses the same size and anchor rule as Bereitstellungsraum.
        Me.Size = New Size(P_1.GetBounds.Width, P_1.GetBounds.Height)
        Me.Offset = New Point(-Me.Size.Width, -Me.Size.Height / 2)

        g.FillPath(Brushes.White, Fläche)
        g.DrawPath(stift, P_1)
        stift.Dispose()

        Exit Sub
FEHLER: MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Hydranten")
        Resume Next
    End Sub
End Class
''' <summary>
''' White circle with two lines running from the top centre down to points left and right of the
''' centre.
''' </summary>
Public Class Betreuungsstelle
    Inherits GMapMarker
    Public Pen As New Pen(Brushes.Red, 2)
    Public Sub New(p As GMap.NET.PointLatLng, m_name As String)
        MyBase.New(p)
        Me.Offset = New Point(-Me.Size.Width / 2, -Me.Size.Height / 2)
        Me.Size = New Size(30, 30)
        p2 = m_name & "."
    End Sub
    Private _point As GMap.NET.PointLatLng
    Dim p2 As String
    Private Property Bitmap As Bitmap
    Public Overrides Sub OnRender(g As Graphics)
        On Error GoTo FEHLER
        Dim stift As New Pen(Color.Black, 2)
        Dim m_translationMatrix As New Matrix
        Dim x As Integer = 0 ' x-Verschiebung
        Dim y As Integer = 0 ' y-Verschiebung 
        ' Math.Sin and Math.Cos take radians; at 30x30, x = Sin(40)*15 ≈ 11.2 and y = |Cos(40)*15|
        ' ≈ 10.0, stored as 11 and 10, so the lines end at (4,25) and (26,25).
        x = Math.Sin(40) * (Me.Size.Width / 2)
        y = Math.Abs(Math.Cos(40) * (Me.Size.Height / 2))

        Dim Dreieck As New GraphicsPath
        Dim Fläche As New GraphicsPath
        Fläche.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
        Dreieck.FillMode = FillMode.Alternate
        Dreieck.AddEllipse(New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
        Dreieck.AddLine(Me.Size.Width / 2F, 0, Me.Size.Width / 2F - x, Me.Size.Height / 2F + y)
        Dreieck.CloseFigure()
        Dreieck.AddLine(Me.Size.Width / 2F, 0, Me.Size.Width / 2F + x, Me.Size.Height / 2F + y)
        m_translationMatrix.Translate(Me.LocalPosition.X, Me.LocalPosition.Y)
        Dreieck.Transform(m_translationMatrix)
        Fläche.Transform(m_translationMatrix)
        Me.Size = New Size(Dreieck.GetBounds.Width, Dreieck.GetBounds.Height)
        Me.Offset = New Point(-Me.Size.Width, -Me.Size.Height / 2)

        g.FillPath(Brushes.White, Fläche)
        g.DrawPath(stift, Dreieck)
        stift.Dispose()

        Exit Sub
FEHLER: MsgBox("Es ist ein Fehler aufgetreten: " & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Hydranten")
        Resume Next
    End Sub
End Class


End Namespace
