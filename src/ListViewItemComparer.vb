' Two IComparer classes that order ListViewItems by one column, for use as a list's item sorter.
' Each is built with a column index and a SortOrder that it keeps for every comparison. The text
' comparer orders by string, while the numeric comparer orders by the leading number in each cell.
' Any order other than Descending, None included, sorts ascending.
Imports System.Collections
Imports System.Windows.Forms

Public NotInheritable Class ListViewItemTextComparer
    Implements System.Collections.IComparer

    ''' <summary>
    ''' Column 0 reads the item's own Text; any other index reads SubItems, so that cell must exist
    ''' on both items.
    ''' </summary>
    Private col As Integer
    Private ord As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        ord = order
    End Sub

    Public Function Compare(ByVal X As Object, ByVal Y As Object) As Integer Implements System.Collections.IComparer.Compare

        Dim x1 As ListViewItem
        Dim y1 As ListViewItem

        x1 = CType(X, ListViewItem)
        y1 = CType(Y, ListViewItem)

        Dim returnVal As Integer

        If col = 0 Then
            returnVal = x1.Text.CompareTo(y1.Text)
        Else
            returnVal = x1.SubItems(col).Text.CompareTo(y1.SubItems(col).Text)
        End If

        ' Negating reverses the order; "a" versus "b" gives a negative, so descending puts "b"
        ' first.
        If ord = SortOrder.Descending Then
            returnVal = -returnVal
        End If

        Return returnVal
    End Function

End Class

Public NotInheritable Class ListViewItemNumericComparer
    Implements IComparer
    Private col As Integer
    Private ord As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        ord = order

    End Sub

    Public Function Compare(ByVal X As Object, ByVal Y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim returnVal As Integer
        Try
            Dim x1 As ListViewItem
            Dim y1 As ListViewItem

            x1 = CType(X, ListViewItem)
            y1 = CType(Y, ListViewItem)

            If col = 0 Then
                ' Text would put "10" before "7", but here 7 versus 10 compares as numbers and
                ' gives -1.
                returnVal = System.Decimal.Compare(CDec(Val(x1.Text)), CDec(Val(y1.Text)))
            Else
                ' Val reads only the leading number and gives 0 when none is found, so "12 KB"
                ' sorts as 12.
                returnVal = System.Decimal.Compare(CDec(Val(x1.SubItems(col).Text)), CDec(Val(y1.SubItems(col).Text)))
            End If

            If ord = SortOrder.Descending Then
                returnVal = -returnVal
            End If
        Catch e As Exception
            ' After any failure returnVal is still 0, so the pair counts as equal and the sort
            ' goes on.
            MsgBox(e.Message)
        End Try
        Return returnVal
    End Function

End Class
