' An about dialog: its Load handler sets the icon, captions taken from AppState.GetTranslation by
' numeric key, and the version labels, while the click handlers close the form or pass a web
' address to AppState.OpenFile.
Partial Friend Class AboutForm
   Inherits System.Windows.Forms.Form

   <System.Diagnostics.DebuggerNonUserCode()> _
   Public Sub New()
      InitializeComponent()
      InitializeForm()
   End Sub

   Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.Icon = MainForm.Icon

      Me.CmdOK.Text = AppState.GetTranslation(1, String.Empty, String.Empty, String.Empty)
      Me.ChkUpdateBtn.Text = AppState.GetTranslation(186, String.Empty, String.Empty, String.Empty)

      Me.Text = AppState.GetTranslation(7, String.Empty, String.Empty, String.Empty) & " " & My.Application.Info.Title
      Me.LblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision

      ' A failure while reading SystemChecks.Version is caught so the dialog still opens, with
      ' question marks in place of the number.
      Try
         Me.AGVersion.Text = "ActiveGuard v" & SystemChecks.Version.ToString
      Catch ex As Exception
         Me.AGVersion.Text = "ActiveGuard v?.?.?"
      End Try

      Me.LblDisclaimer.Text = AppState.GetTranslation(45, String.Empty, String.Empty, String.Empty)
   End Sub

   Private Sub CheckUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUpdateBtn.Click
      AppState.OpenFile("http://www.product-site.example/update")
   End Sub
   Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
      Me.Close()
   End Sub
   Private Sub InitializeForm()
   End Sub
   Private Sub Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoPictureBox.Click
      AppState.OpenFile("http://www.product-site.example")
   End Sub
End Class
