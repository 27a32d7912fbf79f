' Implements a dialog for naming and styling a map shape, which is a circle, a polygon or a line.
' The constructor shows the radius panel and the fill group depending on the shape kind. Color
' dialogs and track bars update preview panels, and those panels store the chosen fill color and
' pen in fields. On confirm, the name is validated, and for circles the radius and unit are too;
' invalid fields turn red and the form stays open. Callers read the results through the getters
' after closing, and geschlossenX stays True unless confirm succeeded.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Public Class Lagekarte_GEO_werkzeug

    ''' <summary>
    ''' Stays at the default Color value until the fill color button or the alpha slider calls
    ''' füllung_aktualisieren.
    ''' </summary>
    Private Füllung As System.Drawing.Color
    ''' <summary>
    ''' Rebuilt on every paint of the line preview, and the previous pen is disposed then, so a pen
    ''' taken earlier via get_Linie becomes unusable after a later repaint.
    ''' </summary>
    Private Linie As Pen
    Private Beschreibung As String
    Private Radius As Integer
    ''' <summary>
    ''' Set to False only by a successful confirm, so closing the form any other way leaves it True.
    ''' </summary>
    Private CloseX As Boolean = True

    Public Function get_füllung() As System.Drawing.Color
        Return Me.Füllung
    End Function
    Public Function get_Linie() As Pen
        Return Me.Linie
    End Function
    ''' <summary>
    ''' Reads the combo box directly rather than the Beschreibung field, so an empty name yields
    ''' "ohne Name".
    ''' </summary>
    Public Function get_Beschreibung() As String
        If Me.CB_Name.Text = "" Then
            Return "ohne Name"
        Else
            Return Me.CB_Name.Text
        End If
    End Function
    Public Function get_Radius() As Integer
        Return Me.Radius
    End Function
    Public Function geschlossenX() As Boolean
        Return Me.CloseX
    End Function
    Public Sub New(_Typ As typ)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Mono sizes an AutoSize form from its docked sections to zero width; keep the designed size.
        Me.AutoSize = False

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Select Case _Typ
            Case typ.Kreis
                Me.PNL_Radius.Visible = True
                Me.GB_Füllung.Visible = True
            Case typ.Polygon
                Me.PNL_Radius.Visible = False
                Me.GB_Füllung.Visible = True
            Case typ.Linie
                Me.PNL_Radius.Visible = False
                Me.GB_Füllung.Visible = False
        End Select

        ' Marks the mandatory fields, even those hidden for the current shape kind.
        Me.CB_Name.BackColor = Funkruf.Pflichtfeldbackground
        Me.TXT_Radius.BackColor = Funkruf.Pflichtfeldbackground
        Me.CB_Radius_Multiplikator.BackColor = Funkruf.Pflichtfeldbackground
    End Sub
    Private Sub Lagekarte_GEO_werkzeug_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.CB_Radius_Multiplikator.SelectedIndex = 0 '  meter
    End Sub

    Private Sub BTN_Linie_Color_Click(sender As Object, e As EventArgs) Handles BTN_Linie_Color.Click
        ' The dialog result is ignored, so Cancel keeps the previous color but still repaints the
        ' preview.
        Me.ColorDialog_Linie.ShowDialog()
        Me.linie_aktualisieren()
    End Sub

    Private Sub BTN_Füllung_Color_Click(sender As Object, e As EventArgs) Handles BTN_Füllung_Color.Click
        Me.ColorDialog_Füllung.ShowDialog()
        Me.füllung_aktualisieren()
    End Sub

    ''' <summary>
    ''' Inverts the slider into alpha: slider 0 gives alpha 255 (opaque), and slider 100 gives alpha
    ''' 155.
    ''' </summary>
    Public Sub füllung_aktualisieren() Handles TB_Backcolor_alpha.ValueChanged
        ' setzt die Vorschau Farbe
        Me.PNL_Vorschau_Füllung.BackColor = System.Drawing.Color.FromArgb(255 - Me.TB_Backcolor_alpha.Value, Me.ColorDialog_Füllung.Color)

        ' setzt die Variable für die Feature-Hintergrundfarbe
        Me.Füllung = Me.PNL_Vorschau_Füllung.BackColor
    End Sub

    Public Sub linie_aktualisieren() Handles TB_Liniendicke.ValueChanged
        ' Refresh raises the Paint event, which rebuilds the Linie pen from the current color and
        ' thickness.
        PNL_Vorschau_Linie.Refresh()
    End Sub


    Private Sub PNL_Vorschau_Linie_Paint(sender As Object, e As PaintEventArgs) Handles PNL_Vorschau_Linie.Paint
        Dim pen1 As New System.Drawing.Pen(Me.ColorDialog_Linie.Color, Me.TB_Liniendicke.Value)
        ' Integer division shifts the line up by half its thickness: thickness 7 gives 7 \ 2 = 3,
        ' so y = 22.
        Dim pointA As New System.Drawing.Point(5, 25 - Me.TB_Liniendicke.Value \ 2)
        Dim pointB As New System.Drawing.Point(93, 25 - Me.TB_Liniendicke.Value \ 2)

        ' Variable für die spätere Verwendung selbst festlegen
        If Me.Linie IsNot Nothing Then Me.Linie.Dispose()
        Me.Linie = pen1

        e.Graphics.DrawLine(pen1, pointA, pointB)
    End Sub

    Private Sub BTN_übernehmen_Click(sender As Object, e As EventArgs) Handles BTN_übernehmen.Click
        If Me.CB_Name.Text = "" Then
            Dim Info As New Info_Dialog("Eingaben überprüfen", Color.Red)
            Info.Show()
            Me.CB_Name.BackColor = Funkruf.Pflichtfeldhinweisrot
        Else
            If Me.PNL_Radius.Visible = True Then
                ' Rejects an empty radius, or a unit other than exactly "m" or "km", and
                ' highlights the offending fields.
                If Me.TXT_Radius.Text = "" Or Me.CB_Radius_Multiplikator.Text = "" Or Not (Me.CB_Radius_Multiplikator.Text = "m" Or Me.CB_Radius_Multiplikator.Text = "km") Then
                    If Me.TXT_Radius.Text = "" Then
                        Me.TXT_Radius.BackColor = Funkruf.Pflichtfeldhinweisrot
                    End If
                    Dim Info As New Info_Dialog("Eingaben überprüfen", Color.Red)
                    Info.Show()
                    If Me.CB_Radius_Multiplikator.Text = "" Or Not (Me.CB_Radius_Multiplikator.Text = "m" Or Me.CB_Radius_Multiplikator.Text = "km") Then
                        Dim Info2 As New Info_Dialog("Bitte ""m"" / ""km"" wählen", Color.Red)
                        Info2.Show()
                        Me.CB_Radius_Multiplikator.BackColor = Funkruf.Pflichtfeldhinweisrot
                    End If
                    Exit Sub
                Else
                    Dim Wert As Integer
                    ' TryParse catches pasted non-digits and values above Integer.MaxValue. For
                    ' km, the cap 2147483 (Integer.MaxValue \ 1000) keeps the multiplication below
                    ' from overflowing: 3000 km becomes 3000000 m, while 2147484 km is rejected.
                    If Not Integer.TryParse(Me.TXT_Radius.Text, Wert) OrElse (Me.CB_Radius_Multiplikator.Text = "km" AndAlso Math.Abs(CLng(Wert)) > Integer.MaxValue \ 1000) Then
                        Me.TXT_Radius.BackColor = Funkruf.Pflichtfeldhinweisrot
                        Dim Info As New Info_Dialog("Eingaben überprüfen", Color.Red)
                        Info.Show()
                        Exit Sub
                    End If
                    Select Case Me.CB_Radius_Multiplikator.Text.ToString
                        Case "m" ' meter
                            Me.Radius = Wert
                        Case "km" ' kilometer
                            Me.Radius = Wert * 1000
                    End Select
                End If
            End If
            ' Must happen before Close so the caller sees a confirmed result.
            Me.CloseX = False
            Me.Close()
        End If
    End Sub

    Private Sub TXT_Radius_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXT_Radius.KeyPress
        ' Lets through only digits and Backspace while typing, which leaves pasted text to the
        ' TryParse check.
        If Not "1234567890".Contains(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub CB_Name_TextChanged(sender As Object, e As EventArgs) Handles CB_Name.TextChanged
        ' Restores the normal color only after an error highlight, once text is present.
        If Me.CB_Name.BackColor = Funkruf.Pflichtfeldhinweisrot And Me.CB_Name.Text <> "" Then
            Me.CB_Name.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub TXT_Radius_TextChanged(sender As Object, e As EventArgs) Handles TXT_Radius.TextChanged
        If Me.TXT_Radius.BackColor = Funkruf.Pflichtfeldhinweisrot And Me.TXT_Radius.Text <> "" Then
            Me.TXT_Radius.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    Private Sub CB_Radius_Multiplikator_TextChanged(sender As Object, e As EventArgs) Handles CB_Radius_Multiplikator.TextChanged
        ' Clears the unit highlight as soon as a valid unit is chosen or typed.
        If Me.CB_Radius_Multiplikator.Text = "m" Or Me.CB_Radius_Multiplikator.Text = "km" Then
            Me.CB_Radius_Multiplikator.BackColor = Funkruf.Pflichtfeldbackground
        End If
    End Sub

    ''' <summary>
    ''' Chooses which sections the constructor shows: only Kreis gets the radius, and Linie has no
    ''' fill.
    ''' </summary>
    Public Enum typ
        Kreis = 0
        Polygon = 1
        Linie = 2
    End Enum
End Class
