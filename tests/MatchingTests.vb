''' <summary>The scan's comparisons (by content, by sound-alike names) and the phonetic text search.</summary>
Public Class MatchingTests
    ''' <summary>A main window with the settings' defaults, set to scan the given folders by content.</summary>
    Private Function ScanFolder(ByVal ParamArray folders As String()) As DC_Main
        UseDefaultSettings()
        Dim main As DC_Main = ShowMainWindow()
        main.PathListView.Items.Clear()
        For Each folder As String In folders
            main.AddPathLine(folder, True)
        Next
        main.FileFilter.Text = "*.*"
        main.ExcludeFilter.Text = String.Empty
        main.UseDateCheck.Checked = True
        main.ContentModeRadio.Checked = True
        main.FileListView.Items.Clear()
        Return main
    End Function

    Private Function RowNames(ByVal main As DC_Main) As List(Of String)
        Return main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(row) row.Text).OrderBy(Function(name) name).ToList()
    End Function

    <Fact>
    Public Sub DefaultScanByContentGroupsOnlyEqualFiles()
        Dim first As String = NewFolder()
        Dim second As String = NewFolder()
        WriteFile(Path.Combine(first, "a.txt"), "hello world")
        WriteFile(Path.Combine(second, "sub", "b.txt"), "hello world")
        WriteFile(Path.Combine(second, "c.txt"), "hello worle")
        WriteFile(Path.Combine(first, "d.txt"), "unique")
        Dim main As DC_Main = ScanFolder(first, second)
        main.mScanSubChk.Checked = True
        main.SameCRC.Checked = True
        main.SameName.Checked = False
        main.SameDate.Checked = False
        main.SameCrDateChk.Checked = False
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
