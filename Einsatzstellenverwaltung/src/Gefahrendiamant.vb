''' <summary>
''' Draws a hazard diamond: four half-size diamonds in red, yellow, white and royal blue fill a
''' large diamond, and each shows one of the texts Brandgefahr, Reaktionsgefahr,
''' Besondere_Anweisungen and Gesundheitsgefahr. Each property setter stores its new text and calls
''' Invalidate only when the value changed. The Paint handler then rebuilds the whole picture from
''' the four stored strings and the current Width and Height. It keeps no drawing state between
''' paints, because it creates its pens, fonts, path and matrix inside each call.
''' </summary>
Public Class Gefahrendiamant
    ''' <summary>
    ''' The fields start as empty strings, and the Paint handler reads an empty string as "draw no
    ''' text" for that field.
    ''' </summary>
    Private p_Gesundheitsgefahr As String = ""
    Private p_Brandgefahr As String = ""
    Private p_Reaktionsgefahr As String = ""
    Private p_Besondere_Anweisungen As String = ""
    <System.ComponentModel.DefaultValue("")> _
    <System.ComponentModel.Description("Gesundheitsgefahr")> _
    Public Property Gesundheitsgefahr() As String
        Get
            Return p_Gesundheitsgefahr
        End Get
        Set(ByVal value As String)
            ' VB's <> on strings treats Nothing and "" as equal, so switching between them does
            ' not repaint; only a real text change calls Invalidate.
            If p_Gesundheitsgefahr <> value Then
                p_Gesundheitsgefahr = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
       <System.ComponentModel.Description("Brandgefahr")> _
    Public Property Brandgefahr() As String
        Get
            Return p_Brandgefahr
        End Get
        Set(ByVal value As String)
            If p_Brandgefahr <> value Then
                p_Brandgefahr = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
       <System.ComponentModel.Description("Reaktionsgefahr")> _
    Public Property Reaktionsgefahr() As String
        Get
            Return p_Reaktionsgefahr
        End Get
        Set(ByVal value As String)
            If p_Reaktionsgefahr <> value Then
                p_Reaktionsgefahr = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue("")> _
   <System.ComponentModel.Description("Besondere Anweisungen")> _
Public Property Besondere_Anweisungen() As String
    Get
        Return p_Besondere_Anweisungen
    End Get
    Set(ByVal value As String)
        If p_Besondere_Anweisungen <> value Then
            p_Besondere_Anweisungen = value
            Invalidate()
        End If
    End Set
