''' <summary>
''' Holds the metadata of the last file passed to TryLoad. Strings start empty and numbers start at
''' zero, and tags absent from the file keep those values.
''' </summary>
Public NotInheritable Class ExifReader

#Region " Fields "

    Private _Maker As String
    Private _Camera As String
    Private _UserComment As String
    Private _ExposureTime As Single
    Private _FNumber As Single
    Private _ISO As Integer
    Private _HorizontalResolution As Double
    Private _VerticalResolution As Double
    Private _Width As Integer
    Private _Height As Integer
    Private _Software As String
    Private _Copyright As String
    Private _BitDepth As Integer
    Private _Date As String
    Private _Create As String

#End Region

#Region " Public Getters "

    Public Function GetModel() As String
        Return Me._Camera
    End Function

    Public Function GetDateTaken() As String
        Return Me._Date
    End Function

    Public Function GetUserComment() As String
        Return Me._UserComment
    End Function

    Public Function GetCopyright() As String
        Return Me._Copyright
    End Function

    Public Function GetDateTimeDigitized() As String
        Return Me._Create
    End Function

    Public Function GetFNumber() As Single
        Return Me._FNumber
    End Function

    Public Function GetExposureTime() As Single
        Return Me._ExposureTime
    End Function

    Public Function GetIsoSpeed() As Integer
        Return Me._ISO
    End Function

    Public Function GetHorizontalResolution() As Double
        Return Me._HorizontalResolution
    End Function

    Public Function GetVerticalResolution() As Double
        Return Me._VerticalResolution
    End Function

    Public Function GetMake() As String
        Return Me._Maker
    End Function

    Public Function GetWidth() As Integer
        Return Me._Width
    End Function

    Public Function GetHeight() As Integer
        Return Me._Height
    End Function

    Public Function GetSoftware() As String
        Return Me._Software
    End Function

    Public Function GetBitsPerPixel() As Integer
        Return Me._BitDepth
    End Function

