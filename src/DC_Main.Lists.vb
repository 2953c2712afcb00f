' Manages the main form's two lists: the folder list that decides which paths a scan covers, and
' the file result list with its context-menu actions. Folders enter through AddPath, either from
' the folder tree or from a browse dialog. AddPath and MarkDuplicatePaths only set row tags.
' RefreshPathStates is the one place that turns a tag into row text, colour and icon, and that
' deletes rows tagged for removal. File actions build a full path from column 1 and the row text,
' and bulk check changes clear AllowListChkUpdate around the edit, then recount once through
' UpdateCheckedCount.
Imports System.IO

Partial Public Class DC_Main
    Inherits Form

    ''' <summary>
    ''' With no argument the path comes from the selected FolderTree node's Tag; otherwise
    ''' AddPathName is used. Every failure ends in a message box, so callers never see an exception.
    ''' </summary>
    Public Sub AddPath(Optional ByRef AddPathName As String = Nothing)
        Try
            Dim ListPathStr As String
            Dim AddPathOK As Boolean
            Dim i As Integer
            Dim SrcPathStr As String
            Dim RemovedPathsMessage As String = String.Empty

            ' In VB both Nothing and an empty string compare equal to vbNullString, so either one
            ' falls back to the tree selection.
            If AddPathName = vbNullString Then
                If FolderTree.SelectedNode Is Nothing Then Exit Sub
                ListPathStr = CType(FolderTree.SelectedNode.Tag, String)
                If ListPathStr = String.Empty Then Exit Sub
            Else
                ListPathStr = AddPathName
            End If

            ' A path that does not exist shows a message and adds nothing.
            If Not Directory.Exists(ListPathStr) Then
                MsgBox(ResourceStrings2.GetString(1441346097) & ListPathStr & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(76, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Makes every stored path end with the same resource suffix, so the equality and InStr
            ' tests below compare like forms. Substring(Length - 1) needs a non-empty path, which
            ' the Directory.Exists check has already ensured.
            If ListPathStr.Substring(ListPathStr.Length - 1, 1) <> ResourceStrings2.GetString(1441346461) Then ListPathStr &= ResourceStrings2.GetString(1441346461)
            AddPathOK = True
            ' The duplicate test ignores case through ToUpper, and an exact duplicate cancels the
            ' add.
            For Each listItem As ListViewItem In PathListView.Items
                If ListPathStr.ToUpper = listItem.Text.ToUpper Then
                    MsgBox(ResourceStrings2.GetString(1441346090) & ListPathStr & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(72, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next

            ' Nesting between folders is checked only while subfolder scanning is on.
            If mScanSubChk.Checked Then
                For i = 0 To PathListView.Items.Count - 1
                    SrcPathStr = PathListView.Items(i).Text
                    ' First case: an included row's text occurs inside the new path. With row text
                    ' R and new text R followed by more characters, Yes adds the new path as an
                    ' excluded row (AddPathOK False), and No cancels the whole add.
                    If InStr(1, ListPathStr, SrcPathStr) > 0 _
                    AndAlso PathListView.Items(i).Tag = ResourceStrings2.GetString(1441345614) Then
                        If MsgBox(ListPathStr & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(73, PathListView.Items(i).Text, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346108) & AppState.GetTranslation(74, String.Empty, String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            AddPathOK = False
                            Exit For
                        Else
                            Exit Sub
                        End If
                    ElseIf InStr(SrcPathStr, ListPathStr) > 0 And PathListView.Items(i).Tag = ResourceStrings2.GetString(1441345614) Then
                        RemovedPathsMessage &= AppState.GetTranslation(75, PathListView.Items(i).Text, ListPathStr, String.Empty) & ResourceStrings2.GetString(1441345606)
                        PathListView.Items(i).Tag = ResourceStrings2.GetString(1441346066)
                    End If
                Next
            End If
            ' The new row is added before the refresh, so it gets drawn and styled in the same
            ' pass.
            AddPathLine(ListPathStr, AddPathOK)

            ' Deletes the rows tagged above; the collected message is shown only afterwards.
            RefreshPathStates()
            If RemovedPathsMessage <> vbNullString Then MsgBox(RemovedPathsMessage, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441346245) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-column row of path and status text. The icon index, colour and tag for each
    ''' branch must match what RefreshPathStates applies, because later refreshes restyle the row
    ''' from its tag alone.
    ''' </summary>
    Public Sub AddPathLine(ByVal folderPath As String, ByVal include As Boolean)
        Dim li As ListViewItem
        Dim lia(1) As String

        lia(0) = folderPath
        If include Then
            lia(1) = AppState.GetTranslation(279, String.Empty, String.Empty, String.Empty)
            li = New ListViewItem(lia)
            li.ImageIndex = 8
            li.Tag = ResourceStrings2.GetString(1441345614)
            PathListView.Items.Add(li)
        Else
            lia(1) = AppState.GetTranslation(280, String.Empty, String.Empty, String.Empty)
            li = New ListViewItem(lia)
            li.ImageIndex = 9
            li.BackColor = Color.MistyRose
            li.Tag = ResourceStrings2.GetString(1441346074)
            PathListView.Items.Add(li)
        End If
    End Sub

    ''' <summary>
    ''' Compares every ordered pair of rows, and runs when the subfolder option is toggled. Rows
    ''' whose text occurs inside an included row's text are tagged for removal.
    ''' </summary>
    Private Sub MarkDuplicatePaths()
        Dim i, a As Integer
        Dim FromList, SourcePathStr As String
        Dim ItemExcluded As Boolean = False

        Try
            If mScanSubChk.Checked Then
                For i = 0 To PathListView.Items.Count - 1
                    For a = 0 To PathListView.Items.Count - 1
                        ' Skips comparing a row with itself, since every text contains itself.
                        If a <> i Then
                            FromList = PathListView.Items(a).Text
                            SourcePathStr = PathListView.Items(i).Text

                            ' A row already tagged for removal can no longer cause others to be
                            ' removed.
                            If Not PathListView.Items(a).Tag = ResourceStrings2.GetString(1441346066) Then
                                ' Row i goes when it contains an included row a's text, unless i
                                ' is excluded; this keeps the excluded rows AddPath adds under an
                                ' included folder. Example: included rows X and XY give pair (i =
                                ' XY, a = X), so XY is tagged.
                                If InStr(SourcePathStr, FromList) > 0 _
                                AndAlso (PathListView.Items(a).Tag = ResourceStrings2.GetString(1441345614) _
                                And Not PathListView.Items(i).Tag = ResourceStrings2.GetString(1441346074)) Then
                                    PathListView.Items(i).Tag = ResourceStrings2.GetString(1441346066)
                                    ItemExcluded = True
                                End If

                                ' Mirror of the test above with the roles swapped, so the order of
                                ' rows in the list does not matter.
                                If InStr(FromList, SourcePathStr) > 0 _
                                AndAlso (PathListView.Items(i).Tag = ResourceStrings2.GetString(1441345614) _
                                And Not PathListView.Items(a).Tag = ResourceStrings2.GetString(1441346074)) Then
                                    PathListView.Items(a).Tag = ResourceStrings2.GetString(1441346066)
                                    ItemExcluded = True
                                End If
                            End If
                        End If
                    Next
                Next
            End If

            ' Removes the tagged rows, then updates the Remove button, since the selection may
            ' have shrunk.
            RefreshPathStates()
            PathListButtonState()
            If ItemExcluded Then MsgBox(AppState.GetTranslation(77, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441346287) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies each row's tag: include or exclude restyles the row, the removal tag deletes it.
    ''' </summary>
    Private Sub RefreshPathStates()
        Dim i As Integer

        ' Runs backwards because RemoveAt shifts every later index down by one.
        For i = PathListView.Items.Count - 1 To 0 Step -1
            ' Every row needs a non-null Tag, as ToString is called on it; a tag matching no case
            ' leaves the row as it is.
            Select Case PathListView.Items.Item(i).Tag.ToString
                Case ResourceStrings2.GetString(1441345614)    'Include 
                    PathListView.Items(i).SubItems(1).Text = AppState.GetTranslation(279, String.Empty, String.Empty, String.Empty)
                    ' Transparent undoes the MistyRose of a row that was previously excluded.
                    PathListView.Items(i).BackColor = Color.Transparent
                    PathListView.Items(i).ImageIndex = 8
                Case ResourceStrings2.GetString(1441346074)    'Do not Include
                    PathListView.Items(i).SubItems(1).Text = AppState.GetTranslation(280, String.Empty, String.Empty, String.Empty)
                    PathListView.Items(i).BackColor = Color.MistyRose
                    PathListView.Items(i).ImageIndex = 9
                Case ResourceStrings2.GetString(1441346066)    'Keep Out
                    PathListView.Items.RemoveAt(i)
            End Select
        Next
    End Sub

    Private Sub OnScanSubfoldersChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mScanSubChk.CheckedChanged
        ' Runs on both check and uncheck; when unchecked, MarkDuplicatePaths only refreshes the
        ' rows and the button.
        MarkDuplicatePaths()
    End Sub

    Private Sub OnDropDownClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ListContextMenu.Closed
        ' Repaints the file list once its context menu has closed.
        FileListView.Refresh()
    End Sub

    '---------------------------------------------------------------------------

    Private Sub OnOpenFileClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileItem.Click
        OpenSelectedFile()
    End Sub

    Private Sub OpenSelectedFile()
        If FileListView.SelectedIndices.Count > 0 Then
            Try
                ' The folder is in column 1 and the file name is the row text. The focused row is
                ' used, so the selection count test only guards against an empty selection.
                Dim filename As String = System.IO.Path.Combine(FileListView.FocusedItem.SubItems(1).Text, FileListView.FocusedItem.Text)
                If filename = vbNullString Then Exit Sub
                Dim sInfo As New ProcessStartInfo(filename)
                Process.Start(sInfo)
            Catch ex As Exception
                MsgBox(ResourceStrings2.GetString(1441346190) & ex.Message)
            End Try
        End If
    End Sub

    Private Sub OnShowInExplorerClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderItem.Click
        Dim filename As String
        Dim startInfo As ProcessStartInfo

        Try
            ' Starts the program named in resources, with the path put into a resource format
            ' string as the argument. Any failure shows a fixed message without the exception
            ' text.
            filename = System.IO.Path.Combine(FileListView.FocusedItem.SubItems(1).Text, FileListView.FocusedItem.Text)
            If filename <> vbNullString Then
                startInfo = New ProcessStartInfo()
                With startInfo
                    .FileName = ResourceStrings2.GetString(1441345721)
                    .UseShellExecute = True
                    .WindowStyle = ProcessWindowStyle.Normal
                    .Arguments = String.Format(ResourceStrings2.GetString(1441346195), filename)
                End With
                Process.Start(startInfo)
            End If
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441346232), MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub OnFilePropertiesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesItem.Click
        Dim filename As String
        Dim ptr As IntPtr

        Try
            filename = System.IO.Path.Combine(FileListView.FocusedItem.SubItems(1).Text, FileListView.FocusedItem.Text)
            If filename <> vbNullString Then
                ' The form's window handle is passed on to the properties call.
                ptr = New IntPtr(Handle.ToInt32)
                ShellFileHelper.ShowFileProperties(filename, ptr)
            End If
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441348968))
        End Try
    End Sub

    '----------------------

    Private Sub OnCheckSelectedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAllSelectedItem.Click
        ' The flag is cleared for the whole bulk change and restored before a single recount.
        AllowListChkUpdate = False
        For Each listItem As ListViewItem In FileListView.SelectedItems
            listItem.Checked = True
        Next
        AllowListChkUpdate = True
        UpdateCheckedCount(False)
    End Sub

    Private Sub OnUncheckSelectedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkAllSelectedItem.Click
        AllowListChkUpdate = False
        For Each listItem As ListViewItem In FileListView.SelectedItems
            listItem.Checked = False
        Next
        AllowListChkUpdate = True
        UpdateCheckedCount(False)
    End Sub

    Private Sub OnToggleFocusedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleMarkItem.Click
        AllowListChkUpdate = False
        ' Needs a focused row; the toggle flips only that row, whatever else is selected.
        FileListView.FocusedItem.Checked = Not FileListView.FocusedItem.Checked
        AllowListChkUpdate = True
        UpdateCheckedCount(False)
    End Sub

    Private Sub OnUncheckAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkAllItem.Click
        AllowListChkUpdate = False
        For Each listItem As ListViewItem In FileListView.CheckedItems
            listItem.Checked = False
        Next
        AllowListChkUpdate = True
        UpdateCheckedCount(False)
    End Sub

    Private Sub OnInvertAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertMarksItem.Click
        AllowListChkUpdate = False
        With FileListView
            For i As Integer = 0 To .Items.Count - 1
                ' Index loop over all rows, so every row's check is inverted in one pass.
                .Items(i).Checked = Not .Items(i).Checked
            Next
        End With
        AllowListChkUpdate = True
        UpdateCheckedCount(False)
    End Sub

    Private Sub OnRenameClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameItem.Click
        If FileListView.FocusedItem IsNot Nothing Then
            ' ListViewItem.BeginEdit throws unless LabelEdit is True, so it is set first.
            FileListView.LabelEdit = True
            FileListView.FocusedItem.BeginEdit()
        End If
    End Sub

    Private Sub OnRemoveMissingClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveMissingItem.Click
        ListViewHelpers.RemoveMissingItems(True)
    End Sub

    Private Sub OnSelectionDialogClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectionDialogItem.Click
        My.Forms.SelectionDialog.UpdateControlStates()
        If My.Forms.SelectionDialog.Visible Then
            My.Forms.SelectionDialog.Activate()
        Else
            My.Forms.SelectionDialog.Show(Me)
        End If
    End Sub

    Private Sub OnRemoveSelectedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedItem.Click
        ListViewHelpers.RemoveSelectedItems()
    End Sub

    Private Sub OnRemoveCheckedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveMarkedItem.Click
        ListViewHelpers.RemoveCheckedItems()
    End Sub

    Private Sub OnCheckFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAllFolderItem.Click
        ' Among the four folder handlers, the second argument is True when checking and False when
        ' unchecking, and the first is True for the tree variants.
        ListViewHelpers.CheckItemsByFolder(False, True)
    End Sub

    Private Sub OnCheckFolderTreeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAllFolderTreeItem.Click
        ListViewHelpers.CheckItemsByFolder(True, True)
    End Sub

    Private Sub OnCheckByTypeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAllByTypeItem.Click
        ListViewHelpers.CheckItemsByExtension(True)
    End Sub

    Private Sub OnUncheckByTypeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkAllByTypeItem.Click
        ListViewHelpers.CheckItemsByExtension(False)
    End Sub

    Private Sub OnUncheckFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkAllFolderItem.Click
        ListViewHelpers.CheckItemsByFolder(False, False)
    End Sub

    Private Sub OnUncheckFolderTreeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkAllFolderTreeItem.Click
        ListViewHelpers.CheckItemsByFolder(True, False)
    End Sub

    Private Sub OnCheckMasterFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkMasterFolderItem.Click
        ' The focused row's folder column is passed as the path to match.
        ListViewHelpers.CheckItemsByPath(FileListView.FocusedItem.SubItems(1).Text, False, True, False)
    End Sub

    Private Sub OnCheckMasterFolderSubsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkMasterFolderSubsItem.Click
        ListViewHelpers.CheckItemsByPath(FileListView.FocusedItem.SubItems(1).Text, True, True, False)
    End Sub

    Private Sub OnUncheckMasterFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkMasterFolderItem.Click
        ListViewHelpers.CheckItemsByPath(FileListView.FocusedItem.SubItems(1).Text, False, False, False)
    End Sub

    Private Sub OnUncheckMasterFolderSubsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnmarkMasterFolderSubsItem.Click
        ListViewHelpers.CheckItemsByPath(FileListView.FocusedItem.SubItems(1).Text, True, False, False)
    End Sub

    Private Sub OnBreakHardLinkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreakHardLinkItem.Click
        If FileListView.SelectedIndices.Count > 0 Then
            Dim filename As String = System.IO.Path.Combine(FileListView.FocusedItem.SubItems(1).Text, FileListView.FocusedItem.Text)
            If filename = vbNullString Then Exit Sub
            HardLinkUtils.BreakHardLinks(filename)
            ' After the break, column 8 of the focused row is overwritten with resource text, so
            ' the row must have at least nine columns.
            FileListView.FocusedItem.SubItems(8).Text = ResourceStrings2.GetString(1441335270)
        End If
    End Sub

    Private Sub OnSelectNextCheckedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JumpNextMarkedItem.Click
        SelectCheckedItem(True)
    End Sub

    Private Sub OnSelectPreviousCheckedClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JumpPrevMarkedItem.Click
        SelectCheckedItem(False)
    End Sub

    ''' <summary>
    ''' Steps from the first selected row (or row 0) until it finds a checked row. True steps toward
    ''' lower indices and False toward higher ones.
    ''' </summary>
    Private Sub SelectCheckedItem(ByVal MoveUpDirection As Boolean)
        If FileListView.Items.Count > 0 Then
            Dim StartPointIdx, StartCheck As Integer

            If FileListView.SelectedIndices.Count = 0 Then
                StartCheck = 0
            Else
                StartCheck = FileListView.SelectedIndices.Item(0)
            End If

            FileListView.SelectedIndices.Clear()
            StartPointIdx = StartCheck
            Do
                If MoveUpDirection Then
                    StartCheck -= 1
                Else
                    StartCheck += 1
                End If

                ' There is no wrap-around: reaching either end jumps back to the start index,
                ' which also ends the loop. With five rows, start 2 and False, rows 3 and 4 are
                ' tested, then 5 becomes 2 and the loop stops.
                If StartCheck = -1 Then StartCheck = StartPointIdx
                If StartCheck = FileListView.Items.Count Then StartCheck = StartPointIdx
                If FileListView.Items(StartCheck).Checked Then Exit Do
            Loop While StartCheck <> StartPointIdx
            ' When no checked row was found, the start row is simply reselected and scrolled into
            ' view.
            FileListView.Items(StartCheck).Selected = True
            FileListView.FocusedItem = FileListView.Items(StartCheck)
            FileListView.Items(StartCheck).EnsureVisible()
        End If
    End Sub

    '---------------------------------------------------

    Private Sub OnMinSizeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MinFileSizeTxt.KeyPress
        ' Identical to the MaxFileSizeTxt handler; any key that is neither IsNumeric, the
        ' separator string nor Backspace is swallowed.
        Dim IsNumericValue As Boolean = IsNumeric(e.KeyChar)
        Dim IsdecimalSeparator As Boolean = e.KeyChar.ToString = ResourceStrings2.GetString(1441345917)

        ' Setting Handled drops the key, so only digits, the separator and Backspace reach the
        ' box.
        If Not IsNumericValue And Not IsdecimalSeparator And e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub

    Private Sub OnMaxSizeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaxFileSizeTxt.KeyPress
        Dim IsNumericValue As Boolean = IsNumeric(e.KeyChar)
        Dim IsdecimalSeparator As Boolean = e.KeyChar.ToString = ResourceStrings2.GetString(1441345917)

        If Not IsNumericValue And Not IsdecimalSeparator And e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub

    Private Sub OnOptionsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the options form modally, owned by this form.
        My.Forms.Options.ShowDialog(Me)
    End Sub

    Private Sub OnSameCrcCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SameCRC.CheckedChanged
        ' The size option is disabled while the CRC option is checked, and re-enabled when it is
        ' cleared.
        If SameCRC.Checked Then
            SameSize.Enabled = False
        Else
            SameSize.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Recounts the checked rows into ListCheckedCount and the status bar. With refreshSelectionDialog,
    ''' an open selection dialog shows the new counts too.
    ''' </summary>
    Public Sub UpdateCheckedCount(ByVal refreshSelectionDialog As Boolean)
        ' Sums Val of each checked row's column 2 Tag; Val reads only the leading number, so a tag
        ' of "1024" adds 1024, and non-numeric text adds 0.
        Dim checkedSize As Double = 0
        For Each listItem As ListViewItem In FileListView.CheckedItems
            checkedSize += Val(listItem.SubItems(2).Tag)
        Next
        ListCheckedCount = FileListView.CheckedItems.Count
        StatusCountLabel.Text = AppState.GetTranslation(154, CStr(ListCheckedCount), AppState.FormatFileSize(checkedSize), String.Empty)
        If refreshSelectionDialog AndAlso My.Forms.SelectionDialog.Visible Then My.Forms.SelectionDialog.UpdateControlStates()
    End Sub

    ''' <summary>Ignoring hard links is offered only while hard links are counted.</summary>
    Public Sub MoreOptsSet()
        mIgHardLink.Enabled = CountHardLinksItem.Checked
    End Sub

    Private Sub PathListButtonState()
        ' Remove is enabled only while at least one folder row is selected.
        RemoveBtn.Enabled = PathListView.SelectedItems.Count > 0
    End Sub

    ''' <summary>
    ''' These accessors hand the form's dialogs and progress bar to code outside the form.
    ''' </summary>
    Public Function GetSaveFileDialog() As SaveFileDialog
        Return SaveFileDialog
    End Function

    Public Function GetOpenFileDialog() As OpenFileDialog
        Return OpenFileDialog
    End Function

    Public Function GetProgressBar() As ToolStripProgressBar
        Return ProgressBar
    End Function

    Private Sub OnAddPathClick(ByVal sender As Object, ByVal e As EventArgs) Handles AddBtn.Click, ContextAddItem.Click
        ' Called with no argument, so AddPath takes the path from the tree selection.
        AddPath()
    End Sub

    Private Sub OnBrowsePathClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelFolderBtn.Click, ContextBrowseItem.Click
        ' A cancelled dialog adds nothing.
        If FolderDialog.ShowDialog(Me) = DialogResult.OK Then AddPath(FolderDialog.SelectedPath)
    End Sub

    Private Sub OnRemovePathClick(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveBtn.Click, ContextRemoveItem.Click
        For Each listItem As ListViewItem In PathListView.SelectedItems
            PathListView.Items.Remove(listItem)
        Next
        ' The selection is now empty, so this disables Remove.
        PathListButtonState()
    End Sub

    Private Sub OnPathSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PathListView.SelectedIndexChanged
        PathListButtonState()
    End Sub

    ''' <summary>
    ''' Fills FolderTree with the machine's drives; a folder's subfolders are listed when it is
    ''' expanded. Each node's Tag is its full path, which AddPath reads.
    ''' </summary>
    Private Sub RefreshFolderTree() Handles RefreshFolderTreeButton.Click
        ' A refresh rebuilds the tree from scratch and drops any expanded state.
        FolderTree.Nodes.Clear()
        For Each drive As String In Directory.GetLogicalDrives()
            AddFolderNode(FolderTree.Nodes, drive)
        Next
    End Sub

    Private Sub AddFolderNode(ByVal nodes As TreeNodeCollection, ByVal folderPath As String)
        ' For a drive root the trimmed name has no file part, so the node text falls back to the
        ' full path; for a folder it is the last path segment.
        Dim name As String = Path.GetFileName(folderPath.TrimEnd(Path.DirectorySeparatorChar))
        Dim node As TreeNode = nodes.Add(If(name = String.Empty, folderPath, name))
        node.Tag = folderPath
        ' An empty placeholder child makes the node show an expand mark without reading the disk
        ' yet.
        node.Nodes.Add(String.Empty)
    End Sub

    Private Sub OnFolderTreeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles FolderTree.BeforeExpand
        ' Clearing first removes the placeholder, and it also makes each re-expand reread the
        ' folder.
        e.Node.Nodes.Clear()
        Try
            For Each folder As String In Directory.GetDirectories(CStr(e.Node.Tag))
                AddFolderNode(e.Node.Nodes, folder)
            Next
        Catch ex As Exception
            ' A folder that can't be read shows no subfolders.
        End Try
    End Sub

End Class
