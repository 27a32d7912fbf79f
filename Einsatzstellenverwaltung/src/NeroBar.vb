''' <summary>
''' Plain progress bar on a 0-100 scale (the database size against its limit). Values above 100
''' show a full bar; PercentageShow writes the value as "n %" across the bar.
''' </summary>
Public Class NeroBar
    Inherits Control

    Private Const Maximum As Integer = 100
    Private m_Value As Integer = 0
    Private m_PercentageShow As Boolean = False

    Public Sub New()
        ' ResizeRedraw repaints the whole control on resize, which is needed because the fill
        ' width is computed from Width.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property Value As Integer
        Get
            Return m_Value
        End Get
        Set(value As Integer)
            ' No range check here, so any integer is stored. OnPaint clamps it only for drawing.
            m_Value = value
            Invalidate()
        End Set
    End Property

    Public Property PercentageShow As Boolean
        Get
            Return m_PercentageShow
        End Get
        Set(value As Boolean)
            m_PercentageShow = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Clamps the drawn value to 0–100. Value 150 gives a full bar and -5 an empty one, but the
        ' text below still shows the unclamped 150 or -5.
        Dim anteil As Integer = Math.Max(0, Math.Min(Maximum, m_Value))
        Dim rahmen As New Rectangle(0, 0, Width - 1, Height - 1)
        e.Graphics.Clear(SystemColors.Control)
        ' The inner width is scaled by anteil/100, so Width 202 with Value 25 gives CInt(200 * 25
        ' / 100) = 50 pixels.
        e.Graphics.FillRectangle(Brushes.LimeGreen, 1, 1, CInt((Width - 2) * anteil / Maximum), Height - 2)
        e.Graphics.DrawRectangle(SystemPens.ControlDark, rahmen)
        If m_PercentageShow Then
            TextRenderer.DrawText(e.Graphics, m_Value & " %", Font, rahmen, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub
End Class
