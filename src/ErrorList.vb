''' <summary>
''' Lists the file operations that failed; DuplicateActionForm adds their messages with AddText.
''' </summary>
Public Class ErrorList
    Inherits Form

    Friend MessageText As New TextBox

    Public Sub New()
        Text = My.Application.Info.Title
        ClientSize = New Size(520, 300)
        MessageText.Multiline = True
        MessageText.ReadOnly = True
        MessageText.ScrollBars = ScrollBars.Both
        MessageText.Dock = DockStyle.Fill
        Controls.Add(MessageText)
    End Sub

    Public Sub AddText(ByVal text As String)
        MessageText.AppendText(text & Environment.NewLine)
    End Sub
End Class
