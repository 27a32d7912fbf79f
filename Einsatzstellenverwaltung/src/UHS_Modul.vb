' Paints a bordered card with a call sign, a qualification in brackets and four info lines. Below
' them it draws either a coloured status square or triage counters with an occupancy bar,
' depending on whether UC_Typ is "EVT". Every property setter stores its value and calls
' Invalidate only on change, so OnPaint always redraws from the stored fields. The mouse overrides
' keep CurruntState in step with hover and press, and OnPaint picks the border colour from that
' state. Belegung and Kapazität are held as strings and converted to numbers only when the
' occupancy percentage is computed.
<System.Serializable()> _
Partial Public Class UHS_Modul
    Inherits System.Windows.Forms.UserControl
    Private p_ID As String
    Private p_Rufname As String
    Private p_UC_Typ As String
    Private p_Kommunikation As String
    Private p_Abschnitt As String
    Private p_Art As String
    Private p_Abschnittsleiter As String
    Private p_point As Point
    ''' <summary>
    ''' Status, occupancy and triage counts start at "0" so the card shows zeros and the occupancy
    ''' value converts to a number before anything is set.
    ''' </summary>
    Private p_Status As String = "0"
    Private p_Belegung As String = "0"
    Private p_Kapazität As String
    Private p_Standort As String
    Private p_Qualifikation As String
    Private p_Triage_rot As String = "0"
    Private p_Triage_gelb As String = "0"
    Private p_Triage_grün As String = "0"
    Private p_Triage_blau As String = "0"

    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Aussehen")> _
    Public Property UC_Typ() As String
        Get
            Return p_UC_Typ
        End Get
        Set(ByVal value As String)
            If p_UC_Typ <> value Then
                p_UC_Typ = value
                If p_UC_Typ = "EVT" Then
                Else
                End If
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Funkrufname des Fahrzeugs")> _
    Public Property Rufname() As String
        Get
            Return p_Rufname
        End Get
        Set(ByVal value As String)
            If p_Rufname <> value Then
                p_Rufname = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Kommunikationskanal")> _
    Public Property Kommunikation() As String
        Get
            Return p_Kommunikation
        End Get
        Set(ByVal value As String)
            If p_Kommunikation <> value Then
                p_Kommunikation = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("ID")> _
    Public Property ID() As String
        Get
            Return p_ID
        End Get
        Set(ByVal value As String)
            If p_ID <> value Then
                p_ID = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Abschnitt")> _
    Public Property Abschnitt() As String
        Get
            Return p_Abschnitt
        End Get
        Set(ByVal value As String)
            If p_Abschnitt <> value Then
                p_Abschnitt = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Abschnittsleiter")> _
    Public Property Abschnittsleiter() As String
        Get
            Return p_Abschnittsleiter
        End Get
        Set(ByVal value As String)
            If p_Abschnittsleiter <> value Then
                p_Abschnittsleiter = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Art")> _
    Public Property Art() As String
        Get
            Return p_Art
        End Get
        Set(ByVal value As String)
            If p_Art <> value Then
                p_Art = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("point")> _
    Public Property point() As Point
        Get
            Return p_point
        End Get
        Set(ByVal value As Point)
            ' Point is a value type, so <> compares X and Y and an equal point does not repaint.
            If p_point <> value Then
                p_point = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Status des EVT")> _
    Public Property Status() As String
        Get
            Return p_Status
        End Get
        Set(ByVal value As String)
            If p_Status <> value Then
                p_Status = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Belegung der UHS")> _
    Public Property Belegung() As String
        Get
            Return p_Belegung
        End Get
        Set(ByVal value As String)
            If p_Belegung <> value Then
                p_Belegung = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Kapazität der UHS")> _
    Public Property Kapazität() As String
        Get
            Return p_Kapazität
        End Get
        Set(ByVal value As String)
            If p_Kapazität <> value Then
                p_Kapazität = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Standort")> _
    Public Property Standort() As String
        Get
            Return p_Standort
        End Get
        Set(ByVal value As String)
            If p_Standort <> value Then
                p_Standort = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Anzahl Pat Triage Rot")> _
    Public Property Qualifikation() As String
        Get
            Return p_Qualifikation
        End Get
        Set(ByVal value As String)
            If p_Qualifikation <> value Then
                p_Qualifikation = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Anzahl Pat Triage Rot")> _
    Public Property Triage_Rot() As String
        Get
            Return p_Triage_rot
        End Get
        Set(ByVal value As String)
            If p_Triage_rot <> value Then
                p_Triage_rot = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Anzahl Pat Triage Gelb")> _
    Public Property Triage_Gelb() As String
        Get
            Return p_Triage_gelb
        End Get
        Set(ByVal value As String)
            If p_Triage_gelb <> value Then
                p_Triage_gelb = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
    <System.ComponentModel.Description("Anzahl Pat Triage Grün")> _
    Public Property Triage_Grün() As String
        Get
            Return p_Triage_grün
        End Get
        Set(ByVal value As String)
            If p_Triage_grün <> value Then
                p_Triage_grün = value
                Invalidate()
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(CSng(1))> _
<System.ComponentModel.Description("Anzahl Pat Triage Blau")> _
Public Property Triage_Blau() As String
    Get
        Return p_Triage_blau
    End Get
    Set(ByVal value As String)
        If p_Triage_blau <> value Then
            p_Triage_blau = value
            Invalidate()
        End If
    End Set
