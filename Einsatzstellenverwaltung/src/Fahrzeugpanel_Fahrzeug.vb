''' <summary>
''' A custom-drawn WinForms control that paints a bordered tile whose content is chosen by UC_Typ.
''' Every property setter stores its value and calls Invalidate only when the value actually
''' changes, so OnPaint always redraws from the private fields. When UC_Typ is "FZ", OnPaint stacks
''' the name and the optional info lines on the left, draws a coloured square at the top right for
''' fms, and draws a status box whose colour comes from Fahrzeuge.get_farbe. Any other UC_Typ draws
''' only the name, centred vertically. The mouse overrides keep CurruntState current, and that state
''' picks the border colour.
''' </summary>
<Serializable()>
Public Class Fahrzeugpanel_Fahrzeug
    Private p_UC_Typ As String
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Aussehen")> _
    Public Property UC_Typ As String
        Get
            Return p_UC_Typ
        End Get
        Set(ByVal Value As String)
            ' The string comparison treats Nothing and "" as equal, so changing between them
            ' causes no repaint; assigning the current value again also skips Invalidate.
            If p_UC_Typ <> Value Then
                p_UC_Typ = Value

                ' "LBL" sets a red fill and attaches LBLStrip as the context menu. OnPaint treats
                ' "LBL" like every other non-"FZ" value, drawing only the name.
                If p_UC_Typ = "LBL" Then
                    Me.p_backcolor = Color.Red
                    Me.ContextMenuStrip = LBLStrip
                Else
                End If
                Invalidate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' This default text is drawn until the property is set, in both layouts.
    ''' </summary>
    Private p_Funkruf As String = "Testfahrzeug"
    <System.ComponentModel.DefaultValue(1.0F)> _
    <System.ComponentModel.Description("Funkrufname des Fahrzeugs")> _
    Public Property Funkrufname As String
        Get
            Return p_Funkruf
        End Get
        Set(ByVal Value As String)
            If p_Funkruf <> Value Then
                p_Funkruf = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_Typ As String = "Prototyp"
    <System.ComponentModel.DefaultValue(1.0F)> _
   <System.ComponentModel.Description("Typ des Fahrzeugs")> _
   Public Property Typ As String
        Get
            Return p_Typ
        End Get
        Set(ByVal Value As String)
            If p_Typ <> Value Then
                p_Typ = Value
                Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The four *_Visible flags decide in OnPaint whether a line is drawn and whether it takes up
    ''' vertical space; a hidden line moves the following lines up.
    ''' </summary>
    Private p_Typ_V As Boolean = True
    <System.ComponentModel.DefaultValue(1.0F)> _
  <System.ComponentModel.Description("Typ sichtbar")> _
  Public Property Typ_Visible As Boolean
        Get
            Return p_Typ_V
        End Get
        Set(ByVal Value As Boolean)
            If p_Typ_V <> Value Then
                p_Typ_V = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_Status As String = "0"
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("Status des Fahrzeugs")> _
 Public Property Status As String
        Get
            Return p_Status
        End Get
        Set(ByVal Value As String)
            If p_Status <> Value Then
                p_Status = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_bos As String = "Test"
    <System.ComponentModel.DefaultValue(1.0F)> _
