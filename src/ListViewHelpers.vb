Imports System.IO

Friend Module ListViewHelpers
	Public Sub RemoveMissingItems(ByVal removeMissing As Boolean)
		Dim i As Integer
		Dim rp As String
		'Test for results
		If DC_Main.FileListView().Items.Count = 0 Then Exit Sub
		'Show progress
		DC_Main.StatusLabel().Text = AppState.GetTranslation(244, String.Empty, String.Empty, String.Empty)
		DC_Main.Cursor = Cursors.WaitCursor
		Application.DoEvents()
		'If items should be removed
		If removeMissing Then
			'Go through every item
			For i = DC_Main.FileListView().Items.Count - 1 To 0 Step -1
				'If files doesn't exist, remove item at index i
				rp = Path.Combine(DC_Main.FileListView().Items.Item(i).SubItems(1).Text, DC_Main.FileListView().Items.Item(i).Text)
				If Not File.Exists(rp) Then
					' Decrement the checked count before the row is removed, while its Checked
					' state can still be read, so ListCheckedCount stays in step with the list.
					If DC_Main.FileListView().Items.Item(i).Checked Then DC_Main.ListCheckedCount -= 1
					DC_Main.FileListView().Items.RemoveAt(i)
				End If
			Next
			'Delete any single results
			If AppState.RemoveOrphans Then RemoveUniqueItems()
		End If
		'Reset backcolors
		ColorAlternateRows()
		'Show number of items
		DC_Main.ResultsTabPage.Text = AppState.GetTranslation(49, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & DC_Main.FileListView().Items.Count & ResourceStrings2.GetString(1441345697)
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Arrow
		DC_Main.StatusLabel().Text = AppState.GetTranslation(5, String.Empty, String.Empty, String.Empty)
	End Sub

	Public Sub RemoveSelectedItems()
		If DC_Main.FileListView().SelectedItems.Count <= 0 Then Exit Sub
		DC_Main.Cursor = Cursors.WaitCursor ' Set Busy Cursor
		Application.DoEvents

		Dim lvi As ListViewItem
		For Each lvi In DC_Main.FileListView().SelectedItems
			' Lower the checked count before the row leaves the list.
			If lvi.Checked Then DC_Main.ListCheckedCount -= 1
			lvi.Remove
		Next

		If AppState.RemoveOrphans Then RemoveUniqueItems()
		ColorAlternateRows()
		DC_Main.ResultsTabPage.Text = AppState.GetTranslation(49, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & DC_Main.FileListView().Items.Count & ResourceStrings2.GetString(1441345697)
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Arrow
	End Sub

	Public Sub RemoveCheckedItems()
		If DC_Main.FileListView().CheckedItems.Count <= 0 Then Exit Sub
		DC_Main.Cursor = Cursors.WaitCursor ' Set Busy Cursor
		Application.DoEvents

		Dim lvi As ListViewItem
		For Each lvi In DC_Main.FileListView().CheckedItems
			' Every row in CheckedItems is checked, so each removal lowers the count by one
			' without testing.
			DC_Main.ListCheckedCount -= 1
			lvi.Remove
		Next

		If AppState.RemoveOrphans Then RemoveUniqueItems()
		ColorAlternateRows()
		DC_Main.ResultsTabPage.Text = AppState.GetTranslation(49, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345710) & DC_Main.FileListView().Items.Count & ResourceStrings2.GetString(1441345697)
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Arrow
	End Sub

	Public Sub ColorAlternateRows()
		' Column 7 holds the group index, and the colour flips each time it changes between
		' adjacent rows. Rows must therefore be ordered by group to form solid bands. For groups
		' 3,3,4,5 the first group is odd, so it gets the secondary colour, then 4 gets primary and
		' 5 secondary.
		Dim isFirstRow As Boolean = True, previousGroup, ip As Integer
		ip = 1
		DC_Main.FileListView().SuspendLayout()
		Dim lvi As ListViewItem
		For Each lvi In DC_Main.FileListView().Items
			If isFirstRow Then
				' Column 7 text is converted to Integer here, so a non-numeric value throws.
				previousGroup = lvi.SubItems(7).Text
				' An even first group starts on the primary colour, so each group's first colour
				' follows its parity.
				If previousGroup Mod 2 = 0 Then ip = 2
				isFirstRow = False
			ElseIf lvi.SubItems(7).Text <> previousGroup Then
				If ip = 1 Then
					ip = 2
				Else
					ip = 1
				End If
			End If
			If ip = 2 Then
				lvi.BackColor = AppState.PrimaryListColor
			Else
				lvi.BackColor = AppState.SecondaryListColor
			End If
			If lvi.Tag = ResourceStrings2.GetString(1441344989) Then lvi.ForeColor = Color.Red
			previousGroup = lvi.SubItems(7).Text
		Next
		DC_Main.FileListView().ResumeLayout()
	End Sub

	Public Sub RemoveUniqueItems()
		' VB sizes groupSizes to GroupCount + 1 slots, so every group index in column 7 must lie between
		' 0 and GroupCount or the count throws.
		Dim groupSizes(AppState.GroupCount) As Integer, Index, e As Integer
		Dim itemCount As Integer = DC_Main.FileListView().Items.Count
		If itemCount > 0 Then
			' The first pass counts the rows in each group, and the second removes rows whose
			' group has exactly one member. For groups 1,1,2, groupSizes(1)=2 and groupSizes(2)=1, so only the
			' group-2 row goes.
			For e = 0 To itemCount - 1
				Index = CInt(DC_Main.FileListView().Items(e).SubItems(7).Text)
				groupSizes(Index) += 1
			Next e
			' Backwards for the same reason as RemoveMissingItems: removals must not shift
			' unvisited indices.
			For e = itemCount - 1 To 0 Step -1
				Index = CInt(DC_Main.FileListView().Items(e).SubItems(7).Text)
				If groupSizes(Index) = 1 Then
					If DC_Main.FileListView().Items(e).Checked Then DC_Main.ListCheckedCount -= 1
					DC_Main.FileListView().Items.RemoveAt(e)
				End If
			Next e
		End If
	End Sub

	Public Sub CheckItemsByFolder(ByVal IncludeSubfolders As Boolean, ByVal Checked As Boolean)
		If DC_Main.FileListView().SelectedIndices.Count <= 0 Then Exit Sub
		' Per-item check handling is switched off during the bulk change, and UpdateCheckedCount
		' recounts once afterwards.
		DC_Main.AllowListChkUpdate = False ' Disable updating while we check all items
		DC_Main.Cursor = Cursors.WaitCursor ' Set Busy Cursor

		Dim FocusedFolder As String = DC_Main.FileListView().FocusedItem.SubItems(1).Text
		Dim FocusedFolderLength As Integer = FocusedFolder.Length
		Dim RowFolder As String

		With DC_Main.FileListView() ' Check or uncheck same folder items
			Dim i As Integer
			For i = 0 To .Items.Count - 1
				If IncludeSubfolders Then
					RowFolder = .Items(i).SubItems(1).Text
					' With subfolders, a row matches when its folder text starts with the focused
					' row's folder. The comparison is case-sensitive.
					If RowFolder.Length >= FocusedFolderLength Then ' Only check the root of the folders if it's long enough as that's where we'll find the match
						If RowFolder.Substring(0, FocusedFolderLength) = FocusedFolder Then .Items(i).Checked = Checked
					End If
				ElseIf .Items(i).SubItems(1).Text = FocusedFolder Then
					.Items(i).Checked = Checked
				End If
			Next i
		End With
		DC_Main.AllowListChkUpdate = True ' Enable checking updating again
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Default ' Set cursor back to default
	End Sub

	Public Sub CheckItemsByExtension(ByVal Checked As Boolean)
		If DC_Main.FileListView().SelectedIndices.Count <= 0 Then Exit Sub
		DC_Main.AllowListChkUpdate = False ' Disable updating while we check all items
		DC_Main.Cursor = Cursors.WaitCursor ' Set Busy Cursor

		' Check or uncheck same extension items
		Dim Extension As String = Path.GetExtension(DC_Main.FileListView().FocusedItem.Text)
		With DC_Main.FileListView()
			Dim i As Integer
			For i = 0 To .Items.Count - 1
				If Path.GetExtension(.Items(i).Text) = Extension Then .Items(i).Checked = Checked
			Next i
		End With
		DC_Main.AllowListChkUpdate = True ' Enable check updating again
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Default ' Set cursor back to default
	End Sub

	Public Sub CheckItemsByPath(ByVal FolderPath As String, ByVal IncludeSubfolder As Boolean, ByVal Checked As Boolean, ByVal UncheckFolderItems As Boolean)
		Try
			If FolderPath = String.Empty Then Exit Sub
			' Folders are compared in lower case on both sides, so matching ignores case.
			FolderPath = FolderPath.ToLower
			Dim RowFolder As String, GroupIndex As Integer, AlreadyListed As Boolean
			Dim FolderPathLength As Short
			Dim FolderGroups() As Integer
			Dim FolderGroupCount As Integer = 0
			Dim dlv As ListView = DC_Main.FileListView()

			'If last character is not a backslash, add one then continue
			DC_Main.AllowListChkUpdate = False ' Disable checking updates
			DC_Main.Cursor = Cursors.WaitCursor ' Set Busy Cursor
			ReDim FolderGroups(1)
			If Right(FolderPath, 1) <> ResourceStrings2.GetString(1441346461) Then FolderPath = FolderPath & ResourceStrings2.GetString(1441346461)
			' The length is taken after the trailing separator is appended, so the prefix compare
			' covers the separator too.
			FolderPathLength = Len(FolderPath) ' Then we get the string length (this makes sure it doesn't change)

			' Get all parent folders
			For x As Integer = 0 To dlv.Items.Count - 1
				If IncludeSubfolder Then
					RowFolder = Left(dlv.Items.Item(x).SubItems(1).Text.ToLower, FolderPathLength)
				Else
					RowFolder = dlv.Items.Item(x).SubItems(1).Text.ToLower
				End If
				If RowFolder = FolderPath Then ' If this is the parent folder
					GroupIndex = dlv.Items.Item(x).SubItems(7).Text
					AlreadyListed = False
					For y As Integer = 1 To UBound(FolderGroups)
						If FolderGroups(y) = GroupIndex Then
							AlreadyListed = True
							Exit For
						End If
					Next y
					If AlreadyListed = False Then ' Check if the item hasn't already been added
						FolderGroupCount += 1
						ReDim Preserve FolderGroups(FolderGroupCount)
						FolderGroups(FolderGroupCount) = GroupIndex
					End If
				End If
			Next x

			'Check or Uncheck the subfolders
			For x As Integer = 0 To dlv.Items.Count - 1
				If IncludeSubfolder Then
					RowFolder = Left(LCase(dlv.Items.Item(x).SubItems(1).Text), FolderPathLength)
				Else
					RowFolder = LCase(dlv.Items.Item(x).SubItems(1).Text)
				End If
				If RowFolder = FolderPath Then
					If UncheckFolderItems Then dlv.Items.Item(x).Checked = False
				Else
					GroupIndex = dlv.Items.Item(x).SubItems(7).Text ' Set GroupIndex equal to the current items index
					For e As Integer = 1 To UBound(FolderGroups) ' Cycles through all of the parent folders
						If FolderGroups(e) = GroupIndex Then ' If an item is found that has the same index number as the current time being search
							dlv.Items.Item(x).Checked = Checked ' Check or uncheck it
							Exit For ' Make search more effective by stopping the search as soon as a match has been found
						End If
					Next e
				End If
			Next x

			dlv.Refresh()
		Catch Ex As Exception
			MsgBox(ResourceStrings2.GetString(1441344306))
		End Try

		' Reached after both success and a caught error, so updates are always re-enabled and the
		' count refreshed.
		DC_Main.AllowListChkUpdate = True ' Enable checking updates
		DC_Main.UpdateCheckedCount(False)
		DC_Main.Cursor = Cursors.Default ' Set cursor back to default
	End Sub


	Public Sub ExportListToCsv(ByRef LV As ListView, ByVal OnlySaveChecked As Boolean)
		Dim i As Integer, j As Integer
		Dim FileName As String = String.Empty
		Dim results As Integer, Filter As String, sline As String

		Try
			' Set filter
			Filter = ResourceStrings2.GetString(1441344491)

			' Display Save Results File Dialog
			With DC_Main.GetSaveFileDialog()
				.Filter = Filter ' Filter
				.OverwritePrompt = True ' Warn if file exists
				.CheckPathExists = True ' Make sure path exists
				If .ShowDialog = DialogResult.Cancel Then Exit Sub
				FileName = .FileName
			End With

			' Test for result string
			If FileName = String.Empty Then Exit Sub
			results = 0

			' Opens the file
			Dim TextWriter As StreamWriter
			TextWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, False)

			'Lets the user know what is happening
			DC_Main.Cursor = Cursors.WaitCursor

			'Write header line
			sline = ResourceStrings2.GetString(1441344405)
			For i = 0 To LV.Columns.Count - 1
				sline &= ResourceStrings2.GetString(1441344421) & LV.Columns(i).Text & ResourceStrings2.GetString(1441344844)
			Next i
			TextWriter.WriteLine(sline)

			' Start saving results

			For i = 0 To LV.Items.Count - 1
				If OnlySaveChecked = False Or LV.Items(i).Checked Then
					' Each line starts with the check state as 1 or 0, so column j becomes field j
					' + 1.
					sline = IIf(LV.Items(i).Checked, 1, 0)
					For j = 0 To LV.Columns.Count - 1
						If j < LV.Items(i).SubItems.Count Then
							' Columns 2 and 12 write their raw Tag unquoted rather than the
							' display text, so the import can format them again.
							If j = 2 Or j = 12 Then
								'write the raw tag values of the formatted columns so they can be restored on load
								sline &= ResourceStrings2.GetString(1441344444) & LV.Items(i).SubItems(j).Tag
							Else
								sline &= ResourceStrings2.GetString(1441344421) & LV.Items(i).SubItems(j).Text & ResourceStrings2.GetString(1441344844)
							End If
						Else
							' Rows with fewer subitems than columns still write a field for each
							' column, keeping the field positions aligned.
							sline = sline & ResourceStrings2.GetString(1441344436)
						End If
					Next j
					TextWriter.WriteLine(sline)
					results += 1
				End If
			Next i

			TextWriter.Close()
			TextWriter = Nothing

			DC_Main.Cursor = Cursors.Arrow 'set out of busy cursor
			MsgBox(AppState.GetTranslation(70, CStr(results), String.Empty, String.Empty) & ResourceStrings2.GetString(1441346108) & FileName, MsgBoxStyle.Information) 'show informative to user

		Catch Ex As Exception
			MsgBox(ResourceStrings2.GetString(1441344078) & Ex.Message, MsgBoxStyle.Exclamation)
		End Try
	End Sub


	Public Sub ImportListFromCsv()
		Dim FileName As String = String.Empty
		Dim filter As String, linesTotal, linesProgress As Integer
		Dim FPReader As Microsoft.VisualBasic.FileIO.TextFieldParser
		Dim objItem As ListViewItem
		Dim Items As New ArrayList
		Dim s As String

		Try
			'===Set filter===
			filter = ResourceStrings2.GetString(1441344105)
			'===Display Open Results File Dialog===
			With DC_Main.GetOpenFileDialog()
				.Filter = filter 'include filter
				.FileName = String.Empty 'set filename
				.CheckFileExists = True 'make sure file exists
				.CheckPathExists = True 'make sure check path exists
				If .ShowDialog = DialogResult.Cancel Then Exit Sub
				FileName = .FileName
			End With

			If FileName = String.Empty Then Exit Sub 'make sure the user entered a file name and didn't cancel

			DC_Main.Cursor = Cursors.WaitCursor 'set to wait cursor
			DC_Main.StatusLabel().Text = AppState.GetTranslation(87, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441338458) & FileName
			'===Clear list first===
			DC_Main.FileListView().Items.Clear()
			DC_Main.FileListView().Font = AppState.ListFont
			DC_Main.Refresh()
			AppState.GroupCount = 0 'set max group index to 0

			'===Open stream===
			linesTotal = 0
			Using sReader As New StreamReader(FileName)
				' Lines are counted in a separate read first, only to set the progress bar
				' maximum.
				While sReader.Peek <> -1 'count total lines in file so progress bar can be set
					sReader.ReadLine()
					linesTotal += 1
				End While
			End Using

			If linesTotal > 0 Then
				'===Set up progress bar===
				With DC_Main.GetProgressBar()
					.Maximum = linesTotal
					.Value = 0
					.Visible = True
				End With
				DC_Main.StatusLabel().Text = AppState.GetTranslation(87, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441338458) & FileName
				FPReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(FileName)
				linesProgress = 0

				With FPReader
					.TextFieldType = FileIO.FieldType.Delimited 'files are comma seperated values
					.Delimiters = New String() {ResourceStrings2.GetString(1441344444)} 'comma is what they're seperated by
					.HasFieldsEnclosedInQuotes = True 'fields are enclosed in "" quotation marks
					' Skip the header line written by the export.
					.ReadLine() 'start reading at line 2

					While .EndOfData = False 'until the end of the file keeps looping
						Try
							Dim LineFields() As String = .ReadFields 'plce fields from line into a string(); container 
							Dim dupeItems() As String
							' The array has one slot more than needed, because VB's upper bound
							' equals the field count while field 0 is the check flag.
							ReDim dupeItems(LineFields.Length) 'set length for group of values created later in code
							'===NOTE: fields start with 0 also-----------------------------------------------------
							'the raw values of columns 2 and 12 are formatted again
							'to convert them back to a displayable state
							For i As Integer = 0 To LineFields.Length - 2 'loop remainder of listbox
								' Field i + 1 fills subitem i, undoing the one-field shift of the
								' export.
								s = LineFields(i + 1)
								If i = 2 Then
									dupeItems(i) = AppState.FormatFileSize(CDbl(s))
								ElseIf i = 12 Then
									dupeItems(i) = FileSystemNative.FormatMinutesSeconds(CSng(s))
								Else
									dupeItems(i) = s
								End If
							Next

							' Field 8 is the group index (subitem 7). GroupCount tracks the
							' largest value so that RemoveUniqueItems' array can hold every group.
							If CInt(LineFields(8)) > AppState.GroupCount Then AppState.GroupCount = CInt(LineFields(8))

							'create final object and set checked if needed
							objItem = New ListViewItem(dupeItems)
							objItem.Checked = IIf(LineFields(0) = ResourceStrings2.GetString(1441344024), True, False)

							'set unique seperate items like size, hash
							objItem.SubItems(2).Tag = LineFields(3)
							objItem.SubItems(12).Tag = LineFields(13)
							objItem.SubItems(13).Tag = LineFields(14)

							Items.Add(objItem) 'add to array
							linesProgress = linesProgress + 1
							'update progress bar every 500 lines
							If (linesProgress Mod 500 = 1) Then
								DC_Main.GetProgressBar().Value = linesProgress
								Application.DoEvents()
							End If
						Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
						End Try
					End While
					.Close()

					If Items.Count > 0 Then
						' All rows are added in one AddRange with check handling off, instead of
						' firing a check event per row.
						Dim itemArray() As ListViewItem = CType(Items.ToArray(GetType(ListViewItem)), ListViewItem())
						DC_Main.AllowListChkUpdate = False
						DC_Main.SuspendLayout()
						DC_Main.FileListView().Items.AddRange(itemArray) 'add array to listview
						DC_Main.ResumeLayout()
					End If

					're-enable visual layout
					DC_Main.MainTabs().SelectedIndex = 1
					' False means no rows are removed, only recoloured and recounted.
					RemoveMissingItems(False)
					DC_Main.ResultsHintLabel.Visible = False
					DC_Main.FileListView().Visible = True
					DC_Main.ScanButton().Enabled = False
					DC_Main.StatusLabel().Text = AppState.GetTranslation(88, String.Empty, String.Empty, String.Empty)
					DC_Main.ViewAll()
					DC_Main.ResetButtons()
					DC_Main.Cursor = Cursors.Arrow
					DC_Main.AllowListChkUpdate = True
					DC_Main.UpdateCheckedCount(True)
					MessageBox.Show(DC_Main, AppState.GetTranslation(88, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345606) & AppState.GetTranslation(89, String.Empty, String.Empty, String.Empty), ResourceStrings2.GetString(1441340334), MessageBoxButtons.OK, MessageBoxIcon.Information)
					DC_Main.GetProgressBar().Visible = False
					AppState.ContentMatched = True
				End With
			End If
		Catch Ex As Exception
			If FPReader IsNot Nothing Then FPReader.Close()
			MsgBox(AppState.GetTranslation(90, String.Empty, String.Empty, String.Empty) & ResourceStrings2.GetString(1441345606) & Ex.Message, MsgBoxStyle.Exclamation)
			DC_Main.Cursor = Cursors.Arrow 'set out of busy cursor
			DC_Main.StatusLabel().Text = AppState.GetTranslation(5, String.Empty, String.Empty, String.Empty)
		End Try
	End Sub
End Module


Public NotInheritable Class DateColumnComparer
	Implements IComparer

	Private col As Integer
	Private order As SortOrder

	Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
		col = column
		Me.order = order
	End Sub

	Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
		Dim returnVal As Integer
		' Cast the objects to be compared to ListViewItem objects
		Dim listviewX As ListViewItem = CType(x, ListViewItem)
		Dim listviewY As ListViewItem = CType(y, ListViewItem)

		' Compare the items in the appropriate column
		' for objects in the ListView.
		If col = 0 Then
			' Text is converted to DateTime implicitly using the current culture, so text that
			' does not parse throws during the sort.
			returnVal = DateTime.Compare(listviewX.Text, listviewY.Text)
		Else
			returnVal = DateTime.Compare(listviewX.SubItems(col).Text, listviewY.SubItems(col).Text)
		End If

		' Determine whether the sort order is descending.
		If order = SortOrder.Descending Then
			' Invert the value returned by DateTime.Compare.
			returnVal = -returnVal
		End If

		Return returnVal
	End Function
End Class
