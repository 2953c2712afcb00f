' Runs a duplicate-file scan on the BackgroundWorker BW1 and hands the matches to the main form
' DC_Main. SetUpScanForm resets the form and sets StartScanOnShow, and the Shown event then calls
' _GoScan, which copies the main form's settings into a ScanOptions value, fills DC_ScanLst with
' the root folders and starts the worker. DC_Scan walks the folders breadth-first into parallel
' per-file arrays, compares each ungrouped file with the files after it to assign group numbers,
' and builds one ListViewItem per grouped file into DC_DupesLst. Progress reaches the UI through
' ReportProgress, where negative values switch the bar's mode, and DC_Scan_Completed adds the
' items to DC_Main.FileListView and shows the totals before _GoScan_Finished releases the shared
' arrays and restores the main window. Option Compare Text makes every string =, <> and Like in
' this file ignore case, so name, tag and filter matching are all case-insensitive.
Option Compare Text

Public Class DC_ScanForm

    ''' <summary>
    ''' ListViewItems built by the worker, one per grouped file that survives the hard-link filter.
    ''' The completion handler copies them into the main list, and _GoScan_Finished then clears this
    ''' list; the items stay in the ListView.
    ''' </summary>
    Dim DC_DupesLst As ArrayList
    ''' <summary>
    ''' Created and started in _GoScan just before the worker runs, and stopped in the completion
    ''' handler, which shows the elapsed time as hh:mm:ss.
    ''' </summary>
    Dim DC_Timer As Stopwatch
    ''' <summary>
    ''' Folder queue for the walk. _GoScan puts the roots at the front, each ending in a backslash,
    ''' and the walk appends subfolders in the same form. It grows 25 slots at a time, so slots past
    ''' the last filled one are Nothing. Each found file stores an index into this array, so it must
    ''' stay intact until the result items are built.
    ''' </summary>
    Dim DC_ScanLst() As String
    ''' <summary>
    ''' For each found file, the index of its folder in DC_ScanLst. A full path is rebuilt as
    ''' DC_ScanLst(DC_SubScanLst(i)) &amp; DC_FileLst(i).
    ''' </summary>
    Dim DC_SubScanLst() As Integer
    ''' <summary>
    ''' Bare file names of the candidate files, parallel by index to DC_SubScanLst and to the
    ''' worker's local size, date and tag arrays.
    ''' </summary>
    Dim DC_FileLst() As String
    Dim StartScanOnShow As Boolean = False
    ''' <summary>
    ''' Like patterns tested against file names. Tags are read only for files that match one of
    ''' them, both when collecting candidates and when building result rows.
    ''' </summary>
    Dim DupMusicExt() As String = {ResourceStrings2.GetString(1441348977), ResourceStrings2.GetString(1441348869), _
                                   ResourceStrings2.GetString(1441348889), ResourceStrings2.GetString(1441348909), _
                                   ResourceStrings2.GetString(1441348897), ResourceStrings2.GetString(1441348917), _
                                   ResourceStrings2.GetString(1441349064), ResourceStrings2.GetString(1441349084)}
    Dim StatsMsg As String = String.Empty

    ''' <summary>
    ''' Borrows the icon and logo image from DC_Main and sets the translated captions. Cancel stays
    ''' disabled until _GoScan starts a scan.
    ''' </summary>
    Private Sub DC_ScanForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = DC_Main.Icon
        Me.ScanIcon.Image = DC_Main.LogoPictureBox.Image
        CancelBtn.Enabled = False

        Apply_Lang()
    End Sub
    Private Sub DC_ScanForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' StartScanOnShow is set by SetUpScanForm, so each setup starts exactly one scan when the form is
        ' shown.
        If StartScanOnShow Then
            StartScanOnShow = False
            ' RunWorkerAsync throws InvalidOperationException on a busy worker, so the IsBusy test
            ' keeps a second Shown event from starting an overlapping scan.
            If Not BW1.IsBusy Then _GoScan()
        End If

    End Sub
    ''' <summary>
    ''' While the worker runs, a close by the user asks for confirmation. Yes requests cancellation
    ''' and lets the form close; No cancels the close. Closes for other reasons pass through without
    ''' asking. CancelAsync only sets CancellationPending, so the worker stops at its next check.
    ''' </summary>
    Private Sub DC_ScanForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BW1.IsBusy And e.CloseReason = CloseReason.UserClosing Then
            If MsgBox(AppState.GetTranslation(179, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                BW1.CancelAsync()
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the four fixed captions from the translation table by numeric id. The other labels are
    ''' filled while scanning.
    ''' </summary>
    Public Sub Apply_Lang()
        CloseBtn.Text = AppState.GetTranslation(4, String.Empty, String.Empty, String.Empty)
        ProgressGroup.Text = AppState.GetTranslation(227, String.Empty, String.Empty, String.Empty)
        InfoGroup.Text = AppState.GetTranslation(228, String.Empty, String.Empty, String.Empty)
        CancelBtn.Text = AppState.GetTranslation(104, String.Empty, String.Empty, String.Empty)
    End Sub
#Region "Backgroundworker Scan"
    ''' <summary>
    ''' A snapshot of the main form's settings, taken on the UI thread in _GoScan and passed as the
    ''' worker argument, so the worker reads no controls. A pair of files counts as a duplicate only
    ''' when all CheckCount enabled criteria hold.
    ''' </summary>
    Private Structure ScanOptions
        Dim DupCheck_IncludeSub As Boolean
        Dim DupCheck_ID3 As Boolean
        Dim DupCheck_HardLinks As Boolean
        Dim DupCheck_ImageTags As Boolean
        ''' <summary>
        ''' 0 compares names and tags exactly, 1 compares phonetic codes, and 2 uses edit distance
        ''' below AppState.DefaultFuzzyLevel.
        ''' </summary>
        Dim DupCheck_MatchMode As Integer
        ''' <summary>
        ''' Highest used index in ExcludeFolderLst, which is filled from index 1.
        ''' </summary>
        Dim ExcludeFoldersCnt As Integer
        Dim CheckSameCrc As Boolean
        Dim CheckSameSize As Boolean
        Dim CheckSameName As Boolean
        Dim CheckSameDate As Boolean
        Dim CheckSameCrDate As Boolean
        Dim CheckSameMp3Title As Boolean
        Dim CheckSameMp3Artist As Boolean
        Dim CheckSameMp3Albm As Boolean
        ''' <summary>
        ''' Bytes, converted from the KB entered on the main form. A MaxFileSize of -1 means there
        ''' is no upper bound.
        ''' </summary>
        Dim MinFileSize As Double
        Dim MaxFileSize As Double
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        ''' <summary>
        ''' 0 applies no date filter, 1 filters on last-write time and 2 on creation time, between
        ''' StartDate and EndDate.
        ''' </summary>
        Dim DateType As Integer
        Dim CheckCount As Integer
        ''' <summary>
        ''' Include and exclude name patterns, split on ";" and trimmed. Each count is the array
        ''' length.
        ''' </summary>
        Dim ScanFiltersLst() As String
        Dim ScanFiltersCnt As Integer
        Dim ExcludeFiltersLst() As String
        Dim ExcludeFiltersCnt As Integer
        Dim ExcludeFolderLst() As String
    End Structure
    ''' <summary>
    ''' Text for the four progress labels and the caption, sent as ReportProgress user state and
    ''' copied to the controls by DC_Scan_Progress.
    ''' </summary>
    Private Structure ProgressState
        Dim Lbl1 As String
        Dim Lbl2 As String
        Dim Lbl3 As String
        Dim Lbl4 As String
        Dim Title As String
    End Structure
    ''' <summary>
    ''' Returned through e.Result. TotalSize sums only the listed duplicates, while TotalSizeStr
    ''' formats the size of every candidate file. Index is the comparison loop's final index and
    ''' F_Count the number of candidates.
    ''' </summary>
    Private Structure ScanResult
        Dim TotalSizeStr As String
        Dim Index As Integer
        Dim F_Count As Integer
        Dim TotalSize As Decimal
    End Structure
    ''' <summary>
    ''' Runs on the worker thread in three phases: walk the queued folders and collect candidate
    ''' files, compare candidates to assign group numbers, and build the result items. Progress
    ''' codes are -1 for marquee, -2 for text only, -3 for the switch to block mode, and 0 to 100
    ''' for a percentage.
    ''' </summary>
    Private Sub DC_Scan(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        Dim ShouldAdd As Boolean
        Dim Mp3Bitrate As Integer
        Dim UnmetCriteria As Integer
        Dim ShowFilename As String
        Dim Curr_Path As String
        Dim DupFileCount As Integer
        Dim Mp3Length As Single
        Dim CurrCreateTime As DateTime
        Dim CurrLastWriteTime As DateTime
        Dim FileName As String
        Dim FileSize As Decimal
        Dim PartCrcMatch As Boolean
        Dim HardLinks As Integer
        Dim hFile As Integer
        Dim CurrIndex As Integer
        Dim CurrentIndex As Integer
        Dim CurrIndexMark As Integer
        Dim NewItem As ListViewItem
        Dim FilterMatch As Boolean
        Dim FoundSameSize As Boolean
        Dim CompareTime As DateTime
        Dim ResultLst() As String
        Dim ScanResultOut As ScanResult

        ' A structure, so each ReportProgress call boxes a copy, and later edits to TextOut do not
        ' change text already queued for the UI.
        Dim TextOut As ProgressState = Nothing
        Dim CurrentCrc As String = String.Empty
        Dim CurrentCrcDup As String = String.Empty
        Dim DupArtist As String = String.Empty
        Dim DupTitle As String = String.Empty
        Dim DupAlbum As String = String.Empty
        ' Local per-file arrays, parallel to DC_FileLst. They start with one slot and grow with it
        ' in steps of 500.
        Dim DupSize(0) As Decimal
        Dim DupCreateTime(0) As DateTime
        Dim DupLastWriteTime(0) As DateTime
        Dim FileID3_Title(0) As String
        Dim FileID3_Album(0) As String
        Dim FileID3_Artist(0) As String
        Dim FindData As FileSystemNative.FindFileData = Nothing
        Dim CurrDir As String = String.Empty
        ' Index of the last filled queue slot. _GoScan sizes DC_ScanLst exactly to the roots, so
        ' UBound is the last root at the start.
        Dim LastFolderIndex As Integer = UBound(DC_ScanLst)
        Dim CurrentFolder As Integer = 0
        Dim FoundCount As Integer = 0
        Dim TotalSize As Decimal = 0
        Dim _BW As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim args As ScanOptions = DirectCast(e.Argument, ScanOptions)

        TextOut.Title = AppState.GetTranslation(229, String.Empty, String.Empty, String.Empty)
        TextOut.Lbl1 = AppState.GetTranslation(135, String.Empty, String.Empty, String.Empty)
        _BW.ReportProgress(-1, TextOut)

        Do
            ' Reports the folder count every 50 folders with code -2, so the bar stays in marquee
            ' mode and only the text changes.
            If CurrentFolder Mod 50 = 0 Then
                TextOut.Lbl2 = AppState.GetTranslation(136, CStr(CurrentFolder), String.Empty, String.Empty)
                _BW.ReportProgress(-2, TextOut)
            End If
            If _BW.CancellationPending Then
                Exit Do
            End If

            ' The \\?\ prefix lets the wide Win32 find functions accept paths longer than
            ' MAX_PATH. A UNC root such as \\srv\data\ becomes \\?\UNC\srv\data\. The appended "*"
            ' relies on each queue entry ending in a backslash.
            If Strings.Left(DC_ScanLst(CurrentFolder), 2) = "\\" Then
                CurrDir = "\\?\UNC\" & DC_ScanLst(CurrentFolder).Substring(2)
            Else
                CurrDir = "\\?\" & DC_ScanLst(CurrentFolder)
            End If

            hFile = -1
            Try
                ' A handle of -1 means the folder could not be listed. Any exception for a folder
                ' is swallowed, its search handle closed, and the walk continues with the next one.
                hFile = CInt(FileSystemNative.FindFirstFileW(CurrDir & "*", FindData))

                If Not hFile = -1 Then
                    Do
                        FileName = Strings.Left(FindData.FileName, CInt(FileSystemNative.lstrlenA(FindData.FileName)))
                        ' Curr_Path is the plain path without the \\?\ prefix, and it is the form
                        ' stored in the queue and used for exclusion tests.
                        Curr_Path = DC_ScanLst(CurrentFolder) & FileName
                        ' System-attributed entries, files and folders alike, are skipped when
                        ' IgnoreSystemFiles is set.
                        If Not ((FindData.FileAttributes And IO.FileAttributes.System) > 0 And AppState.IgnoreSystemFiles) Then
                            If (FindData.FileAttributes And IO.FileAttributes.Directory) > 0 Then
                                ' "." and ".." are skipped, and reparse points are skipped when
                                ' IgnoreReparsePoints is set. Without DupCheck_IncludeSub no
                                ' subfolder is queued, so only the roots' own files are collected.
                                If Not FileName = "." And Not FileName = ".." AndAlso Not ((FindData.FileAttributes And IO.FileAttributes.ReparsePoint) > 0 And AppState.IgnoreReparsePoints) AndAlso args.DupCheck_IncludeSub Then
                                    ShouldAdd = True
                                    If args.ExcludeFoldersCnt > 0 Then
                                        For CurrIndex = 0 To args.ExcludeFoldersCnt
                                            ' ExcludeFolderLst is filled from index 1, and slot 0 is
                                            ' Nothing and never equals a path. Entries are
                                            ' lowercase with a trailing separator, matching the
                                            ' form built here. An excluded folder is never queued,
                                            ' so nothing below it is walked.
                                            If Curr_Path.ToLower & "\" = args.ExcludeFolderLst(CurrIndex) Then
                                                ShouldAdd = False
                                            End If
                                        Next
                                    End If
                                    If ShouldAdd Then
                                        ' The queue grows by 25 when full. New folders go on the
                                        ' end, and the outer Loop Until rereads LastFolderIndex,
                                        ' so they are walked after everything queued before them,
                                        ' breadth-first.
                                        If LastFolderIndex = UBound(DC_ScanLst) Then
                                            ReDim Preserve DC_ScanLst(LastFolderIndex + 25)
                                        End If
                                        LastFolderIndex += 1
                                        DC_ScanLst(LastFolderIndex) = Curr_Path & "\"
                                    End If
                                End If
                            Else
                                'New file found
                                FilterMatch = False
                                For CurrIndex = 0 To args.ScanFiltersCnt - 1
                                    If FileName Like args.ScanFiltersLst(CurrIndex) Then
                                        FilterMatch = True
                                        Exit For
                                    End If
                                Next
                                For CurrIndex = 0 To args.ExcludeFiltersCnt - 1
                                    If FileName Like args.ExcludeFiltersLst(CurrIndex) Then
                                        FilterMatch = False
                                        Exit For
                                    End If
                                Next
                                If FilterMatch Then
                                    ' The size is rebuilt from the high and low 32-bit halves
                                    ' reported by the find API.
                                    FileSize = FileSystemNative.ComputeFileSize(FindData.FileSizeHigh, FindData.FileSizeLow)
                                    ' FILETIME halves arrive as signed Int32. Masking the low half
                                    ' with &HFFFFFFFF undoes sign extension: a low half of -1
                                    ' becomes 4294967295 before it is added to the shifted high
                                    ' half. FromFileTime yields local time.
                                    CurrLastWriteTime = DateTime.FromFileTime((CLng(FindData.LastWriteTime.dwHighDateTime) << 32) + (CLng(FindData.LastWriteTime.dwLowDateTime) And &HFFFFFFFFL))
                                    CurrCreateTime = DateTime.FromFileTime((CLng(FindData.CreationTime.dwHighDateTime) << 32) + (CLng(FindData.CreationTime.dwLowDateTime) And &HFFFFFFFFL))
                                    ' Both size bounds are inclusive. For example, a minimum of 10
                                    ' KB means at least 10240 bytes. Zero-byte files are dropped
                                    ' only when IgnoreZeroSize is set.
                                    If FileSize >= args.MinFileSize And (FileSize <= args.MaxFileSize Or args.MaxFileSize = -1) And Not (FileSize = 0 And AppState.IgnoreZeroSize) Then
                                        ' And binds tighter than Or, so this reads: no date
                                        ' filter, or type 1 with last-write time in range, or type 2
                                        ' with creation time in range. Both ends of the range
                                        ' are inclusive.
                                        If args.DateType = 0 Or args.DateType = 1 And (CurrLastWriteTime >= args.StartDate And CurrLastWriteTime <= args.EndDate) Or args.DateType = 2 And (CurrCreateTime >= args.StartDate And CurrCreateTime <= args.EndDate) Then
                                            ' TotalSize sums every candidate, not only duplicates,
                                            ' and is shown as the scanned size.
                                            TotalSize += FileSize
                                            ' When the next index reaches the upper bound, every
                                            ' parallel array grows by 500 together, so one index
                                            ' stays valid in all of them. The tag arrays grow only
                                            ' when tags are enabled, because they are read only
                                            ' then.
                                            If FoundCount = UBound(DC_FileLst) Then
                                                ReDim Preserve DC_FileLst(FoundCount + 500)
                                                ReDim Preserve DC_SubScanLst(FoundCount + 500)
                                                ReDim Preserve DupSize(FoundCount + 500)
                                                ReDim Preserve DupCreateTime(FoundCount + 500)
                                                ReDim Preserve DupLastWriteTime(FoundCount + 500)
                                                If args.DupCheck_ID3 Then
                                                    ReDim Preserve FileID3_Title(FoundCount + 500)
                                                    ReDim Preserve FileID3_Artist(FoundCount + 500)
                                                    ReDim Preserve FileID3_Album(FoundCount + 500)
                                                End If
                                            End If
                                            DC_FileLst(FoundCount) = FileName
                                            DC_SubScanLst(FoundCount) = CurrentFolder
                                            DupSize(FoundCount) = FileSize
                                            DupCreateTime(FoundCount) = CurrCreateTime
                                            DupLastWriteTime(FoundCount) = CurrLastWriteTime
                                            ' Tags are stored only when a tag criterion is on and
                                            ' the name matches a DupMusicExt pattern; otherwise
                                            ' the slots stay Nothing. The getters take no path and
                                            ' return data from the preceding ReadTags call, so the
                                            ' read and the three gets must stay together.
                                            If args.DupCheck_ID3 AndAlso (args.CheckSameMp3Artist Or args.CheckSameMp3Title Or args.CheckSameMp3Albm) Then
                                                FilterMatch = False
                                                For Each Curr_Filter As String In DupMusicExt
                                                    If FileName Like Curr_Filter Then
                                                        FilterMatch = True
                                                        Exit For
                                                    End If
                                                Next
                                                If FilterMatch Then
                                                    SystemChecks.ReadTags(Curr_Path)
                                                    FileID3_Title(FoundCount) = SystemChecks.GetTitle()
                                                    FileID3_Artist(FoundCount) = SystemChecks.GetArtist()
                                                    FileID3_Album(FoundCount) = SystemChecks.GetAlbum()
                                                End If
                                            End If
                                            FoundCount += 1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Loop While FileSystemNative.FindNextFileW(CUInt(hFile), FindData) <> 0
                    FileSystemNative.FindClose(CType(hFile, IntPtr))
                End If

            Catch ex As Exception
                If Not hFile = -1 Then FileSystemNative.FindClose(CType(hFile, IntPtr))
            End Try
            ' The index advances even after a failure, so one unreadable folder cannot stall the
            ' walk.
            CurrentFolder += 1
        Loop Until CurrentFolder > LastFolderIndex

        ' Starts the comparison phase. Code -3 switches the bar to blocks at 0 and shows the
        ' groups icon.
        TextOut.Lbl1 = AppState.GetTranslation(137, String.Empty, String.Empty, String.Empty)
        TextOut.Lbl2 = String.Empty
        TextOut.Lbl3 = AppState.GetTranslation(181, CStr(0), String.Empty, String.Empty)
        TextOut.Lbl4 = String.Empty
        _BW.ReportProgress(-3, TextOut)

        ' Sized FoundCount + 1, so the slot at FoundCount holds no file and its group stays 0.
        ' DupCrc and DupPartCrc cache each file's hashes, and DupGroup holds its
        ' group number.
        Dim DupCrc(FoundCount) As String
        Dim DupPartCrc(FoundCount) As String
        Dim DupGroup(FoundCount) As Integer
        Dim CurrentPartCrc As String = String.Empty
        Dim CurrentPartCrcDup As String = String.Empty
        Dim CurrentNameCode As PhoneticCode = Nothing
        Dim OtherCode As PhoneticCode = Nothing
        Dim DupArtistCode As PhoneticCode = Nothing
        Dim DupTitleCode As PhoneticCode = Nothing
        Dim DupAlbumCode As PhoneticCode = Nothing
        Dim DupTotalSize As Decimal = 0
        Dim PartCrcCount As Integer = 0
        Dim FullCrcCount As Integer = 0
        Dim PartCrcMismatches As Integer = 0
        Dim ContentComparer As FileContentComparer = New FileContentComparer
        Dim ExifInfo As ExifReader = New ExifReader
        Dim CurrentSizeStr As String = AppState.FormatFileSize(TotalSize)
        Dim ScanCriteria_Msg As String = vbNewLine & AppState.GetTranslation(270, String.Empty, String.Empty, String.Empty) & vbNewLine
        ' Each file not yet in a group becomes the reference and is compared only with files after
        ' it. A file already grouped is skipped as a reference, because an earlier reference has
        ' already matched it.
        For CurrentIndex = 0 To FoundCount - 1
            ' Text is refreshed at indexes 1, 6, 11 and so on. The percentage divides by
            ' FoundCount - 1, so with 101 files index 51 reports 51. Errors in reporting are
            ' swallowed so that progress text can never end the scan.
            If CurrentIndex Mod 5 = 1 Then
                Try
                    TextOut.Lbl2 = AppState.GetTranslation(180, CStr(Math.Round(CurrentIndex / FoundCount * 100, 1)) & " % [File: " & CStr(CurrentIndex) & "/" & CStr(FoundCount), String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & CurrentSizeStr & ResourceStrings2.GetString(1441345697)
                    TextOut.Title = CStr(Math.Round(CurrentIndex / FoundCount * 100, 1)) & ScanCriteria_Msg
                    ' GroupCount is the number of groups created so far.
                    If AppState.GroupCount > 0 Then
                        TextOut.Lbl3 = AppState.GetTranslation(181, CStr(AppState.GroupCount), String.Empty, String.Empty)
                    End If
                    _BW.ReportProgress(CInt(Int(CurrentIndex / (FoundCount - 1) * 100)), TextOut)
                Catch ex As Exception

                End Try
            End If
            If DupGroup(CurrentIndex) = 0 Then
                FileName = DC_FileLst(CurrentIndex)
                FileSize = DupSize(CurrentIndex)
                ' The reference's phonetic code is computed once here and reused against every
                ' candidate.
                If args.DupCheck_MatchMode = 1 Then
                    CurrentNameCode = PhoneticEncoder.Encode(FileName)
                End If
                CurrCreateTime = DupCreateTime(CurrentIndex)
                CurrLastWriteTime = DupLastWriteTime(CurrentIndex)
                ' Both sides of a date comparison are cut to whole seconds, so 10:15:30.7 and
                ' 10:15:30.2 both become 10:15:30 and count as equal.
                If args.CheckSameCrDate Then
                    CurrCreateTime = New DateTime(CurrCreateTime.Year, CurrCreateTime.Month, CurrCreateTime.Day, CurrCreateTime.Hour, CurrCreateTime.Minute, CurrCreateTime.Second)
                End If

                If args.CheckSameDate Then
                    CurrLastWriteTime = New DateTime(CurrLastWriteTime.Year, CurrLastWriteTime.Month, CurrLastWriteTime.Day, CurrLastWriteTime.Hour, CurrLastWriteTime.Minute, CurrLastWriteTime.Second)
                End If

                If args.DupCheck_ID3 Then
                    DupArtist = FileID3_Artist(CurrentIndex)
                    DupTitle = FileID3_Title(CurrentIndex)
                    DupAlbum = FileID3_Album(CurrentIndex)
                    If args.DupCheck_MatchMode = 1 Then
                        DupArtistCode = PhoneticEncoder.Encode(DupArtist)
                        DupTitleCode = PhoneticEncoder.Encode(DupTitle)
                        DupAlbumCode = PhoneticEncoder.Encode(DupAlbum)
                    End If
                End If

                Curr_Path = DC_ScanLst(DC_SubScanLst(CurrentIndex)) & FileName
                ' Loads the reference's cached hashes, which are empty until computed. For
                ' HashType 0 the reference path is set on ContentComparer once, and each candidate
                ' is then compared against it.
                If args.CheckSameCrc Then
                    CurrentCrc = DupCrc(CurrentIndex)
                    CurrentPartCrc = DupPartCrc(CurrentIndex)
                    If AppState.HashType = 0 Then
                        ContentComparer.SetReference(Curr_Path)
                    End If
                End If

                ' CurrIndexMark is the last same-size candidate found, and the search resumes
                ' after it. Starting one before the reference makes the search begin at the
                ' reference itself, which is skipped, so only later files are tried.
                CurrIndexMark = CurrentIndex - 1
                CurrIndex = CurrentIndex - 1

                Do
                    If _BW.CancellationPending Then
                        Exit Do
                    End If

                    ' Content and size criteria both need equal sizes, so when either is on, only
                    ' files of the reference's size can meet all criteria, and the others are
                    ' passed over. The inner loop ends when no further file of that size remains.
                    If args.CheckSameCrc Or args.CheckSameSize Then
                        FoundSameSize = False
                        For CurrIndex = CurrIndexMark + 1 To FoundCount - 1
                            If DupSize(CurrIndex) = FileSize And Not (CurrIndex = CurrentIndex) Then
                                CurrIndexMark = CurrIndex
                                FoundSameSize = True
                                Exit For
                            End If
                        Next
                        If Not FoundSameSize Then
                            Exit Do
                        End If
                    Else
                        ' With no size-based criterion, every later file is visited in turn.
                        CurrIndex += 1
                    End If
                    ' Each met criterion decrements the counter, and zero means all were met. With
                    ' name and date enabled (CheckCount 2), a file matching both reaches 0 and is
                    ' grouped; a name-only match stays at 1.
                    UnmetCriteria = args.CheckCount

                    ' Keeps the reference from being compared with itself on the first step of the
                    ' plain path.
                    If Not CurrIndex = CurrentIndex Then
                        If args.CheckSameName Then
                            If args.DupCheck_MatchMode = 0 Then
                                ' Under Option Compare Text, "Photo.JPG" and "photo.jpg" count as
                                ' the same name.
                                If DC_FileLst(CurrIndex) = FileName Then
                                    UnmetCriteria -= 1
                                End If
                            ElseIf args.DupCheck_MatchMode = 1 Then
                                OtherCode = PhoneticEncoder.Encode(DC_FileLst(CurrIndex))
                                ' Names match when any of the four primary/alternate pairings
                                ' agree. The ElseIf lets the criterion count only once.
                                If CurrentNameCode.Primary = OtherCode.Primary Or CurrentNameCode.Primary = OtherCode.Alternate Then
                                    UnmetCriteria -= 1
                                ElseIf CurrentNameCode.Alternate = OtherCode.Primary Or CurrentNameCode.Alternate = OtherCode.Alternate Then
                                    UnmetCriteria -= 1
                                End If
                            ElseIf args.DupCheck_MatchMode = 2 Then
                                ' The distance must be strictly below DefaultFuzzyLevel. With a
                                ' level of 3, "report1.doc" and "report2.doc" (distance 1) match.
                                If TextMatcher.LevenshteinDistance(DC_FileLst(CurrIndex), FileName) < AppState.DefaultFuzzyLevel Then
                                    UnmetCriteria -= 1
                                End If
                            End If
                        End If
                        If args.CheckSameDate Then
                            CompareTime = New DateTime(DupLastWriteTime(CurrIndex).Year, DupLastWriteTime(CurrIndex).Month, DupLastWriteTime(CurrIndex).Day, DupLastWriteTime(CurrIndex).Hour, DupLastWriteTime(CurrIndex).Minute, DupLastWriteTime(CurrIndex).Second)
                            If CompareTime = CurrLastWriteTime Then
                                UnmetCriteria -= 1
                            End If
                        End If
                        If args.CheckSameCrDate Then
                            CompareTime = New DateTime(DupCreateTime(CurrIndex).Year, DupCreateTime(CurrIndex).Month, DupCreateTime(CurrIndex).Day, DupCreateTime(CurrIndex).Hour, DupCreateTime(CurrIndex).Minute, DupCreateTime(CurrIndex).Second)
                            If CompareTime = CurrCreateTime Then
                                UnmetCriteria -= 1
                            End If
                        End If

                        ' Equal size is already assured when the size search picked this file, but
                        ' the test still supplies this criterion's decrement.
                        If args.CheckSameSize Then
                            If DupSize(CurrIndex) = FileSize Then
                                UnmetCriteria -= 1
                            End If
                        End If
                        If args.CheckSameCrc Then
                            If DupSize(CurrIndex) = FileSize Then
                                ' HashType 0 compares contents directly through ContentComparer;
                                ' the other types compare cached hash strings.
                                If AppState.HashType = 0 Then
                                    ContentComparer.CompareFile(DC_ScanLst(DC_SubScanLst(CurrIndex)) & DC_FileLst(CurrIndex))
                                    If ContentComparer.IsMatch() Then
                                        UnmetCriteria -= 1
                                    End If
                                Else
                                    ' Files over 40000 bytes compare the 40000-argument hash
                                    ' first, cached per file in DupPartCrc. Only when those
                                    ' agree is the 0-argument hash computed and cached in
                                    ' DupCrc, so each file is hashed at most once per kind.
                                    PartCrcMatch = True
                                    If FileSize > 40000 Then
                                        If CurrentPartCrc = String.Empty Then
                                            CurrentPartCrc = FileHasher.ComputeFileHash(Curr_Path, 40000)
                                            PartCrcCount += 1
                                            DupPartCrc(CurrentIndex) = CurrentPartCrc
                                        End If
                                        CurrentPartCrcDup = DupPartCrc(CurrIndex)
                                        If CurrentPartCrcDup = String.Empty Then
                                            CurrentPartCrcDup = FileHasher.ComputeFileHash(DC_ScanLst(DC_SubScanLst(CurrIndex)) & DC_FileLst(CurrIndex), 40000)
                                            PartCrcCount += 1
                                            DupPartCrc(CurrIndex) = CurrentPartCrcDup
                                        End If
                                        If Not CurrentPartCrc = CurrentPartCrcDup Then
                                            PartCrcMatch = False
                                            PartCrcMismatches += 1
                                        End If
                                    End If
                                    If PartCrcMatch Then
                                        If CurrentCrc = String.Empty Then
                                            ' Zero-byte files are not hashed. They get a fixed
                                            ' resource string as their hash instead, and it is
                                            ' cached like a real one.
                                            If FileSize > 0 Then
                                                CurrentCrc = FileHasher.ComputeFileHash(Curr_Path, 0)
                                                FullCrcCount += 1
                                            Else
                                                CurrentCrc = ResourceStrings2.GetString(1441335270)
                                            End If
                                            ' The hash is stored both in CurrentCrc, for the rest
                                            ' of this inner loop, and in DupCrc, for when this
                                            ' file is a candidate or a result row later.
                                            DupCrc(CurrentIndex) = CurrentCrc
                                        End If
                                        CurrentCrcDup = DupCrc(CurrIndex)
                                        If CurrentCrcDup = String.Empty Then
                                            If FileSize > 0 Then
                                                CurrentCrcDup = FileHasher.ComputeFileHash(DC_ScanLst(DC_SubScanLst(CurrIndex)) & DC_FileLst(CurrIndex), 0)
                                                FullCrcCount += 1
                                            Else
                                                CurrentCrcDup = ResourceStrings2.GetString(1441335270)
                                            End If
                                            DupCrc(CurrIndex) = CurrentCrcDup
                                        End If
                                        ' A hash equal to the string from resource 1441349250 is
                                        ' never counted as a content match, even when both sides
                                        ' agree.
                                        If CurrentCrc = CurrentCrcDup And Not CurrentCrc = ResourceStrings2.GetString(1441349250) Then
                                            UnmetCriteria = UnmetCriteria - 1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If args.DupCheck_ID3 Then
                            ' A tag criterion can only be met when the reference has that tag. A
                            ' Nothing or empty tag equals Nothing in a VB string comparison, so
                            ' the counter stays above zero and the pair is not grouped.
                            If args.CheckSameMp3Title And Not DupTitle = Nothing Then
                                If args.DupCheck_MatchMode = 0 Then
                                    If FileID3_Title(CurrIndex) = DupTitle Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 1 Then
                                    OtherCode = PhoneticEncoder.Encode(FileID3_Title(CurrIndex))
                                    If DupTitleCode.Primary = OtherCode.Primary Or DupTitleCode.Primary = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    ElseIf DupTitleCode.Alternate = OtherCode.Primary Or DupTitleCode.Alternate = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 2 Then
                                    If TextMatcher.LevenshteinDistance(FileID3_Title(CurrIndex), DupTitle) < AppState.DefaultFuzzyLevel Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                End If
                            End If

                            If args.CheckSameMp3Artist And Not DupArtist = Nothing Then
                                If args.DupCheck_MatchMode = 0 Then
                                    If FileID3_Artist(CurrIndex) = DupArtist Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 1 Then
                                    OtherCode = PhoneticEncoder.Encode(FileID3_Artist(CurrIndex))
                                    If DupArtistCode.Primary = OtherCode.Primary Or DupArtistCode.Primary = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    ElseIf DupArtistCode.Alternate = OtherCode.Primary Or DupArtistCode.Alternate = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 2 Then
                                    If TextMatcher.LevenshteinDistance(FileID3_Artist(CurrIndex), DupArtist) < AppState.DefaultFuzzyLevel Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                End If

                            End If
                            If args.CheckSameMp3Albm And Not DupAlbum = Nothing Then
                                If args.DupCheck_MatchMode = 0 Then
                                    If FileID3_Album(CurrIndex) = DupAlbum Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 1 Then
                                    OtherCode = PhoneticEncoder.Encode(FileID3_Album(CurrIndex))
                                    If DupAlbumCode.Primary = OtherCode.Primary Or DupAlbumCode.Primary = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    ElseIf DupAlbumCode.Alternate = OtherCode.Primary Or DupAlbumCode.Alternate = OtherCode.Alternate Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                ElseIf args.DupCheck_MatchMode = 2 Then
                                    If TextMatcher.LevenshteinDistance(FileID3_Album(CurrIndex), DupAlbum) < AppState.DefaultFuzzyLevel Then
                                        UnmetCriteria = UnmetCriteria - 1
                                    End If
                                End If
                            End If
                        End If
                        ' If the reference already has a group the other file joins it; otherwise
                        ' the reference joins the other's group; otherwise a new group number is
                        ' taken from GroupCount. Group numbers start at 1, and 0 means
                        ' ungrouped.
                        If UnmetCriteria = 0 Then
                            ' DupFileCount is used only as the initial capacity of DC_DupesLst.
                            If DupGroup(CurrentIndex) > 0 Then
                                DupGroup(CurrIndex) = DupGroup(CurrentIndex)
                                DupFileCount += 1
                            ElseIf DupGroup(CurrIndex) > 0 Then
                                DupGroup(CurrentIndex) = DupGroup(CurrIndex)
                                DupFileCount += 1
                            Else
                                ' AppState.GroupCount is reset to 0 in _GoScan and is read by the
                                ' UI for the group totals, so it doubles as the next group number.
                                AppState.GroupCount += 1
                                DupGroup(CurrentIndex) = AppState.GroupCount
                                DupGroup(CurrIndex) = AppState.GroupCount
                                DupFileCount += 2
                            End If
                        End If
                    End If
                Loop Until CurrIndex = FoundCount - 1
            End If
            ' Cancellation is checked after each reference. Groups formed so far are still turned
            ' into result items below.
            If _BW.CancellationPending Then
                Exit For
            End If

        Next

        Try
            TextOut.Lbl1 = AppState.GetTranslation(182, String.Empty, String.Empty, String.Empty)
            ' After a full pass the For variable sits one past the last index, so with 120 files
            ' this shows 120/120. After a cancel it shows where comparison stopped.
            TextOut.Lbl2 = AppState.GetTranslation(180, "100 % [" & CStr(CurrentIndex) & "/" & CStr(FoundCount), String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & CurrentSizeStr & ResourceStrings2.GetString(1441345697)
            TextOut.Title = AppState.GetTranslation(182, String.Empty, String.Empty, String.Empty)
            _BW.ReportProgress(-2, TextOut)
        Catch ex As Exception

        End Try

        DC_DupesLst = New ArrayList(DupFileCount)

        ' Rows are built in file order, not group order; the completion handler sorts by the group
        ' column.
        For CurrIndex = 0 To FoundCount
            If DupGroup(CurrIndex) > 0 Then
                ShowFilename = DC_ScanLst(DC_SubScanLst(CurrIndex)) & DC_FileLst(CurrIndex)
                ' Hard links are counted only when hard-link counting is on. Files with a nonzero
                ' count are left out when IgnoreHardLinks is set.
                If args.DupCheck_HardLinks Then
                    HardLinks = HardLinkUtils.CountHardLinks(ShowFilename)
                Else
                    HardLinks = 0
                End If
                If Not (HardLinks > 0 And AppState.IgnoreHardLinks) Then
                    ' Seventeen columns: name, folder, size, created, modified, type, hash, group,
                    ' hard links, artist, title, album, length, bitrate, size in KB, width and
                    ' height. Columns that do not apply stay Nothing. Group sits in column 7,
                    ' which the completion handler sorts on.
                    ReDim ResultLst(16)
                    Mp3Length = 0 : Mp3Bitrate = 0
                    ResultLst(0) = DC_FileLst(CurrIndex)
                    ResultLst(1) = DC_ScanLst(DC_SubScanLst(CurrIndex))
                    ResultLst(2) = AppState.FormatFileSize(DupSize(CurrIndex))
                    ResultLst(3) = CStr(DupCreateTime(CurrIndex))
                    ResultLst(4) = CStr(DupLastWriteTime(CurrIndex))
                    ResultLst(5) = FileSystemNative.GetFileTypeName(ShowFilename)

                    If args.CheckSameCrc Then
                        ResultLst(6) = DupCrc(CurrIndex)
                    End If
                    ResultLst(7) = CStr(DupGroup(CurrIndex))
                    ResultLst(8) = CStr(HardLinks)
                    DupTotalSize += DupSize(CurrIndex)

                    If args.DupCheck_ID3 Then
                        FilterMatch = False

                        For Each CurrentExt As String In DupMusicExt
                            If DC_FileLst(CurrIndex) Like CurrentExt Then
                                FilterMatch = True
                                Exit For
                            End If
                        Next
                        If FilterMatch Then

                            SystemChecks.ReadTags(ShowFilename)
                            ' Tags are read again here for bitrate and duration. When tag criteria
                            ' were used, the stored values fill the artist, title and album
                            ' columns, so the shown values are the ones that were compared.
                            Mp3Bitrate = SystemChecks.GetBitrate()
                            Mp3Length = SystemChecks.GetDuration()
                            If args.CheckSameMp3Artist Or args.CheckSameMp3Title Or args.CheckSameMp3Albm Then
                                ResultLst(9) = FileID3_Artist(CurrIndex)
                                ResultLst(10) = FileID3_Title(CurrIndex)
                                ResultLst(11) = FileID3_Album(CurrIndex)
                            Else
                                ResultLst(9) = SystemChecks.GetArtist()
                                ResultLst(10) = SystemChecks.GetTitle()
                                ResultLst(11) = SystemChecks.GetAlbum()
                            End If

                            ResultLst(12) = FileSystemNative.FormatMinutesSeconds(Mp3Length)
                            ResultLst(13) = CStr(Mp3Bitrate)
                            If SystemChecks.IsVbr() Then
                                ResultLst(13) = ResultLst(13) & " (VBR)"
                            End If
                            ResultLst(14) = CStr(SystemChecks.GetSizeKB())
                        End If
                    End If
                    ' Width goes in column 15 and height in 16, only for media files whose EXIF
                    ' data loads.
                    If args.DupCheck_ImageTags AndAlso AppState.IsMediaFile(ShowFilename) AndAlso ExifInfo.TryLoad(ShowFilename) Then
                        ResultLst(16) = CStr(ExifInfo.GetHeight())
                        ResultLst(15) = CStr(ExifInfo.GetWidth())
                    End If
                    NewItem = New ListViewItem(ResultLst)
                    ' Subitem tags carry raw numbers (bytes, length, bitrate), because the subitem
                    ' text is formatted.
                    NewItem.SubItems(2).Tag = DupSize(CurrIndex)
                    NewItem.SubItems(12).Tag = Mp3Length
                    NewItem.SubItems(13).Tag = Mp3Bitrate

                    ' Even group numbers get the primary color and odd ones the secondary, so
                    ' neighbouring groups alternate once sorted by group: group 4 primary, group 5
                    ' secondary.
                    If DupGroup(CurrIndex) Mod 2 = 0 Then
                        NewItem.BackColor = AppState.PrimaryListColor
                    Else
                        NewItem.BackColor = AppState.SecondaryListColor
                    End If
                    NewItem.ToolTipText = ResultLst(1) & ResultLst(0)

                    DC_DupesLst.Add(NewItem)
                End If
            End If
            Try
                ' Reports a bare percentage every 500 files, at indexes 1, 501 and so on. With no
                ' user state the labels keep their text.
                If CurrIndex Mod 500 = 1 Then
                    _BW.ReportProgress(CInt(Int(CurrIndex / FoundCount * 100)))
                End If
            Catch ex As Exception

            End Try
        Next
        With ScanResultOut
            .TotalSizeStr = CurrentSizeStr
            .TotalSize = DupTotalSize
            .Index = CurrentIndex
            .F_Count = FoundCount
        End With
        e.Result = ScanResultOut
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. Values 0 to 100 set the bar; -1 starts the marquee; -3 switches to
    ''' blocks at 0 and shows the groups icon; -2 changes only the text.
    ''' </summary>
    Private Sub DC_Scan_Progress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BW1.ProgressChanged
        If e.ProgressPercentage > -1 Then
            ProgressBar1.Value = e.ProgressPercentage
        ElseIf e.ProgressPercentage = -1 Then
            ProgressBar1.Style = ProgressBarStyle.Marquee
        ElseIf e.ProgressPercentage = -3 Then
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Value = 0
            iconGroups.Visible = True
        End If

        ' The build phase reports without user state, and then the labels keep their previous
        ' text.
        If Not e.UserState Is Nothing Then
            Dim Temp_TextOut As ProgressState = CType(e.UserState, ProgressState)
            ProgLbl1.Text = Temp_TextOut.Lbl1
            ProgLbl2.Text = Temp_TextOut.Lbl2
            ProgLbl3.Text = Temp_TextOut.Lbl3
            ProgLbl4.Text = Temp_TextOut.Lbl4
            Me.Text = Temp_TextOut.Title
        End If
    End Sub
    ''' <summary>
    ''' An exception from DC_Scan arrives in e.Error, and reading e.Result in that case would throw,
    ''' so the result is read only in the Else branch.
    ''' </summary>
    Private Sub DC_Scan_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW1.RunWorkerCompleted

        If Not e.Error Is Nothing Then
            MsgBox(ResourceStrings2.GetString(1441349310) & e.Error.Message)
            _GoScan_Finished()
        Else
            Try
                Dim ScanResultMe As ScanResult = CType(e.Result, ScanResult)
                If DC_DupesLst.Count > 0 Then
                    ' The items are added in one AddRange call inside SuspendLayout/ResumeLayout.
                    ' AllowListChkUpdate stays False until the list and the main form's controls
                    ' are updated.
                    Dim MyDuplicatesArr() As ListViewItem = DirectCast(DC_DupesLst.ToArray(GetType(ListViewItem)), ListViewItem())
                    DC_Main.AllowListChkUpdate = False
                    DC_Main.SuspendLayout()
                    DC_Main.FileListView.Items.AddRange(MyDuplicatesArr)
                    DC_Main.ResumeLayout()
                End If
                Me.Text = AppState.GetTranslation(131, String.Empty, String.Empty, String.Empty)
                DC_Main.StatusLabel.Text = AppState.GetTranslation(131, String.Empty, String.Empty, String.Empty)
                DC_Main.FileListView.Visible = True
                DC_Main.SelectionToolButton.Enabled = True

                DC_Main.AllowListChkUpdate = True

                iconDupes.Visible = True
                iconTime.Visible = True
                ScanIcon.Visible = False
                ScanFinIcon.Visible = True

                ProgressBar1.Value = 100
                DC_Timer.Stop()
                Dim ts As TimeSpan = DC_Timer.Elapsed
                ' Elapsed time is shown as hours, minutes and seconds, each padded to two digits.
                Dim scantime As String = String.Format("{0:00}:{1:00}:{2:00}", ts.Hours, ts.Minutes, ts.Seconds)
                TimeLbl.Text = AppState.GetTranslation(133, String.Empty, String.Empty, String.Empty) & ": " & scantime
                ProgLbl1.Text = AppState.GetTranslation(131, String.Empty, String.Empty, String.Empty)
                ProgLbl2.Text = AppState.GetTranslation(128, CStr(ScanResultMe.Index) & "/" & CStr(ScanResultMe.F_Count), String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & ScanResultMe.TotalSizeStr & ResourceStrings2.GetString(1441345697)
                ProgLbl3.Text = AppState.GetTranslation(129, CStr(AppState.GroupCount), String.Empty, String.Empty)
                ProgLbl4.Text = AppState.GetTranslation(130, CStr(DC_Main.FileListView.Items.Count), String.Empty, String.Empty) & vbNewLine & AppState.FormatFileSize(ScanResultMe.TotalSize) & ResourceStrings2.GetString(1441345697)
                If AppState.GroupCount > 0 Then
                    InfoLbl.Text = AppState.GetTranslation(132, String.Empty, String.Empty, String.Empty)
                Else
                    InfoLbl.Text = AppState.GetTranslation(134, String.Empty, String.Empty, String.Empty)
                End If
                DC_Main.ResultsTabPage.Text = AppState.GetTranslation(49, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & CStr(DC_Main.FileListView.Items.Count) & ResourceStrings2.GetString(1441345697)
                ' Sorts the main list by column 7, the group number, so the members of each group
                ' sit together.
                ListViewSortHelper.SortListViewColumn(DC_Main.FileListView, 7, True, True)
            Catch ex As Exception
                MsgBox(ResourceStrings2.GetString(1441347952) & ex.Message)
            End Try
            ' Runs whether or not the result handling above threw, so the buttons and main window
            ' are always restored.
            _GoScan_Finished()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Must run before the form is shown. It clears the main results list and sets StartScanOnShow so
    ''' Shown starts the scan.
    ''' </summary>
    Public Sub SetUpScanForm()

        ' Blanks every label and hides the result icons and the bar, so a reused form shows
        ' nothing from an earlier scan.
        CancelBtn.Text = String.Empty
        Me.Text = DC_Main.Text

        ProgLbl1.Text = String.Empty
        ProgLbl2.Text = String.Empty
        ProgLbl3.Text = String.Empty
        ProgLbl4.Text = String.Empty
        InfoLbl.Text = String.Empty
        TimeLbl.Text = String.Empty

        StatsBtn.Visible = False
        iconDrive.Visible = False
        iconDupes.Visible = False
        iconGroups.Visible = False
        iconTime.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        ScanIcon.Visible = True
        ScanFinIcon.Visible = False
        StartScanOnShow = True

        ' The previous results are cleared here, so the new items replace them instead of being
        ' appended.
        DC_Main.FileListView.Items.Clear()
        DC_Main.ListCheckedCount = 0
    End Sub
    ''' <summary>
    ''' Builds ScanOptions on the UI thread, fills the root queue and starts the worker. Every early
    ''' exit and every failure goes through _GoScan_Finished, which puts the buttons and main window
    ''' back.
    ''' </summary>
    Private Sub _GoScan()

        Dim DupFoundCheckBoxes As String
        Dim ScanArgs As ScanOptions
        Dim CurrentFolderListIndex As Integer
        Dim _index As Integer

        Try
            DupFoundCheckBoxes = String.Empty
            ' Reset before the worker starts, because the worker increments it to number new
            ' groups.
            AppState.GroupCount = 0

            CancelBtn.Enabled = True
            CloseBtn.Enabled = False

            ScanArgs.DupCheck_IncludeSub = DC_Main.mScanSubChk.Checked
            ScanArgs.DupCheck_ID3 = DC_Main.ReadMp3TagsItem.Checked
            ScanArgs.DupCheck_HardLinks = DC_Main.CountHardLinksItem.Checked
            ScanArgs.DupCheck_ImageTags = DC_Main.ReadImageTagsItem.Checked
            ScanArgs.DupCheck_MatchMode = 0
            ' Fuzzy matching needs a method chosen: phonetic gives 1 and edit distance gives 2. If
            ' both are checked, the later test wins and gives 2.
            If DC_Main.FuzzyNamesItem.Checked And DC_Main.PhoneticNamesItem.Checked Then ScanArgs.DupCheck_MatchMode = 1
            If DC_Main.FuzzyNamesItem.Checked And DC_Main.EditDistanceItem.Checked Then ScanArgs.DupCheck_MatchMode = 2
            ScanArgs.CheckCount = 0

            AppState.ContentMatched = False
            ' Content matching adds one criterion, and the summary gets its caption plus a
            ' hash-type suffix from resources, closed with ")".
            If DC_Main.SameCRC.Checked Then
                AppState.ContentMatched = True
                ScanArgs.CheckSameCrc = True
                ScanArgs.CheckCount += 1
                DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameCRC.Text
                Select Case AppState.HashType
                    Case 0
                        DupFoundCheckBoxes = DupFoundCheckBoxes & ResourceStrings2.GetString(1441349556)
                    Case 1
                        DupFoundCheckBoxes = DupFoundCheckBoxes & ResourceStrings2.GetString(1441349186)
                    Case 2
                        DupFoundCheckBoxes = DupFoundCheckBoxes & ResourceStrings2.GetString(1441349201)
                    Case 3
                        DupFoundCheckBoxes = DupFoundCheckBoxes & ResourceStrings2.GetString(1441349222)
                End Select
                DupFoundCheckBoxes = DupFoundCheckBoxes & ")"
            End If
            ' When content is checked, size and tag criteria are not added. Content matching
            ' already compares only same-size files.
            If DC_Main.SameSize.Checked And Not DC_Main.SameCRC.Checked Then
                ScanArgs.CheckSameSize = True
                ScanArgs.CheckCount += 1
                DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameSize.Text & ")"
            End If
            If DC_Main.SameDate.Checked Then
                ScanArgs.CheckSameDate = True
                ScanArgs.CheckCount += 1
                DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameDate.Text & ")"
            End If
            If DC_Main.SameCrDateChk.Checked Then
                ScanArgs.CheckSameCrDate = True
                ScanArgs.CheckCount += 1
                DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameCrDateChk.Text & ")"
            End If
            If DC_Main.SameName.Checked Then
                ScanArgs.CheckSameName = True
                ScanArgs.CheckCount += 1
                DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameName.Text & ")"
            End If
            If ScanArgs.DupCheck_ID3 Then
                If DC_Main.SameArtistMP3.Checked And Not DC_Main.SameCRC.Checked Then
                    ScanArgs.CheckSameMp3Artist = True
                    ScanArgs.CheckCount += 1
                    DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameArtistMP3.Text & ")"
                End If
                If DC_Main.SameTitleMP3.Checked And Not DC_Main.SameCRC.Checked Then
                    ScanArgs.CheckSameMp3Title = True
                    ScanArgs.CheckCount += 1
                    DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameTitleMP3.Text & ")"
                End If
                If DC_Main.SameAlbumMP3.Checked And Not DC_Main.SameCRC.Checked Then
                    ScanArgs.CheckSameMp3Albm = True
                    ScanArgs.CheckCount += 1
                    DupFoundCheckBoxes = DupFoundCheckBoxes & vbNewLine & DC_Main.SameAlbumMP3.Text & ")"
                End If
            End If

            ' With no criterion enabled there is nothing to compare, so the scan ends before any
            ' folder is walked.
            If ScanArgs.CheckCount = 0 Then
                _GoScan_Finished()
                Exit Sub
            End If

            ' "*.jpg; *.png" splits into "*.jpg" and " *.png", and Trim turns the second into
            ' "*.png".
            ScanArgs.ScanFiltersLst = Split(DC_Main.FileFilter.Text, ";")
            ScanArgs.ExcludeFiltersLst = Split(DC_Main.ExcludeFilter.Text, ";")

            ScanArgs.ScanFiltersCnt = ScanArgs.ScanFiltersLst.Length
            ScanArgs.ExcludeFiltersCnt = ScanArgs.ExcludeFiltersLst.Length
            For _index = 0 To ScanArgs.ScanFiltersCnt - 1
                ScanArgs.ScanFiltersLst(_index) = Trim(ScanArgs.ScanFiltersLst(_index))
            Next
            For _index = 0 To ScanArgs.ExcludeFiltersCnt - 1
                ScanArgs.ExcludeFiltersLst(_index) = Trim(ScanArgs.ExcludeFiltersLst(_index))
            Next
            If ScanArgs.ScanFiltersCnt = 0 Then
                _GoScan_Finished()
                Exit Sub
            End If

            ' A PathListView item whose Tag equals the string from resource 1441345614 is an
            ' included root and gets a trailing backslash. Every other item is an excluded folder,
            ' stored in lowercase from index 1.
            CurrentFolderListIndex = -1
            ScanArgs.ExcludeFoldersCnt = 0
            ReDim ScanArgs.ExcludeFolderLst(0)
            For Each Curr_FolderLst As ListViewItem In DC_Main.PathListView.Items
                If Curr_FolderLst.Tag = ResourceStrings2.GetString(1441345614) Then
                    CurrentFolderListIndex += 1
                    ReDim Preserve DC_ScanLst(CurrentFolderListIndex)
                    DC_ScanLst(CurrentFolderListIndex) = FileSystemNative.AppendBackslash(Curr_FolderLst.Text)
                Else
                    ScanArgs.ExcludeFoldersCnt += 1
                    ReDim Preserve ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt)
                    ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt) = LCase(Curr_FolderLst.Text)
                End If
            Next
            ' The protected Windows and Program Files folders are added as lowercase exclusions
            ' ending in the directory separator. The Program Files root is added separately only
            ' when it differs.
            If AppState.ProtectWindows Then
                ScanArgs.ExcludeFoldersCnt += 1
                ReDim Preserve ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt)
                ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt) = AppState.WindowsDirectory.ToLower & System.IO.Path.DirectorySeparatorChar
            End If
            If AppState.ProtectProgramFiles Then
                ScanArgs.ExcludeFoldersCnt += 1
                ReDim Preserve ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt)
                ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt) = AppState.ProgramFilesDirectory.ToLower & System.IO.Path.DirectorySeparatorChar
                If Not AppState.ProgramFilesDirectory = AppState.ProgramFilesRoot Then
                    ScanArgs.ExcludeFoldersCnt += 1
                    ReDim Preserve ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt)
                    ScanArgs.ExcludeFolderLst(ScanArgs.ExcludeFoldersCnt) = AppState.ProgramFilesRoot.ToLower & System.IO.Path.DirectorySeparatorChar
                End If
            End If

            ' No included root means nothing to walk.
            If CurrentFolderListIndex = -1 Then
                _GoScan_Finished()
                Exit Sub
            End If

            ' One-slot arrays that the worker grows as it finds files.
            ReDim DC_FileLst(0)
            ReDim DC_SubScanLst(0)

            DC_Main.MainTabs.SelectedIndex = 1
            ' Sizes are entered in KB; Val reads the leading number, so "2.5" gives 2560 bytes and
            ' text with no number gives 0. A maximum below the minimum, such as 50 against 100,
            ' turns into no upper bound.
            If Not DC_Main.AnySizeCheck.Checked Then
                ScanArgs.MinFileSize = Val(DC_Main.MinFileSizeTxt.Text) * 1024
                ScanArgs.MaxFileSize = Val(DC_Main.MaxFileSizeTxt.Text) * 1024
                If ScanArgs.MaxFileSize < ScanArgs.MinFileSize Then
                    ScanArgs.MaxFileSize = -1
                End If
            Else
                ScanArgs.MinFileSize = 0
                ScanArgs.MaxFileSize = -1
            End If

            ' If both radios are checked, the creation-date test comes last and wins.
            ScanArgs.DateType = 0
            If DC_Main.LastWriteDateRadio.Checked Then
                ScanArgs.DateType = 1
            End If
            If DC_Main.CreationDateRadio.Checked Then
                ScanArgs.DateType = 2
            End If
            ScanArgs.StartDate = DC_Main.MinDatePicker.Value
            ScanArgs.EndDate = DC_Main.MaxDatePicker.Value

            DC_Main.ResultsHintLabel.Visible = False
            ' The main window stays hidden for the whole scan; _GoScan_Finished shows it again.
            DC_Main.Visible = False
            iconDrive.Visible = True
            InfoLbl.Text = AppState.GetTranslation(229, String.Empty, String.Empty, String.Empty) & ":" & vbNewLine & DupFoundCheckBoxes
            ProgressBar1.Visible = True

            DC_Timer = New Stopwatch()
            DC_Timer.Start()

            ' ScanArgs is a structure and is boxed into the worker argument, so later changes here
            ' would not reach the worker.
            BW1.RunWorkerAsync(ScanArgs)
        Catch ex As Exception
            MsgBox(ResourceStrings2.GetString(1441349123) & ex.Message)
            _GoScan_Finished()
        End Try
    End Sub
    ''' <summary>
    ''' Releases the shared arrays and restores the buttons and main window. It runs only after the
    ''' worker has ended or never started, because the worker reads DC_ScanLst, DC_FileLst and
    ''' DC_SubScanLst until it finishes.
    ''' </summary>
    Private Sub _GoScan_Finished()
        Try
            DC_ScanLst = Nothing
            DC_FileLst = Nothing
            DC_SubScanLst = Nothing
            ' Clearing the ArrayList drops only its references; items already added to the main
            ' list stay there.
            If Not DC_DupesLst Is Nothing Then
                DC_DupesLst.Clear()
            End If
        Catch ex As Exception

        End Try
        CloseBtn.Enabled = True
        CancelBtn.Enabled = False
        DC_Main.Visible = True
        DC_Main.Refresh()
    End Sub
    ''' <summary>
    ''' After confirmation, only CancellationPending is set. The worker stops at its next check, and
    ''' groups found so far are still listed.
    ''' </summary>
    Private Sub DC_CancelScan(sender As Object, e As EventArgs) Handles CancelBtn.Click
        If MsgBox(AppState.GetTranslation(179, String.Empty, String.Empty, String.Empty), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            BW1.CancelAsync()
        End If
    End Sub
    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        Me.Close()
        ' Refreshes the main list after this form closes.
        DC_Main.FileListView.Refresh()
    End Sub

    Private Sub StatsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatsBtn.Click
        MsgBox(StatsMsg, MsgBoxStyle.Information)
    End Sub

End Class
