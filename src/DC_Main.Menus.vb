' Partial class code for the main window: it fills the form's captions from translations, builds
' the columns of the two list views, switches which result columns are shown, keeps filter
' controls enabled in step with their options, and routes menu and toolbar commands to other forms
' and helpers. Captions come from AppState.GetTranslation by numeric id, with fixed pieces from
' ResourceStrings2. Apply_Lang rewrites them after the language dialog closes, and UpdateFuzzyChk
' rewrites the name and MP3 captions whenever FuzzyNamesItem changes. InitListColumns creates
' seventeen FileListView columns and sizes ColHidden to match. SetColumnVisible, the view handlers
' and OnColumnWidthChanging share ColHidden and AppState.FileListColumnWidths to hide a column at
' width zero and later restore it. StartDuplicateScan checks the filter, the comparison options
' and the folder list, then shows DC_ScanForm modally and resets the view, the buttons and the
' checked count.
Imports System.Windows.Forms
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class DC_Main
    Inherits Form

#Region "Form Language Procedures"

    ''' <summary>
    ''' Sets each caption, menu text, tooltip and path column header from AppState.GetTranslation by
    ''' id, passing empty strings for the other three arguments. It only assigns text, so it can run
    ''' as often as needed; OnLanguageClick calls it again after the language dialog closes.
    ''' </summary>
    Public Sub Apply_Lang()

        StatusLabel.Text = AppState.GetTranslation(5, String.Empty, String.Empty, String.Empty)
        SettingsTabPage.Text = AppState.GetTranslation(47, String.Empty, String.Empty, String.Empty)
        ResultsTabPage.Text = AppState.GetTranslation(49, String.Empty, String.Empty, String.Empty)
        StartScanButton.Text = AppState.GetTranslation(103, String.Empty, String.Empty, String.Empty)
        AboutToolButton.Text = AppState.GetTranslation(152, String.Empty, String.Empty, String.Empty)
        SelectionToolButton.Text = AppState.GetTranslation(101, String.Empty, String.Empty, String.Empty)
        ActionToolButton.Text = AppState.GetTranslation(105, String.Empty, String.Empty, String.Empty)
        PreviewToolButton.Text = AppState.GetTranslation(102, String.Empty, String.Empty, String.Empty)
        ExitToolButton.Text = AppState.GetTranslation(106, String.Empty, String.Empty, String.Empty)
        ' The options caption gets a fixed ending from ResourceStrings2 after its translation. The
        ' same resource id is appended to the preview, options, language, selection, properties
        ' and break-link menu items, so all of those entries end the same way.
        OptionsToolButton.Text = AppState.GetTranslation(109, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        ScanButton.Text = AppState.GetTranslation(238, String.Empty, String.Empty, String.Empty)
        ResultsHintLabel.Text = AppState.GetTranslation(202, String.Empty, String.Empty, String.Empty)
        ViewLabel.Text = AppState.GetTranslation(239, String.Empty, String.Empty, String.Empty)
        ViewAllButton.Text = AppState.GetTranslation(240, String.Empty, String.Empty, String.Empty)
        ViewGroupsButton.Text = AppState.GetTranslation(242, String.Empty, String.Empty, String.Empty)
        ViewMp3TagsButton.Text = AppState.GetTranslation(241, String.Empty, String.Empty, String.Empty)
        ViewImageTagsButton.Text = AppState.GetTranslation(243, String.Empty, String.Empty, String.Empty)
        FolderTreeGroup.Text = AppState.GetTranslation(216, String.Empty, String.Empty, String.Empty)
        FolderGroupBox.Text = AppState.GetTranslation(119, String.Empty, String.Empty, String.Empty)
        FilterGroup.Text = AppState.GetTranslation(111, String.Empty, String.Empty, String.Empty)
        CompareGroup.Text = AppState.GetTranslation(112, String.Empty, String.Empty, String.Empty)
        SizeRangeGroup.Text = AppState.GetTranslation(217, String.Empty, String.Empty, String.Empty)
        DateOptionsGroup.Text = AppState.GetTranslation(218, String.Empty, String.Empty, String.Empty)
        FFSelButton.Text = AppState.GetTranslation(6, String.Empty, String.Empty, String.Empty)
        IncludeLabel.Text = AppState.GetTranslation(279, String.Empty, String.Empty, String.Empty)
        ExcludeLabel.Text = AppState.GetTranslation(280, String.Empty, String.Empty, String.Empty)
        SameCRC.Text = AppState.GetTranslation(113, String.Empty, String.Empty, String.Empty)
        SameDate.Text = AppState.GetTranslation(116, String.Empty, String.Empty, String.Empty)
        SameCrDateChk.Text = AppState.GetTranslation(110, String.Empty, String.Empty, String.Empty)
        SameName.Text = AppState.GetTranslation(114, String.Empty, String.Empty, String.Empty)
        SameSize.Text = AppState.GetTranslation(115, String.Empty, String.Empty, String.Empty)
        MinLbl.Text = AppState.GetTranslation(117, String.Empty, String.Empty, String.Empty)
        MaxLbl.Text = AppState.GetTranslation(118, String.Empty, String.Empty, String.Empty)
        SameArtistMP3.Text = AppState.GetTranslation(121, String.Empty, String.Empty, String.Empty)
        SameTitleMP3.Text = AppState.GetTranslation(122, String.Empty, String.Empty, String.Empty)
        SameAlbumMP3.Text = AppState.GetTranslation(123, String.Empty, String.Empty, String.Empty)
        AnySizeCheck.Text = AppState.GetTranslation(219, String.Empty, String.Empty, String.Empty)
        AnyDateRadio.Text = AppState.GetTranslation(220, String.Empty, String.Empty, String.Empty)
        LastWriteDateRadio.Text = AppState.GetTranslation(221, String.Empty, String.Empty, String.Empty)
        CreationDateRadio.Text = AppState.GetTranslation(222, String.Empty, String.Empty, String.Empty)
        MinDateLbl.Text = AppState.GetTranslation(223, String.Empty, String.Empty, String.Empty)
        MaxDateLbl.Text = AppState.GetTranslation(224, String.Empty, String.Empty, String.Empty)

        'Update Menus
        menuFileMenu.Text = AppState.GetTranslation(138, String.Empty, String.Empty, String.Empty)
        ' mExit reuses id 106, the text of ExitToolButton. mPreview reuses id 102 from
        ' PreviewToolButton and adds the shared ending, so each menu item and toolbar button pair
        ' shows the same wording.
        mImport.Text = AppState.GetTranslation(142, String.Empty, String.Empty, String.Empty)
        mExport.Text = AppState.GetTranslation(143, String.Empty, String.Empty, String.Empty)
        mExportMarked.Text = AppState.GetTranslation(144, String.Empty, String.Empty, String.Empty)
        mExit.Text = AppState.GetTranslation(106, String.Empty, String.Empty, String.Empty)
        mView.Text = AppState.GetTranslation(139, String.Empty, String.Empty, String.Empty)
        mPreview.Text = AppState.GetTranslation(102, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        ScanWindowItem.Text = AppState.GetTranslation(120, String.Empty, String.Empty, String.Empty)
        RemoveMissingMenuItem.Text = AppState.GetTranslation(205, String.Empty, String.Empty, String.Empty)
        IgnoreReparseItem.Text = AppState.GetTranslation(206, String.Empty, String.Empty, String.Empty)
        CountHardLinksItem.Text = AppState.GetTranslation(207, String.Empty, String.Empty, String.Empty)
        FuzzyNamesItem.Text = AppState.GetTranslation(208, String.Empty, String.Empty, String.Empty)
        PhoneticNamesItem.Text = AppState.GetTranslation(209, String.Empty, String.Empty, String.Empty)
        EditDistanceItem.Text = AppState.GetTranslation(210, String.Empty, String.Empty, String.Empty)
        ReadImageTagsItem.Text = AppState.GetTranslation(212, String.Empty, String.Empty, String.Empty)
        ReadMp3TagsItem.Text = AppState.GetTranslation(211, String.Empty, String.Empty, String.Empty)
        RemoveOrphansItem.Text = AppState.GetTranslation(184, String.Empty, String.Empty, String.Empty)
        OptionsDialogItem.Text = AppState.GetTranslation(109, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        menuOptionsMenu.Text = AppState.GetTranslation(140, String.Empty, String.Empty, String.Empty)
        mScanSubChk.Text = AppState.GetTranslation(145, String.Empty, String.Empty, String.Empty)
        mSysScan.Text = AppState.GetTranslation(146, String.Empty, String.Empty, String.Empty)
        mIgZero.Text = AppState.GetTranslation(147, String.Empty, String.Empty, String.Empty)
        mIgHardLink.Text = AppState.GetTranslation(148, String.Empty, String.Empty, String.Empty)
        ' Caption is translation 69, a separator taken from ResourceStrings2, and then the Windows
        ' folder path held in AppState. mProgfiles on the next line is built the same way with the
        ' Program Files folder.
        mWinSys.Text = AppState.GetTranslation(69, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441338458) & AppState.WindowsDirectory
        mProgfiles.Text = AppState.GetTranslation(69, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441338458) & AppState.ProgramFilesDirectory
        ' When ProgramFilesRoot differs from ProgramFilesDirectory, the root is appended after
        ' another resource separator, so the item names both folders. When they are equal the
        ' caption keeps a single path.
        If AppState.ProgramFilesRoot <> AppState.ProgramFilesDirectory Then mProgfiles.Text = mProgfiles.Text & ResourceStrings2.GetString(1441346035) & AppState.ProgramFilesRoot
        mExeDll.Text = AppState.GetTranslation(153, String.Empty, String.Empty, String.Empty)
        mSelLang.Text = AppState.GetTranslation(149, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        menuHelp.Text = AppState.GetTranslation(141, String.Empty, String.Empty, String.Empty)
        mInstruct.Text = AppState.GetTranslation(150, String.Empty, String.Empty, String.Empty)
        mVisitWeb.Text = AppState.GetTranslation(151, String.Empty, String.Empty, String.Empty)
        mUpdates.Text = AppState.GetTranslation(186, String.Empty, String.Empty, String.Empty)
        mAbout.Text = AppState.GetTranslation(152, String.Empty, String.Empty, String.Empty)

        'Update ListView Menu
        ManualEnterItem.Text = AppState.GetTranslation(127, String.Empty, String.Empty, String.Empty)
        ContextBrowseItem.Text = AppState.GetTranslation(126, String.Empty, String.Empty, String.Empty)
        ContextAddItem.Text = AppState.GetTranslation(125, String.Empty, String.Empty, String.Empty)
        OpenFileItem.Text = AppState.GetTranslation(93, String.Empty, String.Empty, String.Empty)
        OpenFolderItem.Text = AppState.GetTranslation(99, String.Empty, String.Empty, String.Empty)

        MarkMenuItem.Text = AppState.GetTranslation(249, String.Empty, String.Empty, String.Empty)
        MarkAllByTypeItem.Text = AppState.GetTranslation(246, String.Empty, String.Empty, String.Empty)

        MarkAllFolderItem.Text = AppState.GetTranslation(251, String.Empty, String.Empty, String.Empty)
        MarkAllFolderTreeItem.Text = AppState.GetTranslation(252, String.Empty, String.Empty, String.Empty)
        MarkMasterFolderItem.Text = AppState.GetTranslation(253, String.Empty, String.Empty, String.Empty)
        MarkMasterFolderSubsItem.Text = AppState.GetTranslation(254, String.Empty, String.Empty, String.Empty)
        UnmarkMenuItem.Text = AppState.GetTranslation(250, String.Empty, String.Empty, String.Empty)
        UnmarkAllByTypeItem.Text = AppState.GetTranslation(247, String.Empty, String.Empty, String.Empty)

        UnmarkAllFolderItem.Text = AppState.GetTranslation(255, String.Empty, String.Empty, String.Empty)
        UnmarkAllFolderTreeItem.Text = AppState.GetTranslation(256, String.Empty, String.Empty, String.Empty)
        UnmarkMasterFolderItem.Text = AppState.GetTranslation(257, String.Empty, String.Empty, String.Empty)
        UnmarkMasterFolderSubsItem.Text = AppState.GetTranslation(258, String.Empty, String.Empty, String.Empty)

        InvertMarksItem.Text = AppState.GetTranslation(98, String.Empty, String.Empty, String.Empty)
        MarkAllSelectedItem.Text = AppState.GetTranslation(96, String.Empty, String.Empty, String.Empty)
        UnmarkAllItem.Text = AppState.GetTranslation(269, String.Empty, String.Empty, String.Empty)
        UnmarkAllSelectedItem.Text = AppState.GetTranslation(97, String.Empty, String.Empty, String.Empty)

        JumpPrevMarkedItem.Text = AppState.GetTranslation(259, String.Empty, String.Empty, String.Empty)
        JumpNextMarkedItem.Text = AppState.GetTranslation(260, String.Empty, String.Empty, String.Empty)
        SelectionDialogItem.Text = AppState.GetTranslation(101, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        RemoveMarkedItem.Text = AppState.GetTranslation(263, String.Empty, String.Empty, String.Empty)
        RemoveSelectedItem.Text = AppState.GetTranslation(262, String.Empty, String.Empty, String.Empty)
        ' RemoveMissingItem uses id 205 like RemoveMissingMenuItem, giving the context menu and
        ' the View menu the same caption for that command.
        RemoveMissingItem.Text = AppState.GetTranslation(205, String.Empty, String.Empty, String.Empty)
        PropertiesItem.Text = AppState.GetTranslation(100, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        RenameItem.Text = AppState.GetTranslation(94, String.Empty, String.Empty, String.Empty)
        BreakHardLinkItem.Text = AppState.GetTranslation(261, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441346041)
        InfoLabel.Text = AppState.GetTranslation(275, String.Empty, String.Empty, String.Empty)

        ' Tooltips are set again on each call; SetToolTip replaces any earlier text for the same
        ' control rather than adding a second hint.
        HintToolTip.SetToolTip(AddBtn, AppState.GetTranslation(107, String.Empty, String.Empty, String.Empty))
        HintToolTip.SetToolTip(RemoveBtn, AppState.GetTranslation(108, String.Empty, String.Empty, String.Empty))
        HintToolTip.SetToolTip(SelFolderBtn, AppState.GetTranslation(19, String.Empty, String.Empty, String.Empty))
        HintToolTip.SetToolTip(EnterManualButton, AppState.GetTranslation(127, String.Empty, String.Empty, String.Empty))
        HintToolTip.SetToolTip(LogoPictureBox, AppState.GetTranslation(46, String.Empty, String.Empty, String.Empty))
        HintToolTip.SetToolTip(RefreshFolderTreeButton, AppState.GetTranslation(204, String.Empty, String.Empty, String.Empty))

        ' PathListView gets its two columns in InitListColumns. The guard keeps Item(1) from being
        ' read before both columns exist, which would throw an out-of-range exception.
        If PathListView.Columns.Count > 1 Then
            With PathListView.Columns
                .Item(0).Text = AppState.GetTranslation(185, String.Empty, String.Empty, String.Empty)
                .Item(1).Text = AppState.GetTranslation(215, String.Empty, String.Empty, String.Empty)
            End With
        End If

    End Sub

    ''' <summary>
    ''' A new FilterSelectionForm is created on each click and disposed once its modal dialog
    ''' returns, so no state is kept between openings.
    ''' </summary>
    Private Sub ShowFilterSelection(ByVal sender As Object, ByVal e As EventArgs) Handles FFSelButton.Click
        Dim filterForm As New FilterSelectionForm
        filterForm.ShowDialog()
        filterForm.Dispose()
    End Sub

#End Region


#Region "Menus"


    ''' <summary>
    ''' Enables the result-dependent toolbar buttons, export items, the remove-missing item and
    ''' InfoLabel only while FileListView holds rows, and disables them when it is empty.
    ''' </summary>
    Public Sub ResetButtons()

        If FileListView.Items.Count > 0 Then
            SelectionToolButton.Enabled = True
            PreviewToolButton.Enabled = True
            ActionToolButton.Enabled = True
            mExport.Enabled = True
            mExportMarked.Enabled = True
            RemoveMissingMenuItem.Enabled = True
            InfoLabel.Enabled = True
        Else
            SelectionToolButton.Enabled = False
            PreviewToolButton.Enabled = False
            ActionToolButton.Enabled = False
            mExport.Enabled = False
            mExportMarked.Enabled = False
            RemoveMissingMenuItem.Enabled = False

            ' The view buttons are only switched off here. Turning them back on is left to
            ' SetViewButtonsEnabled, which StartDuplicateScan reaches through ViewAll before it
            ' calls this method.
            ViewAllButton.Enabled = False
            ViewMp3TagsButton.Enabled = False
            ViewGroupsButton.Enabled = False
            ViewImageTagsButton.Enabled = False

            InfoLabel.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the columns of both list views from translated headers and stored widths. It also
    ''' resets ColHidden, so every column starts out marked as visible.
    ''' </summary>
    Private Sub InitListColumns()
        'Set up ListView
        Me.FileListView.SmallImageList = ThumbnailImages
        With Me.FileListView.Columns
            ' Clearing first keeps a repeated call from appending a second set of columns. Each
            ' Add takes its width from AppState.FileListColumnWidths at the index written in that
            ' call.
            .Clear()
            .Add(AppState.GetTranslation(55, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(0))
            ' Columns are added in order, so the Item index used right after each Add always
            ' points at the column just created. Every Tag is filled from one of a few
            ' ResourceStrings2 values, and columns sharing a value share a tag.
            .Item(0).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(56, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(1))
            .Item(1).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(57, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(2))
            .Item(2).Tag = ResourceStrings2.GetString(1441345944)
            .Add(AppState.GetTranslation(221, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(14))
            .Item(3).Tag = ResourceStrings2.GetString(1441345938)
            .Add(AppState.GetTranslation(58, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(3))
            .Item(4).Tag = ResourceStrings2.GetString(1441345938)
            .Add(AppState.GetTranslation(59, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(4))
            .Item(5).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(60, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(5))
            .Item(6).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(61, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(6))
            .Item(7).Tag = ResourceStrings2.GetString(1441345959)
            .Add(AppState.GetTranslation(62, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(7))
            .Item(8).Tag = ResourceStrings2.GetString(1441345959)
            .Add(AppState.GetTranslation(63, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(8))
            .Item(9).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(64, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(9))
            .Item(10).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(65, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(10))
            .Item(11).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(66, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(11))
            .Item(12).Tag = ResourceStrings2.GetString(1441345944)
            .Add(AppState.GetTranslation(67, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(12))
            .Item(13).Tag = ResourceStrings2.GetString(1441345944)
            .Add(AppState.GetTranslation(68, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(13))
            .Item(14).Tag = ResourceStrings2.GetString(1441345959)
            .Add(AppState.GetTranslation(189, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(14))
            .Item(15).Tag = ResourceStrings2.GetString(1441345959)
            .Add(AppState.GetTranslation(190, String.Empty, String.Empty, String.Empty), AppState.FileListColumnWidths(15))
            .Item(16).Tag = ResourceStrings2.GetString(1441345959)
        End With
        ' ReDim without Preserve gives one False flag per column, indices 0 through 16 for the
        ' seventeen columns above. These match the indices that SetColumnVisible and
        ' OnColumnWidthChanging read.
        ReDim ColHidden(FileListView.Columns.Count - 1)
        ' PathListView gets two columns with widths from AppState.PathListColumnWidths, and the
        ' same image list as the results view.
        Me.PathListView.SmallImageList = ThumbnailImages
        With Me.PathListView.Columns
            .Clear()
            .Add(AppState.GetTranslation(185, String.Empty, String.Empty, String.Empty), AppState.PathListColumnWidths(0))
            .Item(0).Tag = ResourceStrings2.GetString(1441345925)
            .Add(AppState.GetTranslation(215, String.Empty, String.Empty, String.Empty), AppState.PathListColumnWidths(1))
            .Item(1).Tag = ResourceStrings2.GetString(1441345925)
        End With

    End Sub

    ''' <summary>
    ''' Disables only the button of the active view mode (1 all, 2 MP3 tags, 3 groups, 4 image tags)
    ''' so the current view cannot be chosen again. Any other value leaves all four enabled.
    ''' </summary>
    Private Sub SetViewButtonsEnabled(ByVal viewMode As Integer)
        ViewAllButton.Enabled = Not (viewMode = 1)
        ViewMp3TagsButton.Enabled = Not (viewMode = 2)
        ViewGroupsButton.Enabled = Not (viewMode = 3)
        ViewImageTagsButton.Enabled = Not (viewMode = 4)
    End Sub

    ''' <summary>
    ''' Shows result columns 1 through 16. Column 0 is never passed to SetColumnVisible, so it stays
    ''' visible in every view.
    ''' </summary>
    Public Sub ViewAll()
        SetViewButtonsEnabled(1)
        ' SuspendLayout and ResumeLayout bracket the width changes so the list lays itself out
        ' once instead of after each column.
        FileListView.SuspendLayout()
        SetColumnVisible(1, True)
        SetColumnVisible(2, True)
        SetColumnVisible(3, True)
        SetColumnVisible(4, True)
        SetColumnVisible(5, True)
        SetColumnVisible(6, True)
        SetColumnVisible(7, True)
        SetColumnVisible(8, True)
        SetColumnVisible(9, True)
        SetColumnVisible(10, True)
        SetColumnVisible(11, True)
        SetColumnVisible(12, True)
        SetColumnVisible(13, True)
        SetColumnVisible(14, True)
        SetColumnVisible(16, True)
        SetColumnVisible(15, True)
        FileListView.ResumeLayout()
    End Sub

    Private Sub OnViewAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles ViewAllButton.Click
        ViewAll()
    End Sub

    ''' <summary>
    ''' MP3 tag view: shows columns 9 through 14 and hides 1 through 8 as well as 15 and 16.
    ''' </summary>
    Private Sub OnViewModeTwoClick(ByVal sender As Object, ByVal e As EventArgs) Handles ViewMp3TagsButton.Click
        SetViewButtonsEnabled(2)
        FileListView.SuspendLayout()
        SetColumnVisible(1, False)
        SetColumnVisible(2, False)
        SetColumnVisible(3, False)
        SetColumnVisible(4, False)
        SetColumnVisible(5, False)
        SetColumnVisible(6, False)
        SetColumnVisible(7, False)
        SetColumnVisible(8, False)
        SetColumnVisible(9, True)
        SetColumnVisible(10, True)
        SetColumnVisible(11, True)
        SetColumnVisible(12, True)
        SetColumnVisible(13, True)
        SetColumnVisible(14, True)
        SetColumnVisible(16, False)
        SetColumnVisible(15, False)
        FileListView.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Group view: keeps columns 1, 7 and 8 and hides every other column from 2 to 16.
    ''' </summary>
    Private Sub OnViewModeThreeClick(ByVal sender As Object, ByVal e As EventArgs) Handles ViewGroupsButton.Click
        SetViewButtonsEnabled(3)
        FileListView.SuspendLayout()
        SetColumnVisible(1, True)
        SetColumnVisible(2, False)
        SetColumnVisible(3, False)
        SetColumnVisible(4, False)
        SetColumnVisible(5, False)
        SetColumnVisible(6, False)
        SetColumnVisible(7, True)
        SetColumnVisible(8, True)
        SetColumnVisible(9, False)
        SetColumnVisible(10, False)
        SetColumnVisible(11, False)
        SetColumnVisible(12, False)
        SetColumnVisible(13, False)
        SetColumnVisible(14, False)
        SetColumnVisible(16, False)
        SetColumnVisible(15, False)
        FileListView.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Image tag view: keeps columns 1, 15 and 16 and hides 2 through 14.
    ''' </summary>
    Private Sub OnViewModeFourClick(ByVal sender As Object, ByVal e As EventArgs) Handles ViewImageTagsButton.Click
        SetViewButtonsEnabled(4)
        FileListView.SuspendLayout()
        SetColumnVisible(1, True)
        SetColumnVisible(2, False)
        SetColumnVisible(3, False)
        SetColumnVisible(4, False)
        SetColumnVisible(5, False)
        SetColumnVisible(6, False)
        SetColumnVisible(7, False)
        SetColumnVisible(8, False)
        SetColumnVisible(9, False)
        SetColumnVisible(10, False)
        SetColumnVisible(11, False)
        SetColumnVisible(12, False)
        SetColumnVisible(13, False)
        SetColumnVisible(14, False)
        SetColumnVisible(16, True)
        SetColumnVisible(15, True)
        FileListView.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Hides a column by storing its width and setting it to zero, and shows it by restoring the
    ''' stored width. For example, if column 5 is 120 wide, hiding it saves 120 and sets the width
    ''' to 0. Hiding it again changes nothing, and showing it puts back 120.
    ''' </summary>
    Private Sub SetColumnVisible(ByVal index As Integer, ByVal visible As Boolean)
        With FileListView.Columns
            If visible Then
                ' A column that is still visible and has a non-zero width keeps its current width.
                ' Only a zero width is replaced from the stored array.
                If .Item(index).Width = 0 Then
                    .Item(index).Width = AppState.FileListColumnWidths(index)
                End If
                ColHidden(index) = False
            ElseIf Not ColHidden(index) Then
                AppState.FileListColumnWidths(index) = .Item(index).Width
                .Item(index).Width = 0
                ColHidden(index) = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows or hides the preview form owned by this window. When it is being shown and exactly one
    ''' row is selected, it loads that file if AppState.IsMediaFile accepts it and clears the image
    ''' otherwise. Any exception is reported in a message box.
    ''' </summary>
    Private Sub TogglePreview()
        Try
            If Not My.Forms.MainForm.Visible Then
                My.Forms.MainForm.Show(Me)
                ' With zero or several rows selected, the preview opens with whatever it displayed
                ' before.
                If FileListView.SelectedIndices.Count = 1 Then
                    ' The path is built from the focused row: its column 1 text is the folder and
                    ' its item text is the file name.
                    Dim filePath As String = Path.Combine(FileListView.FocusedItem.SubItems(1).Text, FileListView.FocusedItem.Text)
                    If AppState.IsMediaFile(filePath) Then
                        My.Forms.MainForm.ShowImage(filePath)
                    Else
                        My.Forms.MainForm.ClearImage()
                    End If
                End If
            Else
                ' Hiding keeps the form instance, so a later toggle shows it again rather than
                ' creating a new one.
                My.Forms.MainForm.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles mPreview.Click
        TogglePreview()
    End Sub

    ''' <summary>
    ''' The size boxes are disabled while AnySizeCheck is checked. The date pickers are disabled
    ''' while AnyDateRadio is checked. The MP3 tag options and Mp3PictureBox follow
    ''' ReadMp3TagsItem, which matches the rule used in StartDuplicateScan.
    ''' </summary>
    Private Sub UpdateFilterEnabledState()
        MinFileSizeTxt.Enabled = Not AnySizeCheck.Checked
        MaxFileSizeTxt.Enabled = Not AnySizeCheck.Checked
        MinLbl.Enabled = Not AnySizeCheck.Checked
        MaxLbl.Enabled = Not AnySizeCheck.Checked
        MaxDatePicker.Enabled = Not AnyDateRadio.Checked
        MinDatePicker.Enabled = Not AnyDateRadio.Checked
        MinDateLbl.Enabled = Not AnyDateRadio.Checked
        MaxDateLbl.Enabled = Not AnyDateRadio.Checked
        SameAlbumMP3.Enabled = ReadMp3TagsItem.Checked
        SameArtistMP3.Enabled = ReadMp3TagsItem.Checked
        SameTitleMP3.Enabled = ReadMp3TagsItem.Checked
        Mp3PictureBox.Enabled = ReadMp3TagsItem.Checked
    End Sub

    ''' <summary>
    ''' All three handlers funnel into UpdateFilterEnabledState, which recomputes every dependent
    ''' control at once, so it does not matter which input changed.
    ''' </summary>
    Private Sub OnSizeFilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AnySizeCheck.CheckedChanged
        UpdateFilterEnabledState()
    End Sub

    ''' <summary>
    ''' The handler is attached to all three date radios; only AnyDateRadio's state affects the
    ''' result, and it changes whenever another radio in its group is selected.
    ''' </summary>
    Private Sub OnDateFilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AnyDateRadio.CheckedChanged, LastWriteDateRadio.CheckedChanged, CreationDateRadio.CheckedChanged
        UpdateFilterEnabledState()
    End Sub

    Private Sub OnMp3FilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ReadMp3TagsItem.CheckedChanged
        UpdateFilterEnabledState()
    End Sub

    ''' <summary>
    ''' Opens the scan form modally without calling SetUpScanForm first, unlike StartDuplicateScan.
    ''' </summary>
    Private Sub OnScanFormClick(ByVal sender As Object, ByVal e As EventArgs) Handles ScanWindowItem.Click
        My.Forms.DC_ScanForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure with an information message: the
    ''' include filter must match a ResourceStrings2 pattern, at least one comparison must be
    ''' active, and at least one listed folder must exist. If results are already shown, the user
    ''' must confirm before continuing. The scan itself happens inside DC_ScanForm; afterwards the
    ''' view, buttons and checked count are refreshed.
    ''' </summary>
    Private Sub StartDuplicateScan()
        Dim folderCount As Integer
        Dim item As ListViewItem
        Try
            ' The pattern comes from ResourceStrings2, and a filter that does not match it stops
            ' the scan before any folder is checked.
            If Not Regex.IsMatch(FileFilter.Text, ResourceStrings2.GetString(1441345973)) Then
                MsgBox(AppState.GetTranslation(178, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' In Visual Basic, And binds tighter than Or. So the three MP3 tag options, grouped by
            ' the parentheses, count only when ReadMp3TagsItem is checked. Any other single
            ' comparison option is enough on its own.
            If Not (SameCRC.Checked Or SameName.Checked Or SameSize.Checked Or (SameAlbumMP3.Checked Or SameArtistMP3.Checked Or SameTitleMP3.Checked) And ReadMp3TagsItem.Checked Or SameCrDateChk.Checked Or SameDate.Checked) Then
                MsgBox(AppState.GetTranslation(177, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Counts only rows whose Tag equals a ResourceStrings2 value; other rows in
            ' PathListView are skipped whether or not they exist.
            folderCount = 0
            For Each item In PathListView.Items
                If item.Tag = ResourceStrings2.GetString(1441345614) Then
                    If Not Directory.Exists(item.Text) Then
                        ' A missing folder is reported but does not stop the loop. The scan goes
                        ' ahead if at least one other tagged folder exists.
                        MsgBox(item.Text & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(76, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                    Else
                        folderCount += 1
                    End If
                End If
            Next
            If folderCount = 0 Then
                MsgBox(AppState.GetTranslation(81, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' AndAlso means the overwrite question is asked only when results exist. Answering No
            ' leaves the current list untouched.
            If FileListView.Items.Count > 0 AndAlso MsgBox(AppState.GetTranslation(203, String.Empty, String.Empty, String.Empty), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' SetUpScanForm prepares the form before ShowDialog, which blocks until the scan form
            ' closes.
            My.Forms.DC_ScanForm.SetUpScanForm()
            My.Forms.DC_ScanForm.ShowDialog()
            ' Restores the idle status text, the same id that Apply_Lang uses.
            StatusLabel.Text = AppState.GetTranslation(5, String.Empty, String.Empty, String.Empty)
            ' Filter texts enter the combo histories only when the scan left rows in the list, so
            ' filters that found nothing are not remembered.
            If FileListView.Items.Count > 0 Then
                Dim filterText As String = FileFilter.Text
                AppState.AddToComboHistory(filterText, FileFilter)
                filterText = ExcludeFilter.Text
                AppState.AddToComboHistory(filterText, ExcludeFilter)
            End If
            ' ViewAll re-enables the view buttons except "all" before ResetButtons runs.
            ' UpdateCheckedCount is called with False here, unlike the True used per row in
            ' OnItemChecked.
            ViewAll()
            ResetButtons()
            UpdateCheckedCount(False)
        Catch ex As Exception
            ' Any exception during checks or the scan is shown with a ResourceStrings2 prefix and
            ' the message, and the scan is abandoned.
            MsgBox(ResourceStrings2.GetString(1441345625) & ex.Message)
        End Try
    End Sub

    Private Sub OnImportClick(ByVal sender As Object, ByVal e As EventArgs) Handles mImport.Click
        ListViewHelpers.ImportListFromCsv()
    End Sub

    ''' <summary>
    ''' Both export handlers call the same helper; the Boolean is the only difference, True for
    ''' mExportMarked.
    ''' </summary>
    Private Sub OnExportClick(ByVal sender As Object, ByVal e As EventArgs) Handles mExport.Click
        ListViewHelpers.ExportListToCsv(FileListView, False)
    End Sub

    Private Sub OnExportMarkedClick(ByVal sender As Object, ByVal e As EventArgs) Handles mExportMarked.Click
        ListViewHelpers.ExportListToCsv(FileListView, True)
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles mExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' After the modal language dialog returns, captions are rebuilt on this form and on the
    ''' preview form so both show the chosen language.
    ''' </summary>
    Private Sub OnLanguageClick(ByVal sender As Object, ByVal e As EventArgs) Handles mSelLang.Click
        My.Forms.LanguageForm.ShowDialog(Me)
        Apply_Lang()
        My.Forms.MainForm.ApplyLocalizedText()
    End Sub

    Private Sub OnAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles mAbout.Click
        My.Forms.AboutForm.ShowDialog(Me)
    End Sub

    Private Sub OnInstructionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mInstruct.Click
        ' The instructions, website and updates items differ only in the ResourceStrings2 id
        ' passed to AppState.OpenFile.
        Dim target As String = ResourceStrings2.GetString(1441345653)
        AppState.OpenFile(target)
    End Sub

    Private Sub OnWebsiteClick(ByVal sender As Object, ByVal e As EventArgs) Handles mVisitWeb.Click
        Dim target As String = ResourceStrings2.GetString(1441345849)
        AppState.OpenFile(target)
    End Sub

    Private Sub OnUpdatesClick(ByVal sender As Object, ByVal e As EventArgs) Handles mUpdates.Click
        Dim target As String = ResourceStrings2.GetString(1441345756)
        AppState.OpenFile(target)
    End Sub

    ''' <summary>
    ''' Each option item below copies its check state into the matching AppState flag when it is
    ''' clicked, so AppState reflects the menu only after a user click.
    ''' </summary>
    Private Sub OnSystemScanToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mSysScan.Click
        AppState.IgnoreSystemFiles = mSysScan.Checked
    End Sub

    Private Sub OnIgnoreHardLinkToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mIgHardLink.Click
        AppState.IgnoreHardLinks = mIgHardLink.Checked
    End Sub

    Private Sub OnIgnoreReparseToggled(ByVal sender As Object, ByVal e As EventArgs) Handles IgnoreReparseItem.Click
        AppState.IgnoreReparsePoints = IgnoreReparseItem.Checked
    End Sub

    Private Sub OnIgnoreZeroToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mIgZero.Click
        AppState.IgnoreZeroSize = mIgZero.Checked
    End Sub

    Private Sub OnWindowsFolderToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mWinSys.Click
        AppState.ProtectWindows = mWinSys.Checked
    End Sub

    Private Sub OnProgramFilesToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mProgfiles.Click
        AppState.ProtectProgramFiles = mProgfiles.Checked
    End Sub

    Private Sub OnExeDllToggled(ByVal sender As Object, ByVal e As EventArgs) Handles mExeDll.Click
        AppState.ProtectSystemDlls = mExeDll.Checked
    End Sub

    ''' <summary>
    ''' mIgHardLink can be used only while CountHardLinksItem is checked. Unchecking
    ''' CountHardLinksItem also clears mIgHardLink.
    ''' </summary>
    Private Sub OnCountHardLinksChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CountHardLinksItem.CheckedChanged
        mIgHardLink.Enabled = CountHardLinksItem.Checked
        If Not CountHardLinksItem.Checked Then
            mIgHardLink.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the toggles above: AppState.RemoveOrphans follows the item's check state at
    ''' click time.
    ''' </summary>
    Private Sub OnRemoveOrphansToggled(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveOrphansItem.Click
        AppState.RemoveOrphans = RemoveOrphansItem.Checked
    End Sub

    ''' <summary>
    ''' Called with True; the helper decides how rows are removed.
    ''' </summary>
    Private Sub OnRemoveMissingMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveMissingMenuItem.Click
        ListViewHelpers.RemoveMissingItems(True)
    End Sub

    ''' <summary>
    ''' PhoneticNamesItem and EditDistanceItem are set as an exclusive pair, and either choice turns
    ''' FuzzyNamesItem on.
    ''' </summary>
    Private Sub OnPhoneticNamesClick(ByVal sender As Object, ByVal e As EventArgs) Handles PhoneticNamesItem.Click
        PhoneticNamesItem.Checked = True
        EditDistanceItem.Checked = False
        ' CheckedChanged fires only when the value actually changes. The first choice therefore
        ' runs OnFuzzyToggled and UpdateFuzzyChk once, and later clicks with fuzzy already on do
        ' not.
        FuzzyNamesItem.Checked = True
    End Sub

    Private Sub OnEditDistanceClick(ByVal sender As Object, ByVal e As EventArgs) Handles EditDistanceItem.Click
        PhoneticNamesItem.Checked = False
        EditDistanceItem.Checked = True
        FuzzyNamesItem.Checked = True
    End Sub

    ''' <summary>
    ''' Fires for user clicks and for the programmatic Checked = True in the two handlers above.
    ''' </summary>
    Private Sub OnFuzzyToggled(ByVal sender As Object, ByVal e As EventArgs) Handles FuzzyNamesItem.CheckedChanged
        UpdateFuzzyChk()
    End Sub

    ''' <summary>
    ''' While FuzzyNamesItem is checked, the two sub-options are enabled and a suffix is appended to
    ''' the name and MP3 captions. The captions are rebuilt from their translations on every call,
    ''' so repeated calls never stack the suffix.
    ''' </summary>
    Public Sub UpdateFuzzyChk()
        If FuzzyNamesItem.Checked Then
            PhoneticNamesItem.Enabled = True
            EditDistanceItem.Enabled = True
            ' The suffix is a ResourceStrings2 piece, translation 28 and a second ResourceStrings2
            ' piece, built once and appended to all four captions.
            Dim suffix As String = ResourceStrings2.GetString(1441345710) & AppState.GetTranslation(28, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345697)
            SameName.Text = AppState.GetTranslation(114, String.Empty, String.Empty, String.Empty) & suffix
            SameArtistMP3.Text = AppState.GetTranslation(121, String.Empty, String.Empty, String.Empty) & suffix
            SameTitleMP3.Text = AppState.GetTranslation(122, String.Empty, String.Empty, String.Empty) & suffix
            SameAlbumMP3.Text = AppState.GetTranslation(123, String.Empty, String.Empty, String.Empty) & suffix
        Else
            PhoneticNamesItem.Enabled = False
            EditDistanceItem.Enabled = False
            SameName.Text = AppState.GetTranslation(114, String.Empty, String.Empty, String.Empty)
            SameArtistMP3.Text = AppState.GetTranslation(121, String.Empty, String.Empty, String.Empty)
            SameTitleMP3.Text = AppState.GetTranslation(122, String.Empty, String.Empty, String.Empty)
            SameAlbumMP3.Text = AppState.GetTranslation(123, String.Empty, String.Empty, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Starts a shell-executed process whose program and arguments both come from ResourceStrings2.
    ''' Any start failure is caught and shown as a fixed resource message.
    ''' </summary>
    Private Sub OpenHomepage(ByVal sender As Object, ByVal e As EventArgs) Handles LogoPictureBox.Click
        Dim startInfo As ProcessStartInfo
        Try
            startInfo = New ProcessStartInfo
            With startInfo
                .FileName = ResourceStrings2.GetString(1441345721)
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Normal
                .Arguments = ResourceStrings2.GetString(1441346382)
            End With
            Process.Start(startInfo)
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441346427))
        End Try
    End Sub

    ''' <summary>
    ''' Using disposes the Options form after its modal dialog closes, so each menu or toolbar
    ''' opening gets a fresh instance.
    ''' </summary>
    Private Sub ShowOptions()
        Using optionsForm As New Options
            optionsForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub OnOptionsMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsDialogItem.Click
        ShowOptions()
    End Sub

    Private Sub OnAboutButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolButton.Click
        My.Forms.AboutForm.ShowDialog()
    End Sub

    Private Sub OnStartScanClick(ByVal sender As Object, ByVal e As EventArgs) Handles StartScanButton.Click
        StartDuplicateScan()
    End Sub

    ''' <summary>
    ''' SetMenuOpts runs only after the modal DuplicateActionForm has closed.
    ''' </summary>
    Private Sub OnActionWindowClick(ByVal sender As Object, ByVal e As EventArgs) Handles ActionToolButton.Click
        My.Forms.DuplicateActionForm.ShowDialog(Me)
        SetMenuOpts()
    End Sub

    Private Sub OnPreviewToggleClick(ByVal sender As Object, ByVal e As EventArgs) Handles PreviewToolButton.Click
        TogglePreview()
    End Sub

    ''' <summary>
    ''' The selection dialog is modeless. UpdateControlStates runs first in both cases; a dialog
    ''' that is already open is brought forward with Activate, and a hidden one is shown owned by
    ''' this window.
    ''' </summary>
    Private Sub OnResultsWindowClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectionToolButton.Click
        My.Forms.SelectionDialog.UpdateControlStates()
        If My.Forms.SelectionDialog.Visible Then
            My.Forms.SelectionDialog.Activate()
        Else
            My.Forms.SelectionDialog.Show(Me)
        End If
    End Sub

    Private Sub OnOptionsButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsToolButton.Click
        ShowOptions()
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolButton.Click
        Close()
    End Sub


#End Region


#Region "ListView"

    ''' <summary>
    ''' Cancels any resize of a column flagged in ColHidden and keeps it at width zero, so a user
    ''' drag cannot reveal a hidden column or change the width SetColumnVisible saved.
    ''' </summary>
    Private Sub OnColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles FileListView.ColumnWidthChanging
        If ColHidden(e.ColumnIndex) Then
            e.NewWidth = 0
            e.Cancel = True
        End If

    End Sub

    ''' <summary>A header click sorts by that column; clicking it again flips the order.</summary>
    Private Sub OnColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FileListView.ColumnClick
        ListViewSortHelper.SortListViewColumn(FileListView, e.Column, False, False)
    End Sub

    ''' <summary>
    ''' The row's font follows its check mark. The count is updated per row only while
    ''' AllowListChkUpdate is True; bulk changes recount once afterwards.
    ''' </summary>
    Private Sub OnItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles FileListView.ItemChecked
        e.Item.Font = If(e.Item.Checked, AppState.CheckedListFont, AppState.ListFont)
        If AllowListChkUpdate Then UpdateCheckedCount(True)
    End Sub


#End Region

End Class
