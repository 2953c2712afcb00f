' Shows one picture file in a resizable viewer window, with an optional side panel of EXIF details
' read from the same file. ShowImage loads the file, picks a display mode and records its name in
' LastFile. ShowExifDetails reads from LastFile, so it only reflects the last successful load, and
' ClearImage resets that state. The details panel's visibility decides both whether ShowImage
' refreshes the details and how wide ResizeTool makes the image panel.
Partial Friend Class MainForm
    ''' <summary>
    ''' Name of the file now shown; empty means nothing is loaded, so the next ShowImage call loads
    ''' whatever name it gets.
    ''' </summary>
    Dim LastFile As String = String.Empty
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Do not add code here.
    End Sub

#Region "Form Manipulation"

    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ApplyLocalizedText()
    End Sub

    Private Sub MainForm_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ResizeTool()
    End Sub

    ''' <summary>
    ''' Sizes the image panel to the form minus fixed margins and, when visible, the details box
    ''' width; for an 800 x 600 form with a 180-wide details box the panel becomes 595 x 495.
    ''' </summary>
    Private Sub ResizeTool()
        Try
            Dim AdjustExif As Integer
            If ExifTextBox.Visible = True Then
                AdjustExif = ExifTextBox.Width
            Else
                AdjustExif = 0
            End If
            ImagePanel.Width = Me.Width - 25 - AdjustExif
            ImagePanel.Height = Me.Height - 105
            ExifTextBox.Height = ImagePanel.Height
            ' The details box is placed 205 from the form's right edge whether or not it is
            ' visible.
            ExifTextBox.Left = Me.Width - 205
        Catch ex As Exception
            MsgBox("Form size change error...")
        End Try
    End Sub

    Private Sub ZoomButton_Click(sender As Object, e As System.EventArgs) Handles ZoomButton.Click
        ImageBox.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Public Sub ApplyLocalizedText()
        ZoomButton.Text = AppState.GetTranslation(9, String.Empty, String.Empty, String.Empty)
        CloseButton.Text = AppState.GetTranslation(4, String.Empty, String.Empty, String.Empty)
        Me.Text = AppState.GetTranslation(102, String.Empty, String.Empty, String.Empty)
        ShowHideButton.Text = AppState.GetTranslation(213, String.Empty, String.Empty, String.Empty)
    End Sub
#End Region

