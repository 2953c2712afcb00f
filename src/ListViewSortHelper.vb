''' <summary>
''' Sorts a ListView by a clicked column, choosing a comparer from the string in that column
''' header's Tag and marking every header with an image key. Static locals keep the last sorted
''' column and order between calls, and that one pair is shared by every list view passed in.
''' Clicking the same column flips the order, and a new column starts ascending. keepSortOrder
''' reuses the remembered order instead. For example, column 2 then column 2 then column 3 gives
''' ascending, descending, ascending. An empty Tag either becomes "Size" or ends the call early,
''' before the remembered state or header images change.
''' </summary>
Module ListViewSortHelper

    Friend Sub SortListViewColumn(ByVal targetListView As System.Windows.Forms.ListView, ByVal columnIndex As Integer, ByVal keepSortOrder As Boolean, ByVal createTagIfMissing As Boolean)
        Static sortedcolumnIndex As Integer = -1
        Static sortedSortOrder As System.Windows.Forms.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Dim i As Integer
        Dim newSortOrder As System.Windows.Forms.SortOrder

        If keepSortOrder = True Then
            newSortOrder = sortedSortOrder
        Else
            If sortedcolumnIndex = columnIndex Then
                If sortedSortOrder = System.Windows.Forms.SortOrder.Ascending Then
                    newSortOrder = System.Windows.Forms.SortOrder.Descending
                Else
                    newSortOrder = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                newSortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If

        If String.IsNullOrEmpty(CStr(targetListView.Columns(columnIndex).Tag)) Then
            If createTagIfMissing = True Then
                targetListView.Columns(columnIndex).Tag = "Size"
            Else
                Exit Sub
            End If
        End If

        Select Case targetListView.Columns(columnIndex).Tag.ToString
            Case "Text"
                targetListView.ListViewItemSorter = New ListViewItemTextComparer(columnIndex, newSortOrder)
            Case "DateTime"
                targetListView.ListViewItemSorter = New DateColumnComparer(columnIndex, newSortOrder)
            Case "Size"
                targetListView.ListViewItemSorter = New ListViewItemNumericComparer(columnIndex, newSortOrder)
            Case ResourceStrings2.GetString(1441345944)
                targetListView.ListViewItemSorter = New ListViewNumericSorter(columnIndex, newSortOrder)
        End Select

        sortedcolumnIndex = columnIndex
        sortedSortOrder = newSortOrder

        targetListView.ListViewItemSorter = Nothing

        For i = 0 To targetListView.Columns.Count - 1
            If i = columnIndex Then

                If newSortOrder = System.Windows.Forms.SortOrder.Ascending Then
                    targetListView.Columns(i).ImageKey = "ASC"
                ElseIf newSortOrder = System.Windows.Forms.SortOrder.Descending Then
                    targetListView.Columns(i).ImageKey = "DESC"
                End If

            Else
                targetListView.Columns(i).ImageKey = "STANDART"

            End If
        Next
    End Sub
End Module
