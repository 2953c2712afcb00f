''' <summary>The program's own file code (FileSystemNative, HardLinkUtils, ShellFileHelper) and the action window on real files.</summary>
Public Class FileOperationTests
    <Fact>
    Public Sub LicenceCheckRefuses()
        ' SystemChecks.CheckRequirement throws for every requirement, so initialisation is
        ' expected to report failure by returning False instead of letting the exception escape.
        Assert.False(AppState.TryInitialize())
    End Sub

    <Fact>
    Public Sub HardLinksAreCountedCreatedAndBroken()
        Dim folder As String = NewFolder()
        Dim original As String = Path.Combine(folder, "a.txt")
        Dim linked As String = Path.Combine(folder, "b.txt")
        WriteFile(original, "same data")
        ' CountHardLinks counts names beyond the file itself: a fresh file gives 0, one extra link
        ' gives 1, and a path that does not exist gives -1.
        Assert.Equal(0, HardLinkUtils.CountHardLinks(original))
        ' The new link's name comes first and the existing file second; the last argument is
        ' passed as IntPtr.Zero.
        Assert.True(HardLinkUtils.CreateHardLink(linked, original, IntPtr.Zero))
        Assert.Equal(1, HardLinkUtils.CountHardLinks(original))
        ' Breaking the link through the second name must leave the original with no extra links,
        ' while the second name keeps the same content.
        HardLinkUtils.BreakHardLinks(linked)
        Assert.Equal(0, HardLinkUtils.CountHardLinks(original))
        Assert.Equal("same data", File.ReadAllText(linked))
        Assert.Equal(-1, HardLinkUtils.CountHardLinks(Path.Combine(folder, "missing.txt")))
    End Sub

    <Fact>
    Public Sub CopyAndMoveRenameOnCollision()
        Dim folder As String = NewFolder()
        Dim target As String = Path.Combine(folder, "target")
        Dim source As String = Path.Combine(folder, "song.mp3")
        WriteFile(source, "new")
        WriteFile(Path.Combine(target, "song.mp3"), "old")
        ' FOF_RENAMEONCOLLISION makes the copy land under a new name beside the existing song.mp3
        ' instead of replacing it; the other flags keep the shell from showing progress,
        ' confirmation or error windows.
        Dim flags = ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI
        ' A result of 0 means success. Afterwards the source is still there, the old file keeps
        ' its content, and the target holds two files.
        Assert.Equal(0, ShellFileHelper.CopyPath(source, target, flags))
        Assert.True(File.Exists(source))
        Assert.Equal("old", File.ReadAllText(Path.Combine(target, "song.mp3")))
        Assert.Equal(2, Directory.GetFiles(target).Length)
        ' The destination folder moved does not exist yet, so the operation is expected to create
        ' it as well as remove the source.
        Assert.Equal(0, ShellFileHelper.MovePath(source, Path.Combine(folder, "moved", "song.mp3"), flags))
        Assert.False(File.Exists(source))
        Assert.Equal("new", File.ReadAllText(Path.Combine(folder, "moved", "song.mp3")))
    End Sub

    <Fact>
    Public Sub DeleteRemovesFolderTreesAndReportsFailures()
        Dim folder As String = NewFolder()
        WriteFile(Path.Combine(folder, "sub", "x.txt"), "x")
        Assert.False(FileSystemNative.IsDirectoryEmpty(folder))
        Assert.Equal(0, ShellFileHelper.DeleteSilently(Path.Combine(folder, "sub")))
        Assert.True(FileSystemNative.IsDirectoryEmpty(folder))
        ' Deleting a path that does not exist must return a nonzero code, and GetErrorText must
        ' turn that code into a real message rather than its own failure text.
        Dim failure As Integer = ShellFileHelper.DeleteSilently(Path.Combine(folder, "missing"))
        Assert.NotEqual(0, failure)
        Assert.DoesNotContain("Format Message failed", ShellFileHelper.GetErrorText(failure))
    End Sub

    <Fact>
    Public Sub ActionWindowDeletesAndCopiesCheckedFilesAndListsFailures()
        Dim folder As String = NewFolder()
        Dim target As String = NewFolder()
        ' These are two groups of three files with equal content, so a CRC comparison puts a1 to
        ' a3 in one group and b1 to b3 in another.
        For Each name As String In {"a1.txt", "a2.txt", "a3.txt"}
            WriteFile(Path.Combine(folder, name), "aaa")
        Next
        For Each name As String In {"b1.txt", "b2.txt", "b3.txt"}
            WriteFile(Path.Combine(folder, name), "bb")
        Next
        Dim main As DC_Main = ScanFolder(folder)
        main.SameCRC.Checked = True
        RunScan(main)
        Dim row = Function(name As String) main.FileListView.Items.Cast(Of ListViewItem)().First(Function(item) item.Text = name)
        row("a2.txt").Checked = True
        row("a3.txt").Checked = True
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        Dim action As DuplicateActionForm = forms.DuplicateActionForm
        action.Show(main)
        Dim confirmations As Integer
        ' Each dialog lowers the counter by one, and while the counter is still 0 or more, the
        ' dialog's accept button is clicked and True is returned. With confirmations = 1, the
        ' first dialog is accepted (1 to 0) and a second is left unanswered (0 to -1).
        AnswerDialog = Function(dialog)
                           confirmations -= 1
                           If confirmations >= 0 Then CType(dialog.AcceptButton, Button).PerformClick()
                           Return confirmations >= 0
                       End Function

        ' With the recycle bin off, the checked a2 and a3 are deleted for good; their rows leave
        ' the list while a1 and all b rows stay.
        action.DeleteRecycleCheck.Checked = False
        confirmations = 1
        action.DeleteButton.PerformClick()
        WaitWhile(Function() action.Worker.IsBusy)
        Assert.Equal({"a1.txt"}, Directory.GetFiles(folder, "a*").Select(Function(file) Path.GetFileName(file)))
        Assert.Equal({"a1.txt", "b1.txt", "b2.txt", "b3.txt"}, RowNames(main))

        row("b1.txt").Checked = True
        action.MoveFolderText.Text = target
        confirmations = 1
        ' A copy leaves b1 in place and does not change the result list.
        action.CopyButton.PerformClick()
        WaitWhile(Function() action.Worker.IsBusy)
        Assert.Equal("bb", File.ReadAllText(Path.Combine(target, "b1.txt")))
        Assert.True(File.Exists(Path.Combine(folder, "b1.txt")))
        Assert.Equal({"a1.txt", "b1.txt", "b2.txt", "b3.txt"}, RowNames(main))

        row("b1.txt").Checked = False
        row("b2.txt").Checked = True
        ' Removing b2 from disk after the scan makes the copy fail for that file, and the failure
        ' must be named in the error list.
        File.Delete(Path.Combine(folder, "b2.txt"))
        confirmations = 1
        action.CopyButton.PerformClick()
        WaitWhile(Function() action.Worker.IsBusy)
        Assert.True(forms.ErrorList.Visible)
        Assert.Contains("b2.txt", forms.ErrorList.MessageText.Text)

        row("b2.txt").Checked = False
        row("b3.txt").Checked = True
        Dim blocked As String = NewFolder()
        ' Split on / gives an empty first element, so index 1 is the path's first folder (for
        ' example, /tmp/x gives tmp). A file of that name inside blocked keeps the retained
        ' structure from being built, so the move fails and b3 stays.
        WriteFile(Path.Combine(blocked, folder.Split("/"c)(1)), "a file where the structure needs a folder")
        action.RetainStructureCheck.Checked = True
        action.MoveFolderText.Text = blocked
        confirmations = 1
        action.MoveButton.PerformClick()
        WaitWhile(Function() action.Worker.IsBusy)
        Assert.True(action.CloseButton.Visible)
        Assert.True(File.Exists(Path.Combine(folder, "b3.txt")))

        action.RetainStructureCheck.Checked = False
        ' After b3 is moved, only the b1 and b2 rows are expected to remain, so a1, now the only
        ' row of its group, goes from the list too.
        action.HideOrphanCheck.Checked = True
        action.MoveFolderText.Text = target
        confirmations = 1
        action.MoveButton.PerformClick()
        WaitWhile(Function() action.Worker.IsBusy)
        Assert.Equal("bb", File.ReadAllText(Path.Combine(target, "b3.txt")))
        Assert.Equal({"b1.txt", "b2.txt"}, RowNames(main))
        action.Close()
        ' Clearing the default instance makes any later use of forms.DuplicateActionForm build a
        ' new window.
        forms.DuplicateActionForm = Nothing
        CloseMainWindow()
    End Sub
End Class