#Region "Change Image"

    Public Sub ShowImage(ByRef FileName As String)
        Try
            ' A call with the name already shown does nothing, so repeated calls for the displayed
            ' file cost no reload.
            If FileName <> LastFile Then
                Me.Cursor = Cursors.WaitCursor
                DC_Main.Cursor = Cursors.WaitCursor 'paranoid
                ' Frees the previous bitmap before its reference is dropped.
                If ImageBox.Image IsNot Nothing Then ImageBox.Image.Dispose()
                ImageBox.Image = Nothing
                Me.Refresh()
                StatusLabel.Text = FileName
                ImagePanel.BackgroundImageLayout = ImageLayout.None
                ImagePanel.BackgroundImage = Nothing
                ZoomButton.Enabled = True
                ' Copying into a new Bitmap and disposing the loaded image lets GDI+ release its
                ' lock on the file, so the file can be moved or deleted while it is still
                ' displayed.
                Using img As Image = Image.FromFile(FileName)
                    ImageBox.Image = New Bitmap(img)
                End Using
                ' Zoom is used only when the picture exceeds the box in either dimension: a 1200 x
                ' 800 image in a 600 x 400 box zooms, while a 300 x 200 one is centred at natural
                ' size.
                If ImageBox.Image.Size.Height > ImageBox.Size.Height Or ImageBox.Image.Size.Width > ImageBox.Width Then
                    ImageBox.SizeMode = PictureBoxSizeMode.Zoom
                Else
                    ImageBox.SizeMode = PictureBoxSizeMode.CenterImage
                End If
                Me.Cursor = Cursors.Arrow
                DC_Main.Cursor = Cursors.Arrow 'paranoid
                ' The title gets the pixel size appended, e.g. "(1200 x 800)"; ApplyLocalizedText
                ' and ClearImage set it back to the bare title.
                Me.Text = AppState.GetTranslation(102, String.Empty, String.Empty, String.Empty) & "(" & ImageBox.Image.Width & " x " & ImageBox.Image.Height & ")"
                ' Set only after a successful load. After an error it is cleared, so any name,
                ' the one shown before included, is loaded again on the next call.
                LastFile = FileName
                ' Details are refreshed only while visible; otherwise they are read when the panel
                ' is shown.
                If ExifTextBox.Visible Then ShowExifDetails()
            End If
        Catch oopsA As Exception
            Me.Cursor = Cursors.Default
            DC_Main.Cursor = Cursors.Default
            StatusLabel.Text = "Error.. " & oopsA.Message
            ImageBox.Image = Nothing
            LastFile = String.Empty
        End Try
    End Sub

    Private Sub ShowExifDetails()
        Try
            ' With no successful load there is nothing to read, so the box is just emptied.
            If LastFile <> String.Empty Then
                Dim MoreInfo As New ExifReader
                ' The result of TryLoad is not checked; every getter below is called regardless,
                ' and any exception replaces the text with a fixed message.
                MoreInfo.TryLoad(LastFile)
                ExifTextBox.Text = System.IO.Path.GetFileName(LastFile) & vbCrLf
                ExifTextBox.AppendText("Dimensions: " & MoreInfo.GetWidth() & " x " & MoreInfo.GetHeight() & vbCrLf)
                ExifTextBox.AppendText("Horiz Res : " & Math.Round(MoreInfo.GetHorizontalResolution(), 2) & " (dpi)" & vbCrLf)
                ExifTextBox.AppendText("Vert Res  : " & Math.Round(MoreInfo.GetVerticalResolution(), 2) & " (dpi)" & vbCrLf)
                ExifTextBox.AppendText("Bit Depth : " & MoreInfo.GetBitsPerPixel() & " bits" & vbCrLf)
                ' Optional tags get a line only when non-empty or non-zero, so tags missing from
                ' the file leave no blank entries.
                If MoreInfo.GetMake() <> String.Empty Then ExifTextBox.AppendText("Cam. Maker : " & MoreInfo.GetMake() & vbCrLf)
                If MoreInfo.GetModel() <> String.Empty Then ExifTextBox.AppendText("Cam. Model : " & MoreInfo.GetModel() & vbCrLf)
                If MoreInfo.GetSoftware() <> String.Empty Then ExifTextBox.AppendText(ResourceStrings2.GetString(1441355485) & MoreInfo.GetSoftware() & vbCrLf)
                If MoreInfo.GetDateTimeDigitized() <> String.Empty Then ExifTextBox.AppendText("Created Dt: " & MoreInfo.GetDateTimeDigitized() & vbCrLf)
                If MoreInfo.GetDateTaken() <> String.Empty Then ExifTextBox.AppendText("Changed Dt: " & MoreInfo.GetDateTaken() & vbCrLf)
                If MoreInfo.GetExposureTime() <> 0 Then ExifTextBox.AppendText("Shutter(ua): " & MoreInfo.GetExposureTime() & vbCrLf)
                If MoreInfo.GetFNumber() <> 0 Then ExifTextBox.AppendText("F Number  : " & MoreInfo.GetFNumber() & vbCrLf)
                If MoreInfo.GetIsoSpeed() <> 0 Then ExifTextBox.AppendText("ISO Speed : " & MoreInfo.GetIsoSpeed() & vbCrLf)
                If MoreInfo.GetCopyright() <> String.Empty Then ExifTextBox.AppendText(ResourceStrings2.GetString(1441355455) & MoreInfo.GetCopyright() & vbCrLf)
                If MoreInfo.GetUserComment() <> String.Empty Then ExifTextBox.AppendText(ResourceStrings2.GetString(1441354057) & MoreInfo.GetUserComment() & vbCrLf)
            Else
                ExifTextBox.Text = String.Empty
            End If
        Catch oopsA As Exception
            ExifTextBox.Text = "Cannot get exif data"
        End Try
    End Sub

    'clear current image
    Public Sub ClearImage()
        Try
            ' Clearing LastFile below lets ShowImage load the same file again.
            If ImageBox.Image IsNot Nothing Then ImageBox.Image.Dispose()
            ImageBox.Image = Nothing
            ImagePanel.BackgroundImageLayout = ImageLayout.None
            ImagePanel.BackgroundImage = Nothing
            StatusLabel.Text = String.Empty
            ExifTextBox.Text = String.Empty
            LastFile = String.Empty
            Me.Text = AppState.GetTranslation(102, String.Empty, String.Empty, String.Empty)
        Catch ex As Exception
            MsgBox("Delete Image Error..")
        End Try
    End Sub

#End Region

#Region "This window"
    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseButton.Click
        ' Hiding rather than closing keeps the form instance and its loaded image for later
        ' ShowImage calls.
        Me.Hide()
    End Sub

    Private Sub ShowHideButton_Click(sender As Object, e As System.EventArgs) Handles ShowHideButton.Click
        Try
            ' The button text swaps between translations 213 and 214; showing the panel reads the
            ' details at once, because ShowImage skipped them while it was hidden.
            If ExifTextBox.Visible Then
                ExifTextBox.Visible = False
                ShowHideButton.Text = AppState.GetTranslation(214, String.Empty, String.Empty, String.Empty)
            Else
                ExifTextBox.Visible = True
                ShowHideButton.Text = AppState.GetTranslation(213, String.Empty, String.Empty, String.Empty)
                ShowExifDetails()
            End If
            ' Layout is redone after the visibility change so the image panel gives up or reclaims
            ' the details box width.
            ResizeTool()
        Catch ooops As Exception

        End Try

    End Sub

#End Region

End Class
