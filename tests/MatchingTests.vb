''' <summary>The scan's comparisons (by content, by sound-alike names) and the phonetic text search.</summary>
Public Class MatchingTests
    Private Function ScanFolder(ByVal folder As String) As DC_Main
        Dim main As DC_Main = ShowMainWindow()
        main.PathListView.Items.Clear()
        main.AddPathLine(folder, True)
        main.FileFilter.Text = "*.*"
        main.ExcludeFilter.Text = String.Empty
        main.UseDateCheck.Checked = True
        main.ContentModeRadio.Checked = True
        main.FileListView.Items.Clear()
        ' Under Mono there is no Windows or Program Files folder to protect (InitializePaths fails).
        AppState.ProtectWindows = False
        AppState.ProtectProgramFiles = False
        Return main
    End Function

    Private Function RowNames(ByVal main As DC_Main) As List(Of String)
        Return main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(row) row.Text).OrderBy(Function(name) name).ToList()
    End Function

    <Fact>
    Public Sub ScanByContentGroupsOnlyEqualFiles()
        Dim folder As String = NewFolder()
        WriteFile(Path.Combine(folder, "a.txt"), "hello world")
        WriteFile(Path.Combine(folder, "sub", "b.txt"), "hello world")
        WriteFile(Path.Combine(folder, "c.txt"), "hello WORLD")
        WriteFile(Path.Combine(folder, "d.txt"), "unique")
        Dim main As DC_Main = ScanFolder(folder)
        main.mScanSubChk.Checked = True
        main.SameCRC.Checked = True
        main.SameName.Checked = False
        main.SameDate.Checked = False
        main.SameCrDateChk.Checked = False
        AppState.HashType = 0
        RunScan(main)
        Assert.Equal({"a.txt", "b.txt"}, RowNames(main))
        Assert.Equal(main.FileListView.Items(0).SubItems(7).Text, main.FileListView.Items(1).SubItems(7).Text)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub ScanBySoundAlikeNames()
        Dim folder As String = NewFolder()
        WriteFile(Path.Combine(folder, "smith.txt"), "1")
        WriteFile(Path.Combine(folder, "smyth.txt"), "22")
        WriteFile(Path.Combine(folder, "jones.txt"), "333")
        Dim main As DC_Main = ScanFolder(folder)
        main.SameCRC.Checked = False
        main.SameSize.Checked = False
        main.SameName.Checked = True
        main.ReportMenuItem.Checked = True
        main.RescanMenuItem.Checked = True
        main.ReportSaveMenuItem.Checked = False
        RunScan(main)
        Assert.Equal({"smith.txt", "smyth.txt"}, RowNames(main))
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub PhoneticSearchCountsSoundAlikeWords()
        Assert.Equal(2, TextMatcher.CountMatchingWords("Smyth, Schmidt and Jones", "smith", 0, False, 2))
        Assert.Equal(3, TextMatcher.CountMatchingWords("Smith, Smyth, Schmidt and Jones", "smith", 0, True, 2))
        Assert.Equal(0, TextMatcher.CountMatchingWords("Jones and Brown", "smith", 0, True, 2))
    End Sub
End Class
