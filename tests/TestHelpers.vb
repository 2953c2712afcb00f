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
        AppState.IsInitialized = False
        dismisser.Start()
        Dim main As DC_Main = forms.DC_Main
        main.Show()
        Pump(300)
        Return main
    End Function

    Friend Sub CloseMainWindow()
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            openForm.Hide()
        Next
        If forms.DC_Main IsNot Nothing Then
            AppState.IsInitialized = True
            forms.DC_Main.Close()
            forms.DC_Main = Nothing
        End If
    End Sub

    Private Sub CloseModalDialogs(ByVal sender As Object, ByVal e As EventArgs) Handles dismisser.Tick
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If openForm.Modal Then openForm.Close()
        Next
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
        Dim until As DateTime = DateTime.Now.AddSeconds(30)
        Pump(200)
        Do While (scan.BW1.IsBusy OrElse Not scan.CloseBtn.Enabled) AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Pump(100)
        scan.Close()
        forms.DC_ScanForm = Nothing
    End Sub
End Module