End Property

    ''' <summary>
    ''' The fonts are created once per control and reused by every OnPaint call.
    ''' </summary>
    Dim font_funkruf As New Font("Arial", 10, FontStyle.Bold)
    Dim font_info As New Font("Arial", 8)
    Dim font_Status As New Font("Arial", 15, FontStyle.Bold)
    ''' <summary>
    ''' This is the card's fill colour; because BackColor is Transparent, only the 1-pixel margin
    ''' outside this fill lets the parent show through.
    ''' </summary>
    Dim p_backcolor As Color = SystemColors.Control

    Public Sub New()
        InitializeComponent()
        Me.Name = "UHS Modul"
        ' Double buffering with all painting in WM_PAINT avoids flicker under frequent Invalidate
        ' calls, and ResizeRedraw repaints on resize because the whole layout depends on Width and
        ' Height.
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserPaint, True)
        ' This style must be set before BackColor becomes Transparent, because a control without
        ' it rejects a transparent back colour with an exception.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
        SuspendLayout()
    End Sub
    'MouseState Enumeration
    Enum MouseState
        ''' <summary>
        ''' The border is black for None, red for Over and green for Down.
        ''' </summary>
        None
        Over
        Down
    End Enum
    'MouseState Instance
    Private CurruntState As MouseState = MouseState.None

