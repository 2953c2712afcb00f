''' <summary>The scan's comparisons and filters, the selection assistant on its results, and the phonetic text search.</summary>
Public Class MatchingTests
    ''' <summary>
    ''' With subfolders included and content as the only criterion, a.txt and sub/b.txt form one
    ''' group. c.txt has the same length but a different last character, and d.txt has no partner,
    ''' so neither of them appears.
    ''' </summary>
    <Fact>
    Public Sub DefaultScanByContentGroupsOnlyEqualFiles()
        Dim first As String = NewFolder()
        Dim second As String = NewFolder()
        WriteFile(Path.Combine(first, "a.txt"), "hello world")
        WriteFile(Path.Combine(second, "sub", "b.txt"), "hello world")
        WriteFile(Path.Combine(second, "c.txt"), "hello worle")
        WriteFile(Path.Combine(first, "d.txt"), "unique")
        ' ScanFolder loads the default settings, replaces the path list with these two folders and
        ' clears any earlier results.
        Dim main As DC_Main = ScanFolder(first, second)
        ' Without the subfolder scan, second/sub/b.txt would never be reached, and a.txt would be
        ' left without a match.
        main.mScanSubChk.Checked = True
        main.SameCRC.Checked = True
        ' Turning off the name and both date criteria lets equal content alone decide the
        ' grouping. The two files differ in name and folder and may differ in timestamps.
        main.SameName.Checked = False
        main.SameDate.Checked = False
        main.SameCrDateChk.Checked = False
        RunScan(main)
        Assert.Equal({"a.txt", "b.txt"}, RowNames(main))
        ' Column 7 holds the group number, so equal text here shows that both rows landed in one
        ' group.
        Assert.Equal(main.FileListView.Items(0).SubItems(7).Text, main.FileListView.Items(1).SubItems(7).Text)
        CloseMainWindow()
    End Sub

    ''' <summary>
    ''' The three files have sizes of 1, 2 and 3 bytes and different contents. For that reason size
    ''' and content comparison are switched off, leaving names as the only criterion.
    ''' </summary>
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
        main.FuzzyNamesItem.Checked = True
        main.PhoneticNamesItem.Checked = True
        ' Only the phonetic name comparison is left on, so smith and smyth pair up by sound while
        ' jones matches nothing.
        main.EditDistanceItem.Checked = False
        RunScan(main)
        Assert.Equal({"smith.txt", "smyth.txt"}, RowNames(main))
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub IncludeExcludeSizeAndDateFiltersChangeWhatTheScanGroups()
        Dim folder As String = NewFolder()
        For Each name As String In {"small1.txt", "small2.txt", "data1.log", "data2.log"}
            WriteFile(Path.Combine(folder, name), "same")
        Next
        For Each name As String In {"small1.txt", "small2.txt"}
            ' The small files get a write time ten days ahead, which puts them outside any date
            ' range that ends tomorrow.
            File.SetLastWriteTime(Path.Combine(folder, name), DateTime.Now.AddDays(10))
        Next
        For Each name As String In {"big1.txt", "big2.txt"}
            ' The big files are 3000 bytes each, against the 4 bytes of every "same" file, so the
            ' size range can separate the two sets.
            WriteFile(Path.Combine(folder, name), New String("b"c, 3000))
        Next
        Dim main As DC_Main = ScanFolder(folder)
        main.FileFilter.Text = "*.txt"
        RunScan(main)
        Assert.Equal({"big1.txt", "big2.txt", "small1.txt", "small2.txt"}, RowNames(main))
        main.FileFilter.Text = "*.*"
        main.ExcludeFilter.Text = "small*"
        RunScan(main)
        Assert.Equal({"big1.txt", "big2.txt", "data1.log", "data2.log"}, RowNames(main))
        main.ExcludeFilter.Text = String.Empty
        main.AnySizeCheck.Checked = False
        ' OnKeyPress is protected, so reflection is used to simulate typing into the size box.
        ' Backspace must pass through, while a letter must be marked Handled and therefore
        ' rejected.
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each key As Char In {ControlChars.Back, "x"c}
            Dim press As New KeyPressEventArgs(key)
            onKeyPress.Invoke(main.MinFileSizeTxt, {press})
            Assert.Equal(key = "x"c, press.Handled)
        Next
        main.MinFileSizeTxt.Text = "0"
        main.MaxFileSizeTxt.Text = "1"
        ' The range 0 to 1 keeps the four 4-byte files and drops the two 3000-byte ones.
        RunScan(main)
        Assert.Equal({"data1.log", "data2.log", "small1.txt", "small2.txt"}, RowNames(main))
        main.AnySizeCheck.Checked = True
        main.LastWriteDateRadio.Checked = True
        main.MinDatePicker.Value = New DateTime(2010, 1, 1)
        main.MaxDatePicker.Value = DateTime.Now.AddDays(1)
        RunScan(main)
        ' With last-write dates from 2010 to tomorrow, the small files fall out because of their
        ' future write time.
        Assert.Equal({"big1.txt", "big2.txt", "data1.log", "data2.log"}, RowNames(main))
        main.CreationDateRadio.Checked = True
        ' Every file was created during this test, so by creation date all six files are in range.
        RunScan(main)
        Assert.Equal(6, RowNames(main).Count)
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub FileTypeWindowPutsASavedTypeBackIntoTheFilter()
        Dim main As DC_Main = ShowMainWindow()
        main.FileFilter.Text = "*.abc;*.xyz"
        ' Pressing Save first opens an input box for the name. This handler therefore gets called
        ' for two dialogs and tells them apart by type.
        AnswerDialog = Function(dialog)
                           Dim types As FilterSelectionForm = TryCast(dialog, FilterSelectionForm)
                           If types Is Nothing Then ' the input box asking for the new type's name
                               dialog.Controls.OfType(Of TextBox)().First().Text = "Mine"
                               CType(dialog.AcceptButton, Button).PerformClick()
                           Else
                               types.SaveButton.PerformClick()
                               types.OkButton.PerformClick()
                           End If
                           Return True
                       End Function
        main.FFSelButton.PerformClick()
        main.FileFilter.Text = "*.*"
        ' The second round picks the saved type "Mine" from the list. Confirming it must put its
        ' pattern back in place of "*.*".
        AnswerDialog = Function(dialog)
                           Dim types As FilterSelectionForm = CType(dialog, FilterSelectionForm)
                           types.FilterList.SelectedIndex = types.FilterList.Items.IndexOf("Mine")
                           types.OkButton.PerformClick()
                           Return True
                       End Function
        main.FFSelButton.PerformClick()
        Assert.Equal("*.abc;*.xyz", main.FileFilter.Text)
        CloseMainWindow()
    End Sub

    ''' <summary>
    ''' Grouping by name gives x.txt with sizes 1 and 2, and y.txt with sizes 3, 4 and 2. Leaving
    ''' the largest file in each group unchecked leaves sizes 1, 2 and 3 checked.
    ''' </summary>
    <Fact>
    Public Sub SelectionAssistantChecksAllButTheLargestInEachGroup()
        Dim first As String = NewFolder()
        Dim second As String = NewFolder()
        WriteFile(Path.Combine(first, "x.txt"), "1")
        WriteFile(Path.Combine(second, "x.txt"), "22")
        WriteFile(Path.Combine(first, "y.txt"), "333")
        WriteFile(Path.Combine(second, "y.txt"), "4444")
        WriteFile(Path.Combine(second, "sub", "y.txt"), "55")
        Dim main As DC_Main = ScanFolder(first, second)
        main.mScanSubChk.Checked = True
        main.SameCRC.Checked = False
        main.SameSize.Checked = False
        main.SameName.Checked = True
        main.FuzzyNamesItem.Checked = False
        RunScan(main)
        main.SelectionToolButton.PerformClick()
        Dim selection As SelectionDialog = Global.DuplicateCleaner.My.MyProject.Forms.SelectionDialog
        selection.SmallestValueOption.Checked = True
        selection.GenerateSelectButton.PerformClick()
        ' Sizes are read from the Tag of column 2 as strings, so the ordering is by text. That is
        ' enough for single digits.
        Dim checkedSizes = main.FileListView.CheckedItems.Cast(Of ListViewItem)().Select(Function(row) CStr(row.SubItems(2).Tag)).OrderBy(Function(size) size)
        Assert.Equal({"1", "2", "3"}, checkedSizes)
        Assert.Equal(3, main.ListCheckedCount)
        selection.Close()
        ' Clearing the form instance means the next use of the dialog gets a new one.
        Global.DuplicateCleaner.My.MyProject.Forms.SelectionDialog = Nothing
        CloseMainWindow()
    End Sub

    <Fact>
    Public Sub PhoneticSearchCountsSoundAlikeWords()
        ' Both Smyth and Schmidt count as sound-alikes of "smith", and Jones does not.
        Assert.Equal(2, TextMatcher.CountMatchingWords("Smyth, Schmidt and Jones", "smith", 0, False, 2))
        Assert.Equal(3, TextMatcher.CountMatchingWords("Smith, Smyth, Schmidt and Jones", "smith", 0, True, 2))
        Assert.Equal(0, TextMatcher.CountMatchingWords("Jones and Brown", "smith", 0, True, 2))
    End Sub
End Class
