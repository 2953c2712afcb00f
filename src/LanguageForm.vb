''' <summary>
''' Lets the user pick the program language: lists AppState.LanguageNames and loads the chosen file
''' with AppState.LoadLanguage. Shown at first start and from the Language menu.
''' </summary>
Public Class LanguageForm
    Inherits Form

    Friend WithEvents LanguageList As New ListBox
    Friend WithEvents OkButton As New Button

    Public Sub New()
        Text = My.Application.Info.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(260, 220)
        LanguageList.SetBounds(10, 10, 240, 165)
        OkButton.SetBounds(175, 185, 75, 25)
        OkButton.Text = "OK"
        OkButton.DialogResult = DialogResult.OK
        AcceptButton = OkButton
        Controls.Add(LanguageList)
        Controls.Add(OkButton)
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LanguageList.Items.Clear()
        For Each name As String In AppState.LanguageNames
            LanguageList.Items.Add(If(name, String.Empty))
        Next
        ' Array.IndexOf returns -1 when the current language is not among the names, so Math.Max
        ' selects the first entry instead; the list keeps the order of LanguageNames, including
        ' Nothing entries shown as empty text.
        LanguageList.SelectedIndex = Math.Max(0, Array.IndexOf(AppState.LanguageNames, AppState.Language))
    End Sub

    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Dim index As Integer = LanguageList.SelectedIndex
        If index < 0 Then Exit Sub
        ' The list index is used directly on LanguageFilePaths, so that array must hold the file
        ' for each name at the same position as in LanguageNames.
        AppState.LanguageFilePath = AppState.LanguageFilePaths(index)
        AppState.LoadLanguage(AppState.LanguageFilePath)
    End Sub
End Class