#Region "EventHandler"
    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        MyBase.OnPaint(pe)

        ' The fill covers the control 1 pixel inside its edges, and the border below is drawn on
        ' the same rectangle with a 2-pixel pen.
        pe.Graphics.FillRectangle(New SolidBrush(p_backcolor), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
        Select Case CurruntState
            Case MouseState.None
                pe.Graphics.DrawRectangle(New Pen(Brushes.Black, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
            Case MouseState.Over
                pe.Graphics.DrawRectangle(New Pen(Brushes.Red, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
            Case MouseState.Down
                pe.Graphics.DrawRectangle(New Pen(Brushes.Green, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
        End Select

        ' The first info line starts 5 pixels below the top plus the measured call-sign height.
        Dim funksize As SizeF = pe.Graphics.MeasureString(p_Rufname, font_funkruf)
        Dim qualSize As SizeF = pe.Graphics.MeasureString("(" & p_Qualifikation & ")", font_info)
        Dim top As Int64 = 5 + CLng(funksize.Height)
        Dim howhigh As Single = 0
        ' howhigh is the tallest of the four info lines, and each line advances by 80% of it, for
        ' example CLng(10.4) = 10 pixels for a 13-pixel height.
        If pe.Graphics.MeasureString(p_Abschnitt, font_info).Height > howhigh Then howhigh = pe.Graphics.MeasureString(p_Abschnitt, font_info).Height
        If pe.Graphics.MeasureString(p_Abschnittsleiter, font_info).Height > howhigh Then howhigh = pe.Graphics.MeasureString(p_Abschnittsleiter, font_info).Height
        If pe.Graphics.MeasureString(p_Kommunikation, font_info).Height > howhigh Then howhigh = pe.Graphics.MeasureString(p_Kommunikation, font_info).Height
        If pe.Graphics.MeasureString(p_Standort, font_info).Height > howhigh Then howhigh = pe.Graphics.MeasureString(p_Standort, font_info).Height
        pe.Graphics.DrawString(p_Rufname, font_funkruf, Brushes.Black, 10, 5)
        ' The text is right-aligned, with x set to the width minus the measured bracket text minus
        ' a 5-pixel margin.
        pe.Graphics.DrawString("(" & p_Qualifikation & ")", font_info, Brushes.Black, Me.Width - qualSize.Width - 5, 5)
        pe.Graphics.DrawString(p_Abschnitt, font_info, Brushes.Black, 10, top)
        top += CLng(howhigh * 0.8)
        pe.Graphics.DrawString(p_Abschnittsleiter, font_info, Brushes.Black, 10, top)
        top += CLng(howhigh * 0.8)
        pe.Graphics.DrawString(p_Kommunikation, font_info, Brushes.Black, 10, top)
        top += CLng(howhigh * 0.8)
        pe.Graphics.DrawString(p_Standort, font_info, Brushes.Black, 10, top)
        top += CLng(howhigh * 0.8)

        If UC_Typ = "EVT" Then
            ' A 25 x 25 square is centred vertically 15 pixels from the right edge, and the status
            ' text is centred inside it.
            Dim myRect As Rectangle = New Rectangle(Me.Size.Width - 40, (Me.Height - 25) \ 2, 25, 25)
            Dim myFormat As New StringFormat
            myFormat.Alignment = StringAlignment.Center
            myFormat.LineAlignment = StringAlignment.Center

            ' The fill colour comes from Fahrzeuge.get_farbe for the current status text.
            pe.Graphics.FillRectangle(New SolidBrush(Fahrzeuge.get_farbe(p_Status)), myRect)
            pe.Graphics.DrawRectangle(New Pen(Brushes.Black, 1), myRect)
            pe.Graphics.DrawString(p_Status, font_Status, Brushes.Black, myRect, myFormat)
        Else
            ' Triage counters stack in a 35 x 13 column at x = Width - 37: red at y 18, yellow at
            ' 31 and green-yellow at 44, each step adding the box height.
            Dim myRect_Pat As Rectangle = New Rectangle(Me.Size.Width - 37, 18, 35, 13)
            Dim myFormat_pat As New StringFormat
            myFormat_pat.Alignment = StringAlignment.Center
            myFormat_pat.LineAlignment = StringAlignment.Center

            pe.Graphics.FillRectangle(Brushes.Red, myRect_Pat)
            pe.Graphics.DrawString(Triage_Rot, font_info, Brushes.Black, myRect_Pat, myFormat_pat)
            myRect_Pat.Y = myRect_Pat.Y + myRect_Pat.Height
            pe.Graphics.FillRectangle(Brushes.Yellow, myRect_Pat)
            pe.Graphics.DrawString(Triage_Gelb, font_info, Brushes.Black, myRect_Pat, myFormat_pat)
            myRect_Pat.Y = myRect_Pat.Y + myRect_Pat.Height
            pe.Graphics.FillRectangle(Brushes.GreenYellow, myRect_Pat)
            pe.Graphics.DrawString(Triage_Grün, font_info, Brushes.Black, myRect_Pat, myFormat_pat)
            myRect_Pat.Y = myRect_Pat.Y + myRect_Pat.Height


            Dim prozent As Single = 0
            ' With a capacity of 0 the percentage stays 0 and no division happens; for example,
            ' Belegung 6 and Kapazität 10 give 60.
            If p_Kapazität > 0 Then prozent = (CSng(p_Belegung) / CSng(p_Kapazität)) * 100

            ' The bar moves back up from the row after the fourth line; with howhigh 13 the lines
            ' sit at base, +10, +20 and +30, top reaches +40, and subtracting CLng(7.8) = 8 puts
            ' the bar at +32, over the Standort line.
            top -= CLng(howhigh * 0.6)
            ' The bar width is proportional to the percentage of Width - 4, so 60% on a 200-pixel
            ' control gives CInt(117.6) = 118.
            Dim BelegungsRechteck As New Rectangle(2, CInt(top), CInt((prozent * (Me.Width - 4)) / 100), CInt(howhigh))
            Dim BelegungFarbe As Color = Color.Red
            ' The ranges are 0 to 49.9 lime, 50 to 69.9 yellow, 70 to 89.9 orange and 90 to 100
            ' red, and a value that matches no range, such as 120, keeps the initial red.
            Select Case prozent
                Case 0 To 49.9
                    BelegungFarbe = Color.Lime
                Case 50 To 69.9
                    BelegungFarbe = Color.Yellow
                Case 70 To 89.9
                    BelegungFarbe = Color.Orange
                Case 90 To 100
                    BelegungFarbe = Color.Red
            End Select
            pe.Graphics.FillRectangle(New SolidBrush(BelegungFarbe), BelegungsRechteck)
            Dim prozentformat As New StringFormat()
            prozentformat.Alignment = StringAlignment.Far
            prozentformat.LineAlignment = StringAlignment.Center
            Dim DrawText As New Rectangle(2, CInt(top), (Me.Width - 8), CInt(howhigh))
            ' The percentage is rounded to one decimal, so 2 of 3 gives 66.7 formatted by the
            ' current culture; it is right-aligned in a box 8 pixels narrower than the control,
            ' while the raw count text starts at x = 10 on the same row.
            Dim prozenttext As String = Math.Round(prozent, 1) & " %"
            pe.Graphics.DrawString(prozenttext, font_info, Brushes.Black, DrawText, prozentformat)
            pe.Graphics.DrawString(p_Belegung & " / " & p_Kapazität, font_info, Brushes.Black, 10, top)

        End If

    End Sub
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        ' The state is set before Invalidate so the queued repaint uses the new border colour, and
        ' the base call afterwards still raises the normal mouse event.
        CurruntState = MouseState.Over
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        CurruntState = MouseState.None
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        CurruntState = MouseState.Down
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        ' Releasing the button returns to Over, not None, so the hover border shows again after a
        ' click until the leave event sets None.
        CurruntState = MouseState.Over
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

#End Region

End Class
