' Options dialog that loads the current splash, exit, colour, font and hash settings into its
' controls, lets the user stage changes, and writes them back only when OK is pressed. Colour
' picks are held in the two buttons' back colours and font picks in the two pending fields, so
' Cancel discards them just by closing. Saving writes to My.Settings and AppState, then recolours
' the main list's alternate rows only when a colour was picked and the list has items. Captions
' come from AppState.GetTranslation after the controls are filled.
Imports System.Windows.Forms
Imports System.Drawing

Public Class Options
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only by the colour buttons when their dialog returns OK, and read only by SaveSettings;
    ''' a new form starts with it False.
    ''' </summary>
    Private _colorChanged As Boolean = False
    ''' <summary>
    ''' Staged fonts: seeded from AppState on load, replaced by the font dialogs, and copied back to
    ''' AppState only in SaveSettings.
    ''' </summary>
    Private PendingListFont As Font
    Private PendingCheckedFont As Font

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        optShowSplashChk.Checked = My.Settings.ShowSplash
        optConfirmExit.Checked = My.Settings.ConfirmExit
        LRBackBtn1.BackColor = AppState.PrimaryListColor
        LRBackBtn2.BackColor = AppState.SecondaryListColor
        ListFontLbl.Text = FontString(AppState.ListFont)
        CheckedFontLbl.Text = FontString(AppState.CheckedListFont)
        PendingListFont = AppState.ListFont
        PendingCheckedFont = AppState.CheckedListFont

        ' Items and the selection are set only while the combo is empty, so a second Load adds no
        ' duplicates. AppState.HashType is used directly as the index, for example 0 selects MD5
        ' and 3 selects SHA 512, so it must be -1 to 3 or setting SelectedIndex throws.
        If HashTypeCombo.Items.Count = 0 Then
            HashTypeCombo.Items.Insert(0, "MD5")
            HashTypeCombo.Items.Insert(1, "SHA 128")
            HashTypeCombo.Items.Insert(2, "SHA 256")
            HashTypeCombo.Items.Insert(3, "SHA 512")
            HashTypeCombo.SelectedIndex = AppState.HashType
        End If
        LoadLanguage()
    End Sub

    Private Sub LoadLanguage()
        ' Every caption is fetched by a numeric key with three empty extra arguments; both
        ' background labels share one key and get a trailing space.
        Me.Text = AppState.GetTranslation(109, String.Empty, String.Empty, String.Empty)
        GenGroupBox.Text = AppState.GetTranslation(231, String.Empty, String.Empty, String.Empty)
        FileOpsGroupBox.Text = AppState.GetTranslation(229, String.Empty, String.Empty, String.Empty)
        DLGroupBox.Text = AppState.GetTranslation(24, String.Empty, String.Empty, String.Empty)
        optConfirmExit.Text = AppState.GetTranslation(233, String.Empty, String.Empty, String.Empty)
        optShowSplashChk.Text = AppState.GetTranslation(232, String.Empty, String.Empty, String.Empty)
        OKBtn.Text = AppState.GetTranslation(1, String.Empty, String.Empty, String.Empty)
        Cancel.Text = AppState.GetTranslation(2, String.Empty, String.Empty, String.Empty)
        HashTypeLbl.Text = AppState.GetTranslation(234, String.Empty, String.Empty, String.Empty)
        LRBackLbl1.Text = AppState.GetTranslation(235, String.Empty, String.Empty, String.Empty) & " "
        LRBackLbl2.Text = AppState.GetTranslation(235, String.Empty, String.Empty, String.Empty) & " "
        ListFontTitleLbl.Text = AppState.GetTranslation(236, String.Empty, String.Empty, String.Empty)
        CheckedFontTitleLbl.Text = AppState.GetTranslation(237, String.Empty, String.Empty, String.Empty)
    End Sub

    ''' <summary>
    ''' Saving happens before closing; Cancel closes without SaveSettings, so staged colours and
    ''' fonts are lost.
    ''' </summary>
    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        SaveSettings()
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
    Private Sub SaveSettings()
        My.Settings.ShowSplash = optShowSplashChk.Checked
        My.Settings.ConfirmExit = optConfirmExit.Checked
        AppState.PrimaryListColor = LRBackBtn1.BackColor
        AppState.SecondaryListColor = LRBackBtn2.BackColor
        AppState.ListFont = PendingListFont
        AppState.CheckedListFont = PendingCheckedFont
        ' The index is stored as is, so the combo's item order defines the stored hash type
        ' values.
        AppState.HashType = HashTypeCombo.SelectedIndex

        ' Only colour picks set _colorChanged, so a font change alone never recolours the list.
        ' AndAlso skips reading the list view when no colour changed.
        If _colorChanged AndAlso My.Forms.DC_Main.FileListView.Items.Count > 0 Then
            ListViewHelpers.ColorAlternateRows()
        End If
    End Sub
    Private Sub LRBackBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LRBackBtn1.Click
        ' ColorDialog1 is shared by both colour buttons; presetting Color opens the dialog on the
        ' button's current colour. Clearing the local later does not dispose the form's dialog.
        Dim dialog = ColorDialog1
        dialog.Color = LRBackBtn1.BackColor

        ' On Cancel the button colour and _colorChanged keep their values.
        If dialog.ShowDialog() = DialogResult.OK Then
            LRBackBtn1.BackColor = dialog.Color
            _colorChanged = True
        End If
        dialog = Nothing
    End Sub

    Private Sub LRBackBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LRBackBtn2.Click
        Dim dialog = ColorDialog1
        dialog.Color = LRBackBtn2.BackColor

        If dialog.ShowDialog() = DialogResult.OK Then
            LRBackBtn2.BackColor = dialog.Color
            _colorChanged = True
        End If
        dialog = Nothing
    End Sub

    Private Sub SelFontBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelFontBtn.Click
        Dim dialog = FontDialog1
        dialog.Font = PendingListFont
        ' Only fonts that exist can be chosen, so the staged font always names an installed
        ' family.
        dialog.FontMustExist = True
        ' The result is not checked. A cancelled dialog returns the Font set above, so PendingListFont keeps
        ' its value.
        dialog.ShowDialog()
        ' The label is refreshed from the staged font at once, though AppState is not changed
        ' until OK.
        PendingListFont = dialog.Font
        dialog = Nothing
        ListFontLbl.Text = FontString(PendingListFont)
    End Sub

    ''' <summary>
    ''' Same flow as the list font button, but stages the checked-items font.
    ''' </summary>
    Private Sub CheckedFontBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedFontBtn.Click
        Dim dialog = FontDialog1
        dialog.Font = PendingCheckedFont
        dialog.FontMustExist = True
        dialog.ShowDialog()
        PendingCheckedFont = dialog.Font
        dialog = Nothing
        CheckedFontLbl.Text = FontString(PendingCheckedFont)
    End Sub

    ''' <summary>
    ''' For a bold, italic 12 point Arial font the result is "Arial 12 Point Bold Italic"; with no
    ''' style, Trim removes the space left after the unit. The font must not be Nothing.
    ''' </summary>
    Private Function FontString(ByVal f As Font) As String
        ' Build a string describing this font.
        Dim txt As String = String.Empty
        If f.Bold Then
            txt &= "Bold "
        End If
        If f.Italic Then
            txt &= "Italic "
        End If
        Return Trim(f.Name & " " & f.Size & " " & f.Unit.ToString & " " & txt)
    End Function
End Class
