' Handles the form's menu and radio-button choices for keeping the window on top and for the
' interface language, and lets the user pick three inputs: a grid of ROM files, a single unified
' ROM file and a ZIP file. The menu and radio handlers share AlreadyChangingFlag, so that setting
' one control's Checked from another control's handler does not re-enter and repeat the work.
' Every file pick goes through the shared OpenFileDialog1, whose title, filter and Multiselect are
' reset before each use. The chosen name, byte size and folder (with a trailing backslash) are
' written into a grid row or into labels. The grid is kept at no fewer than four rows, treats rows
' whose cells are all empty as free slots and counts files as the filled rows at the top, which
' the counting, swapping and rotating helpers rely on. After each change the handlers refresh
' button states, call ROMsListNewAction, UnifiedROMNewAction or ZIPFileNewAction, and recompute
' the grid height.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Flips the menu check and copies it to CheckBoxAlwaysOnTop while AlreadyChangingFlag is set,
	''' so any handler guarded by the same flag is skipped during the copy. TopMost itself is set by
	''' the CheckStateChanged handler below when Checked changes.
	''' </summary>
	Private Sub MenuAlwaysOnTop_Click(sender As Object, e As EventArgs) Handles MenuAlwaysOnTop.Click

		If Not AlreadyChangingFlag Then

			AlreadyChangingFlag = True

			If Not MenuAlwaysOnTop.Checked Then
				MenuAlwaysOnTop.Checked = True
			Else
				MenuAlwaysOnTop.Checked = False
			End If

			CheckBoxAlwaysOnTop.Checked = MenuAlwaysOnTop.Checked

			AlreadyChangingFlag = False

		End If

	End Sub

	''' <summary>
	''' Runs whenever the menu check changes, whether from a click or from code, so the window's
	''' TopMost state follows the menu item.
	''' </summary>
	Private Sub MenuAlwaysOnTop_CheckStateChanged(sender As Object, e As EventArgs) Handles MenuAlwaysOnTop.CheckStateChanged
		Me.TopMost = MenuAlwaysOnTop.Checked
	End Sub

	''' <summary>
	''' Applies Greek, then checks only the Greek menu item and radio button. The flag stops the
	''' radio buttons' CheckedChanged handlers from running LanguageIsGreek again or rewriting the
	''' menu items.
	''' </summary>
	Private Sub MenuGreek_Click(sender As Object, e As EventArgs) Handles MenuGreek.Click
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsGreek()
			MenuGreek.Checked = True
			MenuEnglish.Checked = False
			MenuCustomLanguage.Checked = False
			RadioButtonGreek.Checked = True
			RadioButtonEnglish.Checked = False
			RadioButtonCustomLanguage.Checked = False
			AlreadyChangingFlag = False
		End If
	End Sub

	''' <summary>
	''' Same pattern as MenuGreek_Click, for English.
	''' </summary>
	Private Sub MenuEnglish_Click(sender As Object, e As EventArgs) Handles MenuEnglish.Click
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsEnglish()
			MenuGreek.Checked = False
			MenuEnglish.Checked = True
			MenuCustomLanguage.Checked = False
			RadioButtonGreek.Checked = False
			RadioButtonEnglish.Checked = True
			RadioButtonCustomLanguage.Checked = False
			AlreadyChangingFlag = False
		End If
	End Sub

	''' <summary>
	''' Same pattern as MenuGreek_Click, for the custom language.
	''' </summary>
	Private Sub MenuCustomLanguage_Click(sender As Object, e As EventArgs) Handles MenuCustomLanguage.Click
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsCustomLanguage()
			MenuGreek.Checked = False
			MenuEnglish.Checked = False
			MenuCustomLanguage.Checked = True
			RadioButtonGreek.Checked = False
			RadioButtonEnglish.Checked = False
			RadioButtonCustomLanguage.Checked = True
			AlreadyChangingFlag = False
		End If
	End Sub

	''' <summary>
	''' Radio-driven counterpart of the menu handlers: it only syncs the menu items. It does not
	''' read RadioButtonGreek.Checked, so it applies Greek on any CheckedChanged raised while the
	''' flag is clear.
	''' </summary>
	Private Sub RadioButtonGreek_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonGreek.CheckedChanged
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsGreek()
			MenuGreek.Checked = True
			MenuEnglish.Checked = False
			MenuCustomLanguage.Checked = False
			AlreadyChangingFlag = False
		End If
	End Sub

	Private Sub RadioButtonEnglish_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonEnglish.CheckedChanged
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsEnglish()
			MenuGreek.Checked = False
			MenuEnglish.Checked = True
			MenuCustomLanguage.Checked = False
			AlreadyChangingFlag = False
		End If
	End Sub

	Private Sub RadioButtonCustomLanguage_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCustomLanguage.CheckedChanged
		If Not AlreadyChangingFlag Then
			AlreadyChangingFlag = True
			LanguageIsCustomLanguage()
			MenuGreek.Checked = False
			MenuEnglish.Checked = False
			MenuCustomLanguage.Checked = True
			AlreadyChangingFlag = False
		End If
	End Sub

	''' <summary>
	''' Adds each picked file as a row unless a row with the same name, size and folder already
	''' exists. It reuses the first all-empty row, or appends a row when none is free.
	''' </summary>
	Private Sub ButtonSelectROMFiles_Click(sender As Object, e As EventArgs) Handles ButtonSelectROMFiles.Click
		' Create form OpenFileDialog1 in which to select the specific ROM files.
		If Language = "Greek" Then
			OpenFileDialog1.Title = "Επιλογή αρχείων ROM"
			OpenFileDialog1.Filter = "Όλα τα αρχεία (*.*)|*.*"
		ElseIf Language = "English" Then
			OpenFileDialog1.Title = "Select ROM files"
			OpenFileDialog1.Filter = "All files (*.*)|*.*"
		Else
			OpenFileDialog1.Title = GetCustomLanguageValue("SelectROMFiles")
			OpenFileDialog1.Filter = GetCustomLanguageValue("AllFiles") & " (*.*)|*.*"
		End If
		OpenFileDialog1.DefaultExt = ""
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.Multiselect = True
		If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
			Dim I As Integer
			Dim ROMFileFilename As String
			Dim ROMFileSize As String
			Dim ROMFilePath As String
			Dim FirstEmptyLineInROMsList As Integer
			For I = 0 To OpenFileDialog1.FileNames.Length - 1
				ROMFileFilename = OpenFileDialog1.SafeFileNames(I)
				Try
					' The Long length is stored as text. If GetFileInfo or Length throws, the size
					' is recorded as "0".
					ROMFileSize = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileNames(I)).Length
				Catch ex As Exception
					ROMFileSize = "0"
				End Try
				' The folder always ends in one backslash: "C:\ROMs" becomes "C:\ROMs\". A root
				' such as "C:\" first becomes "C:\\"; the next line reads the last two characters
				' with Mid and trims it back to "C:\".
				ROMFilePath = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileNames(I)) & "\"
				If Mid(ROMFilePath, Len(ROMFilePath) - 1) = "\\" Then ROMFilePath = Mid(ROMFilePath, 1, Len(ROMFilePath) - 1)
				If Not CheckIfROMFileIsInROMsList(ROMFileFilename, ROMFileSize, ROMFilePath) Then
					' A new grid row has Nothing in its cells, and VB compares Nothing equal to
					' "", so the second search finds the added row. The add also raises RowsAdded,
					' which refreshes the buttons.
					FirstEmptyLineInROMsList = FindFirstEmptyLineInROMsList()
					If FirstEmptyLineInROMsList = -1 Then DataGridViewROMsList.Rows.Add()
					FirstEmptyLineInROMsList = FindFirstEmptyLineInROMsList()
					DataGridViewROMsList.Rows(FirstEmptyLineInROMsList).Cells(0).Value = ROMFileFilename
					DataGridViewROMsList.Rows(FirstEmptyLineInROMsList).Cells(1).Value = ROMFileSize
					DataGridViewROMsList.Rows(FirstEmptyLineInROMsList).Cells(2).Value = ROMFilePath
					ButtonClearROMsList.Enabled = True
				End If
			Next
			' Padding to four rows uses Rows.Add, whose RowsAdded handler already refreshes these
			' buttons, so only the other branch calls them directly.
			If DataGridViewROMsList.RowCount < 4 Then
				While DataGridViewROMsList.RowCount < 4
					DataGridViewROMsList.Rows.Add()
				End While
			Else
				EnableDisableActionButtons()
				EnableDisableButtonROMsListDeleteRow()
				EnableDisableButtonROMsListSwitchRows()
			End If
			EnableDisableUpDownButtons()
			EnableDisableROMsListExplorerCMDButtons()
			' The list change is passed to ROMsListNewAction only while ROMsListNewActionFlag is
			' False.
			If ROMsListNewActionFlag = False Then ROMsListNewAction()
			DataGridViewROMsList.Height = DataGridViewROMsListHeight()
		End If
		' These group box and form refreshes run whether or not the dialog was confirmed.
		DisabledButtonsTextGroupBoxROMFiles()
		DisabledButtonsInForm()
	End Sub

	''' <summary>
	''' Returns True on the first row whose name, size text and folder all equal the arguments.
	''' Because And does not short-circuit, all three comparisons are evaluated for each row
	''' checked.
	''' </summary>
	Private Function CheckIfROMFileIsInROMsList(ROMFileFilename As String, ROMFileSize As String, ROMFilePath As String) As Boolean
		For I = 0 To DataGridViewROMsList.Rows.Count - 1
			If DataGridViewROMsList.Rows(I).Cells(0).Value = ROMFileFilename And DataGridViewROMsList.Rows(I).Cells(1).Value = ROMFileSize And DataGridViewROMsList.Rows(I).Cells(2).Value = ROMFilePath Then
				Return True
			End If
		Next
		Return False
	End Function

	''' <summary>
	''' Returns the index of the first row whose three cells are all empty or Nothing, or -1 when
	''' every row holds something.
	''' </summary>
	Private Function FindFirstEmptyLineInROMsList() As Integer
		For I = 0 To DataGridViewROMsList.Rows.Count - 1
			If DataGridViewROMsList.Rows(I).Cells(0).Value = "" And DataGridViewROMsList.Rows(I).Cells(1).Value = "" And DataGridViewROMsList.Rows(I).Cells(2).Value = "" Then
				Return I
			End If
		Next
		Return -1
	End Function

	''' <summary>
	''' Single-file version of the ROM picker. It fills the three unified ROM labels instead of a
	''' grid row and uses the same "0" size fallback and root-folder backslash handling.
	''' </summary>
	Private Sub ButtonUnifiedROMSelect_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMSelect.Click
		' Create form OpenFileDialog1 in which to select the unified ROM file.
		If Language = "Greek" Then
			OpenFileDialog1.Title = "Επιλογή ενοποιημένου αρχείου ROM"
			OpenFileDialog1.Filter = "Όλα τα αρχεία (*.*)|*.*"
		ElseIf Language = "English" Then
			OpenFileDialog1.Title = "Select unified ROM file"
			OpenFileDialog1.Filter = "All files (*.*)|*.*"
		Else
			OpenFileDialog1.Title = GetCustomLanguageValue("SelectUnifiedROMFile")
			OpenFileDialog1.Filter = GetCustomLanguageValue("AllFiles") & " (*.*)|*.*"
		End If
		OpenFileDialog1.DefaultExt = ""
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.Multiselect = False
		If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
			LabelUnifiedROMFilename.Text = OpenFileDialog1.SafeFileName
			Try
				LabelUnifiedROMSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Length
			Catch ex As Exception
				LabelUnifiedROMSizeBytes.Text = "0"
			End Try
			LabelUnifiedROMPath.Text = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\"
			If Mid(LabelUnifiedROMPath.Text, Len(LabelUnifiedROMPath.Text) - 1) = "\\" Then LabelUnifiedROMPath.Text = Mid(LabelUnifiedROMPath.Text, 1, Len(LabelUnifiedROMPath.Text) - 1)
			EnableDisableActionButtons()
			UnifiedROMNewAction()
		End If
		DisabledButtonsTextGroupBoxUnifiedROM()
		DisabledButtonsInForm()
	End Sub

	''' <summary>
	''' Double-clicking any of the three labels opens the picker, but only while its button is
	''' enabled. The handler ignores sender and e, so Nothing is passed.
	''' </summary>
	Private Sub LabelUnifiedROMFilename_DoubleClick(sender As Object, e As EventArgs) Handles LabelUnifiedROMFilename.DoubleClick
		If ButtonUnifiedROMSelect.Enabled Then ButtonUnifiedROMSelect_Click(Nothing, Nothing)
	End Sub

	Private Sub LabelUnifiedROMSizeBytes_DoubleClick(sender As Object, e As EventArgs) Handles LabelUnifiedROMSizeBytes.DoubleClick
		If ButtonUnifiedROMSelect.Enabled Then ButtonUnifiedROMSelect_Click(Nothing, Nothing)
	End Sub

	Private Sub LabelUnifiedROMPath_DoubleClick(sender As Object, e As EventArgs) Handles LabelUnifiedROMPath.DoubleClick
		If ButtonUnifiedROMSelect.Enabled Then ButtonUnifiedROMSelect_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' Same flow as the unified ROM picker, limited to *.zip files and filling the ZIP labels.
	''' </summary>
	Private Sub ButtonZIPFileSelect_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileSelect.Click
		' Create form OpenFileDialog1 in which to select the ZIP file.
		If Language = "Greek" Then
			OpenFileDialog1.Title = "Επιλογή αρχείου ZIP"
			OpenFileDialog1.Filter = "Αρχεία ZIP (*.zip)|*.zip"
		ElseIf Language = "English" Then
			OpenFileDialog1.Title = "Select ZIP file"
			OpenFileDialog1.Filter = "ZIP files (*.zip)|*.zip"
		Else
			OpenFileDialog1.Title = GetCustomLanguageValue("SelectZIPFile")
			OpenFileDialog1.Filter = GetCustomLanguageValue("ZIPFiles") & " (*.zip)|*.zip"
		End If
		OpenFileDialog1.DefaultExt = ""
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.Multiselect = False
		If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
			LabelZIPFileFilename.Text = OpenFileDialog1.SafeFileName
			Try
				LabelZIPFileSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Length
			Catch ex As Exception
				LabelZIPFileSizeBytes.Text = "0"
			End Try
			LabelZIPFilePath.Text = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\"
			If Mid(LabelZIPFilePath.Text, Len(LabelZIPFilePath.Text) - 1) = "\\" Then LabelZIPFilePath.Text = Mid(LabelZIPFilePath.Text, 1, Len(LabelZIPFilePath.Text) - 1)
			EnableDisableActionButtons()
			ZIPFileNewAction()
		End If
		DisabledButtonsTextGroupBoxZIPFile()
		DisabledButtonsInForm()
	End Sub

	''' <summary>
	''' Like the unified ROM labels, each ZIP label reopens the ZIP picker only while its button is
	''' enabled.
	''' </summary>
	Private Sub LabelZIPFileFilename_DoubleClick(sender As Object, e As EventArgs) Handles LabelZIPFileFilename.DoubleClick
		If ButtonZIPFileSelect.Enabled Then ButtonZIPFileSelect_Click(Nothing, Nothing)
	End Sub

	Private Sub LabelZIPFileSizeBytes_DoubleClick(sender As Object, e As EventArgs) Handles LabelZIPFileSizeBytes.DoubleClick
		If ButtonZIPFileSelect.Enabled Then ButtonZIPFileSelect_Click(Nothing, Nothing)
	End Sub

	Private Sub LabelZIPFilePath_DoubleClick(sender As Object, e As EventArgs) Handles LabelZIPFilePath.DoubleClick
		If ButtonZIPFileSelect.Enabled Then ButtonZIPFileSelect_Click(Nothing, Nothing)
	End Sub

	''' <summary>
	''' Besides the group box refresh shared with the unified ROM and ZIP undo handlers, grid undo
	''' and redo also recompute the move buttons and the grid height.
	''' </summary>
	Private Sub ButtonROMsListUndo_Click(sender As Object, e As EventArgs) Handles ButtonROMsListUndo.Click
		ROMsListNewUndo()
		DisabledButtonsTextGroupBoxROMFiles()
		DisabledButtonsInForm()
		EnableDisableUpDownButtons()
		DataGridViewROMsList.Height = DataGridViewROMsListHeight()
	End Sub

	Private Sub ButtonROMsListRedo_Click(sender As Object, e As EventArgs) Handles ButtonROMsListRedo.Click
		ROMsListNewRedo()
		DisabledButtonsTextGroupBoxROMFiles()
		DisabledButtonsInForm()
		EnableDisableUpDownButtons()
		DataGridViewROMsList.Height = DataGridViewROMsListHeight()
	End Sub

	Private Sub ButtonUnifiedROMUndo_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMUndo.Click
		UnifiedROMNewUndo()
		DisabledButtonsTextGroupBoxUnifiedROM()
		DisabledButtonsInForm()
	End Sub

	Private Sub ButtonUnifiedROMRedo_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMRedo.Click
		UnifiedROMNewRedo()
		DisabledButtonsTextGroupBoxUnifiedROM()
		DisabledButtonsInForm()
	End Sub

	Private Sub ButtonZIPFileUndo_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileUndo.Click
		ZIPFileNewUndo()
		DisabledButtonsTextGroupBoxZIPFile()
		DisabledButtonsInForm()
	End Sub

	Private Sub ButtonZIPFileRedo_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileRedo.Click
		ZIPFileNewRedo()
		DisabledButtonsTextGroupBoxZIPFile()
		DisabledButtonsInForm()
	End Sub

	''' <summary>
	''' Any column width change re-runs ResizeDataGridViewROMsList.
	''' </summary>
	Private Sub DataGridViewROMsList_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridViewROMsList.ColumnWidthChanged
		ResizeDataGridViewROMsList()
	End Sub

	''' <summary>
	''' Fires for every added row, including the padding added by other handlers, so button states
	''' follow each insertion.
	''' </summary>
	Private Sub DataGridViewROMsList_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridViewROMsList.RowsAdded
		ResizeDataGridViewROMsList()
		EnableDisableActionButtons()
		EnableDisableButtonROMsListDeleteRow()
		EnableDisableButtonROMsListSwitchRows()
		EnableDisableUpDownButtons()
	End Sub

	''' <summary>
	''' Removing rows refills the grid to at least four rows before refreshing. Each Rows.Add raises
	''' RowsAdded, which repeats the same refresh.
	''' </summary>
	Private Sub DataGridViewROMsList_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridViewROMsList.RowsRemoved
		While DataGridViewROMsList.RowCount < 4
			DataGridViewROMsList.Rows.Add()
		End While
		ResizeDataGridViewROMsList()
		EnableDisableActionButtons()
		EnableDisableButtonROMsListDeleteRow()
		EnableDisableButtonROMsListSwitchRows()
		EnableDisableUpDownButtons()
	End Sub

	''' <summary>
	''' Collects the distinct row indices of all selected cells, sorts them in ascending order and
	''' deletes from the highest down, so each removal leaves the remaining indices valid. For rows
	''' 1 and 3, row 3 goes first; deleting row 1 first would shift row 3 to index 2.
	''' </summary>
	Private Sub ButtonROMsListDeleteRow_Click(sender As Object, e As EventArgs) Handles ButtonROMsListDeleteRow.Click
		Dim I As Integer
		Dim DeleteRows As New ArrayList
		For I = 0 To DataGridViewROMsList.GetCellCount(DataGridViewElementStates.Selected) - 1
			' DataGridViewROMsList.SelectedCells(I).RowIndex is zero-based (basikh me to mhden)
			If Not DeleteRows.Contains(DataGridViewROMsList.SelectedCells(I).RowIndex) Then DeleteRows.Add(DataGridViewROMsList.SelectedCells(I).RowIndex)
		Next
		DeleteRows.Sort()
		For I = DeleteRows.Count - 1 To 0 Step -1
			' With one row or fewer left, the grid is cleared instead. RowsRemoved then pads it
			' back to four rows, which is why Rows(0) exists for the CurrentCell line.
			If DataGridViewROMsList.Rows.Count > 1 Then
				DataGridViewROMsList.Rows.RemoveAt(DeleteRows(I))
			Else
				DataGridViewROMsList.Rows.Clear()
				DataGridViewROMsList.CurrentCell = DataGridViewROMsList.Rows(0).Cells(0)
			End If
		Next
		' If the VB Err object holds an error number, it is cleared, and a current cell on the
		' last row is moved up one row in the same column.
		If Err.Number > 0 Then
			Err.Clear()
			If DataGridViewROMsList.CurrentCell.RowIndex = DataGridViewROMsList.Rows.Count - 1 Then
				DataGridViewROMsList.CurrentCell = DataGridViewROMsList.Rows(DataGridViewROMsList.CurrentCell.RowIndex - 1).Cells(DataGridViewROMsList.CurrentCell.ColumnIndex)
			End If
		End If
		' After deletion this refreshes the Clear button, the Explorer and CMD buttons, the
		' ROMsListNewAction call, the grid height and the layout. The SizeChanged handler is
		' called directly with Nothing arguments.
		If IsDataGridViewROMsListEmpty() Then ButtonClearROMsList.Enabled = False
		EnableDisableROMsListExplorerCMDButtons()
		If ROMsListNewActionFlag = False Then ROMsListNewAction()
		DisabledButtonsTextGroupBoxROMFiles()
		DisabledButtonsInForm()
		DataGridViewROMsList.Height = DataGridViewROMsListHeight()
		ResizeDataGridViewROMsList()
		DataGridViewROMsList_SizeChanged(Nothing, Nothing)
	End Sub

	Private Sub DataGridViewROMsList_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewROMsList.SelectionChanged
		EnableDisableButtonROMsListDeleteRow()
		EnableDisableButtonROMsListSwitchRows()
	End Sub

	''' <summary>
	''' The button is enabled only when the list is not empty and at least one selected cell holds
	''' non-empty text. A Nothing cell compares equal to "" and does not count.
	''' </summary>
	Private Sub EnableDisableButtonROMsListDeleteRow()
		ButtonROMsListDeleteRow.Enabled = False
		If Not IsDataGridViewROMsListEmpty() Then
			For I As Integer = 0 To DataGridViewROMsList.GetCellCount(DataGridViewElementStates.Selected) - 1
				If DataGridViewROMsList.SelectedCells(I).Value <> "" Then
					ButtonROMsListDeleteRow.Enabled = True
					Exit For
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Counts the filled rows at the top: it returns the index of the first row with an empty name,
	''' or RowCount when none is empty, because the For variable ends one past the last index. For
	''' rows A, B, empty, empty it returns 2; a filled row below an empty one is not counted.
	''' </summary>
	Private Function CountFilesInDataGridViewROMsList() As Integer
		Dim I As Integer
		For I = 0 To DataGridViewROMsList.RowCount - 1
			If DataGridViewROMsList.Rows(I).Cells(0).Value = "" Then
				Return I
			End If
		Next
		Return I
	End Function

	''' <summary>
	''' Builds a list of distinct non-empty folders in row order and joins it with Delimiter. The
	''' array starts with one Nothing slot: the first folder overwrites it and later folders grow
	''' the array with ReDim Preserve. For folders C:\A\, C:\B\, C:\A\ the result is "C:\A\" &amp;
	''' Delimiter &amp; "C:\B\". With no folders the single slot is returned as Nothing, which
	''' compares equal to "".
	''' </summary>
	Private Function GetPathsInDataGridViewROMsList() As String
		Dim ListOfPaths(0) As String
		For I = 0 To DataGridViewROMsList.RowCount - 1
			If DataGridViewROMsList.Rows(I).Cells(2).Value <> "" Then
				If Not ListOfPaths.Contains(DataGridViewROMsList.Rows(I).Cells(2).Value) Then
					' Nothing = "" is True in VB, so this test detects the untouched starting
					' slot.
					If ListOfPaths.Count = 1 And ListOfPaths(0) = "" Then
						ListOfPaths(0) = DataGridViewROMsList.Rows(I).Cells(2).Value
					Else
						ReDim Preserve ListOfPaths(ListOfPaths.Count)
						ListOfPaths(ListOfPaths.Count - 1) = DataGridViewROMsList.Rows(I).Cells(2).Value
					End If
				End If
			End If
		Next
		Dim ListOfPathsToString As String
		If ListOfPaths.Count = 0 Then
			ListOfPathsToString = ""
		ElseIf ListOfPaths.Count = 1 Then
			ListOfPathsToString = ListOfPaths(0)
		Else
			ListOfPathsToString = Join(ListOfPaths, Delimiter)
		End If
		Return ListOfPathsToString
	End Function

	''' <summary>
	''' With exactly two files the button is always enabled. With more files, the selected cells
	''' must span exactly two distinct rows, whether those rows are filled or blank.
	''' </summary>
	Private Sub EnableDisableButtonROMsListSwitchRows()
		Dim ListOfFiles As Integer
		ListOfFiles = CountFilesInDataGridViewROMsList()
		ButtonROMsListSwitchRows.Enabled = False
		If ListOfFiles = 2 Then
			ButtonROMsListSwitchRows.Enabled = True
		ElseIf ListOfFiles > 2 Then
			Dim I As Integer
			Dim MultipleSelectedRows As New ArrayList
			For I = 0 To DataGridViewROMsList.GetCellCount(DataGridViewElementStates.Selected) - 1
				' DataGridViewROMsList.SelectedCells(I).RowIndex is zero-based (basikh me to mhden)
				If Not MultipleSelectedRows.Contains(DataGridViewROMsList.SelectedCells(I).RowIndex) Then MultipleSelectedRows.Add(DataGridViewROMsList.SelectedCells(I).RowIndex)
			Next
			If MultipleSelectedRows.Count = 2 Then ButtonROMsListSwitchRows.Enabled = True
		End If
	End Sub

	Private Sub ButtonROMsListSwitchRows_Click(sender As Object, e As EventArgs) Handles ButtonROMsListSwitchRows.Click
		Dim First As Integer = -1
		Dim Second As Integer = -1

		Dim ListOfFiles As Integer
		ListOfFiles = CountFilesInDataGridViewROMsList()

		' With two files, rows 0 and 1 are swapped whatever is selected. Otherwise the first two
		' file rows that hold a selected cell are swapped; blank rows after the files are skipped.
		If ListOfFiles = 2 Then
			First = 0
			Second = 1
		ElseIf ListOfFiles > 2 Then
			For I = 0 To ListOfFiles - 1
				If DataGridViewROMsList.Rows(I).Cells(0).Selected Or DataGridViewROMsList.Rows(I).Cells(1).Selected Or DataGridViewROMsList.Rows(I).Cells(2).Selected Then
					If First = -1 Then
						First = I
					ElseIf I > First Then
						If Second = -1 Then
							Second = I
							Exit For
						End If
					End If
				End If
			Next
		End If
		' A swap happens only when two selected file rows were found; otherwise nothing in the
		' grid moves.
		If First >= 0 And Second > First Then
			SwitchRows(First, Second)
		End If
		' ROMsListNewAction is reached whether or not a swap took place.
		If ROMsListNewActionFlag = False Then ROMsListNewAction()
	End Sub

	''' <summary>
	''' Both buttons are enabled exactly when at least one row has a folder; CMD copies Explorer's
	''' state.
	''' </summary>
	Private Sub EnableDisableROMsListExplorerCMDButtons()
		ButtonROMsListExplorer.Enabled = False
		' Check if in the DataGridViewROMsList there are filled lines, i.e., if the DataGridViewROMsList is not empty (!= "").
		If GetPathsInDataGridViewROMsList() <> "" Then ButtonROMsListExplorer.Enabled = True
		ButtonROMsListCMD.Enabled = ButtonROMsListExplorer.Enabled
	End Sub

	''' <summary>
	''' Swaps the three cell values and the per-cell selection of two rows, so the selection moves
	''' with the data. Form layout is suspended during the twelve writes.
	''' </summary>
	Private Sub SwitchRows(First As Integer, Second As Integer)
		Me.SuspendLayout()
		Dim FirstTemp0 As String
		Dim FirstTemp1 As String
		Dim FirstTemp2 As String
		FirstTemp0 = DataGridViewROMsList.Rows(First).Cells(0).Value
		FirstTemp1 = DataGridViewROMsList.Rows(First).Cells(1).Value
		FirstTemp2 = DataGridViewROMsList.Rows(First).Cells(2).Value
		Dim FirstTemp0Selected As Boolean
		Dim FirstTemp1Selected As Boolean
		Dim FirstTemp2Selected As Boolean
		FirstTemp0Selected = DataGridViewROMsList.Rows(First).Cells(0).Selected
		FirstTemp1Selected = DataGridViewROMsList.Rows(First).Cells(1).Selected
		FirstTemp2Selected = DataGridViewROMsList.Rows(First).Cells(2).Selected

		Dim SecondTemp0 As String
		Dim SecondTemp1 As String
		Dim SecondTemp2 As String
		SecondTemp0 = DataGridViewROMsList.Rows(Second).Cells(0).Value
		SecondTemp1 = DataGridViewROMsList.Rows(Second).Cells(1).Value
		SecondTemp2 = DataGridViewROMsList.Rows(Second).Cells(2).Value
		Dim SecondTemp0Selected As Boolean
		Dim SecondTemp1Selected As Boolean
		Dim SecondTemp2Selected As Boolean
		SecondTemp0Selected = DataGridViewROMsList.Rows(Second).Cells(0).Selected
		SecondTemp1Selected = DataGridViewROMsList.Rows(Second).Cells(1).Selected
		SecondTemp2Selected = DataGridViewROMsList.Rows(Second).Cells(2).Selected

		DataGridViewROMsList.Rows(First).Cells(0).Value = SecondTemp0
		DataGridViewROMsList.Rows(First).Cells(1).Value = SecondTemp1
		DataGridViewROMsList.Rows(First).Cells(2).Value = SecondTemp2
		DataGridViewROMsList.Rows(First).Cells(0).Selected = SecondTemp0Selected
		DataGridViewROMsList.Rows(First).Cells(1).Selected = SecondTemp1Selected
		DataGridViewROMsList.Rows(First).Cells(2).Selected = SecondTemp2Selected

		DataGridViewROMsList.Rows(Second).Cells(0).Value = FirstTemp0
		DataGridViewROMsList.Rows(Second).Cells(1).Value = FirstTemp1
		DataGridViewROMsList.Rows(Second).Cells(2).Value = FirstTemp2
		DataGridViewROMsList.Rows(Second).Cells(0).Selected = FirstTemp0Selected
		DataGridViewROMsList.Rows(Second).Cells(1).Selected = FirstTemp1Selected
		DataGridViewROMsList.Rows(Second).Cells(2).Selected = FirstTemp2Selected
		Me.ResumeLayout()
	End Sub

	''' <summary>
	''' Rotates the file rows up by one, moving the top row to the bottom. For A B C D, the first
	''' swap gives D B C A, and swapping rows 0-1 then 1-2 gives B C D A. Blank rows below the files
	''' are not touched.
	''' </summary>
	Private Sub ButtonROMsListMoveRowsUp_Click(sender As Object, e As EventArgs) Handles ButtonROMsListMoveRowsUp.Click
		Dim ListOfFiles As Integer
		ListOfFiles = CountFilesInDataGridViewROMsList()
		If ListOfFiles > 1 Then
			If ListOfFiles = 2 Then
				SwitchRows(0, 1)
			Else
				Dim I As Integer
				SwitchRows(0, ListOfFiles - 1)
				For I = 0 To ListOfFiles - 3
					SwitchRows(I, I + 1)
				Next
			End If
		End If
		If ROMsListNewActionFlag = False Then ROMsListNewAction()
	End Sub

	''' <summary>
	''' Rotates the file rows down by one, moving the bottom file row to the top. For A B C D, the
	''' first swap gives D B C A, and swapping rows 2-3 then 1-2 gives D A B C.
	''' </summary>
	Private Sub ButtonROMsListMoveRowsDown_Click(sender As Object, e As EventArgs) Handles ButtonROMsListMoveRowsDown.Click
		Dim I As Integer
		Dim ListOfFiles As Integer

		ListOfFiles = CountFilesInDataGridViewROMsList()
		If ListOfFiles > 1 Then
			If ListOfFiles = 2 Then
				SwitchRows(0, 1)
			Else
				SwitchRows(0, ListOfFiles - 1)
				For I = ListOfFiles - 2 To 1 Step -1
					SwitchRows(I, I + 1)
				Next
			End If
		End If
		If ROMsListNewActionFlag = False Then ROMsListNewAction()
	End Sub

	''' <summary>
	''' Moving needs at least two files at the top of the list; the Down button always copies the Up
	''' button's state.
	''' </summary>
	Private Sub EnableDisableUpDownButtons()
		If CountFilesInDataGridViewROMsList() > 1 Then
			ButtonROMsListMoveRowsUp.Enabled = True
		Else
			ButtonROMsListMoveRowsUp.Enabled = False
		End If
		ButtonROMsListMoveRowsDown.Enabled = ButtonROMsListMoveRowsUp.Enabled
	End Sub

End Class
