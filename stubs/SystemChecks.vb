' Stand-in for SystemChecks, an outside component with a licence check and an MP3 tag reader.
' The licence check always refuses. Tag reading is handed on to the TagLibSharp package; the
' getters return what the last ReadTags call found.
Friend Module SystemChecks
    Private lastTitle As String
    Private lastArtist As String
    Private lastAlbum As String
    Private lastBitrate As Integer
    Private lastDuration As Single
    Private lastVbr As Boolean
    Private lastSizeKB As Long

    ''' <summary>No licence can be checked here, so every requirement is refused.</summary>
    Public Sub CheckRequirement(ByVal requirement As String)
        Throw New System.UnauthorizedAccessException("Licence requirement refused: " & requirement)
    End Sub

    ''' <summary>The licence component is not present, so it has no version to give.</summary>
    Public ReadOnly Property Version As Version
        Get
            Throw New NotSupportedException("The licence component is not present.")
        End Get
    End Property

    Public Sub ReadTags(ByVal path As String)
        lastTitle = Nothing : lastArtist = Nothing : lastAlbum = Nothing
        lastBitrate = 0 : lastDuration = 0 : lastVbr = False : lastSizeKB = 0
        Try
            Using tagFile As TagLib.File = TagLib.File.Create(path)
                lastTitle = tagFile.Tag.Title
                lastArtist = tagFile.Tag.FirstPerformer
                lastAlbum = tagFile.Tag.Album
                lastSizeKB = New IO.FileInfo(path).Length \ 1024
                If tagFile.Properties IsNot Nothing Then
                    lastBitrate = tagFile.Properties.AudioBitrate
                    lastDuration = CSng(tagFile.Properties.Duration.TotalSeconds)
                    For Each codec As TagLib.ICodec In tagFile.Properties.Codecs
                        If TypeOf codec Is TagLib.Mpeg.AudioHeader Then
                            Dim header As TagLib.Mpeg.AudioHeader = CType(codec, TagLib.Mpeg.AudioHeader)
                            lastVbr = header.XingHeader.Present OrElse header.VBRIHeader.Present
                        End If
                    Next
                End If
            End Using
        Catch ex As Exception
            ' Not a media file or unreadable: no tags.
        End Try
    End Sub

    Public Function GetTitle() As String
        Return lastTitle
    End Function

    Public Function GetArtist() As String
        Return lastArtist
    End Function

    Public Function GetAlbum() As String
        Return lastAlbum
    End Function

    Public Function GetBitrate() As Integer
        Return lastBitrate
    End Function

    Public Function GetDuration() As Single
        Return lastDuration
    End Function

    Public Function IsVbr() As Boolean
        Return lastVbr
    End Function

    Public Function GetSizeKB() As Long
        Return lastSizeKB
    End Function
End Module
