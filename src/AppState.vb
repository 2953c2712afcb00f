' Holds the program-wide options, system paths, language tables and list layout that other code
' reads, and moves them between My.Settings and the controls of the DC_Main form and
' SelectionDialog through LoadSettingsToForm and SaveSettingsFromForm. LoadLanguageFiles scans the
' application folder for language files and builds parallel arrays of display names and paths;
' LoadLanguage then fills Translations from one file, and GetTranslation reads that array and
' fills in up to three values. InitializeFileTypes builds its names through GetTranslation, so it
' gives proper names only after LoadLanguage has run. IsProtectedPath compares against the
' directories that InitializePaths records, so InitializePaths must run first. The remaining
' functions are small helpers for size text, combo history, media extensions and Unix timestamps.
Option Strict Off
Option Explicit On
Imports System.runtime.InteropServices
Imports System.IO
Imports System.ComponentModel

Module AppState

    ''' <summary>
    ''' The three Protect flags are read only by IsProtectedPath; each one enables its own directory
    ''' tests there.
    ''' </summary>
    Public ProtectWindows As Boolean
    Public ProtectProgramFiles As Boolean
    Public ProtectSystemDlls As Boolean
    Public IgnoreZeroSize As Boolean
    Public IgnoreSystemFiles As Boolean
    Public IgnoreHardLinks As Boolean
    Public IgnoreReparsePoints As Boolean
    Public DeleteToRecycleBin As Boolean
    Public RemoveEmptyFolders As Boolean
    Public RemoveOrphans As Boolean
    Public RetainFileSystem As Boolean
    Public ListFont As Font
    Public CheckedListFont As Font
    Public PrimaryListColor As Color
    Public SecondaryListColor As Color
    Public MoveFolderPath As String
    ''' <summary>
    ''' FileTypeNames and FileTypeFilters are parallel arrays: entry i of one is the display name
    ''' for entry i of the other. InitializeFileTypes fills five defaults, and LoadSettingsToForm
    ''' replaces both when saved lists exist.
    ''' </summary>
    Public FileTypeNames As String()
    Public FileTypeFilters As String()
    Public GroupCount As Integer
    Public WindowsDirectory As String
    Public ProgramFilesDirectory As String
    Public ProgramFilesRoot As String
    Public ContentMatched As Boolean
    ''' <summary>
    ''' Translations(0) holds a value from the language header section, and higher indices come from
    ''' numbered lines. Indices a file never defines stay Nothing.
    ''' </summary>
    Public Translations As String()
    Public Language As String
    Public LanguageFilePath As String
    ''' <summary>
    ''' LanguageNames and LanguageFilePaths are parallel, so index i of one belongs with index i of
    ''' the other.
    ''' </summary>
    Public LanguageNames As String()
    Public LanguageFilePaths As String()
    ''' <summary>
    ''' Default extension lists used only by InitializeFileTypes.
    ''' </summary>
    Private Ext_Music As String = ResourceStrings2.GetString(1441353957)
    Private Ext_Pictures As String = ResourceStrings2.GetString(1441353879)
    Private Ext_Text As String = ResourceStrings2.GetString(1441354581)
    Private Ext_Movies As String = ResourceStrings2.GetString(1441354619)
    Private Ext_CustomFilter As String = ResourceStrings2.GetString(1441342116)
    Public DefaultFuzzyLevel As Integer = 3
    Public HashType As Integer = 1
    ''' <summary>
    ''' Has 17 slots (0 to 16). LoadSettingsToForm fills indices 0 to 15.
    ''' </summary>
    Public FileListColumnWidths As Integer() = New Integer(16) {}
    Public PathListColumnWidths As Integer() = New Integer(1) {}
    Public StartupFailed As Boolean = False

    ''' <summary>
    ''' Returns True only when CheckRequirement returns without throwing. Any exception gives False,
    ''' and its details are dropped.
    ''' </summary>
    Public Function TryInitialize() As Boolean
        Try
            SystemChecks.CheckRequirement(ResourceStrings2.GetString(1441354534))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' UseShellExecute hands the path to the shell, which opens it with whatever the system
    ''' associates with it. ErrorDialog lets the shell show its own error window. Exceptions thrown
    ''' back to this code appear in a message box instead. The ByRef argument is not changed.
    ''' </summary>
    Public Sub OpenFile(ByRef FilePath As String)
        Dim StartInfo As ProcessStartInfo
        Try
            StartInfo = New ProcessStartInfo()
            With StartInfo
                .FileName = FilePath
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Normal
                .ErrorDialog = True
            End With
            Process.Start(StartInfo)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Substitution runs in two passes. First, each placeholder token whose value is non-empty
    ''' becomes a marker character (255, 254, 253). Then each marker becomes its value. Because of
    ''' this, text inside Value1 that looks like another token is not replaced again. An empty value
    ''' leaves its token in the text. For example, with Value1 "3" and Value2 empty, the first token
    ''' becomes "3" and the second token stays as written.
    ''' </summary>
    Public Function GetTranslation(ByVal Index As Integer, ByVal Value1 As String, ByVal Value2 As String, ByVal Value3 As String) As String
        Try
            ' An index past the end of the table gives a fallback string built around the index
            ' number. A missing table or a negative index throws, which the Catch turns into a
            ' message box and the bare number.
            If Index < Translations.Length Then
                Dim TextLine As String = Translations(Index)
                If Value1 <> String.Empty Then
                    TextLine = Replace(TextLine, ResourceStrings2.GetString(1441354703), Chr(255))
                End If
                If Value2 <> String.Empty Then
                    TextLine = Replace(TextLine, ResourceStrings2.GetString(1441354695), Chr(254))
                End If
                If Value3 <> String.Empty Then
                    TextLine = Replace(TextLine, ResourceStrings2.GetString(1441342116), Chr(253))
                End If
                If Value1 <> String.Empty Then
                    TextLine = Replace(TextLine, Chr(255), Value1)
                End If
                If Value2 <> String.Empty Then
                    TextLine = Replace(TextLine, Chr(254), Value2)
                End If
                If Value3 <> String.Empty Then
                    TextLine = Replace(TextLine, Chr(253), Value3)
                End If
                Return TextLine
            End If
            Return ResourceStrings2.GetString(1441354719) & CStr(Index) & ResourceStrings2.GetString(1441345697)
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441354705) & CStr(Index) & ResourceStrings2.GetString(1441354629) & Err.Description)
            Return CStr(Index)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds LanguageNames and LanguageFilePaths from every matching file in the application
    ''' folder. Only the name key in the header section is read here. LanguageFilePath is set to the
    ''' file whose name matches the saved Language, ready for LoadLanguage.
    ''' </summary>
    Public Sub LoadLanguageFiles()
        Dim Section As String
        Dim Files As String()
        Dim FileName As String
        Dim Count As Integer
        Dim Folder, LangName, KeyName, Line As String
        Try
            Language = My.Settings.Language
            LangName = String.Empty
            Section = String.Empty
            Folder = My.Application.Info.DirectoryPath
            ' Count starts at -1 so the first name found lands at index 0. Both arrays start with
            ' one empty slot, so they still have one element when no file has a name key.
            Count = -1
            ReDim LanguageFilePaths(0)
            ReDim LanguageNames(0)
            Files = Directory.GetFiles(Folder, ResourceStrings2.GetString(1441354654))
            For Each FileName In Files
                Using Reader As New StreamReader(FileName, System.Text.Encoding.Default)
                    Do
                        Line = Reader.ReadLine()
                        ' A line whose first character is the section marker becomes the current
                        ' section. Every following line is read against it until the next marker.
                        If Left(Line, 1) = ResourceStrings2.GetString(1441354665) Then
                            Section = Line
                        Else
                            Select Case Section
                                Case ResourceStrings2.GetString(1441354657)
                                    If InStr(Line, ResourceStrings2.GetString(1441354676)) > 0 Then
                                        ' Split cuts at every separator. Element 0 is the key and
                                        ' element 1 is only the text up to a second separator, if
                                        ' there is one.
                                        KeyName = Split(Line, ResourceStrings2.GetString(1441354676))(0)
                                        If KeyName = ResourceStrings2.GetString(1441354316) Then
                                            LangName = Split(Line, ResourceStrings2.GetString(1441354676))(1)
                                            Count = Count + 1
                                            ' ReDim Preserve grows both arrays together by one
                                            ' slot, which keeps them the same length.
                                            ReDim Preserve LanguageFilePaths(Count)
                                            ReDim Preserve LanguageNames(Count)
                                            LanguageFilePaths(Count) = FileName
                                            LanguageNames(Count) = LangName
                                        End If
                                    End If
                            End Select
                        End If
                    Loop While Line IsNot Nothing
                    Reader.Close()
                End Using
                ' Runs once per file after reading. It compares the most recent name key seen with
                ' the saved Language.
                If LangName = Language Then
                    LanguageFilePath = FileName
                End If
            Next
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441354332) & Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Clears Translations and reloads it from one language file. The header section provides the
    ''' language name and entry 0, and the numbered section provides entries 1 and up. Language ends
    ''' up as the file's own name key, not the name it was chosen by.
    ''' </summary>
    Public Sub LoadLanguage(ByRef FilePath As String)
        Dim Index As Integer
        Dim Section, LangName, KeyName, Line As String
        Try
            ReDim Translations(0)
            LangName = String.Empty
            ' VB string equality treats Nothing as empty, so a Nothing path also ends here.
            ' Translations then keeps a single empty slot and Language is cleared.
            If FilePath = String.Empty Then
                Language = String.Empty
                Exit Sub
            End If
            Array.Clear(Translations, 0, Translations.Length)
            Section = Nothing
            Using Reader As New StreamReader(FilePath, System.Text.Encoding.Default)
                Do
                    Line = Reader.ReadLine()
                    ' Lines starting with the comment character are skipped before any section or
                    ' key test.
                    If Left(Line, 1) <> ResourceStrings2.GetString(1441354249) Then
                        If Left(Line, 1) = ResourceStrings2.GetString(1441354665) Then
                            Section = Line
                        Else
                            Select Case Section
                                Case ResourceStrings2.GetString(1441354657)
                                    If InStr(Line, ResourceStrings2.GetString(1441354676)) > 0 Then
                                        KeyName = Split(Line, ResourceStrings2.GetString(1441354676))(0)
                                        If KeyName = ResourceStrings2.GetString(1441354316) Then
                                            LangName = Split(Line, ResourceStrings2.GetString(1441354676))(1)
                                        End If
                                        If KeyName = ResourceStrings2.GetString(1441354241) Then
                                            Translations(0) = Split(Line, ResourceStrings2.GetString(1441354676))(1)
                                        End If
                                    End If
                                Case ResourceStrings2.GetString(1441354259)
                                    If InStr(Line, ResourceStrings2.GetString(1441354676)) > 0 Then
                                        ' Val reads leading digits only, so a key of "12abc" gives
                                        ' 12. A key that is not numeric gives 0, and the test
                                        ' below ignores it.
                                        Index = CInt(Val(Split(Line, ResourceStrings2.GetString(1441354676))(0)))
                                        If Index > 0 Then
                                            ' The array grows to exactly the highest index seen,
                                            ' so lines may come in any order. After keys 5 and
                                            ' then 200, it has 201 slots and 6 to 199 stay
                                            ' Nothing. A repeated index keeps the later line.
                                            If Index > Translations.Length - 1 Then
                                                ReDim Preserve Translations(Index)
                                            End If
                                            Translations(Index) = Split(Line, ResourceStrings2.GetString(1441354676))(1)
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                Loop While Line IsNot Nothing
                Reader.Close()
            End Using
            Language = LangName
            ' The user is warned when a file has no name key, but the translations already read
            ' are still used.
            If LangName = String.Empty Then
                MsgBox(ResourceStrings2.GetString(1441354303))
            End If
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441354434) & FilePath & ResourceStrings2.GetString(1441345606) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies saved settings into the module fields and the controls of DC_Main and
    ''' SelectionDialog. Everything runs in one Try, so the first setting that throws stops all the
    ''' steps after it and shows a single message.
    ''' </summary>
    Public Sub LoadSettingsToForm()
        Try
            My.Forms.DC_Main.mScanSubChk.Checked = My.Settings.ScanSub

            IgnoreZeroSize = My.Settings.IgnoreZero
            ProtectWindows = My.Settings.ProtectWin
            ProtectSystemDlls = My.Settings.ProtectDLL
            ProtectProgramFiles = My.Settings.ProtectPF
            IgnoreHardLinks = My.Settings.IgnoreHardLinks
            My.Forms.DC_Main.CountHardLinksItem.Checked = My.Settings.CountHardLinks
            IgnoreSystemFiles = My.Settings.IgnoreSys
            IgnoreReparsePoints = My.Settings.IgnoreReparse
            HashType = My.Settings.HashType
            RemoveEmptyFolders = My.Settings.RemoveEmptyFolders
            DeleteToRecycleBin = My.Settings.DelRecycle
            RemoveOrphans = My.Settings.RemoveOrphans
            My.Forms.DC_Main.ReadImageTagsItem.Checked = My.Settings.ReadImageTags
            RetainFileSystem = My.Settings.RetainFS

            MoveFolderPath = My.Settings.MoveFolder
            ListFont = My.Settings.ListFont
            CheckedListFont = My.Settings.ListFontChecked
            ' Phonetic is checked by default. FuzzyMatching 0 leaves the fuzzy item as it is, 1
            ' checks it, and any other value checks fuzzy plus edit distance and clears phonetic.
            ' This matches the encoding in SaveSettingsFromForm.
            My.Forms.DC_Main.PhoneticNamesItem.Checked = True
            If My.Settings.FuzzyMatching = 0 Then
            ElseIf My.Settings.FuzzyMatching = 1 Then
                My.Forms.DC_Main.FuzzyNamesItem.Checked = True
            Else
                My.Forms.DC_Main.FuzzyNamesItem.Checked = True
                My.Forms.DC_Main.EditDistanceItem.Checked = True
                My.Forms.DC_Main.PhoneticNamesItem.Checked = False
            End If
            PrimaryListColor = My.Settings.ListColour1
            SecondaryListColor = My.Settings.ListColour2


            If Not IsNothing(My.Settings.PathList) Then
                For i As Integer = 0 To My.Settings.PathList.Count - 1
                    Dim anEntry As String
                    Dim isStandard As Boolean = False
                    anEntry = My.Settings.PathList(i)
                    ' PathFlags runs parallel to PathList and holds the text of each path item's
                    ' Tag. Only the exact string "True" marks an entry as standard. PathFlags
                    ' needs at least as many entries as PathList, or indexing throws and the rest
                    ' of loading is skipped.
                    If My.Settings.PathFlags(i) = "True" Then
                        isStandard = True
                    End If
                    My.Forms.DC_Main.AddPathLine(anEntry, isStandard)
                Next
            End If

            If Not IsNothing(My.Settings.FilterList) Then
                Dim anEntry As String
                Dim anEntryEnumerator As System.Collections.Specialized.StringEnumerator = My.Settings.FilterList.GetEnumerator
                While anEntryEnumerator.MoveNext
                    anEntry = anEntryEnumerator.Current
                    My.Forms.DC_Main.FileFilter.Items.Add(anEntry)
                End While
            End If
            My.Forms.DC_Main.FileFilter.Text = My.Settings.FileFilter_current

            If Not IsNothing(My.Settings.ExcludeList) Then
                Dim anEntry As String
                Dim anEntryEnumerator As System.Collections.Specialized.StringEnumerator = My.Settings.ExcludeList.GetEnumerator
                While anEntryEnumerator.MoveNext
                    anEntry = anEntryEnumerator.Current
                    My.Forms.DC_Main.ExcludeFilter.Items.Add(anEntry)
                End While
            End If
            My.Forms.DC_Main.ExcludeFilter.Text = My.Settings.ExcludeFilter_current

            If Not IsNothing(My.Settings.FileTypeNames) Then
                ' Both arrays are sized from the name count, and FileTypeFilters is read at the
                ' same indices. When no saved names exist, the values already in the arrays stay
                ' unchanged.
                ReDim FileTypeNames(My.Settings.FileTypeNames.Count - 1)
                ReDim FileTypeFilters(My.Settings.FileTypeNames.Count - 1)
                For i As Integer = 0 To My.Settings.FileTypeNames.Count - 1
                    FileTypeNames(i) = My.Settings.FileTypeNames(i)
                    FileTypeFilters(i) = My.Settings.FileTypeFilters(i)
                Next
            End If

            If Not IsNothing(My.Settings.SelectionPatterns) Then
                Dim anEntry As String
                Dim anEntryEnumerator As System.Collections.Specialized.StringEnumerator = My.Settings.SelectionPatterns.GetEnumerator
                While anEntryEnumerator.MoveNext
                    anEntry = anEntryEnumerator.Current
                    My.Forms.SelectionDialog.PatternComboBox.Items.Add(anEntry)
                End While
            End If
            My.Forms.DC_Main.AnySizeCheck.Checked = My.Settings.FileSizeAny
            ' Val turns the stored value into a number, so text that does not start with digits
            ' shows as 0.
            My.Forms.DC_Main.MaxFileSizeTxt.Text = Val(My.Settings.FileSizeMax)
            My.Forms.DC_Main.MinFileSizeTxt.Text = Val(My.Settings.FileSizeMin)
            ' 1 selects last-write date and 2 selects creation date. Any other value, including 0,
            ' selects any date.
            Select Case My.Settings.DateAny
                Case 1
                    My.Forms.DC_Main.LastWriteDateRadio.Checked = True
                Case 2
                    My.Forms.DC_Main.CreationDateRadio.Checked = True
                Case Else
                    My.Forms.DC_Main.AnyDateRadio.Checked = True
            End Select
            My.Forms.DC_Main.MaxDatePicker.Value = My.Settings.DateMax
            My.Forms.DC_Main.MinDatePicker.Value = My.Settings.DateMin
            My.Forms.DC_Main.ReadMp3TagsItem.Checked = My.Settings.ReadTags
            My.Forms.DC_Main.SameAlbumMP3.Checked = My.Settings.Check_Album
            My.Forms.DC_Main.SameTitleMP3.Checked = My.Settings.Check_Title
            My.Forms.DC_Main.SameArtistMP3.Checked = My.Settings.Check_Artist

            My.Forms.DC_Main.SameDate.Checked = My.Settings.Check_Mod_Date
            My.Forms.DC_Main.SameCrDateChk.Checked = My.Settings.Check_Create_Date
            My.Forms.DC_Main.SameCRC.Checked = My.Settings.Check_Hash
            My.Forms.DC_Main.SameName.Checked = My.Settings.Check_Name
            My.Forms.DC_Main.SameSize.Checked = My.Settings.Check_Size

            ' Val does not throw on non-numeric text; it gives 0. Only an element that cannot be
            ' read, such as a shorter saved collection, falls back to width 30.
            For i As Integer = 0 To 15
                Try
                    FileListColumnWidths(i) = CInt(Val(My.Settings.FileListColWidths(i)))
                Catch ex As Exception
                    FileListColumnWidths(i) = 30
                End Try
            Next
            For i As Integer = 0 To 1
                Try
                    PathListColumnWidths(i) = CInt(Val(My.Settings.PathListColWidths(i)))
                Catch ex As Exception
                    PathListColumnWidths(i) = 30
                End Try
            Next
            ' The location is saved as a Size (see SaveSettingsFromForm) and converted back to a
            ' Point here.
            My.Forms.DC_Main.Location = CType(My.Settings.Form_Location, Point)
            My.Forms.DC_Main.Size = My.Settings.Form_Size
            If My.Settings.Form_Maximized = 1 Then
                My.Forms.DC_Main.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox("Error loading program settings: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The reverse of LoadSettingsToForm: reads module fields and form controls and assigns them to
    ''' My.Settings. One Try covers all of it, so a failure partway leaves later settings holding
    ''' their old values.
    ''' </summary>
    Public Sub SaveSettingsFromForm()
        Try
            My.Settings.Language = Language
            My.Settings.ScanSub = My.Forms.DC_Main.mScanSubChk.Checked
            My.Settings.IgnoreZero = IgnoreZeroSize
            My.Settings.ProtectWin = ProtectWindows
            My.Settings.ProtectDLL = ProtectSystemDlls
            My.Settings.ProtectPF = ProtectProgramFiles
            My.Settings.IgnoreSys = IgnoreSystemFiles
            My.Settings.IgnoreReparse = IgnoreReparsePoints
            My.Settings.IgnoreHardLinks = IgnoreHardLinks
            My.Settings.CountHardLinks = My.Forms.DC_Main.CountHardLinksItem.Checked
            My.Settings.RemoveEmptyFolders = RemoveEmptyFolders
            My.Settings.DelRecycle = DeleteToRecycleBin
            My.Settings.RemoveOrphans = RemoveOrphans
            My.Settings.RetainFS = RetainFileSystem
            My.Settings.MoveFolder = MoveFolderPath
            My.Settings.HashType = HashType
            My.Settings.ReadImageTags = My.Forms.DC_Main.ReadImageTagsItem.Checked
            My.Settings.ListFont = ListFont
            My.Settings.ListFontChecked = CheckedListFont

            ' Fuzzy off stores 0. When it is on, phonetic stores 1, and edit distance then
            ' overrides with 2 because it is tested second. If fuzzy is on but neither is checked,
            ' the stored value stays as it was.
            If My.Forms.DC_Main.FuzzyNamesItem.Checked = False Then
                My.Settings.FuzzyMatching = 0
            Else
                If My.Forms.DC_Main.PhoneticNamesItem.Checked = True Then
                    My.Settings.FuzzyMatching = 1
                End If
                If My.Forms.DC_Main.EditDistanceItem.Checked = True Then
                    My.Settings.FuzzyMatching = 2
                End If
            End If

            My.Settings.FileSizeAny = My.Forms.DC_Main.AnySizeCheck.Checked
            My.Settings.FileSizeMax = Val(My.Forms.DC_Main.MaxFileSizeTxt.Text)
            My.Settings.FileSizeMin = Val(My.Forms.DC_Main.MinFileSizeTxt.Text)
            ' If no date radio is checked, DateAny keeps its previous value.
            If My.Forms.DC_Main.AnyDateRadio.Checked = True Then My.Settings.DateAny = 0
            If My.Forms.DC_Main.LastWriteDateRadio.Checked = True Then My.Settings.DateAny = 1
            If My.Forms.DC_Main.CreationDateRadio.Checked = True Then My.Settings.DateAny = 2
            My.Settings.DateMax = My.Forms.DC_Main.MaxDatePicker.Value
            My.Settings.DateMin = My.Forms.DC_Main.MinDatePicker.Value
            My.Settings.ReadTags = My.Forms.DC_Main.ReadMp3TagsItem.Checked
            My.Settings.Check_Album = My.Forms.DC_Main.SameAlbumMP3.Checked
            My.Settings.Check_Title = My.Forms.DC_Main.SameTitleMP3.Checked
            My.Settings.Check_Artist = My.Forms.DC_Main.SameArtistMP3.Checked

            My.Settings.Check_Mod_Date = My.Forms.DC_Main.SameDate.Checked
            My.Settings.Check_Create_Date = My.Forms.DC_Main.SameCrDateChk.Checked
            My.Settings.Check_Hash = My.Forms.DC_Main.SameCRC.Checked
            My.Settings.Check_Name = My.Forms.DC_Main.SameName.Checked
            My.Settings.Check_Size = My.Forms.DC_Main.SameSize.Checked
            My.Settings.ListColour1 = PrimaryListColor
            My.Settings.ListColour2 = SecondaryListColor

            ' Widths go to the slot matching each column's index. Zero-width columns are skipped,
            ' so their last non-zero width stays stored.
            For Each ListItem As ColumnHeader In My.Forms.DC_Main.FileListView.Columns
                If ListItem.Width > 0 Then
                    My.Settings.FileListColWidths(ListItem.Index) = ListItem.Width.ToString()
                End If
            Next

            For Each ListItem As ColumnHeader In My.Forms.DC_Main.PathListView.Columns
                If ListItem.Width > 0 Then
                    My.Settings.PathListColWidths(ListItem.Index) = ListItem.Width.ToString()
                End If
            Next
            Dim ThisEntryArray As New Specialized.StringCollection
            Dim tmpEntry As String
            For Each tmpEntry In My.Forms.SelectionDialog.PatternComboBox.Items
                ThisEntryArray.Add(tmpEntry)
            Next
            My.Settings.SelectionPatterns = ThisEntryArray

            Dim PathStrings As New Specialized.StringCollection
            Dim PathFlags As New Specialized.StringCollection
            ' Paths and flags are added in the same order, which keeps the two collections
            ' parallel for LoadSettingsToForm. CStr of a Boolean True Tag gives "True", the string
            ' the loader tests for.
            For Each lvi As ListViewItem In My.Forms.DC_Main.PathListView.Items
                PathStrings.Add(lvi.Text)
                PathFlags.Add(CStr(lvi.Tag))
            Next
            My.Settings.PathList = PathStrings
            My.Settings.PathFlags = PathFlags

            ThisEntryArray = New Specialized.StringCollection
            For Each anEntry As String In My.Forms.DC_Main.FileFilter.Items
                ThisEntryArray.Add(anEntry)
            Next
            My.Settings.FilterList = ThisEntryArray
            My.Settings.FileFilter_current = My.Forms.DC_Main.FileFilter.Text

            ThisEntryArray = New Specialized.StringCollection
            For Each anEntry As String In My.Forms.DC_Main.ExcludeFilter.Items
                ThisEntryArray.Add(anEntry)
            Next
            My.Settings.ExcludeList = ThisEntryArray
            My.Settings.ExcludeFilter_current = My.Forms.DC_Main.ExcludeFilter.Text

            PathStrings = New Specialized.StringCollection
            PathStrings.AddRange(FileTypeNames)
            My.Settings.FileTypeNames = PathStrings

            PathStrings = New Specialized.StringCollection
            PathStrings.AddRange(FileTypeFilters)
            My.Settings.FileTypeFilters = PathStrings

            ' A minimized window saves no placement. A maximized one saves only the flag, so the
            ' last normal location and size are kept for when it is restored.
            If My.Forms.DC_Main.WindowState <> FormWindowState.Minimized Then
                ' CShort(True) is -1, so multiplying by -1 stores 1 for maximized and 0 otherwise,
                ' the value LoadSettingsToForm tests.
                My.Settings.Form_Maximized = CShort(My.Forms.DC_Main.WindowState = FormWindowState.Maximized) * -1
                If My.Forms.DC_Main.WindowState <> FormWindowState.Maximized Then
                    ' Location is stored through a Size cast and read back with a Point cast.
                    My.Settings.Form_Location = CType(My.Forms.DC_Main.Location, Size)
                    My.Settings.Form_Size = My.Forms.DC_Main.Size
                End If
            End If

        Catch ex As Exception
            MsgBox("Error saving program settings: " & ex.Message)
        End Try
    End Sub

    Public Sub InitializePaths()
        Try
            ' The Windows directory is taken as the parent of the system directory, for example
            ' C:\Windows\System32 gives C:\Windows.
            WindowsDirectory = System.IO.Directory.GetParent(System.Environment.SystemDirectory).FullName
            ProgramFilesDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            If ProgramFilesDirectory.Contains("(x86)") Then
                ProgramFilesRoot = ProgramFilesDirectory.Substring(0, ProgramFilesDirectory.Length - 6) 'Strip " (x86)" from the end if we are on a 64 bit OS.
            Else
                ProgramFilesRoot = ProgramFilesDirectory
            End If
        Catch ex As Exception
            MsgBox("Error gettings DuplicateCleaner roots: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In VB, And binds tighter than Or, so each flag gates only its own InStr test. Matches are
    ''' case-insensitive and may occur anywhere in the path. For example, "c:\windows\x.txt" matches
    ''' "C:\Windows". InStr returns its start position for an empty search string, so if
    ''' InitializePaths has not set the directories, any path counts as protected under the matching
    ''' flag.
    ''' </summary>
    Public Function IsProtectedPath(ByVal sPath As String) As Boolean
        If ProtectProgramFiles And InStr(1, sPath, ProgramFilesDirectory, vbTextCompare) > 0 Or ProtectProgramFiles And InStr(1, sPath, ProgramFilesRoot, vbTextCompare) > 0 Or ProtectWindows And InStr(1, sPath, WindowsDirectory, vbTextCompare) > 0 Or ProtectSystemDlls And InStr(1, sPath, ResourceStrings2.GetString(1441357162), vbTextCompare) > 0 Or ProtectSystemDlls And InStr(1, sPath, ResourceStrings2.GetString(1441357183), vbTextCompare) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Picks the largest unit of 1024, 1024², or 1024³ that the size reaches, and formats the
    ''' quotient with FormatSizeNumber. For example, 1536 gives 1.5 and "1.50 KB", and 2048 gives "2
    ''' KB". Sizes under 1024 print as they are, and zero or negative sizes give "0 Bytes".
    ''' </summary>
    Public Function FormatFileSize(ByVal Size As Double) As String
        Try
            If Size <= 0.0 Then Return "0 Bytes"
            If Size >= 1073741824.0 Then
                FormatFileSize = FormatSizeNumber(Size / 1073741824.0) & " GB"
            Else
                If Size >= 1048576.0 Then
                    FormatFileSize = FormatSizeNumber(Size / 1048576.0) & " MB"
                Else
                    If Size >= 1024.0 Then
                        FormatFileSize = FormatSizeNumber(Size / 1024.0) & " KB"
                    Else
                        FormatFileSize = CStr(Size) & " Bytes"
                    End If
                End If
            End If
        Catch ex As Exception
            Return "?"
        End Try
    End Function

    ''' <summary>
    ''' With Option Strict Off, the Double is converted to text before Integer.TryParse. A whole
    ''' number such as 2 parses and prints with no decimals, while 1.5 fails and falls through to
    ''' the rules below. Values of 100 or more are rounded to whole numbers (146.48 gives "146").
    ''' From 10 up they get one decimal place, and below 10 they get two.
    ''' </summary>
    Private Function FormatSizeNumber(ByVal Value As Double) As String
        If Integer.TryParse(Value, Nothing) Then
            Return CStr(Int(Value))
        ElseIf Value >= 100 Then
            Return Format(CInt(Value), String.Empty)
        ElseIf Value >= 10 Then
            Return Format(Value, "0.0")
        Else
            Return Format(Value, "0.00")
        End If
    End Function


    ''' <summary>
    ''' Adds new non-empty entries at the top so the newest appears first. An entry that is already
    ''' present is left where it is. Items.Contains uses string equality, so entries differing only
    ''' in case are kept separately.
    ''' </summary>
    Public Sub AddToComboHistory(ByRef FilterString As String, ByRef AddTo As ComboBox)
        Try
            If FilterString <> String.Empty Then
                If Not AddTo.Items.Contains(FilterString) Then
                    AddTo.Items.Insert(0, FilterString)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error adding filter item: " & ex.Message)
        End Try
    End Sub

    Public Function IsMediaFile(ByRef sPath As String) As Boolean
        Try
            ' GetExtension includes the dot and is lowercased before comparison. A path with no
            ' extension gives an empty string and returns False. A null path throws on ToLower and
            ' is caught as False.
            Select Case System.IO.Path.GetExtension(sPath).ToLower
                Case ResourceStrings2.GetString(1441357304), ResourceStrings2.GetString(1441357197), ResourceStrings2.GetString(1441357190), ResourceStrings2.GetString(1441357211), ResourceStrings2.GetString(1441357231), ResourceStrings2.GetString(1441357216), ResourceStrings2.GetString(1441357237), ResourceStrings2.GetString(1441356878), ResourceStrings2.GetString(1441356867), ResourceStrings2.GetString(1441356884), ResourceStrings2.GetString(1441356905)
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets both file-type arrays to the five defaults. Each default extension list is paired
    ''' with the translated name at the same index (translation entries 197, 198, 195, 196 and 199
    ''' in that order).
    ''' </summary>
    Public Sub InitializeFileTypes()
        ReDim FileTypeFilters(4)
        ReDim FileTypeNames(4)
        FileTypeFilters(0) = Ext_Movies
        FileTypeFilters(1) = Ext_Music
        FileTypeFilters(2) = Ext_Pictures
        FileTypeFilters(3) = Ext_Text
        FileTypeFilters(4) = Ext_CustomFilter
        FileTypeNames(0) = GetTranslation(197, String.Empty, String.Empty, String.Empty)
        FileTypeNames(1) = GetTranslation(198, String.Empty, String.Empty, String.Empty)
        FileTypeNames(2) = GetTranslation(195, String.Empty, String.Empty, String.Empty)
        FileTypeNames(3) = GetTranslation(196, String.Empty, String.Empty, String.Empty)
        FileTypeNames(4) = GetTranslation(199, String.Empty, String.Empty, String.Empty)
    End Sub

    Public Function ToUnixTime(ByVal value As Date) As Integer
        ' The epoch is built with an unspecified kind, and ToLocalTime treats that as UTC and
        ' converts it to local time. Subtracting it from a local value gives seconds since the
        ' epoch, rounded to the nearest second.
        Dim TimeStart As Date = New Date(1970, 1, 1, 0, 0, 0, 0)
        ' Return the total seconds (which is a UNIX timestamp)
        Return CInt(Math.Round((value - TimeStart.ToLocalTime()).TotalSeconds, 0))
    End Function

End Module
