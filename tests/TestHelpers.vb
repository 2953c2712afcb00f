<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Temporary folders and the main window as the program creates it.</summary>
Friend Module TestHelpers
    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dctest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Friend Sub WriteFile(ByVal filePath As String, ByVal content As String)
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        File.WriteAllText(filePath, content)
    End Sub

    ''' <summary>A fresh default instance of the main window, with its lists set up as at start.</summary>
    Friend Function MainWindow() As DC_Main
        Dim forms = Global.DuplicateCleaner.My.MyProject.Forms
        forms.DC_Main = Nothing
        AppState.LoadLanguage(String.Empty)
        Return forms.DC_Main
    End Function
End Module
