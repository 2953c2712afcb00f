' Orders ListView items by converting the Tag of one column to Decimal, using the item's own Tag
' for column 0 and the subitem's Tag for other columns, and then inverts the result for descending
' order.
Imports System.Windows.Forms

''' <summary>
''' Compares list view items by the numeric value stored in the Tag
''' of the sorted column.
''' </summary>
Public NotInheritable Class ListViewNumericSorter
    Implements IComparer

    Private _ColumnIndex As Int32
    Private _SortOrder As SortOrder

    Public Sub New(ByVal ColumnIndex As Int32, ByVal SortOrder As SortOrder)
        Me._ColumnIndex = ColumnIndex
        Me._SortOrder = SortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 Implements System.Collections.IComparer.Compare
        Dim iItem1 As ListViewItem
        Dim iItem2 As ListViewItem

        iItem1 = CType(x, ListViewItem)
        iItem2 = CType(y, ListViewItem)

        Dim iCompareResult As Int32

        ' A Tag that CDec cannot convert throws during the sort.
        If Me._ColumnIndex = 0 Then
            iCompareResult = Decimal.Compare(CDec(iItem1.Tag), CDec(iItem2.Tag))
        Else
            iCompareResult = Decimal.Compare(CDec(iItem1.SubItems(Me._ColumnIndex).Tag), CDec(iItem2.SubItems(Me._ColumnIndex).Tag))
        End If

        If Me._SortOrder = SortOrder.Descending Then
            ' Decimal.Compare returns -1, 0 or 1, so negating is safe. For example, 1 becomes -1,
            ' and larger values then sort first.
            iCompareResult = 0 - iCompareResult
        End If

        Return iCompareResult
    End Function


End Class
