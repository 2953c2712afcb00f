Option Compare Text

Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Checks or unchecks rows of DC_Main.FileListView. Each rule works on every row, or only on the
''' selected rows when SelectedRowsOnlyCheckBox is enabled and checked.
''' </summary>
Friend NotInheritable Class SelectionDialog
  Inherits Form

  Private HasMediaInfo As Boolean
  ''' <summary>
  ''' Cleared after the first Load so the column list and images are set only once.
  ''' </summary>
  Private doinit As Boolean = True

#Region "Specified Control Events"

  ''' <summary>
  ''' Skipped while a bulk check update holds AllowListChkUpdate False.
  ''' </summary>
  Private Sub SelectionDialog_Activated(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles MyBase.Activated
    If DC_Main.AllowListChkUpdate Then
      UpdateControlStates()
    End If
  End Sub

  Private Sub SelectionDialog_Load(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles MyBase.Load
    If doinit Then
      SelectFolderButton.Image = DC_Main.SelFolderBtn.Image

      'Add the column names from DC_Main.FileListView to the column combo box item list (this cannot be done from design view)
      Dim currentColumn As ColumnHeader
      For Each currentColumn In DC_Main.FileListView.Columns
        ' Inserting at the column's own index keeps each combo position equal to its column index.
        ' SelByPattern uses ColumnComboBox.SelectedIndex directly as the SubItems index.
        ColumnComboBox.Items.Insert(currentColumn.Index, currentColumn.Text)
      Next currentColumn
      'Select the first item
      ColumnComboBox.SelectedIndex = 0
      doinit = False

      'Set button images to reduce memory hits
      UncheckButton.Image = DC_Main.UnmarkAllItem.Image
      InvertSelectionButton.Image = DC_Main.InvertMarksItem.Image
    End If
  End Sub

  ''' <summary>
  ''' Refreshes the counts, the translated text and which controls are enabled.
  ''' </summary>
  Public Sub UpdateControlStates()
    ' This must run before the HasMediaInfo test below, because it sets HasMediaInfo.
    FriendlyUpdateCheckCount()
    ' This resets SelectedRowsOnlyCheckBox.Text, so the selected-count suffix below has to be
    ' added after it.
    ApplyLocalizedText()
    If Not HasMediaInfo Then
      TimeBitRateFrame.Enabled = False
      SelectSampleRateButton.Enabled = False
      SelectBitRateButton.Enabled = False
      SelectTimeButton.Enabled = False
    Else
      TimeBitRateFrame.Enabled = True
      SelectSampleRateButton.Enabled = True
      SelectBitRateButton.Enabled = True
      SelectTimeButton.Enabled = True
    End If
    If DC_Main.FileListView.SelectedIndices.Count > 0 Then
      SelectedRowsOnlyCheckBox.Enabled = True
      SelectedRowsOnlyCheckBox.Text = AppState.GetTranslation(264, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & CStr(DC_Main.FileListView.SelectedIndices.Count) & ResourceStrings2.GetString(1441345697)
    Else
      SelectedRowsOnlyCheckBox.Enabled = False
      SelectedRowsOnlyCheckBox.Text = AppState.GetTranslation(264, String.Empty, String.Empty, String.Empty)
    End If
  End Sub

  Public Sub ApplyLocalizedText()
    Text = AppState.GetTranslation(101, String.Empty, String.Empty, String.Empty)
    TimeBitRateFrame.Text = AppState.GetTranslation(156, String.Empty, String.Empty, String.Empty)
    ModifiedLabel.Text = AppState.GetTranslation(157, String.Empty, String.Empty, String.Empty)
    FileSizeLabel.Text = AppState.GetTranslation(158, String.Empty, String.Empty, String.Empty)
    GroupLabel.Text = AppState.GetTranslation(159, String.Empty, String.Empty, String.Empty)
    PatternFrame.Text = AppState.GetTranslation(160, String.Empty, String.Empty, String.Empty)
    FileLengthLabel.Text = AppState.GetTranslation(265, String.Empty, String.Empty, String.Empty)
    CreatedLabel.Text = AppState.GetTranslation(268, String.Empty, String.Empty, String.Empty)
    SelectionTab.Text = AppState.GetTranslation(273, String.Empty, String.Empty, String.Empty)
    ExtrasTab.Text = AppState.GetTranslation(161, String.Empty, String.Empty, String.Empty)
    TimeAndRateTab.Text = AppState.GetTranslation(274, String.Empty, String.Empty, String.Empty)
    PatternTab.Text = AppState.GetTranslation(160, String.Empty, String.Empty, String.Empty)
    GenerateSelectButton.Text = AppState.GetTranslation(249, String.Empty, String.Empty, String.Empty)
    SelectPatternButton.Text = AppState.GetTranslation(249, String.Empty, String.Empty, String.Empty)
    GenerateUnselectButton.Text = AppState.GetTranslation(162, String.Empty, String.Empty, String.Empty)
    SelectedRowsOnlyCheckBox.Text = AppState.GetTranslation(264, String.Empty, String.Empty, String.Empty)
    ShortestNameOption.Text = AppState.GetTranslation(266, String.Empty, String.Empty, String.Empty)
    LongestNameOption.Text = AppState.GetTranslation(267, String.Empty, String.Empty, String.Empty)
    UncheckButton.Text = AppState.GetTranslation(269, String.Empty, String.Empty, String.Empty)
    InvertSelectionButton.Text = AppState.GetTranslation(98, String.Empty, String.Empty, String.Empty)
    KeepSelectionCheckBox.Text = AppState.GetTranslation(277, String.Empty, String.Empty, String.Empty)
    SelectBitRateButton.Text = AppState.GetTranslation(163, String.Empty, String.Empty, String.Empty)
    SelectSampleRateButton.Text = AppState.GetTranslation(164, String.Empty, String.Empty, String.Empty)
    SelectTimeButton.Text = AppState.GetTranslation(165, String.Empty, String.Empty, String.Empty)
    OldestOption.Text = AppState.GetTranslation(166, String.Empty, String.Empty, String.Empty)
    NewestOption.Text = AppState.GetTranslation(167, String.Empty, String.Empty, String.Empty)
    OldestCreatedOption.Text = AppState.GetTranslation(166, String.Empty, String.Empty, String.Empty)
    NewestCreatedOption.Text = AppState.GetTranslation(167, String.Empty, String.Empty, String.Empty)
    SmallestValueOption.Text = AppState.GetTranslation(168, String.Empty, String.Empty, String.Empty)
    LargestValueOption.Text = AppState.GetTranslation(169, String.Empty, String.Empty, String.Empty)
    SelectAllButOneOption.Text = AppState.GetTranslation(170, String.Empty, String.Empty, String.Empty)
    ColumnLabel.Text = AppState.GetTranslation(172, String.Empty, String.Empty, String.Empty)
    PatternLabel.Text = AppState.GetTranslation(173, String.Empty, String.Empty, String.Empty)
    HintLabel.Text = AppState.GetTranslation(174, String.Empty, String.Empty, String.Empty)
    CloseButton.Text = AppState.GetTranslation(4, String.Empty, String.Empty, String.Empty)
    ExactMatchCheckBox.Text = AppState.GetTranslation(271, String.Empty, String.Empty, String.Empty)
    RegExCheckBox.Text = AppState.GetTranslation(272, String.Empty, String.Empty, String.Empty)
    ExtrasFrame.Text = AppState.GetTranslation(161, String.Empty, String.Empty, String.Empty)
    SelectMasterButton.Text = AppState.GetTranslation(249, String.Empty, String.Empty, String.Empty)
    UnselectMasterButton.Text = AppState.GetTranslation(162, String.Empty, String.Empty, String.Empty)
    UnselectPatternButton.Text = AppState.GetTranslation(162, String.Empty, String.Empty, String.Empty)
    MasterPathLabel.Text = AppState.GetTranslation(175, String.Empty, String.Empty, String.Empty)
    IncludeSubfoldersCheckBox.Text = AppState.GetTranslation(176, String.Empty, String.Empty, String.Empty)
    HelpToolTip.SetToolTip(SelectFolderButton, AppState.GetTranslation(19, String.Empty, String.Empty, String.Empty))
  End Sub

  Private Sub CloseButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles CloseButton.Click
    ' Hiding keeps the instance, so doinit and the filled column list survive the next show.
    Me.Hide()
  End Sub

#End Region

#Region "Support Routines"

  ''' <summary>
  ''' Recounts the checked rows and their total size for the title, sets HasMediaInfo, and refreshes
  ''' the main form's count.
  ''' </summary>
  Private Sub FriendlyUpdateCheckCount()
    HasMediaInfo = False
    Dim WorkingListView As ListView = DC_Main.FileListView
    Dim i As Integer
    Dim CheckedCount As Integer = 0
    Dim TotalSize As Double = 0
    For i = 0 To WorkingListView.Items.Count - 1
      If WorkingListView.Items(i).Checked Then
        CheckedCount = CheckedCount + 1
        ' Column 2's Tag must convert to Double for every checked row.
        TotalSize += CDbl(WorkingListView.Items(i).SubItems(2).Tag)
      End If
      ' Media controls are enabled if any row, checked or not, has text in column 14.
      If Not HasMediaInfo AndAlso WorkingListView.Items(i).SubItems(14).Text <> String.Empty Then
        HasMediaInfo = True
      End If
    Next i
    If CheckedCount = 0 Then
      ShowNothingChecked()
      ' With nothing checked, there is nothing to uncheck.
      UncheckButton.Enabled = False
    Else
      TitleLabel.Text = AppState.GetTranslation(154, CStr(CheckedCount), AppState.FormatFileSize(TotalSize), String.Empty)
      UncheckButton.Enabled = True
    End If
    DC_Main.UpdateCheckedCount(False)
  End Sub

  Private Sub ShowNothingChecked()
    TitleLabel.Text = AppState.GetTranslation(155, String.Empty, String.Empty, String.Empty)
  End Sub

  Private Sub GetSelectedIndices(ByRef SelectedIndicesList() As Integer)
    ' Restricting to selected rows needs the box enabled as well as checked, and
    ' UpdateControlStates disables it when nothing is selected. Otherwise every index is listed: 3
    ' rows give {0, 1, 2}, and no rows give an empty array, so no loop runs.
    If Me.SelectedRowsOnlyCheckBox.Enabled And Me.SelectedRowsOnlyCheckBox.Checked Then
      ReDim SelectedIndicesList(DC_Main.FileListView.SelectedIndices.Count - 1)
      DC_Main.FileListView.SelectedIndices.CopyTo(SelectedIndicesList, 0)
    Else
      ReDim SelectedIndicesList(DC_Main.FileListView.Items.Count - 1)
      Dim i As Integer = 0
      Do While i <= DC_Main.FileListView.Items.Count - 1
        SelectedIndicesList(i) = i
        i = i + 1
      Loop
    End If
  End Sub

#End Region

#Region "Functions"

#Region "Select By File Characteristics"

  Private Sub GenerateSelectButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles GenerateSelectButton.Click
    SelectByOption(True)
  End Sub

  Private Sub GenerateUnselectButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles GenerateUnselectButton.Click
    SelectByOption(False)
  End Sub

  Private Sub SelectByOption(ByVal DoSel As Boolean)
    ' The flag is inverted. With KeepSelectionCheckBox unchecked, the exempt row of each group is
    ' explicitly unchecked. With it checked, that row's state is left alone.
    Dim UncheckExempt As Boolean = Not KeepSelectionCheckBox.Checked
    If SelectAllButOneOption.Checked Then
      SelectDups(DoSel, UncheckExempt)
    ElseIf OldestOption.Checked Then
      ' Largest True makes the latest date the exempt one, so Oldest gives DoSel to the older
      ' rows. Columns 4 and 3 are parsed from their text with CDate.
      SelectDateTime(DoSel, 4, True, False, UncheckExempt)
    ElseIf NewestOption.Checked Then
      SelectDateTime(DoSel, 4, False, False, UncheckExempt)
    ElseIf OldestCreatedOption.Checked Then
      SelectDateTime(DoSel, 3, True, False, UncheckExempt)
    ElseIf NewestCreatedOption.Checked Then
      SelectDateTime(DoSel, 3, False, False, UncheckExempt)
    ElseIf SmallestValueOption.Checked Then
      ' Size uses the numeric overload on column 2's Tag. SmallestValueOption also passes Largest
      ' True, so the largest row per group is exempt.
      SelectExtremeValue(DoSel, 2, True, True, UncheckExempt, False)
    ElseIf LargestValueOption.Checked Then
      SelectExtremeValue(DoSel, 2, False, True, UncheckExempt, False)
    ElseIf ShortestNameOption.Checked Then
      SelectExtremeName(DoSel, True, UncheckExempt)
    ElseIf LongestNameOption.Checked Then
      SelectExtremeName(DoSel, False, UncheckExempt)
    End If
  End Sub

  ''' <summary>
  ''' Within each group, every row except the last one in ItemsToSelect order gets DoSel.
  ''' SubItems(7) holds the group index, which must lie in 0..AppState.GroupCount. Example: a
  ''' group with three rows counts 3; the second pass drops the count to 2, 1, 0, so only the third
  ''' row is exempt.
  ''' </summary>
  Private Sub SelectDups(ByVal DoSel As Boolean, ByVal UncheckExempt As Boolean)
    Dim WorkingListView As ListView = DC_Main.FileListView

    WorkingListView.SuspendLayout()
    ' Held False while rows are checked in bulk and set back True at the end.
    ' FriendlyUpdateCheckCount follows, so the counts reflect the final state.
    DC_Main.AllowListChkUpdate = False
    'Obtain the list of items to be processed
    Dim ItemsToSelect(0) As Integer
    GetSelectedIndices(ItemsToSelect)

    'Initialize the array used to track duplicate names
    Dim NameCount(AppState.GroupCount) As Integer

    'Loop through the list of items to be selected and increment the NameCount Array accordingly
    Dim RowIndex As Integer
    Dim GroupIndex As Integer
    For Each RowIndex In ItemsToSelect
      'Determine the array index for the item
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      NameCount(GroupIndex) = NameCount(GroupIndex) + 1
    Next RowIndex

    'Loop through the list of items 
    For Each RowIndex In ItemsToSelect
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      NameCount(GroupIndex) = NameCount(GroupIndex) - 1
      If NameCount(GroupIndex) > 0 Then
        'Select all but the last file with a given name
        WorkingListView.Items(RowIndex).Checked = DoSel
      ElseIf UncheckExempt Then
        'Uncheck the last item with the name in question
        WorkingListView.Items(RowIndex).Checked = False
      End If
    Next RowIndex

    WorkingListView.ResumeLayout()

    DC_Main.AllowListChkUpdate = True

    FriendlyUpdateCheckCount()
  End Sub

  Private Sub SelectTimeButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectTimeButton.Click
    ' Time (12) and bit rate (13) compare Tag values. Rows with empty text are left as they are,
    ' and the greatest value per group is exempt.
    SelectExtremeValue(True, 12, True, True, True, True)
  End Sub

  Private Sub SelectBitRateButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectBitRateButton.Click
    SelectExtremeValue(True, 13, True, True, True, True)
  End Sub

  Private Sub SelectSampleRateButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectSampleRateButton.Click
    ' Sample rate compares column 14's text through Val.
    SelectExtremeValue(True, 14, True, False, True, True)
  End Sub

  Private Sub SelectExtremeValue(ByVal DoSel As Boolean, ByVal SelectedColumnIndex As Integer, ByVal Largest As Boolean, ByVal UseTagVal As Boolean, ByVal UncheckExempt As Boolean, ByVal SkipEmpty As Boolean)
    'Works for those fields with a numeric value in the text or in the Tag
    Dim WorkingListView As ListView
    ' The bound is an upper bound, so group indices 0..AppState.GroupCount fit.
    Dim GrpLastDT(AppState.GroupCount) As Double
    Dim GroupIndex As Integer

    'Obtain the list of items to be processed
    Dim ItemsToSelect(0) As Integer
    GetSelectedIndices(ItemsToSelect)

    WorkingListView = DC_Main.FileListView
    DC_Main.AllowListChkUpdate = False
    Dim RowIndex As Integer
    Dim CurrentLoc As Double
    'Loop through the list of items to be selected and determine the extreme value per file
    For Each RowIndex In ItemsToSelect
      'Determine the array indexes for the item
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      If UseTagVal Then
        ' Val reads a leading number and yields 0 for text that does not start with one.
        CurrentLoc = Val(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Tag)
      Else
        CurrentLoc = Val(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text)
      End If
      'If it's a new one just stick it in the array
      If GrpLastDT(GroupIndex) = 0 Then
        ' A stored 0 means the group has no value yet, so whatever value comes next replaces it,
        ' whatever Largest is.
        GrpLastDT(GroupIndex) = CurrentLoc
      ElseIf Largest Then
        If CurrentLoc > GrpLastDT(GroupIndex) Then
          GrpLastDT(GroupIndex) = CurrentLoc
        End If
      Else
        If CurrentLoc < GrpLastDT(GroupIndex) Then
          GrpLastDT(GroupIndex) = CurrentLoc
        End If
      End If
    Next RowIndex

    'Loop back through the items verifying against the array the contents of this item
    For Each RowIndex In ItemsToSelect
      ' With SkipEmpty, rows whose column text is empty are skipped here and keep their
      ' check state. The first pass still read their values.
      If Not (WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text = String.Empty And SkipEmpty) Then
        GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
        If UseTagVal Then
          CurrentLoc = Val(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Tag)
        Else
          CurrentLoc = Val(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text)
        End If
        ' Every row whose value differs from its group's extreme gets DoSel, and all rows tied
        ' with the extreme are exempt. Example: sizes 10, 20, 20 with Largest True leave both 20s
        ' alone and give the 10 DoSel.
        If CurrentLoc <> GrpLastDT(GroupIndex) Then
          WorkingListView.Items(RowIndex).Checked = DoSel
        ElseIf UncheckExempt Then
          WorkingListView.Items(RowIndex).Checked = False
        End If
      End If
    Next RowIndex
    WorkingListView.Refresh()

    DC_Main.AllowListChkUpdate = True

    FriendlyUpdateCheckCount()
  End Sub

  ''' <summary>
  ''' Date overload. CDate throws if a Tag or text value does not convert to a date.
  ''' </summary>
  Private Sub SelectDateTime(ByVal DoSel As Boolean, ByVal SelectedColumnIndex As Integer, ByVal Largest As Boolean, ByVal UseTagVal As Boolean, ByVal UncheckExempt As Boolean)
    'Works for those fields with the text value saved as a valid DateTime in the Tag
    Dim WorkingListView As ListView
    Dim GrpLastDT(AppState.GroupCount) As Date
    Dim GroupIndex As Integer
    Dim ItemsToSelect(0) As Integer

    'Obtain the list of items to be processed
    GetSelectedIndices(ItemsToSelect)

    WorkingListView = DC_Main.FileListView
    DC_Main.AllowListChkUpdate = False
    Dim RowIndex As Integer
    Dim CurrentLoc As Date
    'Loop through the list of items to be selected and determine the most recent date per file
    For Each RowIndex In ItemsToSelect
      'Determine the array indexes for the item
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      If UseTagVal Then
        CurrentLoc = CDate(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Tag)
      Else
        CurrentLoc = CDate(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text)
      End If
      'If it's a new one just stick it in the array
      If GrpLastDT(GroupIndex) = Nothing Then
        ' An unset Date equals Nothing (Date.MinValue), which marks a group not yet seen.
        GrpLastDT(GroupIndex) = CurrentLoc
      ElseIf Largest Then
        If CurrentLoc > GrpLastDT(GroupIndex) Then
          GrpLastDT(GroupIndex) = CurrentLoc
        End If
      Else
        If CurrentLoc < GrpLastDT(GroupIndex) Then
          GrpLastDT(GroupIndex) = CurrentLoc
        End If
      End If
    Next RowIndex

    'Loop back through the items verifying against the array the contents of this item
    For Each RowIndex In ItemsToSelect
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      If UseTagVal Then
        CurrentLoc = CDate(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Tag)
      Else
        CurrentLoc = CDate(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text)
      End If
      If CurrentLoc <> GrpLastDT(GroupIndex) Then
        WorkingListView.Items(RowIndex).Checked = DoSel
      ElseIf UncheckExempt Then
        WorkingListView.Items(RowIndex).Checked = False
      End If
    Next RowIndex
    WorkingListView.Refresh()

    DC_Main.AllowListChkUpdate = True

    FriendlyUpdateCheckCount()
  End Sub

  ''' <summary>
  ''' Uses the same two-pass scheme as SelectDateTime, applied to name length.
  ''' </summary>
  Private Sub SelectExtremeName(ByVal DoSel As Boolean, ByVal Largest As Boolean, ByVal UncheckExempt As Boolean)
    Dim WorkingListView As ListView
    Dim SelLen(AppState.GroupCount) As Double
    Dim GroupIndex As Integer

    'Obtain the list of items to be processed
    Dim ItemsToSelect(0) As Integer
    GetSelectedIndices(ItemsToSelect)

    WorkingListView = DC_Main.FileListView
    DC_Main.AllowListChkUpdate = False
    'Loop through the list of items to be selected and record the extreme name length per file
    Dim RowIndex As Integer
    Dim CurrentLen As Integer
    For Each RowIndex In ItemsToSelect
      'Determine the array indexes for the item
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      ' This is the length of the item's own text, the first column.
      CurrentLen = WorkingListView.Items(RowIndex).Text.Length
      'If it's a new one just stick it in the array
      If SelLen(GroupIndex) = 0 Then
        ' 0 marks a group not yet seen, so an empty name's length is replaced by the next row of
        ' its group.
        SelLen(GroupIndex) = CurrentLen
      ElseIf Largest Then
        If CurrentLen > SelLen(GroupIndex) Then
          SelLen(GroupIndex) = CurrentLen
        End If
      Else
        If CurrentLen < SelLen(GroupIndex) Then
          SelLen(GroupIndex) = CurrentLen
        End If
      End If
    Next RowIndex

    'Loop back through the items verifying against the array the contents of this item
    For Each RowIndex In ItemsToSelect
      GroupIndex = CInt(WorkingListView.Items(RowIndex).SubItems(7).Text)
      CurrentLen = WorkingListView.Items(RowIndex).Text.Length
      If CurrentLen <> SelLen(GroupIndex) Then
        WorkingListView.Items(RowIndex).Checked = DoSel
      ElseIf UncheckExempt Then
        WorkingListView.Items(RowIndex).Checked = False
      End If
    Next RowIndex
    WorkingListView.Refresh()

    DC_Main.AllowListChkUpdate = True

    FriendlyUpdateCheckCount()
  End Sub

#End Region

#Region "Support Controls Events"

  Private Sub SelectMasterButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectMasterButton.Click
    ' The helper changes check states, so the count is refreshed afterwards.
    ListViewHelpers.CheckItemsByPath(Me.MasterPathComboBox.Text, Me.IncludeSubfoldersCheckBox.Checked, True, True)
    FriendlyUpdateCheckCount()
  End Sub

  Private Sub UnselectMasterButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles UnselectMasterButton.Click
    ListViewHelpers.CheckItemsByPath(Me.MasterPathComboBox.Text, Me.IncludeSubfoldersCheckBox.Checked, False, True)
    FriendlyUpdateCheckCount()

  End Sub

  Private Sub CopyPathButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles CopyPathButton.Click
    If DC_Main.FileListView.SelectedIndices.Count > 0 Then
      ' The first selected row's column 1 text becomes the path.
      Me.MasterPathComboBox.Text = DC_Main.FileListView.SelectedItems(0).SubItems(1).Text
    End If
  End Sub

  Private Sub MainTabControl_SelectedIndexChanged(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles MainTabControl.SelectedIndexChanged
    ' Index 3 is ExtrasTab, the fourth tab added. The checkbox is disabled there; on other tabs it
    ' comes back only when the main list has selected rows.
    If MainTabControl.SelectedIndex = 3 Then
      Me.SelectedRowsOnlyCheckBox.Enabled = False
    ElseIf Me.SelectedRowsOnlyCheckBox.Enabled = False Then
      If DC_Main.FileListView.SelectedIndices.Count > 0 Then
        Me.SelectedRowsOnlyCheckBox.Enabled = True
      End If
    End If
  End Sub

  Private Sub SelectFolderButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectFolderButton.Click
    Dim FolderPath As String = MasterPathComboBox.Text
    With FolderDialog
      .SelectedPath = FolderPath
      .ShowNewFolderButton = False
      ' On cancel, SelectedPath keeps the value set above, so the path box keeps its text.
      .ShowDialog()
    End With
    FolderPath = FolderDialog.SelectedPath
    ' An empty path is never written into the box.
    If FolderPath <> String.Empty Then
      Me.MasterPathComboBox.Text = FolderPath
    End If
  End Sub

  Private Sub UncheckButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles UncheckButton.Click
    Dim i As Integer
    DC_Main.AllowListChkUpdate = False
    Dim TargetIndices(0) As Integer
    GetSelectedIndices(TargetIndices)
    For Each i In TargetIndices
      DC_Main.FileListView.Items(i).Checked = False
    Next i
    FriendlyUpdateCheckCount()
    DC_Main.AllowListChkUpdate = True
  End Sub

  Private Sub InvertSelectionButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles InvertSelectionButton.Click
    Dim i As Integer
    DC_Main.AllowListChkUpdate = False
    Dim TargetIndices(0) As Integer
    GetSelectedIndices(TargetIndices)
    For Each i In TargetIndices
      DC_Main.FileListView.Items(i).Checked = Not DC_Main.FileListView.Items(i).Checked
    Next i
    FriendlyUpdateCheckCount()
    DC_Main.AllowListChkUpdate = True
  End Sub

  Private Sub RegExCheckBox_CheckedChanged(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles RegExCheckBox.CheckedChanged
    ' The regex path never reads ExactMatchCheckBox, so the box is disabled while regex is on.
    ExactMatchCheckBox.Enabled = Not RegExCheckBox.Checked
  End Sub

#End Region

#Region "Select based on Pattern"

  ''' <summary>
  ''' True here means matching rows are unchecked (Checked = Not DoUnsel). SelectPatternButton
  ''' passes False and checks them.
  ''' </summary>
  Private Sub UnselectPatternButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles UnselectPatternButton.Click
    SelByPattern(True)
  End Sub

  Private Sub SelectPatternButton_Click(ByVal EventSender As Object, ByVal EventArgs As System.EventArgs) Handles SelectPatternButton.Click
    SelByPattern(False)
  End Sub

  ''' <summary>
  ''' Sets matching rows in the chosen column to Not DoUnsel and leaves non-matching rows untouched.
  ''' </summary>
  Private Sub SelByPattern(ByVal DoUnsel As Boolean)
    Dim SelectedColumnIndex As Integer
    Dim WorkingListView As ListView = DC_Main.FileListView

    DC_Main.AllowListChkUpdate = False

    'Obtain the list of items to be processed
    Dim ItemsToSelect(0) As Integer
    GetSelectedIndices(ItemsToSelect)

    'Create regex object if the relevant checkbox is checked
    Dim RowIndex As Integer
    Dim SearchPattern As String
    Dim MatchExpr As Regex
    Dim UseRegex As Boolean = False
    MatchExpr = Nothing

    'Get the pattern from the pattern box
    SearchPattern = PatternComboBox.Text

    If RegExCheckBox.Checked Then
      UseRegex = True
      Try
        ' A pattern that fails to parse is reported and the update flag is restored. No row or
        ' history entry changes.
        MatchExpr = New Regex(SearchPattern, RegexOptions.Compiled)
      Catch ex As Exception
        MsgBox(ex.Message)
        DC_Main.AllowListChkUpdate = True
        Exit Sub
      End Try
    End If

    'If exact text isn't required and we aren't using regex, set appropriate characters in front and back of the string
    If (Not ExactMatchCheckBox.Checked) And (Not UseRegex) Then
      SearchPattern = ResourceStrings2.GetString(1441342116) & SearchPattern & ResourceStrings2.GetString(1441342116)
    End If

    'Set the column to compare
    SelectedColumnIndex = ColumnComboBox.SelectedIndex

    'Loop through the list of items and set the check state of the matching ones
    For Each RowIndex In ItemsToSelect
      If UseRegex Then
        If MatchExpr.IsMatch(WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text) Then
          WorkingListView.Items(RowIndex).Checked = Not DoUnsel
        End If
      Else
        ' Option Compare Text makes Like case-insensitive. The Regex above is built without
        ' IgnoreCase, so it is case-sensitive.
        If WorkingListView.Items(RowIndex).SubItems(SelectedColumnIndex).Text Like SearchPattern Then
          WorkingListView.Items(RowIndex).Checked = Not DoUnsel
        End If
      End If
    Next RowIndex

    MatchExpr = Nothing

    WorkingListView.Refresh()

    DC_Main.AllowListChkUpdate = True

    FriendlyUpdateCheckCount()

    'Add the pattern to the combo history
    AppState.AddToComboHistory(PatternComboBox.Text, PatternComboBox)
  End Sub

#End Region

#End Region

End Class
