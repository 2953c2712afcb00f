''' <summary>
''' Compares files byte for byte with a reference file, reading both in blocks.
''' </summary>
Public Class FileContentComparer

    Private Const BlockSize As Integer = 65536

    Private referencePath As String = String.Empty
    Private lastResult As Boolean = False
    Private ReadOnly referenceBuffer(BlockSize - 1) As Byte
    Private ReadOnly otherBuffer(BlockSize - 1) As Byte

    ''' <summary>
    ''' Sets the file that later calls of CompareFile compare against, and clears the last result.
    ''' </summary>
    Public Sub SetReference(ByVal path As String)
        referencePath = If(path, String.Empty)
        lastResult = False
    End Sub

    ''' <summary>
    ''' Compares the file at path with the reference; read the result with IsMatch. Files of
    ''' different lengths, a missing reference and a file that cannot be read never match.
    ''' </summary>
    Public Sub CompareFile(ByVal path As String)
        lastResult = False
        If String.IsNullOrEmpty(referencePath) OrElse String.IsNullOrEmpty(path) Then
            Return
        End If

        Try
            Using reference As New System.IO.FileStream(referencePath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read, BlockSize)
                Using other As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read, BlockSize)
                    If reference.Length <> other.Length Then
                        Return
                    End If

                    Do
                        Dim count As Integer = ReadBlock(reference, referenceBuffer)
                        If ReadBlock(other, otherBuffer) <> count Then
                            Return
                        End If
                        If count = 0 Then
                            Exit Do
                        End If
                        For i As Integer = 0 To count - 1
                            If referenceBuffer(i) <> otherBuffer(i) Then
                                Return
                            End If
                        Next
                    Loop
                    lastResult = True
                End Using
            End Using
        Catch ex As Exception
            lastResult = False
        End Try
    End Sub

    ''' <summary>
    ''' True when the last CompareFile found the file equal to the reference.
    ''' </summary>
    Public Function IsMatch() As Boolean
        Return lastResult
    End Function

    ''' <summary>
    ''' Fills buffer as far as the stream allows, since one Read may return fewer bytes.
    ''' </summary>
    Private Shared Function ReadBlock(ByVal stream As System.IO.Stream, ByVal buffer() As Byte) As Integer
        Dim total As Integer = 0
        While total < buffer.Length
            Dim read As Integer = stream.Read(buffer, total, buffer.Length - total)
            If read = 0 Then
                Exit While
            End If
            total += read
        End While
        Return total
    End Function

End Class
