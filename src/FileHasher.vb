' Hashes a file's contents, or only its leading bytes, with SHA-1, SHA-256 or MD5 and returns the
' digest as text built one byte at a time through a resource format string. ComputeFileHash reads
' the shared AppState.HashType setting to pick one of three algorithm functions. Each one opens
' the file for shared reading, hashes either a prefix buffer or the whole stream, then formats the
' bytes. Any exception in those steps returns a fixed resource string instead of throwing, so
' callers get a string in every case.
Imports System, System.IO, System.Security.Cryptography

Module FileHasher


    Public Function ComputeFileHash(ByVal filePath As String, ByVal byteCount As Integer) As String


        ' Only 2 and 3 are matched, so any other value, such as 0 or 1, falls through to MD5.
        If AppState.HashType = 2 Then
            Return ComputeSha1FileHash(filePath, byteCount)
        ElseIf AppState.HashType = 3 Then
            Return ComputeSha256FileHash(filePath, byteCount)
        Else
            Return ComputeMd5FileHash(filePath, byteCount)
        End If


    End Function


    Public Function ComputeSha1FileHash(ByVal filePath As String, ByVal byteCount As Integer) As String

        Dim hash, buffer As Byte(), index As Byte
        Dim result As String = String.Empty

        Try

            Using stream As New System.IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)

                Using hasher As New System.Security.Cryptography.SHA1Managed

                    ' A positive byteCount hashes only the first byteCount bytes, or the whole of a
                    ' shorter file, so files that share that prefix give the same result.
                    If byteCount > 0 Then
                        buffer = New Byte(byteCount - 1) {}
                        ' byteCount is replaced by the number of bytes actually read. A 10-byte
                        ' file with byteCount 4096 therefore hashes just those 10 bytes, not the
                        ' zero-filled rest of the buffer.
                        byteCount = stream.Read(buffer, 0, byteCount)
                        hash = hasher.ComputeHash(buffer, 0, byteCount)
                    Else
                        ' A byteCount of zero or less hashes the entire file.
                        hash = hasher.ComputeHash(stream)
                    End If

                End Using

            End Using

            ' A Byte counter is enough here because the digests are 20, 32 or 16 bytes long.
            For index = 0 To (hash.Length - 1)
                result &= String.Format(ResourceStrings2.GetString(1441355639), hash(index))
            Next

            Return result

        Catch ex As Exception
            ' A missing path or a read failure ends here, so callers must compare the result with
            ' this string to detect failure.
            Return ResourceStrings2.GetString(1441349250)
        End Try

    End Function


    ''' <summary>
    ''' Follows the same steps as the SHA-1 function but produces a 32-byte digest.
    ''' </summary>
    Public Function ComputeSha256FileHash(ByVal filePath As String, ByVal byteCount As Integer) As String

        Dim hash, buffer As Byte(), index As Byte
        Dim result As String = String.Empty

        Try

            Using stream As New System.IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)

                Using hasher As New System.Security.Cryptography.SHA256Managed

                    If byteCount > 0 Then
                        buffer = New Byte(byteCount - 1) {}
                        byteCount = stream.Read(buffer, 0, byteCount)
                        hash = hasher.ComputeHash(buffer, 0, byteCount)
                    Else
                        hash = hasher.ComputeHash(stream)
                    End If

                End Using

            End Using

            For index = 0 To (hash.Length - 1)
                result &= String.Format(ResourceStrings2.GetString(1441355639), hash(index))
            Next

            Return result

        Catch ex As Exception
            Return ResourceStrings2.GetString(1441349250)
        End Try

    End Function


    Public Function ComputeMd5FileHash(ByVal filePath As String, ByVal byteCount As Integer) As String

        Dim hash, buffer As Byte(), index As Byte
        Dim result As String = String.Empty

        Try

            Using stream As New System.IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)

                ' MD5.Create returns the platform's default MD5 implementation, which gives a
                ' 16-byte digest.
                Using hasher As Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create

                    If byteCount > 0 Then
                        buffer = New Byte(byteCount - 1) {}
                        byteCount = stream.Read(buffer, 0, byteCount)
                        hash = hasher.ComputeHash(buffer, 0, byteCount)
                    Else
                        hash = hasher.ComputeHash(stream)
                    End If

                End Using
            End Using

            For index = 0 To (hash.Length - 1)
                result &= String.Format(ResourceStrings2.GetString(1441355639), hash(index))
            Next

            Return result

        Catch ex As Exception
            Return ResourceStrings2.GetString(1441349250)
        End Try

    End Function


End Module
