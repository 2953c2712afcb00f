' Compares two ListView rows by parsing the text of one column as dates with CDate, reading the
' item's own text for column 0 and the sub-item text otherwise, then negating the result for
' descending order. Column and order are fixed at construction. Text that CDate cannot parse makes
' Compare throw.
Partial Public NotInheritable Class DateComparer
    Implements IComparer
    Private columnIndex As Integer
    Private order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        columnIndex = column
        Me.order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim firstItem As ListViewItem = CType(x, ListViewItem)
        Dim secondItem As ListViewItem = CType(y, ListViewItem)

        Dim compareResult As Integer

        If columnIndex = 0 Then
            compareResult = DateTime.Compare(CDate(firstItem.Text), CDate(secondItem.Text))
        Else
            compareResult = DateTime.Compare(CDate(firstItem.SubItems(columnIndex).Text), CDate(secondItem.SubItems(columnIndex).Text))
        End If

        If order = SortOrder.Descending Then
            compareResult = 0 - compareResult
        End If

        Return compareResult
    End Function
End Class
