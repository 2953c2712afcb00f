<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Temporary folders, and the main window shown as the program shows it.</summary>
Friend Module TestHelpers
    Private WithEvents dismisser As New Timer With {.Interval = 25}

    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dctest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Friend Sub WriteFile(ByVal filePath As String, ByVal content As String)
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        File.WriteAllText(filePath, content)
    End Sub

    ''' <summary>Gives every setting its default, as in a new user folder (Mono's Reset keeps values read from the file).</summary>
    Friend Sub UseDefaultSettings()
        Dim settings = Global.DuplicateCleaner.My.MySettings.Default
        For Each setting As Configuration.SettingsProperty In settings.Properties
            settings(setting.Name) = New Configuration.SettingsPropertyValue(setting) With {.SerializedValue = setting.DefaultValue}.PropertyValue
        Next
    End Sub

    ''' <summary>
    ''' Shows a fresh main window through My.Forms. The modal dialogs of its start (the language
    ''' dialog, message boxes) are closed unanswered as they open. No language file can be read
    ''' here, so the test gives the window a two-entry translation table to keep it open.
    ''' </summary>
    Friend Function ShowMainWindow() As DC_Main
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        CloseMainWindow()
        AppState.LanguageFilePath = String.Empty
        AppState.Translations = {String.Empty, "T"}
        AppState.StartupFailed = False
        AnswerDialog = Nothing
        dismisser.Start()
        Dim main As DC_Main = forms.DC_Main
        main.Show()
        Pump(300)
        Return main
    End Function

    ''' <summary>A main window with the settings' defaults, set to scan the given folders by content.</summary>
    Friend Function ScanFolder(ByVal ParamArray folders As String()) As DC_Main
        UseDefaultSettings()
        Dim main As DC_Main = ShowMainWindow()
        main.PathListView.Items.Clear()
        For Each folder As String In folders
            main.AddPathLine(folder, True)
        Next
        main.FileFilter.Text = "*.*"
        main.ExcludeFilter.Text = String.Empty
        main.AnySizeCheck.Checked = True
        main.AnyDateRadio.Checked = True
        main.FileListView.Items.Clear()
        Return main
    End Function

    Friend Function RowNames(ByVal main As DC_Main) As List(Of String)
        Return main.FileListView.Items.Cast(Of ListViewItem)().Select(Function(row) row.Text).OrderBy(Function(name) name).ToList()
    End Function

    Friend Sub CloseMainWindow()
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            openForm.Hide()
        Next
        If forms.DC_Main IsNot Nothing Then
            AppState.StartupFailed = True
            forms.DC_Main.Close()
            forms.DC_Main = Nothing
        End If
    End Sub

    ''' <summary>Set by a test to answer the topmost modal dialog itself (True); one it leaves (False) is closed unanswered.</summary>
    Friend AnswerDialog As Func(Of Form, Boolean)

    Private answering As Form

    ''' <summary>
    ''' The answer runs outside the tick (Mono fires no tick while one runs), so a dialog that an
    ''' answer opens in turn is answered too.
    ''' </summary>
    Private Sub CloseModalDialogs(ByVal sender As Object, ByVal e As EventArgs) Handles dismisser.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(openForm) openForm.Modal)
        If dialog Is Nothing OrElse dialog Is answering Then Return
        If AnswerDialog Is Nothing Then
            dialog.Close()
            Return
        End If
        answering = dialog
        dialog.BeginInvoke(Sub()
                               If Not AnswerDialog(dialog) Then dialog.Close()
                               answering = Nothing
                           End Sub)
    End Sub

    Friend Sub WaitWhile(ByVal busy As Func(Of Boolean))
        Dim until As DateTime = DateTime.Now.AddSeconds(30)
        Do While busy() AndAlso DateTime.Now < until
            Pump(20)
        Loop
    End Sub

    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Adds result rows as the scan does: name, folder, size (Tag), ..., group in column 7.</summary>
    Friend Sub AddResultRow(ByVal main As DC_Main, ByVal name As String, ByVal folder As String, ByVal group As Integer, Optional ByVal size As String = "1024")
        Dim cells(16) As String
        cells(0) = name : cells(1) = folder : cells(2) = "1 KB" : cells(7) = CStr(group)
        For i As Integer = 0 To 16
            If cells(i) Is Nothing Then cells(i) = String.Empty
        Next
        Dim row As New ListViewItem(cells)
        row.SubItems(2).Tag = size
        main.FileListView.Items.Add(row)
        main.MainTabs.SelectedIndex = 1
        main.FileListView.Visible = True
        Pump(50)
    End Sub

    ''' <summary>Runs the duplicate scan window on the main window's paths and waits for its end.</summary>
    Friend Sub RunScan(ByVal main As DC_Main)
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        Dim scan As DC_ScanForm = forms.DC_ScanForm
        scan.SetUpScanForm()
        scan.Show()
        Pump(200)
        WaitWhile(Function() scan.BW1.IsBusy OrElse Not scan.CloseBtn.Enabled)
        Pump(100)
        scan.Close()
        forms.DC_ScanForm = Nothing
    End Sub
End Module
