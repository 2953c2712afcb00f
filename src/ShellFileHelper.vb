' Wraps the shell's SHFileOperation call so callers can delete, move or copy paths, and turns
' shell and system error numbers into readable text. Each operation fills one of two layouts of
' the same structure, picked by process pointer size, and calls the matching overload. Path
' strings get an extra null so the marshalled text ends in the double null the shell expects.
' Shell results are returned unchanged, and -1 means an exception was caught here. The recycle and
' delete helpers differ only in the flag combination they pass to DeletePath.
Imports System.Runtime.InteropServices

Partial Public NotInheritable Class ShellFileHelper

    ''' <summary>
    ''' Used by 32-bit processes, where Pack:=1 removes padding between fields. The sequential field
    ''' order must stay identical to the shell's structure.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Auto)> _
    Private Structure ShellOperationPacked
        Public Owner As IntPtr
        <MarshalAs(UnmanagedType.U4)> Public Operation As FileOperationType
        Public Source As String
        Public Destination As String
        Public Flags As FileOperationFlags
        <MarshalAs(UnmanagedType.Bool)> Public Aborted As Boolean
        Public NameMappings As IntPtr
        Public ProgressTitle As String
    End Structure

    ''' <summary>
    ''' Used by 64-bit processes, where default alignment pads the pointer-sized fields to 8-byte
    ''' boundaries as the shell expects.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure ShellOperation
        Public Owner As IntPtr
        <MarshalAs(UnmanagedType.U4)> Public Operation As FileOperationType
        Public Source As String
        Public Destination As String
        Public Flags As FileOperationFlags
        <MarshalAs(UnmanagedType.Bool)> Public Aborted As Boolean
        Public NameMappings As IntPtr
        Public ProgressTitle As String
    End Structure

    ''' <summary>
    ''' Writes the message into the StringBuilder and returns the number of characters written, or 0
    ''' when no message was produced.
    ''' </summary>
    Friend Declare Auto Function FormatMessage Lib "KERNEL32" (ByVal dwFlags As Integer, ByVal lpSource As IntPtr, ByVal dwMessageId As Integer, ByVal dwLanguageId As Integer, ByVal lpBuffer As System.Text.StringBuilder, ByVal nSize As Integer, ByVal Arguments As IntPtr) As Integer

    ''' <summary>
    ''' The two overloads differ only in structure type, so the declared type of the caller's local
    ''' decides which layout is marshalled.
    ''' </summary>
    <DllImport("shell32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function SHFileOperation(ByRef op As ShellOperationPacked) As Integer

    End Function


    <DllImport("shell32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function SHFileOperation(ByRef op As ShellOperation) As Integer

    End Function

    ''' <summary>
    ''' Formats the message returned from Windows based on the number returned.
    ''' </summary>
    ''' <returns>string</returns>
    Public Shared Function GetErrorText(ByVal pErrorNumber As Integer) As String
        ' COMMON ERROR MSG AVAILABLE FOR QUICK CALL
        Select Case pErrorNumber
            ' Listed codes get fixed or resource text. Unlisted values such as &H77, &H7B and &H7F
            ' fall through to GetSystemMessage.
            Case &H71
                Return "The source file has the same name as DestinationFile."
            Case &H72
                Return "The source was specified with a wildcard character (*), and the destination file is not specified."
            Case &H73
                Return "The source is a directory and the destination is a file."
            Case &H74
                Return "The source is a root directory, which cannot be moved or renamed."
            Case &H75
                Return "The operation was canceled by the user, or silently canceled if the appropriate Flags were supplied to SHFileOperation."
            Case &H76
                Return ResourceStrings2.GetString(1441348475)
            Case &H78
                Return ResourceStrings2.GetString(1441348389)
            Case &H79
                Return ResourceStrings2.GetString(1441348560)
            Case &H7A
                Return ResourceStrings2.GetString(1441348520)
            Case &H7C
                Return ResourceStrings2.GetString(1441348099)
            Case &H7D
                Return ResourceStrings2.GetString(1441348290)
            Case &H7E
                Return ResourceStrings2.GetString(1441348224)
            Case &H80
                Return ResourceStrings2.GetString(1441348272)
            Case &H81
                Return ResourceStrings2.GetString(1441342818)
            Case &H82
                Return ResourceStrings2.GetString(1441342737)
            Case &H83
                Return ResourceStrings2.GetString(1441342930)
            Case &H84
                Return ResourceStrings2.GetString(1441342866)
            Case &H85
                Return ResourceStrings2.GetString(1441342572)
            Case &H86
                Return ResourceStrings2.GetString(1441342668)
            Case &H87
                Return ResourceStrings2.GetString(1441342706)
            Case &H88
                Return ResourceStrings2.GetString(1441342647)
            Case &HB7
                Return ResourceStrings2.GetString(1441343354)
            Case &H402
                Return ResourceStrings2.GetString(1441343268)
            Case &H10000
                Return ResourceStrings2.GetString(1441343425)
            Case &H10074
                Return ResourceStrings2.GetString(1441343369)
            ' Any number without a fixed entry, including 0, is looked up in the system message
            ' table.
            Case Else
                Return GetSystemMessage(pErrorNumber)
        End Select

    End Function

    ''' <summary>
    ''' This function formats an error message returned from Windows.
    ''' </summary>
    ''' <returns>string</returns>
    Friend Shared Function GetSystemMessage(ByVal pErrorNumber As Integer) As String
        ' Create an instance of the StringBuilder class to load the message buffer
        Try
            ' The buffer's capacity is passed as the size, which caps how many characters
            ' FormatMessage may write.
            Dim sb As New System.Text.StringBuilder(512)
            Dim lngCharCount As Integer
            ' A language id of 0 leaves the choice of message language to the system.
            lngCharCount = FormatMessage(&H1200, IntPtr.Zero, pErrorNumber, 0, sb, sb.Capacity, IntPtr.Zero)
            ' A zero count gives fallback text, for example "Format Message failed. Error5." for
            ' error 5.
            If lngCharCount <> 0 Then
                Return sb.ToString()
            Else
                Return String.Format("Format Message failed. Error{0}.", pErrorNumber)
            End If
        Catch ex As Exception
            ' Returning the same fallback text when the call throws means callers always receive a
            ' string.
            Return String.Format("Format Message failed. Error{0}.", pErrorNumber)
        End Try
    End Function

    Private Shared Function Is64Bit() As Boolean
        ' A pointer size of 8 bytes indicates a 64-bit process and 4 indicates 32-bit, which
        ' selects the structure layout.
        Return IntPtr.Size = 8
    End Function 'Is64Bit

    Public Shared Function DeletePath(ByVal SourceFile As String, ByVal FileTransferFlags As FileOperationFlags) As Integer
        Try
            If Is64Bit() = True Then
                ' Owner stays zero and Destination stays Nothing, because a delete needs only the
                ' operation, source and flags.
                Dim shFileOp As ShellOperation = New ShellOperation
                shFileOp.Operation = FileOperationType.FO_DELETE
                ' The marshaller adds one terminator and this vbNullChar supplies the second, so
                ' "a.txt" reaches the shell as "a.txt" followed by two nulls.
                shFileOp.Source = SourceFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                ' The shell's own result is returned unchanged, and 0 means the operation
                ' succeeded.
                Return SHFileOperation(shFileOp)

            Else
                Dim shFileOp As ShellOperationPacked = New ShellOperationPacked
                shFileOp.Operation = FileOperationType.FO_DELETE
                shFileOp.Source = SourceFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                Return SHFileOperation(shFileOp)

            End If

        Catch ex As System.Exception
            ' -1 marks an exception raised while building or marshalling the call, not a result
            ' from the shell.
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Uses the same return convention as DeletePath, and both paths end in the double null the
    ''' shell's path lists need.
    ''' </summary>
    Public Shared Function MovePath(ByVal SourceFile As String, ByVal DestinationFile As String, ByVal FileTransferFlags As FileOperationFlags) As Integer
        Try
            If Is64Bit() = True Then
                Dim shFileOp As ShellOperation = New ShellOperation
                shFileOp.Operation = FileOperationType.FO_MOVE
                shFileOp.Source = SourceFile + vbNullChar
                ' The destination is also a null-terminated list, so it needs the same extra null
                ' as the source.
                shFileOp.Destination = DestinationFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                Return SHFileOperation(shFileOp)

            Else
                Dim shFileOp As ShellOperationPacked = New ShellOperationPacked
                shFileOp.Operation = FileOperationType.FO_MOVE
                shFileOp.Source = SourceFile + vbNullChar
                ' Same fields as the 64-bit branch, placed in the packed layout for a 32-bit
                ' process.
                shFileOp.Destination = DestinationFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                Return SHFileOperation(shFileOp)

            End If

        Catch ex As System.Exception
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Uses the same return convention as DeletePath, and both paths end in the double null the
    ''' shell's path lists need.
    ''' </summary>
    Public Shared Function CopyPath(ByVal SourceFile As String, ByVal DestinationFile As String, ByVal FileTransferFlags As FileOperationFlags) As Integer
        Try
            If Is64Bit() = True Then
                Dim shFileOp As ShellOperation = New ShellOperation
                shFileOp.Operation = FileOperationType.FO_COPY
                shFileOp.Source = SourceFile + vbNullChar
                ' For a copy, the shell reads the destination as the target folder or file name,
                ' terminated the same way as for a move.
                shFileOp.Destination = DestinationFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                Return SHFileOperation(shFileOp)

            Else
                Dim shFileOp As ShellOperationPacked = New ShellOperationPacked
                shFileOp.Operation = FileOperationType.FO_COPY
                shFileOp.Source = SourceFile + vbNullChar
                shFileOp.Destination = DestinationFile + vbNullChar
                shFileOp.Flags = FileTransferFlags
                Return SHFileOperation(shFileOp)

            End If

        Catch ex As System.Exception
            ' As in DeletePath, -1 separates a caught exception from any code returned by the
            ' shell.
            Return -1
        End Try

    End Function

    Public Shared Function RecycleFile(ByVal SourceFile As String) As Integer
        ' FOF_ALLOWUNDO sends the item to the Recycle Bin when possible, and FOF_WANTNUKEWARNING
        ' warns before it would instead be deleted permanently. The confirmation prompt is
        ' suppressed.
        Return DeletePath(SourceFile, FileOperationFlags.FOF_ALLOWUNDO Or FileOperationFlags.FOF_NOCONFIRMATION Or FileOperationFlags.FOF_WANTNUKEWARNING)
    End Function

    Public Shared Function DeleteFile(ByVal SourceFile As String) As Integer
        ' Without FOF_ALLOWUNDO the item is removed permanently. Only the confirmation is
        ' suppressed, so progress and error dialogs can still appear.
        Return DeletePath(SourceFile, FileOperationFlags.FOF_NOCONFIRMATION)
    End Function

    Public Shared Function RecycleSilently(ByVal SourceFile As String) As Integer
        ' Recycles with no progress, confirmation or error dialogs, so failures show up only in
        ' the returned code.
        Return DeletePath(SourceFile, FileOperationFlags.FOF_SILENT Or FileOperationFlags.FOF_NOCONFIRMATION Or FileOperationFlags.FOF_ALLOWUNDO Or FileOperationFlags.FOF_NOERRORUI)
    End Function

    Public Shared Function DeleteSilently(ByVal SourceFile As String) As Integer
        ' Permanent delete with no dialogs at all, so the return value is the only sign of
        ' failure.
        Return DeletePath(SourceFile, FileOperationFlags.FOF_SILENT Or FileOperationFlags.FOF_NOCONFIRMATION Or FileOperationFlags.FOF_NOERRORUI)
    End Function

    ''' <summary>
    ''' Opens the shell's properties dialog for the file, owned by the given window.
    ''' </summary>
    Public Shared Sub ShowFileProperties(ByVal FilePath As String, ByVal OwnerHandle As IntPtr)
        Dim startInfo As New ProcessStartInfo(FilePath)
        ' The "properties" verb works only through the shell, which is why UseShellExecute must be
        ' True.
        startInfo.Verb = "properties"
        startInfo.UseShellExecute = True
        ' If the shell cannot run the verb, an error dialog appears, parented to OwnerHandle.
        startInfo.ErrorDialog = True
        startInfo.ErrorDialogParentHandle = OwnerHandle
        Process.Start(startInfo)
    End Sub

End Class
