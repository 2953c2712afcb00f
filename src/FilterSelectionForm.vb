''' <summary>
''' Lets the user choose a named file filter for the main form's FileFilter box, or save that box's
''' current text under a new name. AppState.FileTypeNames and AppState.FileTypeFilters are parallel
''' arrays, with one index per name and filter pair. On load, the row whose filter matches the
''' current text is preselected. When no row matches, an extra row is appended past the end of the
''' arrays to stand for the unsaved filter, and only then is Save enabled. OK copies the chosen
''' array entry back to the main form.
''' </summary>
Friend Class FilterSelectionForm

#Region "Handels"
    Private Sub FileTypeSelector_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ListItemIndex As Integer = -1
            ' An empty filter preselects the first row, but any array entry whose filter is empty
            ' overrides that in the loop below; when several entries match, the last one wins.
            If DC_Main.FileFilter.Text = String.Empty Then ListItemIndex = 0

            For i As Integer = 0 To AppState.FileTypeNames.Length - 1
                FilterList.Items.Insert(i, AppState.FileTypeNames(i))
                If AppState.FileTypeFilters(i) = (DC_Main.FileFilter.Text) Then ListItemIndex = i
            Next i

            ' The extra row sits at index FileTypeNames.Length, which has no array entry; the
            ' click handlers rely on that index to recognise it.
            If ListItemIndex = -1 Then
                FilterList.Items.Insert(AppState.FileTypeNames.Length, AppState.GetTranslation(200, String.Empty, String.Empty, String.Empty))
                ListItemIndex = AppState.FileTypeNames.Length
                SaveButton.Enabled = True
            Else
                SaveButton.Enabled = False
            End If

            FilterList.SelectedIndex = ListItemIndex
            SetLang()
        Catch ex As Exception
            MsgBox("Err.FileTypeSelector.Load", MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub SetLang()
        CancelDialogButton.Text = AppState.GetTranslation(2, String.Empty, String.Empty, String.Empty)
        OkButton.Text = AppState.GetTranslation(6, String.Empty, String.Empty, String.Empty)
        SaveButton.Text = AppState.GetTranslation(230, String.Empty, String.Empty, String.Empty) & "..."
        Me.Text = AppState.GetTranslation(44, String.Empty, String.Empty, String.Empty)
    End Sub

    Private Sub OkButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkButton.Click
        ' The extra row is excluded here, so OK on it leaves the main form's filter unchanged.
        If FilterList.SelectedIndex > -1 And FilterList.SelectedIndex < AppState.FileTypeNames.Length Then
            DC_Main.FileFilter.Text = AppState.FileTypeFilters(FilterList.SelectedIndex)
        End If
        Me.Close()
    End Sub

    Private Sub CancelDialogButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelDialogButton.Click
        Me.Close()
    End Sub

    Private Sub FilterList_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FilterList.DoubleClick
        OkButton_Click(OkButton, New System.EventArgs())
    End Sub

    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        Try
            Dim ListItemIndex As Integer = -1

            ' InputBox gives an empty string both on Cancel and on a blank entry, so both cases
            ' leave everything untouched.
            Dim InputstringtoAdd As String = InputBox(AppState.GetTranslation(201, String.Empty, String.Empty, String.Empty), AppState.GetTranslation(230, String.Empty, String.Empty, String.Empty))
            If InputstringtoAdd = String.Empty Then Return

            For i As Integer = 0 To AppState.FileTypeNames.Length - 1
                ' Names are compared case-insensitively, and the first matching entry is reused
                ' instead of adding a duplicate.
                If InputstringtoAdd.ToLower = AppState.FileTypeNames(i).ToLower Then
                    ListItemIndex = i
                    Exit For
                End If
            Next i

            If ListItemIndex = -1 Then
                ' A new name takes over the extra row. Both arrays are grown by one so that this
                ' index becomes valid; for 5 names the index is 5 and the arrays grow to length 6.
                ListItemIndex = AppState.FileTypeNames.Length
                FilterList.Items(ListItemIndex) = InputstringtoAdd
                ReDim Preserve AppState.FileTypeNames(ListItemIndex),
                    AppState.FileTypeFilters(ListItemIndex)
            Else
                ' An existing name is overwritten with the current filter, so the extra row is no
                ' longer needed and is removed.
                FilterList.Items.RemoveAt(FilterList.Items.Count - 1)
            End If
            AppState.FileTypeNames(ListItemIndex) = InputstringtoAdd
            AppState.FileTypeFilters(ListItemIndex) = DC_Main.FileFilter.Text
            FilterList.SelectedIndex = ListItemIndex
            SaveButton.Enabled = False
        Catch ex As Exception
            MsgBox("Err.SaveCustBtn_Click", MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub FilterList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles FilterList.SelectedIndexChanged
        ' Array rows show their stored filter; the extra row shows the main form's current text
        ' instead.
        If FilterList.SelectedIndex > -1 And FilterList.SelectedIndex < AppState.FileTypeNames.Length Then
            SelectedTypeLabel.Text = AppState.FileTypeFilters(FilterList.SelectedIndex)
        Else
            SelectedTypeLabel.Text = DC_Main.FileFilter.Text
        End If
    End Sub

#End Region

End Class