End Property

    ''' <summary>
    ''' Builds one inset diamond point set and reuses it four times: each pass adds it to the path,
    ''' halves it, shifts it into one quadrant, fills and outlines it, writes the text in it, then
    ''' resets path and matrix.
    ''' </summary>
    Private Sub Gefahrendiamant_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' dicke is the pen width, and the diamond corners sit dicke pixels inside the control
        ' edges so the thick outline stays within the control.
        Dim dicke As Integer = 3
        Dim h, w As Int64
        Dim pix_w, pix_h As Integer
        h = Me.Height - dicke
        w = Me.Width - dicke
        pix_w = Me.Width
        pix_h = Me.Height
        Dim myText As New StringFormat
        myText.LineAlignment = StringAlignment.Center
        myText.Alignment = StringAlignment.Center
        ' The label font is a quarter of the control height, for example 25 for a 100-pixel-high
        ' control.
        Dim myFont As New Font("Arial", CInt(Me.Height / 4))
        Dim myFontSetBold As New Font(myFont, FontStyle.Bold)
        ' The corners run left, top, right, bottom; for a 100 x 100 control they are (3,50),
        ' (50,3), (97,50), (50,97).
        Dim myPoints() As PointF = New PointF() {New PointF(pix_w - w, pix_h \ 2), _
                                                 New PointF(pix_w \ 2, pix_h - h), _
                                                 New PointF(w, pix_h \ 2), _
                                                 New PointF(pix_w \ 2, h)}
        Dim myMatrix As New System.Drawing.Drawing2D.Matrix
        Dim myPath As New System.Drawing.Drawing2D.GraphicsPath
        Dim myPen As New Pen(Brushes.Black, dicke)
        myPath.AddPolygon(myPoints)
        ' Translate followed by Scale in the default prepend order halves the points first and
        ' then shifts them; for 100 x 100 the top diamond becomes (26.5,26), (50,2.5), (73.5,26),
        ' (50,49.5), meeting the centre of the large diamond.
        myMatrix.Translate(pix_w \ 4, (0 + dicke) \ 2)
        myMatrix.Scale(0.5, 0.5)
        myPath.Transform(myMatrix)
        e.Graphics.FillPath(Brushes.Red, myPath)
        e.Graphics.DrawPath(myPen, myPath)
        ' The centred StringFormat places the text on the middle of the path's bounding box, and
        ' an empty or Nothing value draws nothing.
        If Not Brandgefahr = "" Then e.Graphics.DrawString(Brandgefahr, myFontSetBold, Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2), myText)
        ' Both resets are needed: Transform changed the path points in place, and the matrix still
        ' holds this pass's shift, so the next pass would otherwise start from the shrunken shape.
        myMatrix.Reset()
        myPath.Reset()

        myPath.AddPolygon(myPoints)
        ' This is the right quadrant; for 100 x 100 the shift is (48, 25), which gives corners
        ' (49.5,50), (73,26.5), (96.5,50), (73,73.5).
        myMatrix.Translate((pix_w - dicke) \ 2, pix_h \ 4)
        myMatrix.Scale(0.5, 0.5)
        myPath.Transform(myMatrix)
        e.Graphics.FillPath(Brushes.Yellow, myPath)
        e.Graphics.DrawPath(myPen, myPath)
        If Not Reaktionsgefahr = "" Then e.Graphics.DrawString(Reaktionsgefahr, myFontSetBold, Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2), myText)
        myMatrix.Reset()
        myPath.Reset()

        myPath.AddPolygon(myPoints)
        myMatrix.Translate((pix_w) \ 4, (pix_h - dicke) \ 2)
        myMatrix.Scale(0.5, 0.5)
        myPath.Transform(myMatrix)
        e.Graphics.FillPath(Brushes.White, myPath)
        e.Graphics.DrawPath(myPen, myPath)
        If Not Besondere_Anweisungen = "" Then
            ' Only the exact strings ATOM and W get a symbol; any other non-empty value is written
            ' as text in a smaller font.
            Select Case Besondere_Anweisungen
                Case "ATOM"
                    ' This draws a 6 x 6 dot, and the -3 offsets move the ellipse's top-left
                    ' corner so the dot's centre lands on the field centre.
                    e.Graphics.FillEllipse(Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2) - 3, myPath.GetBounds.Y + (myPath.GetBounds.Height / 2) - 3, 6, 6)
                    Using atomPen As New Pen(Brushes.Black, 4)
                        ' Three 60-degree arcs of an ellipse half the field's size start at 300,
                        ' 180 and 60 degrees, so they are spaced 120 degrees apart around the dot.
                        e.Graphics.DrawArc(atomPen, myPath.GetBounds.X + (myPath.GetBounds.Width / 4), myPath.GetBounds.Y + (myPath.GetBounds.Height / 4), myPath.GetBounds.Width / 2, myPath.GetBounds.Height / 2, 300, 60)
                        e.Graphics.DrawArc(atomPen, myPath.GetBounds.X + (myPath.GetBounds.Width / 4), myPath.GetBounds.Y + (myPath.GetBounds.Height / 4), myPath.GetBounds.Width / 2, myPath.GetBounds.Height / 2, 180, 60)
                        e.Graphics.DrawArc(atomPen, myPath.GetBounds.X + (myPath.GetBounds.Width / 4), myPath.GetBounds.Y + (myPath.GetBounds.Height / 4), myPath.GetBounds.Width / 2, myPath.GetBounds.Height / 2, 60, 60)
                    End Using
                Case "W"
                    ' The size is 0.8 of the label font, for example 20 for a 25-point label font.
                    Using wFont As New Font("Arial", CInt(myFont.SizeInPoints * 0.8), FontStyle.Bold)
                        ' The letter is centred at 1/1.8 of the field height, slightly below the
                        ' middle, so the line drawn at exactly half height crosses it above its
                        ' centre.
                        e.Graphics.DrawString(Besondere_Anweisungen, wFont, Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2), myPath.GetBounds.Y + (myPath.GetBounds.Height / 1.8), myText)
                    End Using
                    e.Graphics.DrawLine(myPen, myPath.GetBounds.X + (myPath.GetBounds.Width * 0.2F), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2), myPath.GetBounds.X + (myPath.GetBounds.Width * 0.8F), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2))
                Case Else
                    ' Free text uses a tenth of the control height instead of a quarter so longer
                    ' instructions fit the white field.
                    Dim myFont_BesondereAnweisungen As New Font("Arial", CInt(Me.Height / 10))
                    Dim myFointSetBold_BesondereAnweisungen As New Font(myFont_BesondereAnweisungen, FontStyle.Bold)
                    e.Graphics.DrawString(Besondere_Anweisungen, myFointSetBold_BesondereAnweisungen, Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2), myText)
                    myFointSetBold_BesondereAnweisungen.Dispose()
                    myFont_BesondereAnweisungen.Dispose()
            End Select
        End If

        myMatrix.Reset()
        myPath.Reset()

        myPath.AddPolygon(myPoints)
        ' This is the left quadrant; for 100 x 100 the shift is (1, 25), so this diamond spans x
        ' 2.5 to 49.5.
        myMatrix.Translate((0 + dicke) \ 2, (pix_h) \ 4)
        myMatrix.Scale(0.5, 0.5)
        myPath.Transform(myMatrix)
        e.Graphics.FillPath(Brushes.RoyalBlue, myPath)
        e.Graphics.DrawPath(myPen, myPath)
        If Not Gesundheitsgefahr = "" Then e.Graphics.DrawString(Gesundheitsgefahr, myFontSetBold, Brushes.Black, myPath.GetBounds.X + (myPath.GetBounds.Width / 2), myPath.GetBounds.Y + (myPath.GetBounds.Height / 2), myText)

        ' The large outer diamond is drawn last, over the inner outlines, using the untransformed
        ' points.
        e.Graphics.DrawPolygon(myPen, myPoints)
        myText.Dispose()
        myPen.Dispose()
        myMatrix.Dispose()
        myPath.Dispose()
        myFontSetBold.Dispose()
        myFont.Dispose()

    End Sub
End Class
