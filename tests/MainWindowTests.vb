''' <summary>The main window's jobs, through its controls as the program joins them.</summary>
Public Class MainWindowTests
    <Fact>
    Public Sub EveryFormLoadsItsResources()
        Dim main As DC_Main = ShowMainWindow()
        ' The main window's image list is expected to hold 13 images once the window is shown.
        Assert.Equal(13, main.ThumbnailImages.Images.Count)
        ' Each form is built and disposed at once; building a form loads its resources, so a
        ' broken resource surfaces here as an exception.
        For Each formType As Type In {GetType(AboutForm), GetType(DC_ScanForm), GetType(DuplicateActionForm), GetType(FilterSelectionForm),
                                      GetType(MainForm), GetType(Options), GetType(SelectionDialog), GetType(LanguageForm), GetType(ErrorList)}
            Using created As Form = CType(Activator.CreateInstance(formType), Form)
                Assert.NotNull(created)
            End Using
        Next
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub SettingsWrittenByOneRunAreReadByTheNext()
        Dim folder As String = NewFolder()
        Dim main As DC_Main = ShowMainWindow()
        main.PathListView.Items.Clear()
        ' Every setting is moved off its default, so reading it back after the reload proves it
        ' was stored.
        main.AddPathLine(folder, True)
        main.mScanSubChk.Checked = False
        main.AnySizeCheck.Checked = False
        main.MinFileSizeTxt.Text = "5"
        main.FileFilter.Text = "*.jpg"
        main.SameName.Checked = True
        main.LastWriteDateRadio.Checked = True
        ' AppState.SaveSettingsFromForm runs before Save, so the controls' values are in the
        ' settings when they are written. Reload then drops what is in memory, so the second
        ' window sees only what was stored.
        AppState.SaveSettingsFromForm()
        Global.DuplicateCleaner.My.MySettings.Default.Save()
        CloseMainWindow()
        Global.DuplicateCleaner.My.MySettings.Default.Reload()
        Try
            main = ShowMainWindow()
            Assert.Equal(folder, main.PathListView.Items(0).Text)
            Assert.False(main.mScanSubChk.Checked)
            Assert.False(main.AnySizeCheck.Checked)
            Assert.Equal("5", main.MinFileSizeTxt.Text)
            Assert.Equal("*.jpg", main.FileFilter.Text)
            Assert.True(main.SameName.Checked)
            Assert.True(main.LastWriteDateRadio.Checked)
        Finally
            ' Reset returns the settings to their defaults so later tests start from them, even
            ' when an assertion above failed.
            Global.DuplicateCleaner.My.MySettings.Default.Reset()
            CloseMainWindow()
        End Try
    End Sub

    <Fact>
    Public Sub PathButtonsAddAndRemovePaths()
        Dim folder As String = NewFolder()
        Dim main As DC_Main = ShowMainWindow()
        main.PathListView.Items.Clear()
        ' The tree is walked from the node tagged / down one path segment at a time. Each node is
        ' expanded before its children are searched, and the node reached must carry the folder as
        ' its tag.
        Dim node As TreeNode = main.FolderTree.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "/")
        For Each part As String In folder.Trim("/"c).Split("/"c)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        Assert.Equal(folder, CStr(node.Tag))
        main.FolderTree.SelectedNode = node
        main.AddBtn.PerformClick()
        Assert.Equal(1, main.PathListView.Items.Count)
        ' StartsWith is used rather than Equal, so the line may carry more text after the folder.
        Assert.StartsWith(folder, main.PathListView.Items(0).Text)
        main.AddPathLine("/other", False)
        main.PathListView.Items(0).Selected = True
        ' RemoveBtn is enabled only while a row is selected; removing the selected row leaves
        ' /other and disables the button again.
        Assert.True(main.RemoveBtn.Enabled)
        main.RemoveBtn.PerformClick()
        Assert.Equal({"/other"}, main.PathListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        Assert.False(main.RemoveBtn.Enabled)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub ViewButtonsHideTheirColumns()
        Dim main As DC_Main = ShowMainWindow()
        AddResultRow(main, "a.txt", "/x/", 1)
        ' ViewAll first gives every column its width, so each button is measured from the same
        ' state. The MP3 view hides column 1, shows column 9 and disables its own button; the
        ' image view does the reverse.
        main.ViewAll()
        main.ViewMp3TagsButton.PerformClick()
        Assert.Equal(0, main.FileListView.Columns(1).Width)
        Assert.NotEqual(0, main.FileListView.Columns(9).Width)
        Assert.False(main.ViewMp3TagsButton.Enabled)
        main.ViewImageTagsButton.PerformClick()
        Assert.NotEqual(0, main.FileListView.Columns(1).Width)
        Assert.Equal(0, main.FileListView.Columns(9).Width)
        main.ViewAllButton.PerformClick()
        Assert.NotEqual(0, main.FileListView.Columns(9).Width)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub ContextMenuMarksByExtensionAndCountsCheckedRows()
        Dim main As DC_Main = ShowMainWindow()
        ' The result list shares the folder tree's context menu.
        Assert.Same(main.TreeContextMenu, main.FileListView.ContextMenuStrip)
        AddResultRow(main, "a.txt", "/x/", 1)
        AddResultRow(main, "b.txt", "/y/", 1)
        AddResultRow(main, "c.jpg", "/x/", 2)
        ' The focused row is the target of the menu actions. Marking by type from a.txt ticks both
        ' .txt rows but not c.jpg (2 ticked). Unmarking by folder from /x/ clears a.txt and c.jpg,
        ' leaving only b.txt (1 ticked).
        main.FileListView.Items(0).Selected = True
        main.FileListView.FocusedItem = main.FileListView.Items(0)
        main.MarkAllByTypeItem.PerformClick()
        Assert.Equal({True, True, False}, main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Checked).ToArray())
        Assert.Equal(2, main.ListCheckedCount)
        main.UnmarkAllFolderItem.PerformClick()
        Assert.Equal({False, True, False}, main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Checked).ToArray())
        Assert.Equal(1, main.ListCheckedCount)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub HeaderClickSortsAndASecondClickReverses()
        Dim main As DC_Main = ShowMainWindow()
        AddResultRow(main, "b.txt", "/x/", 1, "300")
        AddResultRow(main, "a.txt", "/x/", 1, "100")
        AddResultRow(main, "c.txt", "/y/", 2, "200")
        ' OnColumnClick is protected, so it is invoked through reflection to raise the same
        ' ColumnClick event a header click would.
        Dim onColumnClick = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim names = Function() main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
        ' The fifth AddResultRow argument is expected in column 2. Ascending order gives 100, 200,
        ' 300 (rows a, c, b), and a second click on the same column reverses it.
        onColumnClick.Invoke(main.FileListView, {New ColumnClickEventArgs(2)})
        Assert.Equal({"a.txt", "c.txt", "b.txt"}, names())
        onColumnClick.Invoke(main.FileListView, {New ColumnClickEventArgs(2)})
        Assert.Equal({"b.txt", "c.txt", "a.txt"}, names())
        ' The column's Tag chooses how it is compared; Text sorts by name.
        main.FileListView.Columns(0).Tag = "Text"
        onColumnClick.Invoke(main.FileListView, {New ColumnClickEventArgs(0)})
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, names())
        AddResultRow(main, "d.txt", "/y/", 10)
        ' With Size, the values compare as numbers, giving 1, 1, 2, 10; a text comparison would
        ' have put 10 before 2.
        main.FileListView.Columns(7).Tag = "Size"
        onColumnClick.Invoke(main.FileListView, {New ColumnClickEventArgs(7)})
        Assert.Equal({"1", "1", "2", "10"}, main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(7).Text).ToArray())
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub RowTickedByHandIsCountedAndTakesTheCheckedFont()
        Dim main As DC_Main = ShowMainWindow()
        ' The two fonts differ in family, size and style, so the row's font shows which one was
        ' applied.
        AppState.ListFont = New Drawing.Font(Drawing.FontFamily.GenericSansSerif, 9)
        AppState.CheckedListFont = New Drawing.Font(Drawing.FontFamily.GenericSerif, 11, Drawing.FontStyle.Bold)
        AddResultRow(main, "a.txt", "/x/", 1)
        AddResultRow(main, "b.txt", "/y/", 1)
        Dim row As ListViewItem = main.FileListView.Items(1)
        ' Ticking by hand must both raise the checked count and switch the row to CheckedListFont;
        ' unticking undoes both.
        row.Checked = True
        Assert.Equal(1, main.ListCheckedCount)
        Assert.Equal(AppState.CheckedListFont, row.Font)
        row.Checked = False
        Assert.Equal(0, main.ListCheckedCount)
        Assert.Equal(AppState.ListFont, row.Font)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub OptionsOkCarriesTheChangesAndCancelDropsThem()
        Dim main As DC_Main = ShowMainWindow()
        ' The handler takes the Options dialog opened from the menu item, changes a colour and the
        ' hash type, and presses OK, so both changes must reach AppState.
        AnswerDialog = Function(dialog)
                           Dim options As Options = CType(dialog, Options)
                           options.LRBackBtn1.BackColor = Drawing.Color.Red
                           options.HashTypeCombo.SelectedIndex = 2
                           options.OKBtn.PerformClick()
                           Return True
                       End Function
        main.OptionsDialogItem.PerformClick()
        Assert.Equal(Drawing.Color.Red, AppState.PrimaryListColor)
        Assert.Equal(2, AppState.HashType)
        ' The second run, opened from the toolbar, makes other changes and presses Cancel, so
        ' AppState must keep red and hash type 2.
        AnswerDialog = Function(dialog)
                           Dim options As Options = CType(dialog, Options)
                           options.LRBackBtn1.BackColor = Drawing.Color.Blue
                           options.HashTypeCombo.SelectedIndex = 3
                           options.Cancel.PerformClick()
                           Return True
                       End Function
        main.OptionsToolButton.PerformClick()
        Assert.Equal(Drawing.Color.Red, AppState.PrimaryListColor)
        Assert.Equal(2, AppState.HashType)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub LanguageDialogListsTheLanguagesAndLoadsTheChosenOne()
        Dim main As DC_Main = ShowMainWindow()
        ' Each language file sits in its own new folder; the test never reads their content.
        Dim files As String() = {Path.Combine(NewFolder(), "one.lng"), Path.Combine(NewFolder(), "two.lng")}
        For Each languageFile As String In files
            WriteFile(languageFile, "hidden format")
        Next
        AppState.LanguageNames = {"one", "two"}
        AppState.LanguageFilePaths = files
        main.AnySizeCheck.Text = "before"
        Dim listed As String() = Nothing
        ' Only a LanguageForm is handled: the listed names are recorded, the second entry is
        ' chosen and OK is pressed.
        AnswerDialog = Function(dialog)
                           Dim languages As LanguageForm = TryCast(dialog, LanguageForm)
                           If languages Is Nothing Then Return False
                           listed = languages.LanguageList.Items.Cast(Of String)().ToArray()
                           languages.LanguageList.SelectedIndex = 1
                           languages.OkButton.PerformClick()
                           Return True
                       End Function
        main.mSelLang.PerformClick()
        Assert.Equal({"one", "two"}, listed)
        Assert.Equal(files(1), AppState.LanguageFilePath)
        ' The caption must no longer read before, so choosing a language rewrites the window's
        ' texts.
        Assert.NotEqual("before", main.AnySizeCheck.Text)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub AboutOpensFromMenuAndToolbarAndOkClosesIt()
        Dim main As DC_Main = ShowMainWindow()
        Dim opened As New List(Of String)
        ' Each dialog's type name is recorded. Anything other than the first two AboutForm dialogs
        ' is left unanswered, so a stray dialog shows up in opened.
        AnswerDialog = Function(dialog)
                           opened.Add(dialog.GetType().Name)
                           If opened.Count > 2 OrElse TypeOf dialog IsNot AboutForm Then Return False
                           CType(dialog, AboutForm).CmdOK.PerformClick()
                           Return True
                       End Function
        main.mAbout.PerformClick()
        main.AboutToolButton.PerformClick()
        Assert.Equal({"AboutForm", "AboutForm"}, opened)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub PreviewButtonShowsThePreviewAndASecondPressHidesIt()
        Dim main As DC_Main = ShowMainWindow()
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        AddResultRow(main, "a.txt", "/x/", 1)
        ' ResetButtons is called after the row is added so the toolbar reflects that there are
        ' results.
        main.ResetButtons()
        ' The toolbar button toggles the preview window on and off; the menu item opens it again.
        main.PreviewToolButton.PerformClick()
        Assert.True(forms.MainForm.Visible)
        main.PreviewToolButton.PerformClick()
        Assert.False(forms.MainForm.Visible)
        main.mPreview.PerformClick()
        Assert.True(forms.MainForm.Visible)
        Dim folder As String = NewFolder()
        Dim picture As String = Path.Combine(folder, "a.png")
        Using image As New Drawing.Bitmap(4, 3)
            image.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        WriteFile(Path.Combine(folder, "broken.png"), "not a picture")
        ' The broken file is shown between two good ones, and the final width of 4 shows that a
        ' bad picture does not stop the next one from being displayed.
        For Each shown As String In {picture, Path.Combine(folder, "broken.png"), picture}
            forms.MainForm.ShowImage(shown)
        Next
        Assert.Equal(4, forms.MainForm.ImageBox.Image.Width)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub ToolbarOpensTheSelectionWindowOnlyWithResults()
        Dim main As DC_Main = ShowMainWindow()
        main.ResetButtons()
        ' With no rows the selection button is off; after a row is added and ResetButtons is
        ' called, it opens the window.
        Assert.False(main.SelectionToolButton.Enabled)
        AddResultRow(main, "a.txt", "/x/", 1)
        main.ResetButtons()
        main.SelectionToolButton.PerformClick()
        ' The test pumps before checking, so the window has had time to appear.
        Pump(100)
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        Assert.True(forms.SelectionDialog.Visible)
        forms.SelectionDialog.Close()
        ' Clearing the default instance lets later tests get a new SelectionDialog.
        forms.SelectionDialog = Nothing
        CloseMainWindow()
    End Sub
End Class
