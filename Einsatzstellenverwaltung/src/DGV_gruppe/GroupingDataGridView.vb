' A DataGridView that creates its own DataGridViewGrouper in the constructor and exposes it
' read-only through Grouper. Grouping is ascending, with light-cyan headers that show counts but
' not group names. After every sort the grouping is reset so the groups follow the new row order.
Imports System.Windows.Forms
Imports System.Drawing

Namespace DGV_gruppe
Class GroupingDataGridView
    Inherits DataGridView
    Public Sub New()
        m_Grouper = New gruppierte_DGV.DataGridViewGrouper(Me)
        m_Grouper.SortOrder = SortOrder.Ascending
        m_Grouper.Header_Backcolor = Color.LightCyan

        ' Sorting reorders the rows under the existing groups, so the handler below resets the
        ' grouping after each sort.
        AddHandler Sorted, AddressOf OnDataGridViewSorted

        Me.m_Grouper.ShowGroupName = False
        Me.m_Grouper.ShowCount = True
    End Sub

    Private Sub OnDataGridViewSorted(sender As Object, e As EventArgs)
        m_Grouper.ResetGrouping()
    End Sub

    Protected Overrides Sub OnDataSourceChanged(e As EventArgs)

        MyBase.OnDataSourceChanged(e)
    End Sub

#Region " Public Properties "

    Public ReadOnly Property Grouper() As gruppierte_DGV.DataGridViewGrouper
        Get
            Return m_Grouper
        End Get
    End Property

#Region " Member Variables "

    ''' <summary>
    ''' Assigned once in the constructor, so Grouper never returns a different grouper for the same
    ''' grid.
    ''' </summary>
    Private ReadOnly m_Grouper As gruppierte_DGV.DataGridViewGrouper

#End Region

#End Region

End Class
End Namespace
