' Wraps Win32 file-search, shell and path calls and adds small helpers for paths, file sizes and
' durations. FindFirstFileW opens a search and fills a FindFileData. FindNextFileW refills the
' same structure from that handle, and FindClose releases the handle. The split size fields of
' that structure are what ComputeFileSize combines. GetFileTypeName asks the shell for a type
' description through the private ShellFileInfo buffer. Failures in these helpers come back as the
' text "Unknown" or as -1 rather than as exceptions.
Imports System.Runtime.InteropServices

Friend Module FileSystemNative

#Region "Structures"
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Private Structure ShellFileInfo
        Dim IconHandle As Integer
        Dim IconIndex As Integer
        Dim Attributes As Integer
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> Public DisplayName As String
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=80)> Public TypeName As String
    End Structure

    ''' <summary>
    ''' The search handle returned here is the one later passed to FindNextFileW and then FindClose;
    ''' each call overwrites lpFindFileData with the next entry.
    ''' </summary>
    Public Declare Unicode Function FindFirstFileW Lib "kernel32" (ByVal lpFileName As String, ByRef lpFindFileData As FindFileData) As UInteger
    Public Declare Unicode Function FindNextFileW Lib "kernel32" (ByVal hFindFile As UInteger, ByRef lpFindFileData As FindFileData) As UInteger

    <DllImport("kernel32.dll", EntryPoint:="FindClose")>
    Public Function FindClose(ByVal hFindFile As IntPtr) As Boolean
    End Function

    Public Declare Function lstrlenA Lib "kernel32" (ByVal lpString As String) As UInteger

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure FindFileData
        Dim FileAttributes As UInteger
        Dim CreationTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Dim LastAccessTime As System.Runtime.InteropServices.ComTypes.FILETIME
        Dim LastWriteTime As System.Runtime.InteropServices.ComTypes.FILETIME
        ''' <summary>
        ''' The 64-bit file size arrives as two unsigned 32-bit halves; pass both to ComputeFileSize
        ''' to get the full value.
        ''' </summary>
        Dim FileSizeHigh As UInteger
        Dim FileSizeLow As UInteger
        Dim Reserved0 As UInteger
        Dim Reserved1 As UInteger
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
                                                  SizeConst:=MAX_PATH)> Dim FileName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
                                                  SizeConst:=14)> Dim AlternateFileName As String
    End Structure

    ' api file prop
    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" (
            ByRef pszPath As String,
            ByVal dwFileAttributes As Integer,
            ByRef psfi As ShellFileInfo,
            ByVal cbFileInfo As Integer,
            ByVal uFlags As Integer) As IntPtr
    Private Const SHGFI_TYPENAME As Integer = &H400
    Const MAX_PATH As Integer = 260

    ''' <summary>
    ''' True only for an existing directory that has no entries; a file path or a missing path gives
    ''' False.
    ''' </summary>
    <DllImport("shlwapi.dll", EntryPoint:="PathIsDirectoryEmpty", CharSet:=CharSet.Auto)>
    Private Function PathIsDirectoryEmpty(ByVal pszPath As String) As Boolean
    End Function
#End Region

#Region "Public"
    Public Function IsDirectoryEmpty(sPath As String) As Boolean
        Return PathIsDirectoryEmpty(sPath)
    End Function

    Public Function AppendBackslash(ByRef path As String) As String
        ' Adds a trailing backslash only when one is missing, so "C:\dir" and "C:\dir\" both give
        ' "C:\dir\".
        AppendBackslash = CStr(IIf(Right(path, 1) = "\", path, path & "\"))
    End Function

    Public Function GetFileTypeName(ByRef strPath As String) As String
        Try
            Dim info As New ShellFileInfo()
            Dim cbSizeFileInfo As Integer = Len(info)
            ' A zero return means the shell could not describe the path, and info.TypeName is then
            ' not used.
            If SHGetFileInfo(strPath, 0, info, cbSizeFileInfo, SHGFI_TYPENAME) = IntPtr.Zero Then Return "Unknown"
            GetFileTypeName = info.TypeName
        Catch ex As Exception
            ' Managed exceptions reach here; a failed call returns the same text above.
            GetFileTypeName = "Unknown"
        End Try
    End Function

    Public Function FormatMinutesSeconds(ByRef TotalSeconds As Single) As String
        Try
            ' Calculate the number of whole minutes.
            Dim NumTotSec As Integer = CInt(Fix(TotalSeconds))
            ' For 125.7 seconds, NumTotSec is 125 and the whole minutes are Fix(2.095) = 2.
            Dim Num_minutes As Integer = CInt(Fix(TotalSeconds / 60))
            ' Continuing the example, the leftover seconds are 125 - 120 = 5, which formats as
            ' "02:05".
            Dim NumSec As Integer = NumTotSec - (Num_minutes * 60)

            ' Return the result.
            FormatMinutesSeconds = String.Format(time_format, Num_minutes, NumSec)
        Catch ex As Exception
            FormatMinutesSeconds = "Unknown"
        End Try
    End Function

    Public Function ComputeFileSize(ByRef hiSize As UInteger, ByRef loSize As UInteger) As Decimal
        Try
            Dim TotalSize As Decimal
            Dim hi As Decimal = CDec(hiSize)
            Dim lo As Decimal = CDec(loSize)
            TotalSize = lo
            If lo < 0 Then
                TotalSize += 4294967296D
            End If
            If hi > 0 Then
                ' The high half counts units of 2^32 bytes; for hi = 1 and lo = 5 the total is
                ' 4294967296 + 5 = 4294967301. Decimal holds this without overflow.
                TotalSize += hi * 4294967296D
            End If
            ComputeFileSize = TotalSize
        Catch ex As Exception
            ComputeFileSize = -1
        End Try
    End Function

#End Region

#Region "Privates"
    ''' <summary>
    ''' Minutes and seconds are each padded to at least two digits.
    ''' </summary>
    Private Const time_format As String = "{0:00}:{1:00}"
#End Region
End Module
