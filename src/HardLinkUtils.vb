Imports System.Runtime.InteropServices

Partial Friend Module HardLinkUtils

    Friend Structure ValueTriple
        Friend First As Integer
        Friend Second As Integer
        Friend Third As Integer
    End Structure

    ''' <summary>A win32 Structure we use to get more specific file information from the GetFileInformationByHandle function in the kernel32 API.</summary>
    ''' <remarks></remarks>
    <StructLayout(LayoutKind.Explicit)> Public Structure FileInformation
        ''' <summary>
        ''' Explicit offsets match the Win32 BY_HANDLE_FILE_INFORMATION layout, where the 8-byte
        ''' times start at offset 4. Sequential layout would pad them to offset 8 and shift every
        ''' later field.
        ''' </summary>
        <FieldOffset(0)> Public FileAttributes As Integer
        <FieldOffset(4)> Public CreationTime As Long
        <FieldOffset(12)> Public LastAccessTime As Long
        <FieldOffset(20)> Public LastWriteTime As Long
        <FieldOffset(28)> Public VolumeSerialNumber As Integer
        <FieldOffset(32)> Public FileSizeHigh As Integer
        <FieldOffset(36)> Public FileSizeLow As Integer
        <FieldOffset(40)> Public NumberOfLinks As Integer
        <FieldOffset(44)> Public FileIndexHigh As Integer
        <FieldOffset(48)> Public FileIndexLow As Integer
    End Structure

    'For details of Unicode/ANSI versions of Createfile see http://msdn.microsoft.com/en-us/library/aa363858.aspx#sizes
    ' Call the CreateFile function with any required security attributes, a handle to a template file, 
    ' desired access, share mode, and creation disposition. 
    <DllImportAttribute("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Friend Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As AccessRights, _
                               ByVal dwShareMode As ShareMode, ByVal lpSecurityAttributes As IntPtr, _
                               ByVal dwCreationDisposition As CreationMode, ByVal dwFlagsAndAttributes As FileSystemNative.FileFlags, _
                               ByVal hTemplateFile As IntPtr) As Microsoft.Win32.SafeHandles.SafeFileHandle
    End Function

    'The CreateHardLink function establishes a hard link between an existing file and a new file.
    ' Every file has at least 1 hardlink, a pointer to/from a folder/file.
    <DllImportAttribute("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Function CreateHardLink(ByVal lpFileName As String, ByVal lpExistingFileName As String, ByVal lpSecurityAttributes As IntPtr) As Boolean
    End Function

    'Retrieves the file information for the specified file.
    <DllImportAttribute("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Function GetFileInformationByHandle(ByVal hFile As System.Runtime.InteropServices.SafeHandle, ByRef lpFileInformation As FileInformation) As Boolean
    End Function

    ''' <summary>
    ''' Returns the number of extra names the file has, so 0 means a single name, 1 means two names,
    ''' and -1 means the file could not be opened or read.
    ''' </summary>
    Public Function CountHardLinks(ByRef fileName As String) As Integer
        Dim count As Integer
        Dim handle As System.Runtime.InteropServices.SafeHandle
        Dim info As FileInformation = Nothing
        Try
            handle = CreateFile(fileName, AccessRights.GenericRead, ShareMode.Read, IntPtr.Zero, CreationMode.OpenExisting, FileSystemNative.FileFlags.Normal, IntPtr.Zero)
            If Not handle.IsInvalid Then
                GetFileInformationByHandle(handle, info)
                ' NumberOfLinks counts every name, including this one. A file with three names
                ' gives 2.
                count = info.NumberOfLinks - 1
                handle.Close()
            Else
                count = -1
            End If
        Catch ex As Exception
            count = -1
        End Try
        Return count
    End Function

    Public Function BreakHardLinks(ByRef fileName As String) As Boolean
        Dim result As Boolean
        Try
            ' Runs only when another name exists. Both 0 and the -1 error result leave the file
            ' untouched.
            If CountHardLinks(fileName) > 0 Then
                Dim tempName As String = fileName & ResourceStrings2.GetString(1441355584)
                ' Copy first so the data is never without a copy under this path. File.Copy does
                ' not overwrite, so a leftover temp file throws here before the original is
                ' touched.
                System.IO.File.Copy(fileName, tempName)
                ' Deleting removes only this name. The other hard links keep the old data, and the
                ' renamed copy becomes an independent file.
                System.IO.File.Delete(fileName)
                System.IO.File.Move(tempName, fileName)
                result = True
            End If
        Catch ex As Exception
            ' Errors are reported to the user rather than passed to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceStrings2.GetString(1441355606))
        End Try
        Return result
    End Function

End Module
