' Carries out one chosen action on the files checked in the main form's result list: delete, move,
' copy, rename with a prefix and suffix, or replace with hard links to an unchecked file of the
' same group. A button handler saves the options, checks for fully checked groups in
' ManageListView, asks for confirmation, copies the rows into the form's arrays through StoreList,
' records the action in ActionKind and starts the background worker. DoWork dispatches on
' ActionKind to one action routine, which fills the shared counters, marks slots in FileNames and
' reports progress as a file count. The completed handler then updates or removes the affected
' list rows, shows a summary and restores the controls.
Option Strict On
Friend NotInheritable Class DuplicateActionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ListChecked and GroupIds are filled only by the full-list mode of StoreList, ListRows
    ''' only by the checked mode; FileNames holds file names and an empty entry marks a processed
    ''' row.
    ''' </summary>
    Private ListChecked() As Boolean
    ''' <summary>
    ''' Group ids are read from column 7 through Val, so text that is not a number becomes group 0
    ''' here, whereas ManageListView converts the same column with CInt.
    ''' </summary>
    Private GroupIds() As Integer
    ''' <summary>
    ''' In rename mode a slot receives the new name after a successful rename instead of being
    ''' emptied, and the completed handler writes every slot back into its row's text.
    ''' </summary>
    Private FileNames() As String
    ''' <summary>
    ''' Taken from column 1 of each row and never changed by an action, so empty-folder checks can
    ''' still read it after the file name slot has been cleared.
    ''' </summary>
    Private FolderPaths() As String
    ''' <summary>
    ''' Maps a slot to its list row; the backward removal loop in the completed handler relies on
    ''' these rows being in ascending order.
    ''' </summary>
    Private ListRows() As Integer
    ''' <summary>
    ''' Holds one of the five resource strings set by the button handlers; DoWork and the completed
    ''' handler both compare against those same strings, so it must be set before RunWorkerAsync.
    ''' </summary>
    Private ActionKind As String
    ''' <summary>
    ''' Number of checked rows when the action was confirmed; it sizes the checked-mode arrays,
    ''' bounds the delete, copy and rename loops, and becomes the progress bar maximum.
    ''' </summary>
    Private CheckedCount As Integer
    ''' <summary>
    ''' These counters and Messagelist are reset at the start of DoWork, written only by the worker,
    ''' and read by the completed handler once the worker has ended.
    ''' </summary>
    Private Skipped As Integer
    Private Failures As Integer
    Private Success As Integer
    Private RemovedFolderCount As Integer
    ''' <summary>
    ''' One entry per problem file, each ending in the same resource string; handed to the error
    ''' list form when not empty.
    ''' </summary>
    Private Messagelist As String
    ''' <summary>
    ''' Copied from the text box on the UI thread before the run, so the worker never reads
    ''' controls; the completed handler reuses it to open the folder.
    ''' </summary>
    Private TargetFolder As String
    ''' <summary>
    ''' Set from the retain-structure check box when a move or copy starts; when True each file goes
    ''' through MoveCopyFileWithStructure.
    ''' </summary>
    Private KeepStructure As Boolean
    ''' <summary>
    ''' Prefix and suffix captured when renaming is confirmed; RenameAction builds new names from
    ''' these fields, not from the text boxes.
    ''' </summary>
    Private RenPre As String
    Private RenSuf As String

    '//Action to take when the form loads the first time...
    Private Sub DuplicateActionForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '//Set the visual display settings here...
        FolderButton.Image = My.Forms.DC_Main.SelFolderBtn.Image

        '//Enable or disable the action buttons... 
        Call ManageButtons()

        '//Call the subroutine to change the language resources...
        Call LanguageChangeAction()

        ' Options come from AppState, and SaveSettings writes them back there, so each opening of
        ' the form shows the choices last used.
        DeleteRecycleCheck.Checked = AppState.DeleteToRecycleBin
        RemoveEmptyCheck.Checked = AppState.RemoveEmptyFolders
        HideOrphanCheck.Checked = AppState.RemoveOrphans
        RetainStructureCheck.Checked = AppState.RetainFileSystem
        MoveFolderText.Text = AppState.MoveFolderPath

        '//Set the rename prefix/suffix from the config settings...
        RenamePrefixBox.Text = My.Settings.Rename_Prefix
        RenameSuffixBox.Text = My.Settings.Rename_Suffix

        ' Runs after ManageButtons because it reads DeleteButton.Enabled as the sign that
        ' something is checked; it turns rename, move and copy on only when DeleteButton is
        ' already on.
        ManagePrefixSuffixBtns()

    End Sub

    ''' <summary>
    ''' Refines the states set by ManageButtons: rename needs a prefix or a suffix, move and copy
    ''' need a target folder text, and none of them is turned on while DeleteButton is off.
    ''' </summary>
    Private Sub ManagePrefixSuffixBtns()
        ' Either box being non-empty is enough; with both empty a rename would produce the same
        ' name as before.
        If RenamePrefixBox.Text = String.Empty And RenameSuffixBox.Text = String.Empty Then
            RenameButton.Enabled = False
        Else
            If DeleteButton.Enabled = True Then
                RenameButton.Enabled = True
            End If
        End If
        ' Only emptiness is tested here; whether the folder exists is checked, and if needed
        ' created, when move or copy is clicked.
        If MoveFolderText.Text = String.Empty Then
            MoveButton.Enabled = False
            CopyButton.Enabled = False
        Else
            If DeleteButton.Enabled = True Then
                MoveButton.Enabled = True
                CopyButton.Enabled = True
            End If
        End If
    End Sub

    '//Change all the language resources here...
    Private Sub LanguageChangeAction()

        ' Every caption comes from GetTranslation by id with three empty fill-in values; the
        ' delete, rename and hard-link groups share their ids (13, 194 and 17) with their buttons,
        ' so each of those group titles matches its button.
        Text = AppState.GetTranslation(10, String.Empty, String.Empty, String.Empty)
        DeleteGroup.Text = AppState.GetTranslation(13, String.Empty, String.Empty, String.Empty)
        MoveGroup.Text = AppState.GetTranslation(32, String.Empty, String.Empty, String.Empty)
        RenameGroup.Text = AppState.GetTranslation(194, String.Empty, String.Empty, String.Empty)
        HardlinkGroup.Text = AppState.GetTranslation(17, String.Empty, String.Empty, String.Empty)
        PrefixLabel.Text = AppState.GetTranslation(225, String.Empty, String.Empty, String.Empty)
        SuffixLabel.Text = AppState.GetTranslation(226, String.Empty, String.Empty, String.Empty)

        DeleteRecycleCheck.Text = AppState.GetTranslation(11, String.Empty, String.Empty, String.Empty)
        RemoveEmptyCheck.Text = AppState.GetTranslation(12, String.Empty, String.Empty, String.Empty)
        DeleteButton.Text = AppState.GetTranslation(13, String.Empty, String.Empty, String.Empty)
        MoveFolderLabel.Text = AppState.GetTranslation(14, String.Empty, String.Empty, String.Empty)
        RetainStructureCheck.Text = AppState.GetTranslation(15, String.Empty, String.Empty, String.Empty)
        MoveButton.Text = AppState.GetTranslation(16, String.Empty, String.Empty, String.Empty)
        Hints.SetToolTip(FolderButton, AppState.GetTranslation(19, String.Empty, String.Empty, String.Empty))
        HardlinkButton.Text = AppState.GetTranslation(17, String.Empty, String.Empty, String.Empty)
        HardlinkLabel.Text = AppState.GetTranslation(18, String.Empty, String.Empty, String.Empty)

        '//Replace the text of the remaining buttons and options...
        CloseButton.Text = AppState.GetTranslation(4, String.Empty, String.Empty, String.Empty)
        CopyButton.Text = AppState.GetTranslation(187, String.Empty, String.Empty, String.Empty)
        RenameButton.Text = AppState.GetTranslation(194, String.Empty, String.Empty, String.Empty)
        HideOrphanCheck.Text = AppState.GetTranslation(184, String.Empty, String.Empty, String.Empty)

    End Sub

    '//Save the settings and close the form...
    Private Sub CloseForm()
        ' Settings are written before closing so the options stay in AppState and My.Settings for
        ' the next time the form is opened.
        SaveSettings()
        Close()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        CloseForm()
    End Sub

    '//Store the settings of the form...
    Private Sub SaveSettings()
        ' Called at the start of every action as well as on close; the action routines and the
        ' completed handler read DeleteToRecycleBin, RemoveOrphans and RemoveEmptyFolders from
        ' AppState, not from the check boxes, so a changed box only takes effect through this
        ' copy.
        AppState.MoveFolderPath = MoveFolderText.Text
        AppState.RetainFileSystem = RetainStructureCheck.Checked
        AppState.DeleteToRecycleBin = DeleteRecycleCheck.Checked
        AppState.RemoveOrphans = HideOrphanCheck.Checked
        AppState.RemoveEmptyFolders = RemoveEmptyCheck.Checked
        My.Settings.Rename_Prefix = RenamePrefixBox.Text
        My.Settings.Rename_Suffix = RenameSuffixBox.Text
    End Sub

    '//Enable or disable the action buttons... 
    Private Sub ManageButtons()

        ' Counts the checked rows and adds up their sizes, then sets the selection text and the
        ' action buttons from that count.
        Dim SelectedCount As Integer = My.Forms.DC_Main.FileListView.CheckedIndices.Count
        Dim SelectedSize As Double = 0

        For Each i As Integer In My.Forms.DC_Main.FileListView.CheckedIndices
            ' Each size is read from the Tag of column 2 through Val and summed as a Double, then
            ' formatted once for the label.
            SelectedSize += Val(My.Forms.DC_Main.FileListView.Items(i).SubItems(2).Tag)
        Next

        ' With nothing checked every action button is off; ManagePrefixSuffixBtns relies on
        ' DeleteButton being off in this case.
        If SelectedCount = 0 Then
            SelectionLabel.Text = AppState.GetTranslation(20, String.Empty, String.Empty, String.Empty)
            DeleteButton.Enabled = False
            MoveButton.Enabled = False
            CopyButton.Enabled = False
            RenameButton.Enabled = False
            HardlinkButton.Enabled = False
        Else
            ' The selection text receives the count and the size formatted by
            ' AppState.FormatFileSize as its two fill-in values.
            SelectionLabel.Text = AppState.GetTranslation(21, CStr(SelectedCount), AppState.FormatFileSize(SelectedSize), String.Empty)
            DeleteButton.Enabled = True
            MoveButton.Enabled = True
            CopyButton.Enabled = True
            RenameButton.Enabled = True
            ' Hard links are offered only when AppState.ContentMatched is set, while the other
            ' actions are enabled by any checked row.
            If AppState.ContentMatched Then
                HardlinkButton.Enabled = True
            Else
                HardlinkButton.Enabled = False
            End If
        End If

        ProgressBar.Value = 0

    End Sub

    '//Check whether whole groups are selected and ask what to do
    Private Function ManageListView(ByVal HardLink As Boolean) As Boolean

        ' Both arrays are indexed by the group id in column 7, so every id must lie between 0 and
        ' AppState.GroupCount.
        Dim Total_Similar_In_List(AppState.GroupCount) As Integer
        Dim Ckd_Similar_In_List(AppState.GroupCount) As Integer
        Dim i As Integer
        Dim Similar_Total As Integer
        Dim Duplicate_Group As Integer
        Dim itemcount As Integer

        ' The wait cursor covers both passes over the list; each return below resets it first.
        Me.Cursor = Cursors.WaitCursor

        itemcount = My.Forms.DC_Main.FileListView.Items.Count

        ' Nothing checked means no action; callers treat False as a signal not to proceed.
        If My.Forms.DC_Main.FileListView.CheckedIndices.Count = 0 Then
            Me.Cursor = Cursors.Default
            Return False
        End If

        '//Loop through the whole listview
        For i = 0 To itemcount - 1

            '//Get the group iD
            Duplicate_Group = CInt(My.Forms.DC_Main.FileListView.Items(i).SubItems(7).Text)
            '//Increment the counter for the total similar for this entry
            Total_Similar_In_List(Duplicate_Group) = Total_Similar_In_List(Duplicate_Group) + 1

        Next
        '//Reset the counter
        Similar_Total = 0

        '//Add up all the files that could have a possible problem
        For i = 0 To itemcount - 1

            ' Second pass counts checked rows per group; a group adds to Similar_Total at the
            ' moment its checked count reaches its total, so each fully checked group adds exactly
            ' one.
            Duplicate_Group = CInt(My.Forms.DC_Main.FileListView.Items(i).SubItems(7).Text)

            '//If it is checked, then increment it...
            If My.Forms.DC_Main.FileListView.Items(i).Checked Then
                ' For example, a group with three rows, all checked, reaches 1, 2 and then 3 on
                ' its third checked row, which equals its total and adds one to Similar_Total;
                ' with only two checked it adds nothing.
                Ckd_Similar_In_List(Duplicate_Group) = Ckd_Similar_In_List(Duplicate_Group) + 1
                '//Check if every file in the group has been selected...
                If Ckd_Similar_In_List(Duplicate_Group) = Total_Similar_In_List(Duplicate_Group) Then
                    Similar_Total = Similar_Total + 1
                End If
            End If
        Next

        Me.Cursor = Cursors.Default

        ' Similar_Total is the number of groups whose every row is checked, so acting on them
        ' would leave no unchecked row of that group.
        If Similar_Total > 0 Then
            ' A hard link needs an unchecked file of the same group as its source, so any fully
            ' checked group stops the hard-link action with a warning and no choice.
            If HardLink Then
                MsgBox(AppState.GetTranslation(40, CStr(Similar_Total), String.Empty, String.Empty), MsgBoxStyle.Exclamation, AppState.GetTranslation(13, String.Empty, String.Empty, String.Empty))
                Return False
            Else
                ' For the other actions the user may go on anyway; answering No cancels before
                ' anything is stored.
                If MsgBox(AppState.GetTranslation(22, CStr(Similar_Total), String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.GetTranslation(13, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    '//Change settings to do with cancelling or closing
    Private Sub ManageMovingVisual(ByVal Cancel As Boolean)
        ' True puts the form back to idle with the close button, groups and check boxes usable;
        ' False shows the stop button and locks the options while the worker runs.
        CloseButton.Visible = Cancel
        StopButton.Visible = Not Cancel
        DeleteGroup.Enabled = Cancel
        MoveGroup.Enabled = Cancel
        RenameGroup.Enabled = Cancel
        HardlinkGroup.Enabled = Cancel
        RemoveEmptyCheck.Enabled = Cancel
        HideOrphanCheck.Enabled = Cancel
    End Sub

    '//Delete the checked files...
    Private Sub DeleteButton_Click() Handles DeleteButton.Click

        ' Ignores a click while a run is going, since RunWorkerAsync throws when the worker is
        ' already busy.
        If Worker.IsBusy Then
            Return
        End If

        ' Saves first so the worker sees the current recycle-bin and empty-folder options through
        ' AppState.
        Call SaveSettings()

        If ManageListView(False) Then

            ' CheckedCount must be set before StoreList(True), which sizes its arrays from it.
            CheckedCount = My.Forms.DC_Main.FileListView.CheckedIndices.Count
            If MsgBox(AppState.GetTranslation(23, CStr(CheckedCount), String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.GetTranslation(13, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.Yes Then
                ' Copies only the checked rows, so the delete routine works from the arrays and
                ' never reads the list view.
                Call StoreList(True)

                '//Change captions
                My.Forms.DC_Main.StatusLabel.Text = AppState.GetTranslation(24, String.Empty, String.Empty, String.Empty)
                SelectionLabel.Text = AppState.GetTranslation(24, String.Empty, String.Empty, String.Empty)
                ProgressBar.Value = 0
                ' Progress is reported as a count of files, so the maximum is the number of
                ' checked rows.
                ProgressBar.Maximum = CheckedCount

                '//Set the variable to say that deleting is selected
                ActionKind = ResourceStrings2.GetString(1441342350)
                ' Controls are locked before the worker starts and unlocked again by the completed
                ' handler.
                ManageMovingVisual(False)
                Worker.RunWorkerAsync()
            End If

        End If

    End Sub

    Private Sub MoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveButton.Click
        ' Move and copy share one handler; the flag chooses move.
        Call MoveBtnAction(True)
    End Sub

    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Call MoveBtnAction(False)
    End Sub

    Private Sub HardlinkButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HardlinkButton.Click

        If Worker.IsBusy Then
            Return
        End If

        Call SaveSettings()

        ' Passes True so ManageListView refuses instead of asking when a group is fully checked.
        If ManageListView(True) Then

            CheckedCount = My.Forms.DC_Main.FileListView.CheckedIndices.Count
            If MsgBox(AppState.GetTranslation(34, CStr(CheckedCount), String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.GetTranslation(17, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.Yes Then
                ' Stores the whole list, not just the checked rows, because HardlinkAction must
                ' search the unchecked rows for a file of the same group.
                Call StoreList(False)

                '//Change captions
                My.Forms.DC_Main.StatusLabel.Text = AppState.GetTranslation(41, String.Empty, String.Empty, String.Empty)
                SelectionLabel.Text = AppState.GetTranslation(41, String.Empty, String.Empty, String.Empty)
                ProgressBar.Value = 0
                ' HardlinkAction reports a running count of the checked rows it has reached, which
                ' ends at this maximum when the run is not cancelled.
                ProgressBar.Maximum = CheckedCount

                '//Set the variable to say that linking is selected
                ActionKind = ResourceStrings2.GetString(1441342336)
                ManageMovingVisual(False)
                Worker.RunWorkerAsync()
            End If

        End If

    End Sub

    Private Sub RenameButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RenameButton.Click

        If Worker.IsBusy Then
            Return
        End If

        Call SaveSettings()

        If ManageListView(False) Then

            ' Prefix and suffix are captured here, before the worker starts, and an empty pair
            ' ends the click without a prompt.
            CheckedCount = My.Forms.DC_Main.FileListView.CheckedIndices.Count
            RenPre = RenamePrefixBox.Text
            RenSuf = RenameSuffixBox.Text
            If (RenPre = String.Empty And RenSuf = String.Empty) Then Exit Sub
            If MsgBox(AppState.GetTranslation(191, CStr(CheckedCount), String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.GetTranslation(194, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.Yes Then
                Call StoreList(True)

                My.Forms.DC_Main.StatusLabel.Text = AppState.GetTranslation(36, String.Empty, String.Empty, String.Empty)
                SelectionLabel.Text = AppState.GetTranslation(36, String.Empty, String.Empty, String.Empty)
                ProgressBar.Value = 0
                ProgressBar.Maximum = CheckedCount

                '//Set the variable to say that renaming is selected
                ActionKind = ResourceStrings2.GetString(1441342363)
                ManageMovingVisual(False)

                Worker.RunWorkerAsync()
            End If

        End If

    End Sub

    '//Start moving or copying...
    Private Sub MoveBtnAction(ByVal Move As Boolean)

        If Worker.IsBusy Then
            Return
        End If

        Call SaveSettings()

        ' CBool of CheckState is False only for Unchecked, so an indeterminate box also counts as
        ' keeping the structure.
        KeepStructure = CBool(RetainStructureCheck.CheckState)
        TargetFolder = MoveFolderText.Text

        If TargetFolder = String.Empty Then
            Exit Sub
        End If

        ' A missing target folder is offered for creation; declining or a creation error ends the
        ' click, and a folder created here stays even if the user later answers No.
        If Not System.IO.Directory.Exists(TargetFolder) Then
            '//Quit if it doesn't exist and you choose not to create it...
            If MsgBox(AppState.GetTranslation(33, String.Empty, String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.Yes Then
                Try
                    System.IO.Directory.CreateDirectory(TargetFolder)
                Catch ex As Exception
                    MsgBox(ResourceStrings2.GetString(1441342381) & ex.Message)
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If
        End If

        ' The folder exists by this point, either already or newly created, so the worker can
        ' write into TargetFolder.
        If ManageListView(False) Then

            CheckedCount = My.Forms.DC_Main.FileListView.CheckedIndices.Count

            Dim ConfirmMessage As String
            If Move Then
                ConfirmMessage = AppState.GetTranslation(35, CStr(CheckedCount), String.Empty, String.Empty)
            Else
                ConfirmMessage = AppState.GetTranslation(188, CStr(CheckedCount), String.Empty, String.Empty)
            End If

            If MsgBox(ConfirmMessage, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.GetTranslation(16, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.Yes Then

                ' Move and copy both work from the checked rows only; FolderPaths and FileNames
                ' give each source path.
                Call StoreList(True)

                '//Change captions...
                My.Forms.DC_Main.StatusLabel.Text = AppState.GetTranslation(36, String.Empty, String.Empty, String.Empty)
                SelectionLabel.Text = AppState.GetTranslation(36, String.Empty, String.Empty, String.Empty)
                ProgressBar.Value = 0
                ProgressBar.Maximum = CheckedCount

                If Move Then
                    ActionKind = ResourceStrings2.GetString(1441342030)
                Else
                    ActionKind = ResourceStrings2.GetString(1441342019)
                End If

                ManageMovingVisual(False)
                Worker.RunWorkerAsync()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread: resets the tallies and calls the routine for ActionKind; any
    ''' exception it lets through arrives in the completed handler as e.Error.
    ''' </summary>
    Private Sub Worker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker.DoWork

        Failures = 0
        Skipped = 0
        Success = 0
        RemovedFolderCount = 0
        Messagelist = String.Empty

        ' ActionKind picks the branch here and the summary texts in the completed handler; all
        ' compare against the same resource strings, so a value matching no case does no work.
        Select Case ActionKind
            Case ResourceStrings2.GetString(1441342350)
                Call DeleteAction()
            Case ResourceStrings2.GetString(1441342030)
                Call CopyAction(True)
            Case ResourceStrings2.GetString(1441342019)
                Call CopyAction(False)
            Case ResourceStrings2.GetString(1441342336)
                Call HardlinkAction()
            Case ResourceStrings2.GetString(1441342363)
                Call RenameAction()
        End Select

    End Sub

    Private Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Worker.ProgressChanged
        ' The value is a file count, not a percentage; the button handlers set ProgressBar.Maximum
        ' to match.
        ProgressBar.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether it finished, was cancelled or threw.
    ''' </summary>
    Private Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted

        Dim MessageIndex As Integer

        '//If there is an error, show it and quit...
        If Not e.Error Is Nothing Then
            ' On an exception only this form's controls are restored; the list, the tallies and
            ' the main form's buttons are left as they are.
            MsgBox(ResourceStrings2.GetString(1441342036) & e.Error.Message)
            Call ManageMovingVisual(True)
            Exit Sub
        End If

        Dim i As Integer
        Dim MoveMessage As String

        '//Update or remove the processed files in the list.
        If Success > 0 And Not ActionKind = ResourceStrings2.GetString(1441342019) Then
            ' Walk backwards so RemoveAt only shifts rows already handled; ListRows holds
            ' list rows in ascending order, so each stored row stays valid as the loop moves down.
            For i = FileNames.Length - 1 To 0 Step -1
                ' Rename mode writes every slot back to its row, so rows that failed, were skipped
                ' or were not reached keep their old name, because their slot still holds it.
                If ActionKind = ResourceStrings2.GetString(1441342363) Then
                    My.Forms.DC_Main.FileListView.Items(ListRows(i)).Text = FileNames(i)
                ElseIf ActionKind = ResourceStrings2.GetString(1441342336) Then
                    ' Hard-link mode stored the whole list, so i is the list row; the other modes
                    ' map through ListRows.
                    If FileNames(i) = String.Empty Then
                        ' The main form's checked tally is lowered before a checked row is
                        ' removed, so it drops with each checked row taken out.
                        If My.Forms.DC_Main.FileListView.Items(i).Checked = True Then My.Forms.DC_Main.ListCheckedCount -= 1
                        My.Forms.DC_Main.FileListView.Items.RemoveAt(i)
                    End If
                ElseIf FileNames(i) = String.Empty Then
                    If My.Forms.DC_Main.FileListView.Items(ListRows(i)).Checked = True Then My.Forms.DC_Main.ListCheckedCount -= 1
                    My.Forms.DC_Main.FileListView.Items.RemoveAt(ListRows(i))
                End If
            Next

            ' Rename removes no rows, so orphan removal and row recolouring are only done for the
            ' other modes.
            If ActionKind <> ResourceStrings2.GetString(1441342363) Then
                If AppState.RemoveOrphans Then
                    ListViewHelpers.RemoveUniqueItems()
                End If
                ListViewHelpers.ColorAlternateRows()
            End If

        End If

        ' The tab caption is rebuilt from the row count left after the removals.
        My.Forms.DC_Main.ResultsTabPage.Text = AppState.GetTranslation(25, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & CStr(My.Forms.DC_Main.FileListView.Items.Count) & ResourceStrings2.GetString(1441345697)

        MoveMessage = String.Empty
        ' Skips and failures each add an entry to the summary; a success entry is added only for
        ' delete, hard link and rename, since move and copy report their successes in the later
        ' folder prompt.
        If Skipped > 0 Then
            MoveMessage &= AppState.GetTranslation(26, CStr(Skipped), String.Empty, String.Empty)
            MoveMessage &= ResourceStrings2.GetString(1441345606)
        End If

        If Failures > 0 Then
            '//Get the correct index of the language string to use
            Select Case ActionKind
                Case ResourceStrings2.GetString(1441342350)
                    MessageIndex = 27
                Case ResourceStrings2.GetString(1441342030), ResourceStrings2.GetString(1441342019), ResourceStrings2.GetString(1441342363)
                    MessageIndex = 37
                Case ResourceStrings2.GetString(1441342336)
                    MessageIndex = 42
            End Select

            MoveMessage &= AppState.GetTranslation(MessageIndex, CStr(Failures), String.Empty, String.Empty)
            MoveMessage &= ResourceStrings2.GetString(1441345606)
        End If

        If ActionKind = ResourceStrings2.GetString(1441342350) Then
            MoveMessage &= AppState.GetTranslation(29, CStr(Success), String.Empty, String.Empty)
        End If

        If ActionKind = ResourceStrings2.GetString(1441342336) Then
            MoveMessage &= AppState.GetTranslation(43, CStr(Success), String.Empty, String.Empty)
        End If

        If ActionKind = ResourceStrings2.GetString(1441342363) Then
            MoveMessage &= AppState.GetTranslation(193, CStr(Success), String.Empty, String.Empty)
        End If

        ' The collected problem entries go to the error list form, which is shown owned by the
        ' main form if it is hidden.
        If Messagelist <> String.Empty Then
            '//Display any failed messages
            My.Forms.ErrorList.AddText(Messagelist)
            If Not My.Forms.ErrorList.Visible Then
                My.Forms.ErrorList.Show(My.Forms.DC_Main)
            End If
        End If

        '//Removed folders
        If RemovedFolderCount > 0 Then MoveMessage = MoveMessage & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(30, CStr(RemovedFolderCount), String.Empty, String.Empty)

        '//Enable the buttons...
        My.Forms.DC_Main.ResetButtons()
        ' The main form's buttons and status are reset before the summary box appears.
        My.Forms.DC_Main.StatusLabel.Text = AppState.GetTranslation(5, String.Empty, String.Empty, String.Empty)

        ' Copy and rename leave the rows in place, so the main form's checked count is only
        ' recalculated for delete, move and hard link.
        If Not (ActionKind = ResourceStrings2.GetString(1441342019) Or ActionKind = ResourceStrings2.GetString(1441342363)) Then
            My.Forms.DC_Main.UpdateCheckedCount(False)
        End If

        Select Case ActionKind
            Case ResourceStrings2.GetString(1441342350)
                MessageIndex = 31
            Case ResourceStrings2.GetString(1441342030), ResourceStrings2.GetString(1441342019)
                MessageIndex = 16
            Case ResourceStrings2.GetString(1441342336)
                MessageIndex = 17
            Case ResourceStrings2.GetString(1441342363)
                MessageIndex = 192
        End Select

        '//Display a final message...
        If MoveMessage <> String.Empty Then
            ' The summary appears only when there is something to report; a move or copy with no
            ' skips, failures or removed folders goes straight to the folder prompt.
            MsgBox(MoveMessage, MsgBoxStyle.Information, AppState.GetTranslation(MessageIndex, String.Empty, String.Empty, String.Empty))
        End If

        '//If in move or copy mode, ask to view the directory...
        If Success > 0 And (ActionKind = ResourceStrings2.GetString(1441342030) Or ActionKind = ResourceStrings2.GetString(1441342019)) Then
            ' After a successful move or copy the user may open the target folder; TargetFolder
            ' still holds the path captured when the run started.
            My.Forms.DC_Main.ResetButtons()
            '//Ask if you want to go to the directory...
            MoveMessage = String.Empty
            MoveMessage &= AppState.GetTranslation(38, CStr(Success), String.Empty, String.Empty)
            If MsgBox(MoveMessage, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, AppState.GetTranslation(16, String.Empty, String.Empty, String.Empty)) = MsgBoxResult.Yes Then
                Dim Pconf As New ProcessStartInfo
                With Pconf
                    ' Starts the program named by the resource string through the shell, passing
                    ' TargetFolder in double quotes so a path with spaces stays one argument.
                    .FileName = ResourceStrings2.GetString(1441345721) : .UseShellExecute = True : .WindowStyle = ProcessWindowStyle.Normal
                    .Arguments = """" & TargetFolder & """"
                End With
                Process.Start(Pconf)
            End If
        End If

        ' Restored last so the close button and options come back only after every prompt is
        ' answered.
        Call ManageMovingVisual(True)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread before the worker starts, so the action routines and the completed
    ''' handler index the same rows while the worker never touches the list view.
    ''' </summary>
    Private Sub StoreList(ByVal Checked_Only As Boolean)

        '//Store only the checked files, or the whole list
        If Checked_Only Then

            ' The arrays are sized from CheckedCount, so every caller sets CheckedCount to the checked
            ' count before calling this; slot n maps back to list row ListRows(n).
            ReDim FileNames(CheckedCount - 1)
            ReDim FolderPaths(CheckedCount - 1)
            ReDim ListRows(CheckedCount - 1)
            Dim ii As Integer = 0

            ' ii counts slots from 0 up to CheckedCount - 1, one per checked row, while i is the
            ' row number stored in ListRows.
            For Each i As Integer In My.Forms.DC_Main.FileListView.CheckedIndices
                With My.Forms.DC_Main.FileListView.Items(i)
                    FolderPaths(ii) = .SubItems(1).Text
                    FileNames(ii) = .Text
                    ListRows(ii) = i
                    ii = ii + 1
                End With
            Next

        Else

            ' ListCount is the last row index, so an empty list gives -1 and the ReDims below
            ' produce empty arrays.
            Dim ListCount As Integer = My.Forms.DC_Main.FileListView.Items.Count - 1

            ReDim FileNames(ListCount)
            ReDim FolderPaths(ListCount)
            ReDim ListChecked(ListCount)
            ReDim GroupIds(ListCount)

            For ij As Integer = 0 To ListCount
                With My.Forms.DC_Main.FileListView.Items(ij)
                    FolderPaths(ij) = .SubItems(1).Text
                    FileNames(ij) = .Text
                    ListChecked(ij) = .Checked
                    GroupIds(ij) = CInt(Val(.SubItems(7).Text))
                End With
            Next

        End If
    End Sub

    ''' <summary>
    ''' Deletes each stored path through ShellFileHelper, to the recycle bin or not per AppState; a
    ''' success clears the file name slot so the completed handler removes the row, and its folder
    ''' is kept for the empty-folder pass if it is now empty.
    ''' </summary>
    Private Sub DeleteAction()

        Dim ReturnCode As Integer
        Dim EmptyFolders As New ArrayList
        Dim i As Integer
        Dim FilePath As String

        ' The cancellation flag is checked before each file, so the file in progress always
        ' finishes and later slots keep their names and rows.
        For i = 0 To CheckedCount - 1

            If Worker.CancellationPending Then
                Exit For
            End If

            FilePath = System.IO.Path.Combine(FolderPaths(i), FileNames(i))

            ' Protected paths are counted as skipped and listed, never deleted; their slot keeps
            ' its name, so the row stays.
            If AppState.IsProtectedPath(FilePath) Then
                Skipped = Skipped + 1
                Messagelist = Messagelist & ResourceStrings2.GetString(1441342079) & FilePath & ResourceStrings2.GetString(1441345606)
            Else
                Try
                    If AppState.DeleteToRecycleBin Then
                        ' A thrown exception is mapped to -1 so it takes the same nonzero path as
                        ' a failing return code.
                        ReturnCode = ShellFileHelper.RecycleSilently(FilePath)
                    Else
                        ReturnCode = ShellFileHelper.DeleteSilently(FilePath)
                    End If
                Catch ex As Exception
                    ReturnCode = -1
                End Try

                ' A nonzero code with the file already gone is taken as success; only a file that
                ' still exists is reported and counted as a failure.
                If ReturnCode <> 0 Then
                    If Not IO.File.Exists(FilePath) Then
                        ReturnCode = 0
                    Else
                        Messagelist = Messagelist & ResourceStrings2.GetString(1441341956) & FilePath & ResourceStrings2.GetString(1441341971) & ShellFileHelper.GetErrorText(ReturnCode) & ResourceStrings2.GetString(1441345606)
                    End If
                End If
                If ReturnCode <> 0 Then
                    Failures = Failures + 1
                Else
                    Success = Success + 1
                    FileNames(i) = String.Empty
                    If AppState.RemoveEmptyFolders Then
                        ' The folder is tested right after the delete, so it is collected only if
                        ' it is empty once this file is gone.
                        If FileSystemNative.IsDirectoryEmpty(FolderPaths(i)) Then EmptyFolders.Add(FolderPaths(i))
                    End If
                End If
            End If

            ' Progress carries a file count, not a percentage; ProgressBar.Maximum is CheckedCount,
            ' so 3 files done out of 10 shows as 3 of 10.
            Worker.ReportProgress(i + 1)

        Next

        ' Folder removal runs once after the loop, also after a cancel, on the folders collected
        ' so far.
        RemovedFolderCount = RemoveEmptyFolders(EmptyFolders)

    End Sub

    ''' <summary>
    ''' Deletes the collected folders that still contain no files and returns how many were removed;
    ''' it does nothing unless AppState.RemoveEmptyFolders is on, whatever the list holds.
    ''' </summary>
    Public Function RemoveEmptyFolders(ByVal EmptyFolders As ArrayList) As Integer

        Dim RemovedCount As Integer = 0
        Dim DirectoryDelete As String

        '//First sort the list to make deleting easier
        If EmptyFolders.Count > 0 And AppState.RemoveEmptyFolders Then
            ' Sorting puts a folder after its parent when both are listed, since the child path
            ' begins with the parent's path and is longer; walking from the end then removes
            ' children before parents, for example C:\a\b before C:\a.
            EmptyFolders.Sort()
            '//Then check and potentially delete the folder if it's empty...

            For a As Integer = EmptyFolders.Count - 1 To 0 Step -1
                ' Entries are the folder paths collected by DeleteAction or CopyAction, read back
                ' as strings.
                DirectoryDelete = CStr(EmptyFolders(a))

                '//If it's got a separator at the end then remove it...
                If Strings.Right(DirectoryDelete, 1) = ResourceStrings2.GetString(1441346461) Then
                    DirectoryDelete = Strings.Left(DirectoryDelete, Len(DirectoryDelete) - 1)
                End If
                '//get the files in a directory and if it's 0 then delete it
                If System.IO.Directory.GetFiles(DirectoryDelete).Length = 0 Then
                    ' GetFiles ignores subfolders, but Directory.Delete without the recursive flag
                    ' throws on a folder that still has one; that and any other error is swallowed
                    ' and the folder is simply not counted.
                    Try
                        System.IO.Directory.Delete(DirectoryDelete)
                        RemovedCount = RemovedCount + 1
                    Catch
                    End Try
                End If
            Next

        End If

        ' The number of removed folders, which the callers store in RemovedFolderCount for the summary.
        Return RemovedCount

    End Function

    ''' <summary>
    ''' Moves or copies each stored file into TargetFolder, either flat through the shell helper or,
    ''' with KeepStructure, under a copy of its source folders; moves clear the slot on success so
    ''' the row is removed, copies keep it so the row stays.
    ''' </summary>
    Private Sub CopyAction(ByVal MoveFiles As Boolean)

        Dim EmptyFolders As New ArrayList
        Dim ReturnCode As Integer
        Dim FilePath As String
        Dim i As Integer

        For i = 0 To CheckedCount - 1

            If Worker.CancellationPending Then
                Exit For
            End If

            FilePath = System.IO.Path.Combine(FolderPaths(i), FileNames(i))

            ' Only moves check for protected paths, since a copy leaves the source where it is.
            If MoveFiles And AppState.IsProtectedPath(FilePath) Then
                Skipped = Skipped + 1
                Messagelist = Messagelist & ResourceStrings2.GetString(1441342079) & FilePath & ResourceStrings2.GetString(1441345606)
            Else
                If KeepStructure Then
                    ' An exception thrown while building folders in this call is not caught in
                    ' this loop, so it ends the whole run and reaches the completed handler as
                    ' e.Error.
                    ReturnCode = MoveCopyFileWithStructure(FilePath, TargetFolder, MoveFiles)
                ElseIf MoveFiles Then
                    ' FOF_RENAMEONCOLLISION makes the shell give the file a new name when the
                    ' target already holds one, and the other flags suppress progress,
                    ' confirmation and error dialogs so nothing waits for the user during the run.
                    ReturnCode = ShellFileHelper.MovePath(FilePath, TargetFolder, ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI)
                Else
                    ReturnCode = ShellFileHelper.CopyPath(FilePath, TargetFolder, ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI)
                End If

                If ReturnCode <> 0 Then
                    Failures = Failures + 1
                    Messagelist = Messagelist & ResourceStrings2.GetString(1441341989) & FilePath & ResourceStrings2.GetString(1441341971) & ShellFileHelper.GetErrorText(ReturnCode) & ResourceStrings2.GetString(1441345606)
                Else
                    '//Add to the success count for every successful move or copy
                    Success = Success + 1
                    If MoveFiles Then
                        ' Only moves clear the slot; the copy branch keeps the name, and the
                        ' completed handler skips row updates for copy mode anyway.
                        FileNames(i) = String.Empty
                    End If

                    '//When moving, remember the folder for the empty folder check...
                    If AppState.RemoveEmptyFolders And MoveFiles AndAlso FileSystemNative.IsDirectoryEmpty(FolderPaths(i)) Then
                        EmptyFolders.Add(FolderPaths(i))
                    End If
                End If
            End If

            Worker.ReportProgress(i + 1)

        Next

        ' Only moves can empty a source folder, so copies never call the folder removal.
        If MoveFiles Then
            '//Delete any folder that was affected
            RemovedFolderCount = RemoveEmptyFolders(EmptyFolders)
        End If

    End Sub

    '//Move or copy a file, recreating its folder structure in the target folder
    Private Function MoveCopyFileWithStructure(ByRef SourceFile As String, ByRef TargetRoot As String, ByVal MoveFiles As Boolean) As Integer

        Dim ReturnCode As Integer
        Dim i As Integer
        ' Splits the full source path on the separator; the first part (C: for C:\Music\song.mp3)
        ' and the last part, the file name, are not recreated, only the parts between.
        Dim Parts() As String = Split(SourceFile, CStr(System.IO.Path.DirectorySeparatorChar))
        Dim FileName As String = System.IO.Path.GetFileName(SourceFile)
        i = 1
        Dim TargetPath As String = TargetRoot
        ' A trailing separator is removed so joining the parts does not produce a doubled
        ' separator.
        If Strings.Right(TargetPath, 1) = CStr(System.IO.Path.DirectorySeparatorChar) Then
            TargetPath = Strings.Left(TargetPath, Len(TargetPath) - 1)
        End If

        ' Worked example: SourceFile C:\Music\Rock\song.mp3 and TargetRoot D:\Dup\ give Parts C:,
        ' Music, Rock, song.mp3 with UBound 3; the loop runs for i = 1 and 2, building
        ' D:\Dup\Music and then D:\Dup\Music\Rock, and the file goes to
        ' D:\Dup\Music\Rock\song.mp3.
        While i <> UBound(Parts)
            TargetPath = TargetPath & CStr(System.IO.Path.DirectorySeparatorChar) & Parts(i)
            If Not System.IO.Directory.Exists(TargetPath) Then
                System.IO.Directory.CreateDirectory(TargetPath)
            End If
            i = i + 1
        End While

        ' Unlike the flat branch in CopyAction, the destination passed here is the full file path,
        ' with the same flags.
        If MoveFiles Then
            ReturnCode = ShellFileHelper.MovePath(SourceFile, System.IO.Path.Combine(TargetPath, FileName), ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI)
        Else
            ReturnCode = ShellFileHelper.CopyPath(SourceFile, System.IO.Path.Combine(TargetPath, FileName), ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI)
        End If

        Return ReturnCode

    End Function

    '//Replace checked files with hard links to an unchecked file of the same group...
    Private Sub HardlinkAction()

        Dim GroupId As Integer
        Dim ReturnCode As Integer
        Dim FilePath As String
        Dim j As Integer
        Dim LinkResult As Integer
        Dim MatchPath As String
        Dim Processed As Integer = 0
        Dim TempPath As String
        Dim RenameFailed As Boolean

        ' Walks every row of the full-list copy, acting only on checked rows; i is both the slot
        ' and the list row.
        For i As Integer = 0 To UBound(FileNames)

            If Worker.CancellationPending Then
                Exit For
            End If

            ' Processed counts checked rows reached, skipped and failed ones included, so progress
            ' advances once per checked row.
            If ListChecked(i) Then
                Processed = Processed + 1
                FilePath = System.IO.Path.Combine(FolderPaths(i), FileNames(i))
                ' The link is first created under a temporary name in the same folder, the file
                ' name with a resource prefix, so the original is only deleted once a link exists.
                TempPath = System.IO.Path.Combine(FolderPaths(i), ResourceStrings2.GetString(1441342157) & FileNames(i))

                If AppState.IsProtectedPath(FilePath) Then
                    Skipped = Skipped + 1
                    Messagelist = Messagelist & ResourceStrings2.GetString(1441342079) & FilePath & ResourceStrings2.GetString(1441345606)
                Else
                    MatchPath = String.Empty
                    GroupId = GroupIds(i)

                    '//Find an unchecked file of the same group to link to
                    For j = 0 To UBound(FileNames)
                        If Not ListChecked(j) And GroupIds(j) = GroupId Then
                            MatchPath = System.IO.Path.Combine(FolderPaths(j), FileNames(j))
                            Exit For
                        End If
                    Next

                    If MatchPath <> String.Empty Then
                        Try
                            System.IO.File.Move(FilePath, FilePath)
                            ' The code treats 0 from HardLinkUtils.CreateHardLink as failure and
                            ' lists the file; both paths get the same resource string appended
                            ' before the call.
                            LinkResult = CInt(HardLinkUtils.CreateHardLink(TempPath & ResourceStrings2.GetString(1441343083), MatchPath & ResourceStrings2.GetString(1441343083), IntPtr.Zero))
                            If LinkResult = 0 Then
                                Messagelist = Messagelist & ResourceStrings2.GetString(1441342147) & FilePath & ResourceStrings2.GetString(1441345606)
                            End If
                        Catch ex As Exception
                            LinkResult = 0
                            Messagelist = Messagelist & ResourceStrings2.GetString(1441342184) & FilePath & ResourceStrings2.GetString(1441341971) & ex.Message & ResourceStrings2.GetString(1441345606)
                        End Try

                        ' The remaining steps are tried only once a link exists; if the step on
                        ' TempPath throws, RenameFailed keeps the original from being deleted.
                        If LinkResult <> 0 Then
                            RenameFailed = False
                            Try
                                System.IO.File.Move(TempPath, TempPath)
                            Catch ex As Exception
                                Messagelist = Messagelist & ResourceStrings2.GetString(1441342147) & TempPath & ResourceStrings2.GetString(1441342089) & ex.Message & ResourceStrings2.GetString(1441345606)
                                RenameFailed = True
                            End Try

                            If Not RenameFailed Then
                                Try
                                    ' On success the original name now refers to the matched
                                    ' file's data, and clearing the slot makes the completed
                                    ' handler remove the row.
                                    ReturnCode = ShellFileHelper.DeleteSilently(FilePath)
                                    System.IO.File.Move(TempPath, FilePath)
                                    Success = Success + 1
                                    FileNames(i) = String.Empty
                                Catch ex As Exception
                                    ' A nonzero delete result means the original could not be
                                    ' removed, and the temporary link is removed so no extra file
                                    ' is left beside it; otherwise the failure came from renaming
                                    ' the link into place, and the link, now the only copy, stays.
                                    If ReturnCode <> 0 Then
                                        ShellFileHelper.DeleteSilently(TempPath)
                                        Messagelist = Messagelist & ResourceStrings2.GetString(1441341956) & FilePath & ResourceStrings2.GetString(1441341971) & ShellFileHelper.GetErrorText(ReturnCode) & ResourceStrings2.GetString(1441345606)
                                    Else
                                        Messagelist = Messagelist & ResourceStrings2.GetString(1441341956) & TempPath & ResourceStrings2.GetString(1441341971) & ex.Message & ResourceStrings2.GetString(1441345606)
                                    End If
                                    Failures = Failures + 1
                                End Try
                            End If
                        Else
                            Failures = Failures + 1
                        End If
                    Else
                        Failures = Failures + 1
                    End If
                End If

                ' Reported once per checked row, after its outcome is known.
                Worker.ReportProgress(Processed)
            End If
        Next

    End Sub

    Private Sub FolderButton_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FolderButton.Click

        Dim MovePath As String = String.Empty

        ' The browser opens at the current text; its dialog result is not checked, but a cancel
        ' leaves SelectedPath as preset, so the text stays the same.
        With FolderBrowser
            .SelectedPath = MoveFolderText.Text
            .ShowNewFolderButton = True
            .ShowDialog()
            MovePath = .SelectedPath
        End With

        ' An empty selection keeps the previous text; a new path fires TextChanged, which updates
        ' the move and copy buttons.
        If MovePath <> String.Empty Then MoveFolderText.Text = MovePath

    End Sub

    '//Start renaming files...
    Private Sub RenameAction()

        Dim OldName As String
        Dim IsError As Integer
        Dim FilePath As String
        Dim NewName As String = String.Empty
        Dim i As Integer

        ' Renames each stored file in its own folder, records the new name in its slot on success,
        ' and leaves every row in the list.
        For i = 0 To CheckedCount - 1

            If Worker.CancellationPending Then
                Exit For
            End If

            OldName = FileNames(i)
            FilePath = System.IO.Path.Combine(FolderPaths(i), FileNames(i))

            If AppState.IsProtectedPath(FilePath) Then
                Skipped = Skipped + 1
                Messagelist = Messagelist & ResourceStrings2.GetString(1441342079) & FilePath & ResourceStrings2.GetString(1441345606)
            Else
                '//Now do the file name
                NewName = RenPre & System.IO.Path.GetFileNameWithoutExtension(OldName) & RenSuf & System.IO.Path.GetExtension(OldName)
                IsError = 0
                Try
                    ' For example, song.mp3 with prefix x_ and suffix _dup becomes x_song_dup.mp3;
                    ' File.Move throws if a file of that name already exists, which is counted as
                    ' a failure with its message.
                    System.IO.File.Move(FilePath, System.IO.Path.Combine(FolderPaths(i), NewName))
                Catch ex As Exception
                    IsError = 1
                    Messagelist = Messagelist & ResourceStrings2.GetString(1441342105) & FilePath & ResourceStrings2.GetString(1441341971) & ex.Message & ResourceStrings2.GetString(1441345606)
                End Try

                If IsError <> 0 Then
                    Failures = Failures + 1
                Else
                    Success = Success + 1
                    ' The new name goes into the slot instead of an empty string, so the completed
                    ' handler writes it into the row rather than removing the row.
                    FileNames(i) = NewName
                End If
            End If

            ' Progress counts slots reached, skipped or failed ones included.
            Worker.ReportProgress(i + 1)
        Next

    End Sub

    '//Block certain characters in the rename textboxes
    Private Sub RenamePrefixBox_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles RenamePrefixBox.KeyPress
        ' Any typed character equal to one of the nine resource strings is swallowed by setting
        ' Handled, so it never enters the prefix.
        If eventArgs.KeyChar = ResourceStrings2.GetString(1441342116) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441346461) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441349258) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441342140) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441342132) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344844) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344836) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344860) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441346487) Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub RenameSuffixBox_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles RenameSuffixBox.KeyPress
        ' Same character list as the prefix box; the two handlers must be kept in step.
        If eventArgs.KeyChar = ResourceStrings2.GetString(1441342116) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441346461) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441349258) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441342140) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441342132) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344844) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344836) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441344860) Or eventArgs.KeyChar = ResourceStrings2.GetString(1441346487) Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub RenamePrefixBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RenamePrefixBox.TextChanged
        ' Each of the three text boxes reruns ManagePrefixSuffixBtns so the rename, move and copy
        ' buttons follow their contents as they change.
        Call ManagePrefixSuffixBtns()
    End Sub

    Private Sub RenameSuffixBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RenameSuffixBox.TextChanged
        Call ManagePrefixSuffixBtns()
    End Sub

    Private Sub MoveFolderText_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoveFolderText.TextChanged
        Call ManagePrefixSuffixBtns()
    End Sub

    '//Cancel any operation...
    Private Sub StopButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StopButton.Click
        ' CancelAsync only raises CancellationPending; each action loop checks it before its next
        ' file, and the completed handler still updates the list for the files already done.
        Worker.CancelAsync()
    End Sub

End Class
