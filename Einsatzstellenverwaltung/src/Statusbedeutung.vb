''' <summary>
''' Fills the status table with codes 0 to 9 when the form loads, colours the status column of the
''' list view through Fahrzeuge.get_farbe, and clears any selection made in that list so it stays
''' display-only.
''' </summary>
Public Class Statusbedeutung
  Private Sub Statusbedeutung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Statusbedeutung_DGV.Rows.Add("0", "Notruf", "Notruf")
    Statusbedeutung_DGV.Rows.Add("1", "Einsatzbereit über Funk", "Einsatzbereit über Funk")
    Statusbedeutung_DGV.Rows.Add("2", "Einsatzbereit auf Wache", "Einsatzbereit auf Wache")
    Statusbedeutung_DGV.Rows.Add("3", "Einsatz übernommen / Anfahrt zum Einsatzort", "Einsatz übernommen / Anfahrt zum Einsatzort")
    Statusbedeutung_DGV.Rows.Add("4", "Ankunft am Einsatzort", "Ankunft am Einsatzort")
    Statusbedeutung_DGV.Rows.Add("5", "Sprechwunsch", "Sprechwunsch")
    Statusbedeutung_DGV.Rows.Add("6", "nicht Einsatzbereit", "nicht Einsatzbereit")

    Statusbedeutung_DGV.Rows.Add("7", "-", "")
    Statusbedeutung_DGV.Rows.Add("8", "-", "")
    Statusbedeutung_DGV.Rows.Add("9", "-", "")

    einfärben()

  End Sub

  Private Sub einfärben()
    For Each lvi As ListViewItem In StatusbedeutungLV.Items
      lvi.UseItemStyleForSubItems = False
      ' UseItemStyleForSubItems must be off first, or the item's own style overrides the subitem's
      ' BackColor; the colour comes from the subitem's own text.
      lvi.SubItems(1).BackColor = Fahrzeuge.get_farbe(lvi.SubItems(1).Text)
    Next

  End Sub

  Private Sub StatusbedeutungLV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatusbedeutungLV.SelectedIndexChanged
    Dim ii As Integer

    ' Clearing Selected raises this event again, but by then the selection count is zero, so the
    ' nested call skips the loop.
    If StatusbedeutungLV.SelectedItems.Count > 0 Then
      For ii = 0 To (StatusbedeutungLV.Items.Count - 1)
        If StatusbedeutungLV.Items(ii).Selected = True Then
          StatusbedeutungLV.Items(ii).Selected = False
          StatusbedeutungLV.Items(ii).Focused = False
        End If
      Next
    End If
  End Sub
End Class
