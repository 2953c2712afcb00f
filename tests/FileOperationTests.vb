''' <summary>The program's own file code (FileSystemNative, HardLinkUtils, ShellFileHelper) on real files.</summary>
Public Class FileOperationTests
    <Fact>
    Public Sub LicenceCheckRefuses()
        Assert.False(AppState.TryInitialize())
    End Sub

    <Fact>
    Public Sub HardLinksAreCountedCreatedAndBroken()
        Dim folder As String = NewFolder()
        Dim original As String = Path.Combine(folder, "a.txt")
        Dim linked As String = Path.Combine(folder, "b.txt")
        WriteFile(original, "same data")
        Assert.Equal(0, HardLinkUtils.CountHardLinks(original))
        Assert.True(HardLinkUtils.CreateHardLink(linked, original, IntPtr.Zero))
        Assert.Equal(1, HardLinkUtils.CountHardLinks(original))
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
        Dim flags = ShellFileHelper.FileOperationFlags.FOF_SILENT Or ShellFileHelper.FileOperationFlags.FOF_RENAMEONCOLLISION Or ShellFileHelper.FileOperationFlags.FOF_NOCONFIRMATION Or ShellFileHelper.FileOperationFlags.FOF_NOERRORUI
        Assert.Equal(0, ShellFileHelper.CopyPath(source, target, flags))
        Assert.True(File.Exists(source))
        Assert.Equal("old", File.ReadAllText(Path.Combine(target, "song.mp3")))
        Assert.Equal(2, Directory.GetFiles(target).Length)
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
        Dim failure As Integer = ShellFileHelper.DeleteSilently(Path.Combine(folder, "missing"))
        Assert.NotEqual(0, failure)
        Assert.DoesNotContain("Format Message failed", ShellFileHelper.GetErrorText(failure))
    End Sub
End Class
