' Loads a saved file-selections file into the form: the unified ROM, ZIP file and external command
' fields, optional colors and the ROM list. Every step is gated by one Success flag, and colors
' already applied are restored if a later step fails. The rest drives the external command box and
' its buttons, opens Explorer or cmd on the chosen folders, and blinks the console text and
' progress bar. BackgroundWorker1 runs join and separate work, and Timer2's last tick reads
' ActionFlag, NextActionFlag and NextActionChain to start the next step of an action chain (12, 23
' or 123).
Imports System
Imports System.IO
Imports System.IO.File
Imports System.IO.Path
Imports System.IO.Directory
Imports System.IO.Compression
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Reads up to five lines in order: unified ROM (name, size, path), ZIP file (name, size,
    ''' path), the external command, eight colors, and the ROM list. Once Success turns False, every
    ''' later read and check is skipped. The form's fields change only at the end, after the whole
    ''' file has parsed, so a bad file leaves the current selections in place and only needs the
    ''' colors rolled back.
    ''' </summary>
    Private Sub LoadFileSelections(Path As String)
        If IO.File.Exists(Path) = True Then
            Dim i As Integer
            Dim Line As String = ""
            Dim Stats As String()
            Dim AllLines As String()
            Dim Success As Boolean = True
            Dim UnifiedROMName As String = ""
            Dim UnifiedROMSizeBytes As String = ""
            Dim UnifiedROMPath As String = ""
            Dim ZIPFileName As String = ""
            Dim ZIPFileSizeBytes As String = ""
            Dim ZIPFilePath As String = ""
            Dim ExternalCommand As String = ""
            ROMsListToString()
            ' These snapshots are compared after loading, so an undo action is recorded only for
            ' the sections whose values really changed.
            Dim OldUnifiedROMFilename As String = LabelUnifiedROMFilename.Text
            Dim OldUnifiedROMSizeBytes As String = LabelUnifiedROMSizeBytes.Text
            Dim OldUnifiedROMPath As String = LabelUnifiedROMPath.Text
            Dim OldZIPFileFilename As String = LabelZIPFileFilename.Text
            Dim OldZIPFileSizeBytes As String = LabelZIPFileSizeBytes.Text
            Dim OldZIPFilePath As String = LabelZIPFilePath.Text
            Dim OldExternalCommand As String = TextBoxExternalCommand.Text

            ' The reader is closed by hand after the last read. ReadLine returns Nothing past the
            ' end of the file rather than throwing, so a short file fails on the field counts
            ' below.
            Dim objReader As New StreamReader(Path)
            Try
                Line = objReader.ReadLine
            Catch ex As Exception
                Success = False
            End Try
            If Success = True Then
                ' Splitting a missing or empty line gives one empty field, so it fails the
                ' three-field check.
                AllLines = Split(Line, Delimiter)
                If AllLines.Length <> 3 Then
                    Success = False
                Else
                    UnifiedROMName = AllLines(0)
                    UnifiedROMSizeBytes = AllLines(1)
                    UnifiedROMPath = AllLines(2)
                    ' An empty name means no unified ROM is selected, so the path and size checks
                    ' are skipped and a line of three empty fields is accepted.
                    If UnifiedROMName <> "" Then
                        If IsValidPath(UnifiedROMPath & UnifiedROMName) = False Then Success = False
                        If Success = True Then
                            Try
                                ' The conversion only proves that the size is a whole number that
                                ' fits in Integer; the value in i is not used, and a size above
                                ' 2147483647 bytes fails the load.
                                i = CInt(UnifiedROMSizeBytes)
                            Catch ex As Exception
                                Success = False
                            End Try
                        End If
                    End If
                End If
            End If

            If Success = True Then
                Try
                    Line = objReader.ReadLine
                Catch ex As Exception
                    Success = False
                End Try
            End If
            If Success = True Then
                AllLines = Split(Line, Delimiter)
                If AllLines.Length <> 3 Then
                    Success = False
                Else
                    ZIPFileName = AllLines(0)
                    ZIPFileSizeBytes = AllLines(1)
                    ZIPFilePath = AllLines(2)
                    ' Same rule as the unified ROM line: an empty ZIP name skips validation.
                    If ZIPFileName <> "" Then
                        If IsValidPath(ZIPFilePath & ZIPFileName) = False Then Success = False
                        If Success = True Then
                            Try
                                i = CInt(ZIPFileSizeBytes)
                            Catch ex As Exception
                                Success = False
                            End Try
                        End If
                    End If
                End If
            End If

            If Success = True Then
                Try
                    Line = objReader.ReadLine
                    ' Trim turns a missing third line into an empty command, so a file without a
                    ' command still loads.
                    ExternalCommand = Trim(Line)
                Catch ex As Exception
                    Success = False
                End Try
            End If

            ' Each current color is kept twice: once as a working value that may be overwritten
            ' from the file, and once as the original that the failure branch restores.
            Dim BackColor1 As Color = DataGridViewROMsList.RowsDefaultCellStyle.BackColor 'Colors Tiles tab
            Dim ForeColor1 As Color = DataGridViewROMsList.ForeColor
            Dim BackColor2 As Color = LabelUnifiedROMFilename.BackColor
            Dim ForeColor2 As Color = LabelUnifiedROMFilename.ForeColor
            Dim BackColor3 As Color = LabelZIPFileFilename.BackColor
            Dim ForeColor3 As Color = LabelZIPFileFilename.ForeColor
            Dim BackColor4 As Color = TextBoxExternalCommand.BackColor
            Dim ForeColor4 As Color = TextBoxExternalCommand.ForeColor
            Dim BackColor1Original As Color = BackColor1 'Colors Tiles tab
            Dim ForeColor1Original As Color = ForeColor1
            Dim BackColor2Original As Color = BackColor2
            Dim ForeColor2Original As Color = ForeColor2
            Dim BackColor3Original As Color = BackColor3
            Dim ForeColor3Original As Color = ForeColor3
            Dim BackColor4Original As Color = BackColor4
            Dim ForeColor4Original As Color = ForeColor4

            Dim ColorFail As Boolean = False

            ' The color line is always read, even with the colors option off, so the next read
            ' lands on the ROM-list line.
            Try
                Line = objReader.ReadLine
            Catch ex As Exception
                Success = False
            End Try

            ' With MenuIncludeColorsInTMFSFiles unchecked, the color line is consumed without
            ' being checked or applied. With it checked, exactly eight colors are required, as
            ' background/foreground pairs for the list, unified ROM, ZIP file and external
            ' command.
            If Success = True And MenuIncludeColorsInTMFSFiles.Checked = True Then
                AllLines = Split(Line, Delimiter)
                If AllLines.Length <> 8 Then
                    Success = False
                End If
                If Success = True Then
                    Try
                        BackColor1 = ColorStringToColor(AllLines(0)) 'Colors Tiles tab
                        ForeColor1 = ColorStringToColor(AllLines(1))
                        BackColor2 = ColorStringToColor(AllLines(2))
                        ForeColor2 = ColorStringToColor(AllLines(3))
                        BackColor3 = ColorStringToColor(AllLines(4))
                        ForeColor3 = ColorStringToColor(AllLines(5))
                        BackColor4 = ColorStringToColor(AllLines(6))
                        ForeColor4 = ColorStringToColor(AllLines(7))
                    Catch ex As Exception
                        Success = False
                    End Try
                End If
                If Success = True Then
                    Try
                        ' The grid's background takes the same color as its rows, and all three
                        ' labels of each group share one pair of colors.
                        DataGridViewROMsList.RowsDefaultCellStyle.BackColor = BackColor1
                        DataGridViewROMsList.BackgroundColor = BackColor1 'Colors Tiles tab
                        DataGridViewROMsList.ForeColor = ForeColor1
                        LabelUnifiedROMFilename.BackColor = BackColor2
                        LabelUnifiedROMSizeBytes.BackColor = BackColor2
                        LabelUnifiedROMPath.BackColor = BackColor2 'Also make all same color for (Unified ROM) and (Filename) and (Path)
                        LabelUnifiedROMFilename.ForeColor = ForeColor2
                        LabelUnifiedROMSizeBytes.ForeColor = ForeColor2
                        LabelUnifiedROMPath.ForeColor = ForeColor2 'Also make all same color for (Unified ROM) and (Filename) and (Path)
                        LabelZIPFileFilename.BackColor = BackColor3
                        LabelZIPFileSizeBytes.BackColor = BackColor3
                        LabelZIPFilePath.BackColor = BackColor3 'Also make all same color for (ZIP File) and (Filename) and (Path)
                        LabelZIPFileFilename.ForeColor = ForeColor3
                        LabelZIPFileSizeBytes.ForeColor = ForeColor3
                        LabelZIPFilePath.ForeColor = ForeColor3 'Also make all same color for (ZIP File) and (Filename) and (Path)
                        LabelExternalCommand2.BackColor = BackColor4
                        TextBoxExternalCommand.BackColor = BackColor4
                        TextBoxExternalCommand.ForeColor = ForeColor4
                        ' ColorFail becomes True only after every new color has been applied,
                        ' which tells the failure branch that colors must be put back.
                        ColorFail = True
                    Catch ex As Exception
                        Success = False
                    End Try
                End If
            End If

            ' Line is cleared so that a failure before this read cannot leave the color line to be
            ' parsed as ROM rows.
            Line = ""
            If Success = True Then
                Try
                    Line = objReader.ReadLine
                Catch ex As Exception
                    Success = False
                End Try
            End If
            objReader.Close()


            ' Rows are separated by Delimiter2 and fields by Delimiter, and each row must have
            ' exactly three fields; for example, two rows give two entries that must each split
            ' into three. A missing line compares equal to "" here, so the row check is skipped.
            If Success = True And Line <> "" Then
                AllLines = Split(Line, Delimiter2)
                For i = 0 To AllLines.Count - 1
                    Stats = Split(AllLines(i), Delimiter)
                    If Stats.Length <> 3 Then
                        Success = False
                        Exit For
                    End If
                Next
            End If

            If Success = True Then
                Try
                    ' Any exception from rebuilding the list is turned into a failed load instead
                    ' of escaping.
                    StringToROMsList(Line)
                Catch ex As Exception
                    Success = False
                End Try
            End If

            'Check if exists ROMsListNewAction, UnifiedROMNewAction, ZIPFileNewAction, ExternalCommandNewAction.
            If Success = True Then
                ' Fields are written only now, after every check has passed.
                LabelUnifiedROMFilename.Text = UnifiedROMName
                LabelUnifiedROMSizeBytes.Text = UnifiedROMSizeBytes
                LabelUnifiedROMPath.Text = UnifiedROMPath
                LabelZIPFileFilename.Text = ZIPFileName
                LabelZIPFileSizeBytes.Text = ZIPFileSizeBytes
                LabelZIPFilePath.Text = ZIPFilePath
                ' If the text differs, this assignment raises TextBoxExternalCommand_TextChanged,
                ' which refreshes the command's buttons.
                TextBoxExternalCommand.Text = ExternalCommand

                ' A ROM-list undo action is recorded on every successful load unless
                ' ROMsListNewActionFlag is set; the other sections are compared with their
                ' snapshots first.
                If ROMsListNewActionFlag = False Then ROMsListNewAction()
                If OldUnifiedROMFilename <> LabelUnifiedROMFilename.Text Or OldUnifiedROMSizeBytes <> LabelUnifiedROMSizeBytes.Text Or OldUnifiedROMPath <> LabelUnifiedROMPath.Text Then
                    UnifiedROMNewAction()
                End If
                If OldZIPFileFilename <> LabelZIPFileFilename.Text Or OldZIPFileSizeBytes <> LabelZIPFileSizeBytes.Text Or OldZIPFilePath <> LabelZIPFilePath.Text Then
                    ZIPFileNewAction()
                End If
                If OldExternalCommand <> TextBoxExternalCommand.Text Then
                    ExternalCommandNewAction()
                End If
                ' Button states are refreshed after all fields are set, because each one reads the
                ' new texts.
                EnableDisableROMsListUndoRedoButtons()
                EnableDisableButtonROMsListDeleteRow()
                EnableDisableButtonROMsListSwitchRows()
                EnableDisableUpDownButtons()
                EnableDisableUnifiedROMClearButton()
                EnableDisableUnifiedROMUndoRedoButtons()
                EnableDisableZIPFileClearButton()
                EnableDisableZIPFileUndoRedoButtons()
                EnableDisableExternalCommandClearButton()
                EnableDisableExternalCommandUndoRedoButtons()
                EnableDisableClearSaveFileSelections()

                DisabledButtonsTextGroupBoxROMFiles()
                DisabledButtonsTextGroupBoxUnifiedROM()
                DisabledButtonsTextGroupBoxZIPFile()
                DisabledButtonsTextGroupBoxExternalCommand()
                DisabledButtonsInForm()

                ' The file joins the recent list only after a successful load.
                AddRecentFileSelection(Path) 'Add in recent files selections files list.
                ' The grid height is recalculated for the row count that was just loaded.
                DataGridViewROMsList.Height = DataGridViewROMsListHeight()

                ' Greek and English texts are built in code; any other language uses a template
                ' from GetCustomLanguageValue, with "<6666>" replaced by the file name.
                If Language = "Greek" Then
                    AppendToConsole("Φορτώθηκε το αρχείο επιλογών αρχείων " & GetFileName(Path) & ".", "White", False)
                ElseIf Language = "English" Then
                    AppendToConsole("Selections file " & GetFileName(Path) & " was loaded.", "White", False)
                Else
                    AppendToConsole(Strings.Replace(GetCustomLanguageValue("LoadFileSelections1"), "<6666>", GetFileName(Path)), "White", False)
                End If

            Else 'Return to previous ROMs list.
                ' Only colors are rolled back here; the labels and the command text were never
                ' changed on this path.
                If ColorFail = True Then
                    DataGridViewROMsList.RowsDefaultCellStyle.BackColor = BackColor1Original 'Colors Tiles tab
                    DataGridViewROMsList.BackgroundColor = BackColor1Original
                    DataGridViewROMsList.ForeColor = ForeColor1Original
                    LabelUnifiedROMFilename.BackColor = BackColor2Original
                    LabelUnifiedROMSizeBytes.BackColor = BackColor2Original
                    LabelUnifiedROMPath.BackColor = BackColor2Original  'Also make all same color for (Unified ROM) and (Filename) and (Path)
                    LabelUnifiedROMFilename.ForeColor = ForeColor2Original
                    LabelUnifiedROMSizeBytes.ForeColor = ForeColor2Original
                    LabelUnifiedROMPath.ForeColor = ForeColor2Original 'Also make all same color for (Unified ROM) and (Filename) and (Path)
                    LabelZIPFileFilename.BackColor = BackColor3Original
                    LabelZIPFileSizeBytes.BackColor = BackColor3Original
                    LabelZIPFilePath.BackColor = BackColor3Original 'Also make all same color for (ZIP File) and (Filename) and (Path)
                    LabelZIPFileFilename.ForeColor = ForeColor3Original
                    LabelZIPFileSizeBytes.ForeColor = ForeColor3Original
                    LabelZIPFilePath.ForeColor = ForeColor3Original 'Also make all same color for (ZIP File) and (Filename) and (Path)
                    LabelExternalCommand2.BackColor = BackColor4Original
                    TextBoxExternalCommand.BackColor = BackColor4Original
                    TextBoxExternalCommand.ForeColor = ForeColor4Original
                End If

                If Language = "Greek" Then
                    MyMsgBox("Το αρχείο επιλογών αρχείων " & GetFileName(Path) & " δεν μπόρεσε να φορτωθεί, πιθανόν να μην είναι έγκυρο." & vbNewLine & "Θέλετε να το αφαιρέσετε από την λίστα των πρόσφατων αρχείων επιλογών αρχείων;", "Question", "YesNo", "")
                ElseIf Language = "English" Then
                    MyMsgBox("The file " & GetFileName(Path) & " could not be loaded, it may be invalid." & vbNewLine & "Do you want to remove it from the recent file selections files list?", "Question", "YesNo", "")
                Else
                    MyMsgBox(Strings.Replace(GetCustomLanguageValue("LoadFileSelections2"), "<6666>", GetFileName(Path)), "Question", "YesNo", "")
                End If
                ' MyMsgBox leaves its answer in MsgBoxReply, which is read here instead of a
                ' return value.
                If MsgBoxReply = MsgBoxResult.Yes Then RemoveRecentFileSelection(Path) 'Remove from recent files selections files list.
            End If
            Exit Sub
        Else
            ' A path that no longer exists gets the same offer to remove it from the recent list.
            If Language = "Greek" Then
                MyMsgBox("Το αρχείο επιλογών αρχείων " & GetFileName(Path) & " δεν υπάρχει." & vbNewLine & "Θέλετε να το αφαιρέσετε από την λίστα των πρόσφατων αρχείων επιλογών αρχείων;", "Question", "YesNo", "")
            ElseIf Language = "English" Then
                MyMsgBox("The file " & GetFileName(Path) & " does not exist." & vbNewLine & "Do you want to remove it from the recent file selections files list?", "Question", "YesNo", "")
            Else
                MyMsgBox(Strings.Replace(GetCustomLanguageValue("LoadFileSelections3"), "<6666>", GetFileName(Path)), "Question", "YesNo", "")
            End If
            If MsgBoxReply = MsgBoxResult.Yes Then RemoveRecentFileSelection(Path) 'Remove from recent files selections files list.
        End If
    End Sub

    ''' <summary>
    ''' Parses the text that Color.ToString produces. "Color [A=255, R=10, G=20, B=30]" is reduced
    ''' to "255,10,20,30" and built with FromArgb. "Color [Red]" is reduced to "Red" and goes to
    ''' FromName. A non-numeric part or a value outside 0 to 255 throws, and the caller catches it.
    ''' </summary>
    Private Function ColorStringToColor(ColorString As String) As Color
        ColorString = Strings.Replace(ColorString, "Color [", "")
        ColorString = Strings.Replace(ColorString, "]", "")
        ColorString = Strings.Replace(ColorString, "A=", "")
        ColorString = Strings.Replace(ColorString, " R=", "")
        ColorString = Strings.Replace(ColorString, " G=", "")
        ColorString = Strings.Replace(ColorString, " B=", "")

        Dim Stats() As String = Split(ColorString, ",")
        Dim Color As Color
        If Stats.Length = 4 Then
            Dim A As Integer
            Dim R As Integer
            Dim G As Integer
            Dim B As Integer
            A = CInt(Stats(0))
            R = CInt(Stats(1))
            G = CInt(Stats(2))
            B = CInt(Stats(3))
            Color = Drawing.Color.FromArgb(A, R, G, B)
        Else
            Color = Drawing.Color.FromName(ColorString)
        End If
        Return Color
    End Function

    ''' <summary>
    ''' Wrapper kept so that TextChanged goes through one entry point for the clear and run states.
    ''' </summary>
    Private Sub EnableDisableTextBoxExternalCommand()
        EnableDisableExternalCommandClearButton()
    End Sub

    ''' <summary>
    ''' Clear needs any text, but Run needs more than whitespace; for example, "   " enables Clear
    ''' and disables Run. The menu item always mirrors the Run button.
    ''' </summary>
    Private Sub EnableDisableExternalCommandClearButton()
        If TextBoxExternalCommand.Text = "" Then
            ButtonExternalCommandClear.Enabled = False
        Else
            ButtonExternalCommandClear.Enabled = True
        End If
        If Trim(TextBoxExternalCommand.Text) = "" Then
            ButtonRunExternalCommand.Enabled = False
        Else
            ButtonRunExternalCommand.Enabled = True
        End If
        MenuExecuteExternalCommand.Enabled = ButtonRunExternalCommand.Enabled
        FixJoinedButtons()
    End Sub

    ''' <summary>
    ''' Every edit, whether typed, cleared, browsed or loaded, passes through here. An undo action
    ''' is recorded unless ExternalCommandNewActionFlag is True.
    ''' </summary>
    Private Sub TextBoxExternalCommand_TextChanged(sender As Object, e As EventArgs) Handles TextBoxExternalCommand.TextChanged
        EnableDisableTextBoxExternalCommand()
        EnableDisableExternalCommandExplorerCMDButtons()
        If ExternalCommandNewActionFlag = False Then
            ExternalCommandNewAction()
        End If
        DisabledButtonsInForm()
    End Sub

    Private Sub ButtonExternalCommandClear_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandClear.Click
        ' Clearing raises TextChanged, which disables Clear and Run and records the undo action.
        TextBoxExternalCommand.Text = ""
        TextBoxExternalCommand.Focus()
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()
    End Sub

    ''' <summary>
    ''' Locking disables every editing button but leaves ButtonRunExternalCommand alone. Unlocking
    ''' does not simply enable them all: Clear, Explorer/CMD and Undo/Redo come back only when their
    ''' own conditions hold.
    ''' </summary>
    Private Sub CheckBoxExternalCommandLock_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxExternalCommandLock.CheckedChanged
        If CheckBoxExternalCommandLock.Checked = True Then
            ButtonExternalCommandSelectPath.Enabled = False
            ButtonExternalCommandClear.Enabled = False
            ButtonExternalCommandUndo.Enabled = False
            ButtonExternalCommandRedo.Enabled = False
            ButtonExternalCommandExplorer.Enabled = False
            ButtonExternalCommandCMD.Enabled = False
            ButtonExternalCommandBackColor.Enabled = False
            ButtonExternalCommandFontColor.Enabled = False
        Else
            ButtonExternalCommandSelectPath.Enabled = True
            If TextBoxExternalCommand.Text <> "" Then ButtonExternalCommandClear.Enabled = True
            EnableDisableExternalCommandExplorerCMDButtons()
            ButtonExternalCommandBackColor.Enabled = True
            ButtonExternalCommandFontColor.Enabled = True
            EnableDisableExternalCommandUndoRedoButtons()
        End If
        DisabledButtonsTextGroupBoxExternalCommand()
    End Sub

    ''' <summary>
    ''' The chosen file replaces the whole command text, so any arguments are lost. Cancelling
    ''' leaves the text unchanged.
    ''' </summary>
    Private Sub ButtonExternalCommandSelectPath_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandSelectPath.Click
        If Language = "Greek" Then
            OpenFileDialog1.Title = "Επιλογή αρχείου"
            OpenFileDialog1.Filter = "Όλα τα αρχεία (*.*)|*.*"
        ElseIf Language = "English" Then
            OpenFileDialog1.Title = "Select file"
            OpenFileDialog1.Filter = "All files (*.*)|*.*"
        Else
            OpenFileDialog1.Title = GetCustomLanguageValue("SelectFile")
            OpenFileDialog1.Filter = GetCustomLanguageValue("AllFiles") & " (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = ""
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = False
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBoxExternalCommand.Text = OpenFileDialog1.FileName
        End If
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()
    End Sub

    ''' <summary>
    ''' Returns the folder part of the trimmed text, for example "C:\Games\rom.bin" gives
    ''' "C:\Games". A root, a bare file name, or text that GetDirectoryName rejects gives "",
    ''' because the exception is swallowed.
    ''' </summary>
    Private Function ExtractPath(InputText) As String
        Dim Path As String = ""
        InputText = Trim(InputText)
        Try
            If GetDirectoryName(InputText) <> Nothing Then Path = GetDirectoryName(InputText).ToString()
        Catch ex As Exception
            'do nothing.
        End Try
        Return Path
    End Function

    ''' <summary>
    ''' Explorer and CMD are enabled together, and only when the command's folder exists right now.
    ''' </summary>
    Private Sub EnableDisableExternalCommandExplorerCMDButtons()
        ButtonExternalCommandExplorer.Enabled = False
        Try
            If Directory.Exists(ExtractPath(TextBoxExternalCommand.Text)) = True Then ButtonExternalCommandExplorer.Enabled = True
        Catch ex As Exception
            'do nothing.
        End Try
        ButtonExternalCommandCMD.Enabled = ButtonExternalCommandExplorer.Enabled
    End Sub

    Private Sub ButtonExternalCommandExplorer_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandExplorer.Click
        Try
            Process.Start("explorer", ExtractPath(TextBoxExternalCommand.Text))
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    ''' <summary>
    ''' cmd starts in the process's current directory, so that directory is switched to the
    ''' command's folder for the launch and then restored.
    ''' </summary>
    Private Sub ButtonExternalCommandCMD_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandCMD.Click
        Try
            Dim ActualPath As String = GetCurrentDirectory()
            SetCurrentDirectory(ExtractPath(TextBoxExternalCommand.Text))
            Process.Start("cmd")
            SetCurrentDirectory(ActualPath)
        Catch ex As Exception
            'do nothing.
        End Try
    End Sub

    ''' <summary>
    ''' A left click moves to the next color and a right click (the MouseDown handler below) moves
    ''' to the previous one. The label always takes the same background as the box, which is the
    ''' pair the loader saves and restores as BackColor4.
    ''' </summary>
    Private Sub ButtonExternalCommandBackColor_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandBackColor.Click
        Dim Color As Color = GetNextColor(TextBoxExternalCommand.BackColor)
        TextBoxExternalCommand.BackColor = Color
        LabelExternalCommand2.BackColor = Color
    End Sub

    Private Sub ButtonExternalCommandBackColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandBackColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Color As Color = GetPreviousColor(TextBoxExternalCommand.BackColor)
            TextBoxExternalCommand.BackColor = Color
            LabelExternalCommand2.BackColor = Color
        End If
    End Sub

    ''' <summary>
    ''' Any color other than white becomes white, and white becomes black, so the font only ever
    ''' toggles between the two.
    ''' </summary>
    Private Sub ButtonExternalCommandFontColor_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandFontColor.Click
        If TextBoxExternalCommand.ForeColor <> Color.White Then
            TextBoxExternalCommand.ForeColor = Color.White
        Else
            TextBoxExternalCommand.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' A right click does the same as a left click, because the toggle has only two states.
    ''' </summary>
    Private Sub ButtonExternalCommandFontColor_MouseDown(sender As Object, e As MouseEventArgs) Handles ButtonExternalCommandFontColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ButtonExternalCommandFontColor_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Five ticks alternate Lime with SecondaryConsoleColor and end on Lime. Ticks is then reset
    ''' and the timer stopped, so the next Start blinks from the beginning.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Ticks += 1
        Select Case Ticks
            Case 1
                TextBoxConsole.ForeColor = Color.Lime
            Case 2
                TextBoxConsole.ForeColor = SecondaryConsoleColor
            Case 3
                TextBoxConsole.ForeColor = Color.Lime
            Case 4
                TextBoxConsole.ForeColor = SecondaryConsoleColor
            Case 5
                TextBoxConsole.ForeColor = Color.Lime
                Ticks = 0
                Timer1.Stop()
        End Select
    End Sub

    ''' <summary>
    ''' Blinks the progress bar over four ticks. On the fifth it resets the bar and, if a chain is
    ''' pending, starts its next step.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Ticks2 += 1
        Select Case Ticks2
            Case 1
                ProgressBar1.Visible = False
            Case 2
                ProgressBar1.Visible = True
            Case 3
                ProgressBar1.Visible = False
            Case 4
                ProgressBar1.Visible = True
            Case 5
                ProgressBar1.Value = 0
                Ticks2 = 0
                Timer2.Stop()
                ' ActionFlag is 1 after a join, 2 after a separate and 3 after a ZIP step. For
                ' chain 123: after the separate (2) the flag stays set and the ZIP step starts;
                ' after the ZIP (3) the flag is cleared and the external command runs.
                If NextActionFlag = True Then
                    If ActionFlag = 2 Then
                        ' Chain 12 ends after the ZIP step, so the flag is cleared before starting
                        ' it; for chain 123 it stays set so the external command can follow.
                        If NextActionChain = 12 Then NextActionFlag = False
                        If NextActionChain = 12 Or NextActionChain = 123 Then
                            ButtonAddROMInZIPFile_Click(Nothing, Nothing)
                        Else
                            ' Any chain other than 12 or 123 that reaches this point after a
                            ' separate step stops here.
                            ActionFlag = 0
                        End If
                    Else
                        NextActionFlag = False
                        ' Once a ZIP step has finished, the external command runs only for chain
                        ' 23 or 123; otherwise the chain ends with ActionFlag reset to 0.
                        If ActionFlag = 3 Then
                            If NextActionChain = 23 Or NextActionChain = 123 Then
                                ButtonRunExternalCommand_Click(Nothing, Nothing)
                            Else
                                ActionFlag = 0
                            End If
                        Else
                            ' A join step, or any ActionFlag other than 2 or 3, ends the chain.
                            ActionFlag = 0
                        End If
                    End If
                Else
                    ' No step follows, so NextActionFlag is cleared whatever ActionFlag holds.
                    NextActionFlag = False
                End If
                ' Once no step is running, a single action, a chain or a stopped step leaves no
                ' ActionFlag behind for the disabled-button texts.
                If BackgroundWorker1.IsBusy = False Then ActionFlag = 0
        End Select
    End Sub

    ''' <summary>
    ''' Opens one Explorer window per path in the ROM list. Each path is tried on its own, so one
    ''' bad folder does not stop the others.
    ''' </summary>
    Private Sub ButtonROMsListExplorer_Click(sender As Object, e As EventArgs) Handles ButtonROMsListExplorer.Click
        If GetPathsInDataGridViewROMsList() <> "" Then
            Dim Paths() As String = Split(GetPathsInDataGridViewROMsList(), Delimiter)
            Dim i As Integer
            For i = 0 To Paths.Count - 1
                Try
                    ' The folder goes without its closing separator, which a command line can read as
                    ' an escape.
                    Process.Start("explorer", ExtractPath(Paths(i)))
                Catch ex As Exception
                    'do nothing.
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opens one cmd window per path, each started in that folder. The path is used as it is,
    ''' because changing the current directory accepts a closing separator. The original directory
    ''' is restored once after the loop.
    ''' </summary>
    Private Sub ButtonROMsListCMD_Click(sender As Object, e As EventArgs) Handles ButtonROMsListCMD.Click
        If GetPathsInDataGridViewROMsList() <> "" Then
            Dim Paths() As String = Split(GetPathsInDataGridViewROMsList(), Delimiter)
            Dim i As Integer
            Dim ActualPath As String = GetCurrentDirectory()
            For i = 0 To Paths.Count - 1
                Try
                    SetCurrentDirectory(Paths(i))
                    Process.Start("cmd")
                Catch ex As Exception
                    'do nothing.
                End Try
            Next
            SetCurrentDirectory(ActualPath)
        End If
    End Sub

    ''' <summary>
    ''' ActionFlag and the disabled-button texts are set before DisableButtons so that it can show
    ''' why buttons are off. RunWorkerAsync is called only when the worker is idle, because calling
    ''' it on a busy worker throws.
    ''' </summary>
    Private Sub JoinROMFiles()
        ActionFlag = 1
        DisabledButtonBecauseOfActionGreek = DisabledButtonBecauseOfJoiningGreek
        DisabledButtonBecauseOfActionEnglish = DisabledButtonBecauseOfJoiningEnglish
        DisabledButtonBecauseOfActionCustomLanguage = DisabledButtonBecauseOfJoiningCustomLanguage
        DisableButtons()
        If BackgroundWorker1.IsBusy <> True Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub SeparateROMFiles()
        ' Timer2 reads this value of 2 after the worker ends, to decide whether a chain continues
        ' with the ZIP step.
        ActionFlag = 2
        DisabledButtonBecauseOfActionGreek = DisabledButtonBecauseOfSeparatingGreek
        DisabledButtonBecauseOfActionEnglish = DisabledButtonBecauseOfSeparatingEnglish
        DisabledButtonBecauseOfActionCustomLanguage = DisabledButtonBecauseOfSeparatingCustomLanguage
        DisableButtons()
        If BackgroundWorker1.IsBusy <> True Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs after the single-step buttons are settled, because the menu items copy their states.
    ''' The chain buttons are always enabled, but each chain menu item needs every step in it.
    ''' MenuExecuteExternalCommand is read as last set by EnableDisableExternalCommandClearButton.
    ''' </summary>
    Private Sub EnableDisableActionButtons()
        EnableDisableButtonJoinROMFiles()
        EnableDisableButtonSeparateROMFiles()
        EnableDisableButtonAddROMInZIPFile()
        MenuJoinROMFiles.Enabled = ButtonJoinROMFiles.Enabled
        MenuSeparateROMFiles.Enabled = ButtonSeparateROMFiles.Enabled
        MenuAddROMFilesInZIPFile.Enabled = ButtonAddROMInZIPFile.Enabled
        Button12.Enabled = True
        Button23.Enabled = True
        Button123.Enabled = True
        If MenuSeparateROMFiles.Enabled = True And MenuAddROMFilesInZIPFile.Enabled = True Then
            MenuAction12.Enabled = True
        Else
            MenuAction12.Enabled = False
        End If
        ' Chain 23 needs the ZIP step and a runnable command; chain 123 below also needs the
        ' separate step, and none of the chains includes a join.
        If MenuAddROMFilesInZIPFile.Enabled = True And MenuExecuteExternalCommand.Enabled Then
            MenuAction23.Enabled = True
        Else
            MenuAction23.Enabled = False
        End If
        If MenuSeparateROMFiles.Enabled = True And MenuAddROMFilesInZIPFile.Enabled = True And MenuExecuteExternalCommand.Enabled Then
            MenuAction123.Enabled = True
        Else
            MenuAction123.Enabled = False
        End If
        FixJoinedButtons()
    End Sub

End Class
