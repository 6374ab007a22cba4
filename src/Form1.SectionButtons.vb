Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO.Compression
Imports System.Runtime.CompilerServices, System.Runtime.InteropServices


Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' True when no row of the ROM files list holds a file name.
    ''' </summary>
    Private Function IsDataGridViewROMsListEmpty() As Boolean
        ' Only column 0, the file name, is tested, so a row whose size or path cells still hold
        ' text still counts as empty. In VB a cell value of Nothing compares equal to "", so blank
        ' rows and the grid's new row are treated as empty too. A grid with no rows skips the loop
        ' and gives True.
        Dim I As Integer
        For I = 0 To DataGridViewROMsList.RowCount - 1
            If DataGridViewROMsList.Rows(I).Cells(0).Value <> "" Then
                Return False
            End If
        Next
        ' Every row was checked and none had a name.
        Return True
    End Function

    ''' <summary>
    ''' The ordinal word of a 1-based position in the current language, e.g. 2 gives "second" or
    ''' "δεύτερο". Past the twentieth, and for a custom language, the position is given in digits.
    ''' </summary>
    Private Function NumberInFull(Number As Integer) As String
        ' Both tables are rebuilt on every call and hold the same 20 ordinals in the same order,
        ' so one index serves either language.
        Dim English() As String = {"first", "second", "third", "fourth", "fifth", "sixth", "seventh", "eighth", "ninth", "tenth", "eleventh", "twelfth", "thirteenth", "fourteenth", "fifteenth", "sixteenth", "seventeenth", "eighteenth", "nineteenth", "twentieth"}
        Dim Greek() As String = {"πρώτο", "δεύτερο", "τρίτο", "τέταρτο", "πέμπτο", "έκτο", "έβδομο", "όγδοο", "ένατο", "δέκατο", "ενδέκατο", "δωδέκατο", "δέκατο τρίτο", "δέκατο τέταρτο", "δέκατο πέμπτο", "δέκατο έκτο", "δέκατο έβδομο", "δέκατο όγδοο", "δέκατο ένατο", "εικοστό"}
        ' The range check uses English.Length (20) for both languages, so Number - 1 is a valid
        ' index into either table, e.g. 2 gives index 1.
        If Number >= 1 And Number <= English.Length Then
            ' For a custom language neither Return here runs, so even a position from 1 to 20
            ' falls through to the plain digits at the end.
            If Language = "English" Then Return English(Number - 1)
            If Language = "Greek" Then Return Greek(Number - 1)
        ElseIf Language = "English" Then
            ' 1st, 2nd, 3rd, but 11th to 13th.
            If Number Mod 100 \ 10 <> 1 And Number Mod 10 = 1 Then Return Number & "st"
            If Number Mod 100 \ 10 <> 1 And Number Mod 10 = 2 Then Return Number & "nd"
            If Number Mod 100 \ 10 <> 1 And Number Mod 10 = 3 Then Return Number & "rd"
            ' A position past 20 that ends in any other digit gets "th", e.g. 25 gives "25th".
            Return Number & "th"
        ElseIf Language = "Greek" Then
            ' Greek past the twentieth uses the digits with an ordinal "ο" suffix, e.g. 25 gives
            ' "25ο".
            Return Number & "ο"
        End If
        ' Reached for any language other than English or Greek.
        Return CStr(Number)
    End Function

    ''' <summary>
    ''' Reads the English and Greek names of the current custom language from the registry. With
    ''' no custom language both come back empty.
    ''' </summary>
    Private Sub FixLanguageNames()
        ' Each read has its own Try, so a failure reading the English name still lets the Greek
        ' name be read. A field whose read throws keeps its earlier value.
        Try
            ' A missing field yields an empty name, not an exception.
            CustomLanguageEnglish = GetCustomLanguageValue("LanguageInEnglish")
        Catch ex As Exception

        End Try
        Try
            ' The Greek value goes through CustomLanguageFromEnglishToGreek before it is stored,
            ' and only when the lookup itself did not throw.
            CustomLanguageGreek = CustomLanguageFromEnglishToGreek(GetCustomLanguageValue("LanguageInGreek"))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EnableDisableUnifiedROMClearButton()
        ' Clear stays enabled while any one of the three labels has text, e.g. a path left behind
        ' after the filename was emptied. All three must be "" to disable it. The lock checkbox is
        ' not consulted here.
        If LabelUnifiedROMFilename.Text = "" And LabelUnifiedROMSizeBytes.Text = "" And LabelUnifiedROMPath.Text = "" Then
            ButtonUnifiedROMClear.Enabled = False
        Else
            ButtonUnifiedROMClear.Enabled = True
        End If
    End Sub

    Private Sub EnableDisableZIPFileClearButton()
        If LabelZIPFileFilename.Text = "" And LabelZIPFileSizeBytes.Text = "" And LabelZIPFilePath.Text = "" Then
            ButtonZIPFileClear.Enabled = False
        Else
            ButtonZIPFileClear.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Explorer and CMD share one state: both are enabled only when the folder in the path label
    ''' exists.
    ''' </summary>
    Private Sub EnableDisableUnifiedROMExplorerCMDButtons()
        ' Explorer is disabled first, so a folder that does not exist, or an exception from the
        ' check, leaves it disabled.
        ButtonUnifiedROMExplorer.Enabled = False
        Try
            If IO.Directory.Exists(LabelUnifiedROMPath.Text) = True Then ButtonUnifiedROMExplorer.Enabled = True
        Catch ex As Exception
            'do nothing.
        End Try
        ' CMD copies Explorer's final state, so this assignment must come after the check.
        ButtonUnifiedROMCMD.Enabled = ButtonUnifiedROMExplorer.Enabled
    End Sub

    Private Sub EnableDisableZIPFileExplorerCMDButtons()
        ' Same rule as the unified ROM buttons, applied to the ZIP path label.
        ButtonZIPFileExplorer.Enabled = False
        Try
            If IO.Directory.Exists(LabelZIPFilePath.Text) = True Then ButtonZIPFileExplorer.Enabled = True
        Catch ex As Exception
            'do nothing.
        End Try
        ButtonZIPFileCMD.Enabled = ButtonZIPFileExplorer.Enabled
    End Sub

    ''' <summary>
    ''' One circular list of background colours, White (the default) first. A colour that is not in
    ''' the list starts again from White.
    ''' </summary>
    Private BackColors() As Color = {Color.White, Color.LightYellow, Color.PaleGoldenrod, Color.LightGreen, Color.PaleTurquoise, Color.LightBlue, Color.Lavender, Color.Pink, Color.LightGray, Color.Silver, Color.Gray, Color.DimGray, Color.Black, Color.Navy, Color.DarkGreen, Color.Maroon}

    Private Function GetNextColor(C As Color) As Color
        ' Matching is by ARGB value, not by name, so an unnamed colour read back from hex, such as
        ' "FFFFFFFF", is still found as White.
        For I = 0 To BackColors.Length - 1
            ' The Mod wraps the last entry back to the first: Maroon at index 15 gives (15 + 1)
            ' Mod 16 = 0, which is White.
            If BackColors(I).ToArgb = C.ToArgb Then Return BackColors((I + 1) Mod BackColors.Length)
        Next
        Return BackColors(0)
    End Function

    Private Function GetPreviousColor(C As Color) As Color
        For I = 0 To BackColors.Length - 1
            ' Length is added before the Mod so the index never goes negative: White at index 0
            ' gives (0 + 16 - 1) Mod 16 = 15, which is Maroon.
            If BackColors(I).ToArgb = C.ToArgb Then Return BackColors((I + BackColors.Length - 1) Mod BackColors.Length)
        Next
        Return BackColors(0)
    End Function

    Private Sub CheckBoxProtectROMsList_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxProtectROMsList.CheckedChanged
        ' While protected, every control that could change the list, its colours or its grid is
        ' disabled, along with Explorer and CMD.
        If CheckBoxProtectROMsList.Checked = True Then
            ButtonSelectROMFiles.Enabled = False
            ButtonClearROMsList.Enabled = False
            ButtonROMsListUndo.Enabled = False
            ButtonROMsListRedo.Enabled = False
            ButtonROMsListExplorer.Enabled = False
            ButtonROMsListCMD.Enabled = False
            ButtonROMsListBackColor.Enabled = False
            ButtonROMsListFontColor.Enabled = False
            ButtonROMsListDeleteRow.Enabled = False
            ButtonROMsListSwitchRows.Enabled = False
            ButtonROMsListMoveRowsUp.Enabled = False
            ButtonROMsListMoveRowsDown.Enabled = False
            CheckBoxROMsListGrid.Enabled = False
        Else
            ' Select and the two colour buttons are always re-enabled, but delete, switch and move
            ' follow their own helpers, which depend on the list's contents.
            ButtonSelectROMFiles.Enabled = True
            ' Undo, redo, clear, Explorer and CMD come back under their normal rules.
            EnableDisableROMsListUndoRedoButtons()
            ButtonROMsListBackColor.Enabled = True
            ButtonROMsListFontColor.Enabled = True
            EnableDisableButtonROMsListDeleteRow()
            EnableDisableButtonROMsListSwitchRows()
            EnableDisableUpDownButtons()
            CheckBoxROMsListGrid.Enabled = True
        End If
        ' Runs after either branch, so it sees the final Enabled state of every button.
        DisabledButtonsTextGroupBoxROMFiles()
    End Sub

    Private Sub CheckBoxUnifiedROMLock_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxUnifiedROMLock.CheckedChanged
        ' Locking disables all eight unified ROM buttons, including Clear, Explorer and CMD, which
        ' the unlock branch does not set directly.
        If CheckBoxUnifiedROMLock.Checked = True Then
            ButtonUnifiedROMSelect.Enabled = False
            ButtonUnifiedROMClear.Enabled = False
            ButtonUnifiedROMUndo.Enabled = False
            ButtonUnifiedROMRedo.Enabled = False
            ButtonUnifiedROMExplorer.Enabled = False
            ButtonUnifiedROMCMD.Enabled = False
            ButtonUnifiedROMBackColor.Enabled = False
            ButtonUnifiedROMFontColor.Enabled = False
        Else
            ButtonUnifiedROMSelect.Enabled = True
            ' Undo, redo, clear, Explorer and CMD come back under their normal rules.
            EnableDisableUnifiedROMUndoRedoButtons()
            ButtonUnifiedROMBackColor.Enabled = True
            ButtonUnifiedROMFontColor.Enabled = True
        End If
        DisabledButtonsTextGroupBoxUnifiedROM()
    End Sub

    Private Sub CheckBoxZIPFileLock_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxZIPFileLock.CheckedChanged
        ' Same scheme as the unified ROM lock, applied to the ZIP file buttons.
        If CheckBoxZIPFileLock.Checked = True Then
            ButtonZIPFileSelect.Enabled = False
            ButtonZIPFileClear.Enabled = False
            ButtonZIPFileUndo.Enabled = False
            ButtonZIPFileRedo.Enabled = False
            ButtonZIPFileExplorer.Enabled = False
            ButtonZIPFileCMD.Enabled = False
            ButtonZIPFileBackColor.Enabled = False
            ButtonZIPFileFontColor.Enabled = False
        Else
            ButtonZIPFileSelect.Enabled = True
            ' Undo, redo, clear, Explorer and CMD come back under their normal rules.
            EnableDisableZIPFileUndoRedoButtons()
            ButtonZIPFileBackColor.Enabled = True
            ButtonZIPFileFontColor.Enabled = True
        End If
        DisabledButtonsTextGroupBoxZIPFile()
    End Sub

    Private Sub ButtonClearROMsList_Click(sender As Object, e As EventArgs) Handles ButtonClearROMsList.Click
        ClearDataGridViewROMsList()
        ' The list is emptied before ROMsListNewAction runs, and that call is skipped while
        ' ROMsListNewActionFlag is True.
        If ROMsListNewActionFlag = False Then ROMsListNewAction()
        DisabledButtonsTextGroupBoxROMFiles()
        DisabledButtonsInForm()
    End Sub

    Private Sub ButtonUnifiedROMClear_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMClear.Click
        ' All three labels must be emptied for EnableDisableUnifiedROMClearButton to disable
        ' Clear. Emptying the filename and path labels also raises their TextChanged events.
        LabelUnifiedROMFilename.Text = ""
        LabelUnifiedROMSizeBytes.Text = ""
        LabelUnifiedROMPath.Text = ""
        ' Unlike the ROM list clear, the new action here is recorded with no flag check, and only
        ' after all three labels are empty.
        UnifiedROMNewAction()
        DisabledButtonsTextGroupBoxUnifiedROM()
        DisabledButtonsInForm()
    End Sub

    Private Sub ButtonZIPFileClear_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileClear.Click
        LabelZIPFileFilename.Text = ""
        LabelZIPFileSizeBytes.Text = ""
        LabelZIPFilePath.Text = ""
        ZIPFileNewAction()
        DisabledButtonsTextGroupBoxZIPFile()
        DisabledButtonsInForm()
    End Sub

    ''' <summary>
    ''' The size refreshes read each length again as the Select handlers do, "0" when it can't be
    ''' read, and then refresh the action buttons and their disabled texts.
    ''' </summary>
    Private Sub RefreshUnifiedROMFileSize()
        ' A section with no filename keeps its size label as it is and skips straight to the
        ' button refresh.
        If LabelUnifiedROMFilename.Text <> "" Then
            Try
                ' Path and name are joined with no separator, so the path label is expected to end
                ' with one, e.g. "C:\ROMs\" & "game.bin". The Long length is converted to text on
                ' assignment.
                LabelUnifiedROMSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text).Length
            Catch ex As Exception
                LabelUnifiedROMSizeBytes.Text = "0"
            End Try
        End If
        EnableDisableActionButtons()
        DisabledButtonsInForm()
    End Sub

    Private Sub RefreshFilesInDataGridViewROMsListFileSizes()
        ' A VB For loop evaluates its upper bound once, so this visits rows 0 to count - 1. It
        ' relies on the file rows coming first in the grid.
        For I = 0 To CountFilesInDataGridViewROMsList() - 1
            Try
                ' Column 2 holds the folder, column 0 the name and column 1 the size, which is
                ' stored as text.
                DataGridViewROMsList.Rows(I).Cells(1).Value = CStr(My.Computer.FileSystem.GetFileInfo(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value).Length)
            Catch ex As Exception
                DataGridViewROMsList.Rows(I).Cells(1).Value = "0"
            End Try
        Next
        EnableDisableActionButtons()
        DisabledButtonsInForm()
    End Sub

    Private Sub RefreshZIPFileSize()
        If LabelZIPFileFilename.Text <> "" Then
            Try
                LabelZIPFileSizeBytes.Text = My.Computer.FileSystem.GetFileInfo(LabelZIPFilePath.Text & LabelZIPFileFilename.Text).Length
            Catch ex As Exception
                LabelZIPFileSizeBytes.Text = "0"
            End Try
        End If
        EnableDisableActionButtons()
        DisabledButtonsInForm()
    End Sub

    Private Sub RefreshFileSizes()
        ' Each of the three refreshes ends by calling EnableDisableActionButtons and
        ' DisabledButtonsInForm, so those run three times per call.
        RefreshFilesInDataGridViewROMsListFileSizes()
        RefreshUnifiedROMFileSize()
        RefreshZIPFileSize()
    End Sub

    Private Sub ButtonROMsListBackColor_Click(sender As Object, e As EventArgs) Handles ButtonROMsListBackColor.Click
        ' Rows and the empty grid area take the same colour, as the settings and selections files
        ' apply it.
        Dim Color As Color = GetNextColor(DataGridViewROMsList.RowsDefaultCellStyle.BackColor)
        ' The colour is read from the rows' default style but stored in both places. SaveSettings
        ' writes BackgroundColor, so keeping the two equal keeps the saved value matching what the
        ' rows show.
        DataGridViewROMsList.RowsDefaultCellStyle.BackColor = Color
        DataGridViewROMsList.BackgroundColor = Color
    End Sub

    Private Sub ButtonROMsListBackColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonROMsListBackColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Button.Click is raised for the left button only, so a right press steps backward
            ' through BackColors while a left click steps forward.
            Dim Color As Color = GetPreviousColor(DataGridViewROMsList.RowsDefaultCellStyle.BackColor)
            DataGridViewROMsList.RowsDefaultCellStyle.BackColor = Color
            DataGridViewROMsList.BackgroundColor = Color
        End If
    End Sub

    Private Sub ButtonROMsListFontColor_Click(sender As Object, e As EventArgs) Handles ButtonROMsListFontColor.Click
        ' Color equality also compares names, so a white loaded from hex ARGB counts as not White
        ' and is replaced by the named White before it can toggle to Black.
        If DataGridViewROMsList.ForeColor <> Color.White Then
            DataGridViewROMsList.ForeColor = Color.White
        Else
            DataGridViewROMsList.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ButtonROMsListFontColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonROMsListFontColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' With only two states, stepping back and stepping forward are the same move. The
            ' Click handler ignores its arguments, so Nothing can be passed.
            ButtonROMsListFontColor_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub CheckBoxROMsListGrid_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxROMsListGrid.CheckedChanged
        If CheckBoxROMsListGrid.Checked = True Then
            ' Single draws the cell borders, and None hides them.
            DataGridViewROMsList.CellBorderStyle = DataGridViewCellBorderStyle.Single
        Else
            DataGridViewROMsList.CellBorderStyle = DataGridViewCellBorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' The filename, size and path labels of a section always share their colours, as the settings
    ''' and selections files apply them. The font goes to white from any other colour, then
    ''' alternates between white and black.
    ''' </summary>
    Private Sub SetLabelsBackColor(Color As Color, ParamArray Labels() As Label)
        For Each Label As Label In Labels
            Label.BackColor = Color
        Next
    End Sub

    Private Sub ToggleLabelsFontColor(ParamArray Labels() As Label)
        Dim Color As Color = Drawing.Color.White
        ' Only the first label decides the new colour, and all the labels are then set to it, e.g.
        ' fore colours White, Black, Black all become Black.
        If Labels(0).ForeColor = Drawing.Color.White Then Color = Drawing.Color.Black
        For Each Label As Label In Labels
            Label.ForeColor = Color
        Next
    End Sub

    Private Sub ButtonUnifiedROMBackColor_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMBackColor.Click
        ' The next colour is taken from the filename label, the same label whose colours
        ' SaveSettings writes.
        SetLabelsBackColor(GetNextColor(LabelUnifiedROMFilename.BackColor), LabelUnifiedROMFilename, LabelUnifiedROMSizeBytes, LabelUnifiedROMPath)
    End Sub

    Private Sub ButtonUnifiedROMBackColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonUnifiedROMBackColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then SetLabelsBackColor(GetPreviousColor(LabelUnifiedROMFilename.BackColor), LabelUnifiedROMFilename, LabelUnifiedROMSizeBytes, LabelUnifiedROMPath)
    End Sub

    Private Sub ButtonUnifiedROMFontColor_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMFontColor.Click
        ToggleLabelsFontColor(LabelUnifiedROMFilename, LabelUnifiedROMSizeBytes, LabelUnifiedROMPath)
    End Sub

    Private Sub ButtonUnifiedROMFontColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonUnifiedROMFontColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then ButtonUnifiedROMFontColor_Click(Nothing, Nothing)
    End Sub

    Private Sub ButtonZIPFileBackColor_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileBackColor.Click
        SetLabelsBackColor(GetNextColor(LabelZIPFileFilename.BackColor), LabelZIPFileFilename, LabelZIPFileSizeBytes, LabelZIPFilePath)
    End Sub

    Private Sub ButtonZIPFileBackColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileBackColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then SetLabelsBackColor(GetPreviousColor(LabelZIPFileFilename.BackColor), LabelZIPFileFilename, LabelZIPFileSizeBytes, LabelZIPFilePath)
    End Sub

    Private Sub ButtonZIPFileFontColor_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileFontColor.Click
        ToggleLabelsFontColor(LabelZIPFileFilename, LabelZIPFileSizeBytes, LabelZIPFilePath)
    End Sub

    Private Sub ButtonZIPFileFontColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonZIPFileFontColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then ButtonZIPFileFontColor_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Explorer opens the folder in a section's path label, and CMD opens a command prompt there,
    ''' as they do for the ROM files list and the external command.
    ''' </summary>
    Private Sub OpenExplorer(Path As String)
        Try
            ' The folder is passed to explorer as its argument. Any exception is swallowed, so a
            ' failed start does nothing visible.
            Process.Start("explorer", Path)
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    Private Sub OpenCMD(Path As String)
        Try
            ' The started cmd process takes the application's current directory as its own, so the
            ' directory is switched to Path only for the start and then restored.
            Dim ActualPath As String = IO.Directory.GetCurrentDirectory()
            IO.Directory.SetCurrentDirectory(Path)
            Process.Start("cmd")
            IO.Directory.SetCurrentDirectory(ActualPath)
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    Private Sub ButtonUnifiedROMExplorer_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMExplorer.Click
        ' Explorer receives the path label after ExtractPath, while CMD below uses the label text
        ' unchanged.
        OpenExplorer(ExtractPath(LabelUnifiedROMPath.Text))
    End Sub

    Private Sub ButtonUnifiedROMCMD_Click(sender As Object, e As EventArgs) Handles ButtonUnifiedROMCMD.Click
        OpenCMD(LabelUnifiedROMPath.Text)
    End Sub

    Private Sub ButtonZIPFileExplorer_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileExplorer.Click
        OpenExplorer(ExtractPath(LabelZIPFilePath.Text))
    End Sub

    Private Sub ButtonZIPFileCMD_Click(sender As Object, e As EventArgs) Handles ButtonZIPFileCMD.Click
        OpenCMD(LabelZIPFilePath.Text)
    End Sub

    ''' <summary>
    ''' Long names and paths are fitted into their labels, as the information bar's text is.
    ''' </summary>
    Private Sub SelectionLabels_TextChanged(sender As Object, e As EventArgs) Handles LabelUnifiedROMFilename.TextChanged, LabelUnifiedROMPath.TextChanged, LabelZIPFileFilename.TextChanged, LabelZIPFilePath.TextChanged
        ' sender is whichever of the four labels changed. The size labels are not wired to this
        ' handler.
        AdjustFontSize(sender)
    End Sub

End Class
