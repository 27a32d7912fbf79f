' Stripes the shortcut list when the form loads by alternating the first cell's background between
' two system colors.
Imports System.Windows.Forms

Public Class Tastenkombinationen

    Private Sub Tastenkombinationen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SubItemCol As Integer = 0
        For Each LVI As ListViewItem In TastenkombinationenLV.Items
            ' The counter starts at zero, so the first row gets InactiveBorder, the second
            ' Control, and so on.
            If SubItemCol Mod 2 = 1 Then
                LVI.SubItems(0).BackColor = SystemColors.Control
            Else
                LVI.SubItems(0).BackColor = SystemColors.InactiveBorder
            End If
            SubItemCol += 1
        Next
    End Sub


End Class