<System.ComponentModel.Description("Organisation des Fahrzeugs")> _
    Public Property BOS As String
        Get
            Return p_bos
        End Get
        Set(ByVal Value As String)
            If p_bos <> Value Then
                p_bos = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_bos_V As Boolean = True
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("Organisation sichtbar")> _
    Public Property BOS_Visible As Boolean
        Get
            Return p_bos_V
        End Get
        Set(ByVal Value As Boolean)
            If p_bos_V <> Value Then
                p_bos_V = Value
                Invalidate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' The text is drawn exactly as stored; nothing parses the dash-separated parts.
    ''' </summary>
    Private p_Stärke As String = "0-1-2-3"
    <System.ComponentModel.DefaultValue(1.0F)> _
<System.ComponentModel.Description("Stärke des Fahrzeugs")> _
Public Property Stärke As String
        Get
            Return p_Stärke
        End Get
        Set(ByVal Value As String)
            If p_Stärke <> Value Then
                p_Stärke = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_Stärke_V As Boolean = True
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("Stärke sichtbar")> _
 Public Property Stärke_Visible As Boolean
        Get
            Return p_Stärke_V
        End Get
        Set(ByVal Value As Boolean)
            If p_Stärke_V <> Value Then
                p_Stärke_V = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_Standort As String = "Wache"
    <System.ComponentModel.DefaultValue(1.0F)> _
<System.ComponentModel.Description("Standort des Fahrzeugs")> _
Public Property Standort As String
        Get
            Return p_Standort
        End Get
        Set(ByVal Value As String)
            If p_Standort <> Value Then
                p_Standort = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_Standort_V As Boolean = True
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("Standort sichtbar")> _
 Public Property Standort_Visible As Boolean
        Get
            Return p_Standort_V
        End Get
        Set(ByVal Value As Boolean)
            If p_Standort_V <> Value Then
                p_Standort_V = Value
                Invalidate()
            End If
        End Set
    End Property

    Private p_point As Point
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("point")> _
 Public Property point As Point
        Get
            Return p_point
        End Get
        Set(ByVal Value As Point)
            If p_point <> Value Then
                p_point = Value
                Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' With no explicit initialiser the field holds 0 (ja), so a new tile shows a green square.
    ''' </summary>
    Private p_fms As fms_status
    <System.ComponentModel.DefaultValue(1.0F)> _
 <System.ComponentModel.Description("point")> _
 Public Property fms As fms_status
        Get
            Return p_fms
        End Get
        Set(ByVal Value As fms_status)
            If p_fms <> Value Then
                p_fms = Value
                Invalidate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' OnPaint maps these values to a green, gold or red square; a value outside the three draws no
    ''' square.
    ''' </summary>
    Public Enum fms_status
        ja = 0
        Fragen = 1
        nein = 2
    End Enum

    ''' <summary>
    ''' The fonts are created once per instance and reused on every paint.
    ''' </summary>
    Dim font_funkruf As New Font("Arial", 10, FontStyle.Bold)
    Dim font_info As New Font("Arial", 8)
    Dim font_Status As New Font("Arial", 15, FontStyle.Bold)
    ''' <summary>
    ''' This fills the interior. The control's own BackColor stays transparent, so only the 1-pixel
    ''' margin outside the fill shows the parent.
    ''' </summary>
    Dim p_backcolor As Color = SystemColors.Control

    Enum MouseState
        None = 0
        Over = 1
        Down = 2
    End Enum
    ''' <summary>
    ''' Set by the mouse overrides and read by OnPaint to choose the border colour.
    ''' </summary>
    Dim CurruntState As MouseState = MouseState.None

    Public Sub New()
        InitializeComponent()
        'Attributes for CustomControl
        Me.Name = "Fahrzeugpanel Button"
        ' Double buffering together with AllPaintingInWmPaint stops flicker, and ResizeRedraw
        ' repaints the whole tile on every resize.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' This style must be on before BackColor is set to Transparent on the next line; otherwise
        ' WinForms throws an ArgumentException.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
        Me.SuspendLayout()
    End Sub


    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        ' The fill is inset by one pixel; for a 100x50 control it covers (1,1) with size 98x48.
        pe.Graphics.FillRectangle(New SolidBrush(p_backcolor), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))

        Select Case CurruntState
            Case MouseState.None

                ' The 2-pixel pen is centred on the same rectangle as the fill, so the border
                ' overlaps the fill's edge.
                pe.Graphics.DrawRectangle(New Pen(Brushes.Black, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
            Case MouseState.Over

                pe.Graphics.DrawRectangle(New Pen(Brushes.Red, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
            Case MouseState.Down

                pe.Graphics.DrawRectangle(New Pen(Brushes.Green, 2), New Rectangle(1, 1, Me.Size.Width - 2, Me.Size.Height - 2))
        End Select

        If p_UC_Typ = "FZ" Then
            Dim size_funkruf As SizeF = pe.Graphics.MeasureString(p_Funkruf, font_funkruf)
            Dim size_typ As SizeF = pe.Graphics.MeasureString(p_Typ, font_info)
            Dim size_stärke As SizeF = pe.Graphics.MeasureString(p_Stärke, font_info)
            Dim size_Standort As SizeF = pe.Graphics.MeasureString(p_Standort, font_info)
            Dim size_bos As SizeF = pe.Graphics.MeasureString(p_bos, font_info)
            Dim size_Status As SizeF = pe.Graphics.MeasureString(p_Status, font_Status)

            ' The name is drawn at y=5, so the first info line starts right below it; a name
            ' height of 16.2 gives counter = 5 + 16 = 21.
            Dim counter As Long = 5 + CLng(size_funkruf.Height)
            pe.Graphics.DrawString(p_Funkruf, font_funkruf, Brushes.Black, 10, 5)

            If p_Typ_V Then
                pe.Graphics.DrawString(p_Typ, font_info, Brushes.Black, 10, counter)
                ' Each visible line moves the cursor down by only 75% of its measured height,
                ' which packs the lines tightly; a 13.8 px height adds CLng(10.35) = 10.
                counter += CLng(size_typ.Height * 0.75)
            End If

            If p_Stärke_V Then
                pe.Graphics.DrawString(p_Stärke, font_info, Brushes.Black, 10, counter)
                counter += CLng(size_stärke.Height * 0.75)
            End If

            If p_Standort_V Then
                pe.Graphics.DrawString(p_Standort, font_info, Brushes.Black, 10, counter)
                counter += CLng(size_Standort.Height * 0.75)
            End If

            If p_bos_V Then
                pe.Graphics.DrawString(p_bos, font_info, Brushes.Black, 10, counter)
                counter += CLng(size_bos.Height * 0.75)
            End If

            ' A 10x10 square at the top right, with its right edge 2 px inside the control
            ' (Width-12+10).
            Dim fms As New Rectangle(Me.Size.Width - 12, 2, 10, 10)
            Select Case p_fms
                Case fms_status.ja
                    pe.Graphics.FillRectangle(New SolidBrush(Color.Green), fms)
                Case fms_status.Fragen
                    pe.Graphics.FillRectangle(New SolidBrush(Color.Gold), fms)
                Case fms_status.nein
                    pe.Graphics.FillRectangle(New SolidBrush(Color.Red), fms)
            End Select

            ' The 25x25 status box sits 15 px from the right edge and is centred vertically; for
            ' Height 50 its top is (50-25)\2 = 12.
            Dim rect As New Rectangle(Me.Size.Width - 40, (Me.Height - 25) \ 2, 25, 25)
            ' Centring both ways puts the status text in the middle of the box.
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            ' The box colour comes from Fahrzeuge.get_farbe for the status text.
            pe.Graphics.FillRectangle(New SolidBrush(Fahrzeuge.get_farbe(p_Status)), rect)
            pe.Graphics.DrawRectangle(New Pen(Brushes.Black, 1), rect)
            pe.Graphics.DrawString(p_Status, font_Status, Brushes.Black, rect, sf)
        Else
            Dim size_funkruf As SizeF = pe.Graphics.MeasureString(p_Funkruf, font_funkruf)
            ' The backslash operator turns the Single height into a whole number before dividing;
            ' for Height 50 and a text height of 16 the name is drawn at y = 25 - 8 = 17.
            pe.Graphics.DrawString(p_Funkruf, font_funkruf, Brushes.Black, 10, (Me.Size.Height \ 2) - (size_funkruf.Height \ 2))
        End If
    End Sub
    ''' <summary>
    ''' Entering sets Over, which gives a red border. Invalidate comes before the base call, so the
    ''' repaint already sees the new state.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        CurruntState = MouseState.Over
        Me.Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    ''' <summary>
    ''' Leaving returns to None, which gives a black border.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        CurruntState = MouseState.None
        Me.Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    ''' <summary>
    ''' Pressing a button sets Down, which gives a green border until the button is released.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        CurruntState = MouseState.Down
        Me.Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Releasing goes back to Over rather than None, because the pointer is taken to still be on
    ''' the tile; a later MouseLeave then resets the state to None.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        CurruntState = MouseState.Over
        Me.Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

End Class
