Partial Public Class DC_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MarkMasterFolderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkMasterFolderSubsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllByTypeItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllFolderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllFolderTreeItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkMasterFolderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkMasterFolderSubsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents StartScanButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MarkAllSelectedItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllSelectedItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IgnoreReparseItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManualEnterItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator9 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mExportMarked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewGroupsButton As System.Windows.Forms.Button
    Friend WithEvents ViewImageTagsButton As System.Windows.Forms.Button
    Friend WithEvents OptionsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadImageTagsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpNextMarkedItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpPrevMarkedItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshFolderTreeButton As System.Windows.Forms.Button
    Friend WithEvents EnterManualButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents AllGroupsSelectButton As System.Windows.Forms.Button
    Friend WithEvents ResultsHintLabel As System.Windows.Forms.Label

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Upgrade copies user settings kept by an earlier version; clearing the flag
            ' afterwards stops it from running on every start.
            If My.Settings.ShouldUpgrade Then       'Upgrades the User settings (to keep changes between version)
                My.Settings.Upgrade()
                My.Settings.ShouldUpgrade = False
            End If

            AppState.LoadLanguageFiles()
            ' With no language file chosen, the config dialog is shown modally so the user can
            ' pick one before the settings are applied.
            If AppState.LanguageFilePath = "" Then       'if its empty, then show the config form to choose language, etc
                My.Forms.LanguageForm.ShowDialog()
            Else
                AppState.LoadLanguage(AppState.LanguageFilePath)
            End If

            AppState.LoadSettingsToForm()

            ' If this fails, the MP3 tag option is unchecked and disabled so it cannot be
            ' turned on.
            If Not AppState.TryInitialize() Then
                ReadMp3TagsItem.Checked = False
                ReadMp3TagsItem.Enabled = False
            End If

            AppState.InitializePaths()

            ' Texts are applied only after the language and settings have been loaded above.
            Apply_Lang()                            'thios applies the current Language file

            ' Default file types are built only when none were loaded.
            If AppState.FileTypeNames Is Nothing Then
                AppState.InitializeFileTypes()
            End If

            Me.Text = My.Application.Info.Title & " , V:" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
            ProgressBar.Visible = False
            VersionLabel.Text = "Ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision

            SetMenuOpts()                           'Sets our menu states etc
            MoreOptsSet()
            ResetButtons()                          'resets the buttons to start value, enabled etc
            InitListColumns()
            RefreshFolderTree()
            UpdateFuzzyChk()                        'Sets our fuzzy checkbox state
            UpdateFilterEnabledState()

            'Now To set some of the buttons, and menu item images, to the same as other Icons
            RemoveMissingItem.Image = RemoveMissingMenuItem.Image
            ContextRemoveItem.Image = RemoveBtn.Image
            SelectionDialogItem.Image = SelectionToolButton.Image
            MarkAllSelectedItem.Image = MarkMenuItem.Image
            UnmarkAllSelectedItem.Image = UnmarkMenuItem.Image
            UnmarkAllByTypeItem.Image = MarkAllByTypeItem.Image
            UnmarkAllFolderItem.Image = MarkAllFolderItem.Image
            UnmarkAllFolderTreeItem.Image = MarkAllFolderTreeItem.Image
            UnmarkMasterFolderItem.Image = MarkMasterFolderItem.Image
            UnmarkMasterFolderSubsItem.Image = MarkMasterFolderSubsItem.Image
            UnmarkAllItem.Image = UnmarkMenuItem.Image
            mPreview.Image = PreviewToolButton.Image
            mImport.Image = mExport.Image
            mExportMarked.Image = mExport.Image
            mAbout.Image = AboutToolButton.Image
            OptionsDialogItem.Image = OptionsToolButton.Image
            RefreshFolderTreeButton.Image = RemoveMissingMenuItem.Image
            ManualEnterItem.Image = EnterManualButton.Image
            StatusTextLabel.Text = String.Empty
            StatusCountLabel.Text = String.Empty

        Catch ex As Exception       'Did an error occur
            ' Setting StartupFailed before closing skips both the exit confirmation and the
            ' settings save, so a failed start does not store half-loaded values.
            MsgBox("An error occured in the applications starting..." & ex.Message, MsgBoxStyle.Exclamation)
            AppState.StartupFailed = True
            Me.Close()
        End Try

    End Sub

    Private Sub HandleStartup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This runs on Shown, after Load, so a language file that gave no text at index 1 closes
        ' the window the same way as a startup error.
        If AppState.Translations Is Nothing OrElse AppState.Translations.Length < 2 OrElse AppState.Translations(1) = "" Then
            AppState.StartupFailed = True
            Me.Close()
            Exit Sub
        End If

        If My.Settings.ShowSplash = True Then
            My.Forms.AboutForm.ShowDialog(Me)      'Shows a splash , after our form loads, and is visible
        End If
    End Sub

    ''' <summary>
    ''' The menu check marks follow the AppState flags; this sets the menu from them and never
    ''' writes back, so call it again after the flags change.
    ''' </summary>
    Public Sub SetMenuOpts()

        mWinSys.Checked = AppState.ProtectWindows
        mProgfiles.Checked = AppState.ProtectProgramFiles
        mExeDll.Checked = AppState.ProtectSystemDlls
        mIgZero.Checked = AppState.IgnoreZeroSize
        mIgHardLink.Checked = AppState.IgnoreHardLinks
        mSysScan.Checked = AppState.IgnoreSystemFiles
        IgnoreReparseItem.Checked = AppState.IgnoreReparsePoints
        RemoveOrphansItem.Checked = AppState.RemoveOrphans

    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Confirmation is asked only when the user setting asks for it and StartupFailed is False;
        ' the error paths set it True so the form closes without asking.
        If My.Settings.ConfirmExit And Not AppState.StartupFailed Then 'does user want confirmation, has it closed normally
            If MsgBox(AppState.GetTranslation(80, String.Empty, String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then 'does user want to close
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub HandleFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Settings are saved only on a normal close; after a startup error or missing translations
        ' StartupFailed is True and nothing is written back.
        If Not AppState.StartupFailed Then     'Did it close normally
            AppState.SaveSettingsFromForm()
        End If
    End Sub


    Private Sub HandleResize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeControls()
    End Sub

    Private Sub HandleHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpFile As String = ""
        AppState.OpenFile(helpFile)
    End Sub

    ''' <summary>
    ''' Sizes are fixed offsets from the window. For a 1000 x 700 window, the tabs are 970 x 570,
    ''' the file list 930 x 490, the folder box 520 wide and 290 high, and the path list 460 x 240.
    ''' </summary>
    Private Sub ResizeControls()
        MainTabs.Width = Me.Width - 30
        MainTabs.Height = Me.Height - 130
        FileListView.Width = MainTabs.Width - 40
        FileListView.Height = MainTabs.Height - 80
        FolderGroupBox.Width = Me.Width - 480
        PathListView.Width = FolderGroupBox.Width - 60
        ' The filter box height must be set before the folder box, path list and tree copy or
        ' subtract from it.
        FolderTreeGroup.Height = Me.Height - 410
        FolderGroupBox.Height = FolderTreeGroup.Height
        PathListView.Height = FolderGroupBox.Height - 50
        FolderTree.Height = FolderTreeGroup.Height - 50
    End Sub


End Class
