Namespace gruppierte_DGV

    ''' <summary>
    ''' Groups the rows of a DataGridView by its sorted column: the first row of each run of equal
    ''' values gets a header band (value, optionally the column name and the row count) painted
    ''' above its cells. ResetGrouping rebuilds the groups; the owner calls it after every sort.
    ''' </summary>
    Public Class DataGridViewGrouper

        Private ReadOnly grid As DataGridView
        ''' <summary>Row index of each group's first row → header text.</summary>
        Private ReadOnly Gruppenköpfe As New Dictionary(Of Integer, String)
        Private Const Kopfhöhe As Integer = 20

        ''' <summary>
        ''' Kept for the owner; the groups follow the order in which the grid itself is sorted.
        ''' </summary>
        Public Property SortOrder As SortOrder = System.Windows.Forms.SortOrder.Ascending
        Public Property Header_Backcolor As Color = Color.LightGray
        Public Property ShowGroupName As Boolean = True
        Public Property ShowCount As Boolean = True

        Public Sub New(grid As DataGridView)
            Me.grid = grid
            AddHandler grid.RowPostPaint, AddressOf Grid_RowPostPaint
        End Sub

        Public Sub ResetGrouping()
            Gruppenköpfe.Clear()
            Dim spalte As DataGridViewColumn = grid.SortedColumn
            Dim start As Integer = -1
            Dim vorher As String = Nothing

            For Each zeile As DataGridViewRow In grid.Rows
                If zeile.IsNewRow Then Continue For
                Dim wert As String = Nothing
                If spalte IsNot Nothing Then wert = Convert.ToString(zeile.Cells(spalte.Index).Value)

                Dim neueGruppe As Boolean = spalte IsNot Nothing AndAlso (start = -1 OrElse wert <> vorher)
                If neueGruppe Then
                    start = zeile.Index
                    vorher = wert
                    Gruppenköpfe(start) = If(ShowGroupName, spalte.HeaderText & ": ", "") & wert
                    zeile.DefaultCellStyle.Padding = New Padding(0, Kopfhöhe, 0, 0)
                    zeile.Height = grid.RowTemplate.Height + Kopfhöhe
                Else
                    zeile.DefaultCellStyle.Padding = Padding.Empty
                    zeile.Height = grid.RowTemplate.Height
                End If
            Next

            If ShowCount Then
                Dim starts As List(Of Integer) = Gruppenköpfe.Keys.OrderBy(Function(i) i).ToList()
                Dim zeilen As Integer = grid.Rows.Count - If(grid.AllowUserToAddRows, 1, 0)
                For n As Integer = 0 To starts.Count - 1
                    Dim ende As Integer = If(n < starts.Count - 1, starts(n + 1), zeilen)
                    Gruppenköpfe(starts(n)) &= " (" & (ende - starts(n)) & ")"
                Next
            End If
            grid.Invalidate()
        End Sub

        Private Sub Grid_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim kopf As String = Nothing
            If Not Gruppenköpfe.TryGetValue(e.RowIndex, kopf) Then Exit Sub

            Dim band As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, e.RowBounds.Width, Kopfhöhe)
            Using pinsel As New SolidBrush(Header_Backcolor), schrift As New Font(grid.Font, FontStyle.Bold)
                e.Graphics.FillRectangle(pinsel, band)
                TextRenderer.DrawText(e.Graphics, kopf, schrift, band, grid.DefaultCellStyle.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End Using
        End Sub
    End Class
End Namespace
