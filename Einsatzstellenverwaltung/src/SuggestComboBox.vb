Namespace AutoCompleteComboBox

    ''' <summary>
    ''' ComboBox that shows, while the user types, a list of the items containing the typed text.
    ''' The list lies on the parent control just below the box, SuggestBoxHeight pixels high;
    ''' choosing an entry (click, Enter) sets the text.
    ''' </summary>
    Public Class SuggestComboBox
        Inherits ComboBox

        Private WithEvents Vorschlag_LB As New ListBox
        Private Vorschlag_Parent As Control
        Private übernehmen_läuft As Boolean = False

        ''' <summary>(item text, typed text) gives True for a suggestion. Nothing: the item contains the text, case ignored.</summary>
        Public Property FilterRule As Func(Of String, String, Boolean)
        ''' <summary>Gives the texts of the items. Nothing: the text each item shows.</summary>
        Public Property PropertySelector As Func(Of ComboBox.ObjectCollection, IEnumerable(Of Object))
        ''' <summary>Sort key of a suggestion text. Nothing: the order of the items.</summary>
        Public Property SuggestListOrderRule As Func(Of String, String)
        Public Property SuggestBoxHeight As Integer = 96

        Public Sub New()
            Vorschlag_LB.Visible = False
            Vorschlag_LB.IntegralHeight = False
        End Sub

        ''' <summary>
        ''' Hosts the suggestion list on the current parent again, after the box or its parent changed.
        ''' </summary>
        Public Sub InvokeParentChanged()
            OnParentChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            Vorschlag_LB.Visible = False
            If Vorschlag_Parent IsNot Nothing Then Vorschlag_Parent.Controls.Remove(Vorschlag_LB)
            Vorschlag_Parent = Parent
            If Vorschlag_Parent IsNot Nothing Then Vorschlag_Parent.Controls.Add(Vorschlag_LB)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ' Only typing opens the list, not text set by code while the box has no focus.
            If Not übernehmen_läuft AndAlso (Focused OrElse ContainsFocus) Then Vorschläge_zeigen()
        End Sub

        Private Sub Vorschläge_zeigen()
            Dim suchtext As String = Text
            If suchtext = "" OrElse Vorschlag_Parent Is Nothing Then
                Vorschlag_LB.Visible = False
                Exit Sub
            End If

            Dim texte As IEnumerable(Of String)
            If PropertySelector IsNot Nothing Then
                texte = PropertySelector(Items).Select(Function(o) Convert.ToString(o))
            Else
                texte = Items.Cast(Of Object)().Select(Function(o) GetItemText(o))
            End If
            If FilterRule IsNot Nothing Then
                texte = texte.Where(Function(t) FilterRule(t, suchtext))
            Else
                texte = texte.Where(Function(t) t.IndexOf(suchtext, StringComparison.CurrentCultureIgnoreCase) >= 0)
            End If
            If SuggestListOrderRule IsNot Nothing Then texte = texte.OrderBy(Function(t) SuggestListOrderRule(t))

            Vorschlag_LB.BeginUpdate()
            Vorschlag_LB.Items.Clear()
            Vorschlag_LB.Items.AddRange(texte.ToArray())
            Vorschlag_LB.EndUpdate()

            If Vorschlag_LB.Items.Count = 0 Then
                Vorschlag_LB.Visible = False
            Else
                Vorschlag_LB.Bounds = New Rectangle(Left, Bottom, Width, SuggestBoxHeight)
                Vorschlag_LB.Visible = True
                Vorschlag_LB.BringToFront()
            End If
        End Sub

        Private Sub Vorschlag_übernehmen()
            If Vorschlag_LB.SelectedItem Is Nothing Then Exit Sub
            übernehmen_läuft = True
            Text = Vorschlag_LB.SelectedItem.ToString
            übernehmen_läuft = False
            Vorschlag_LB.Visible = False
            Focus()
            SelectionStart = Text.Length
        End Sub

        ''' <summary>
        ''' Up/Down move through the open list (and go no further), Enter takes the entry, Escape
        ''' closes the list; the form's own KeyDown handlers run afterwards with the text already set.
        ''' </summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Vorschlag_LB.Visible Then
                Select Case e.KeyCode
                    Case Keys.Down
                        If Vorschlag_LB.SelectedIndex < Vorschlag_LB.Items.Count - 1 Then Vorschlag_LB.SelectedIndex += 1
                        e.Handled = True
                        Exit Sub
                    Case Keys.Up
                        If Vorschlag_LB.SelectedIndex > 0 Then Vorschlag_LB.SelectedIndex -= 1
                        e.Handled = True
                        Exit Sub
                    Case Keys.Enter
                        Vorschlag_übernehmen()
                        Vorschlag_LB.Visible = False
                    Case Keys.Escape
                        Vorschlag_LB.Visible = False
                End Select
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            ' Checked after the focus has moved, so a click into the list still counts.
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Liste_schließen_ohne_Fokus))
        End Sub

        Private Sub Liste_schließen_ohne_Fokus()
            If Not Vorschlag_LB.Focused AndAlso Not ContainsFocus AndAlso Not Focused Then Vorschlag_LB.Visible = False
        End Sub

        Private Sub Vorschlag_LB_Click(sender As Object, e As EventArgs) Handles Vorschlag_LB.Click
            Vorschlag_übernehmen()
        End Sub

        Private Sub Vorschlag_LB_KeyDown(sender As Object, e As KeyEventArgs) Handles Vorschlag_LB.KeyDown
            If e.KeyCode = Keys.Enter Then Vorschlag_übernehmen()
            If e.KeyCode = Keys.Escape Then Vorschlag_LB.Visible = False : Focus()
        End Sub

        Private Sub Vorschlag_LB_LostFocus(sender As Object, e As EventArgs) Handles Vorschlag_LB.LostFocus
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Liste_schließen_ohne_Fokus))
        End Sub
    End Class
End Namespace
