Imports System.Globalization

''' <summary>
''' Sorts a ListView by the column SortColumn in SortOrder. The constructor makes it the list's
''' ListViewItemSorter, so the caller only sets SortColumn/SortOrder and calls Sort().
''' Numbers and dates (e.g. "dd.MM.yyyy") compare by value, everything else as text.
''' </summary>
Public Class ListViewComparer
    Implements IComparer

    Public Property SortColumn As Integer = 0
    Public Property SortOrder As SortOrder = System.Windows.Forms.SortOrder.Ascending

    Public Sub New(lv As ListView)
        lv.ListViewItemSorter = Me
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim a As String = Spaltentext(CType(x, ListViewItem))
        Dim b As String = Spaltentext(CType(y, ListViewItem))
        Dim zahlA, zahlB As Double
        Dim datumA, datumB As Date
        Dim ergebnis As Integer

        If Double.TryParse(a, NumberStyles.Float, CultureInfo.CurrentCulture, zahlA) AndAlso Double.TryParse(b, NumberStyles.Float, CultureInfo.CurrentCulture, zahlB) Then
            ergebnis = zahlA.CompareTo(zahlB)
        ElseIf Datum_lesen(a, datumA) AndAlso Datum_lesen(b, datumB) Then
            ergebnis = Date.Compare(datumA, datumB)
        Else
            ergebnis = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
        End If

        If SortOrder = System.Windows.Forms.SortOrder.Descending Then ergebnis = -ergebnis
        Return ergebnis
    End Function

    Private Function Spaltentext(item As ListViewItem) As String
        If SortColumn < item.SubItems.Count Then Return item.SubItems(SortColumn).Text
        Return ""
    End Function

    ''' <summary>The lists write dates in German form whatever the system culture is.</summary>
    Private Function Datum_lesen(text As String, ByRef datum As Date) As Boolean
        Return Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, datum) OrElse
               Date.TryParse(text, CultureInfo.GetCultureInfo("de-DE"), DateTimeStyles.None, datum)
    End Function
End Class