#End Region

    Public Sub New()
        Me.Initialize()
    End Sub

    ''' <summary>
    ''' Returns False on any exception, such as a missing file, unreadable image data or an
    ''' unparsable date. Fields set before the failure keep their values until the next call.
    ''' </summary>
    Public Function TryLoad(ByVal sFilename As String) As Boolean

        ' Clean house!
        Me.Initialize()

        ' Try to get the information...
        Try
            Using fsImageFile As System.IO.Stream = New System.IO.FileStream(sFilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' The image is read from the open stream, so it is nested inside the stream's
                ' Using and disposed first. Passing False skips full image-data validation.
                Using ImageFile As System.Drawing.Image = System.Drawing.Image.FromStream(fsImageFile, True, False)

                    If IsValidImage(ImageFile) = False Then Return False

                    Me._Width = ImageFile.Size.Width
                    Me._Height = ImageFile.Size.Height
                    ' This is bits per pixel, so Format24bppRgb gives 24.
                    Me._BitDepth = System.Drawing.Image.GetPixelFormatSize(ImageFile.PixelFormat)
                    Me._HorizontalResolution = ImageFile.HorizontalResolution
                    Me._VerticalResolution = ImageFile.VerticalResolution

                    Dim shutterSpeedValue As Single
                    Dim apertureValue As Single

                    ' If a file has both a direct tag and its APEX counterpart, the later item in
                    ' PropertyItems wins.
                    For Each propItem As System.Drawing.Imaging.PropertyItem In ImageFile.PropertyItems
                        Select Case propItem.Id
                            Case 33432 ' *   Copyright holder 
                                Me._Copyright = ConvertByteArrayToString(propItem.Value)
                            Case 271   ' *   Equipment maker
                                Me._Maker = ConvertByteArrayToString(propItem.Value)
                            Case 272   ' *   Equipment model
                                Me._Camera = ConvertByteArrayToString(propItem.Value)
                            Case 305   ' *   Software used 
                                Me._Software = ConvertByteArrayToString(propItem.Value)
                            Case 37510 ' *   Exif User Comment 
                                Me._UserComment = ConvertByteArrayToString(propItem.Value)
                            Case 33434 ' *   Exposure time 
                                Me._ExposureTime = ConvertByteArrayToSingle(propItem.Value)
                            Case 37377 ' *   ShutterSpeedValue 
                                shutterSpeedValue = ConvertByteArrayToSingle(propItem.Value)
                                ' APEX shutter value to seconds. For example, 8 gives 1 / 2^8 =
                                ' 0.0039 s, about 1/256.
                                Me._ExposureTime = 1 / (2 ^ shutterSpeedValue)
                            Case 33437 ' *   F-Number 
                                Me._FNumber = ConvertByteArrayToSingle(propItem.Value)
                            Case 37378 ' *   ApertureValue 
                                apertureValue = ConvertByteArrayToSingle(propItem.Value)
                                ' APEX aperture value to f-number. For example, 4 gives 2^2 = f/4
                                ' and 5 gives 2^2.5 ≈ f/5.66.
                                Me._FNumber = (2 ^ (apertureValue / 2))
                            Case 34855 ' *   ISO Speed 
                                ' Only the first 16-bit value is read.
                                Me._ISO = ConvertByteArrayToUInt16(propItem.Value)
                            Case 306
                                ' A text that does not match the format throws, so TryLoad returns
                                ' False for the whole file. Nothing as the provider means the
                                ' current culture, and CStr formats the result in that culture.
                                Me._Date = CStr(DateTime.ParseExact(ConvertByteArrayToString(propItem.Value), ResourceStrings2.GetString(1441344016), Nothing))
                            Case 36868
                                Me._Create = CStr(DateTime.ParseExact(ConvertByteArrayToString(propItem.Value), ResourceStrings2.GetString(1441344016), Nothing))
                        End Select
                    Next
                End Using
            End Using
            ' Both Using blocks dispose the image and the stream before this value is returned.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#Region " Private Methods "

    Private Shared Function IsValidImage(ByVal Source As System.Drawing.Bitmap) As Boolean
        Try
            ' Reading PropertyItems can itself throw, and that is caught and reported as not
            ' valid.
            If Source.PropertyItems Is Nothing Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region " Image Conversion "

    ''' <summary>
    ''' Initializes the local class variables that describe the
    '''   image.  That way, each image is loaded
    '''   onto a clean slate.
    ''' </summary>
    Private Sub Initialize()
        ' *
        ' *   Start with the ImageInfo structure
        ' *
        Me._Maker = String.Empty
        Me._Camera = String.Empty
        Me._UserComment = String.Empty
        Me._ExposureTime = 0
        Me._FNumber = 0
        Me._ISO = 0
        Me._HorizontalResolution = 0.0
        Me._VerticalResolution = 0.0
        Me._Width = 0
        Me._Height = 0
        Me._Software = String.Empty
        Me._Copyright = String.Empty
        Me._BitDepth = 0
        Me._Date = String.Empty
        Me._Create = String.Empty
    End Sub

    ''' <summary>
    ''' Converts a byte array to a string.  This is because the 
    '''   components provide a byte array in a string format that
    '''   requires a bit of conversion.  Some of the components
    '''   provide a null terminator.  Some don't.
    ''' </summary>
    ''' <param name="ByteData">
    '''   The byte array to convert to a string.
    ''' </param>
    ''' <returns>
    '''   An .NET String or String.Empty (if there was an error.)
    ''' </returns>
    Private Function ConvertByteArrayToString(ByVal ByteData() As Byte) As String
        Try
            ' Drops the final byte as the terminator. An empty array gives a count of -1, which
            ' throws and yields String.Empty.
            Dim iStringValue As String = System.Text.Encoding.ASCII.GetString(ByteData, 0, ByteData.Length - 1).Trim()

            ' Matches of the pattern in the resource table are removed after trimming.
            ConvertByteArrayToString = System.Text.RegularExpressions.Regex.Replace(iStringValue, ResourceStrings2.GetString(1441344054), String.Empty)
        Catch ex As Exception
            ConvertByteArrayToString = String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Converts a fraction in a byte array to a resulting Single
    '''   number.  This is necessary since a lot of the values
    '''   for these numbers are fractions.
    ''' </summary>
    ''' <param name="ByteData">
    '''   The array of bytes to convert to a Single.
    ''' </param>
    ''' <returns>
    '''   A Single that represents the fraction.
    ''' </returns>
    Private Function ConvertByteArrayToSingle(ByVal ByteData() As Byte) As Single
        Try
            ' Numerator in bytes 0–3, denominator in bytes 4–7. For example, 1 and 250 give 0.004.
            ' VB "/" divides as Double, so a zero denominator gives Infinity or NaN, not 0. Only
            ' an array shorter than 8 bytes returns 0.
            Return CType(BitConverter.ToInt32(ByteData, 0) / BitConverter.ToInt32(ByteData, 4), Single)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Converts an array of bytes holding an unsigned 16-bit value to an Integer.
    ''' </summary>
    ''' <param name="ByteData">
    '''   The array of bytes to convert.
    ''' </param>
    ''' <returns>
    '''   The unsigned 16-bit value as an Integer.
    ''' </returns>
    Private Function ConvertByteArrayToUInt16(ByVal ByteData() As Byte) As Integer
        Try
            ' An array shorter than 2 bytes returns 0.
            Return BitConverter.ToUInt16(ByteData, 0)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Converts an array of bytes to a Boolean value.  0 is
    '''   false and anything else is true.
    ''' </summary>
    ''' <param name="ByteData">
    '''   The array of bytes to convert to a Boolean value.
    ''' </param>
    ''' <returns>
    '''   A Boolean value.
    ''' </returns>
    Private Function ConvertByteArrayToBoolean(ByVal ByteData() As Byte) As Boolean
        Try
            Return CBool(BitConverter.ToInt16(ByteData, 0))
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#End Region

End Class
