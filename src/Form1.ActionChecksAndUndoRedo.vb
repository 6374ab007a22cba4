' Decides whether the join, separate and add-to-ZIP buttons are enabled by checking the ROM list
' grid against the unified ROM and ZIP labels. It also keeps four separate undo/redo histories:
' unified ROM, ZIP file, external command text and ROM list. Each history is a string array of
' snapshots plus a current index. A new action cuts off any redo entries after the index and
' appends a snapshot; undo and redo restore the neighbouring snapshot, move the index and refresh
' that history's undo/redo buttons, which in turn refresh the clear, explorer and action buttons.
' The rest of the file shows a hovered control's Tag text in ControlInformation and blanks it when
' the pointer leaves.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts disabled and enables only when all of these hold: a unified filename is set, the list
    ''' has more than one file, row 0's column 1 is neither empty nor "0", every later row's column
    ''' 1 is not "0" and equals row 0's, and no row's path plus filename equals the unified target.
    ''' Example: column 1 values 512, 512, 512 keep it enabled; 512, 256 disable it at the equality
    ''' loop.
    ''' </summary>
    Private Sub EnableDisableButtonJoinROMFiles()
        ' Layout stays suspended until the ResumeLayout at the end, so the enable/disable flips
        ' are not laid out one by one.
        SuspendLayout()
        ButtonJoinROMFiles.Enabled = False
        If LabelUnifiedROMFilename.Text <> "" Then
            If CountFilesInDataGridViewROMsList() > 1 Then
                If DataGridViewROMsList.Rows(0).Cells(1).Value <> "" And DataGridViewROMsList.Rows(0).Cells(1).Value <> "0" Then
                    ButtonJoinROMFiles.Enabled = True
                    ' Starts at row 1 because row 0 was already tested for empty and "0" just
                    ' above.
                    For iFilesInDataGridViewROMsList = 1 To CountFilesInDataGridViewROMsList() - 1
                        If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value = "0" Then
                            ButtonJoinROMFiles.Enabled = False
                            Exit For
                        End If
                    Next
                    If ButtonJoinROMFiles.Enabled Then
                        For iFilesInDataGridViewROMsList = 1 To CountFilesInDataGridViewROMsList() - 1
                            ' Every row must carry the same column 1 value as row 0, or joining is
                            ' refused.
                            If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value <> DataGridViewROMsList.Rows(0).Cells(1).Value Then
                                ButtonJoinROMFiles.Enabled = False
                                Exit For
                            End If
                        Next
                    End If
                    If ButtonJoinROMFiles.Enabled Then
                        For iFilesInDataGridViewROMsList = 0 To CountFilesInDataGridViewROMsList() - 1
                            ' Column 2 and column 0 are joined with no separator added, so this
                            ' matches only when the stored path text and the label path text are
                            ' written the same way. A list entry that is the unified output itself
                            ' blocks the join.
                            If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value & DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value = LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text Then
                                ButtonJoinROMFiles.Enabled = False
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Enabled only when the unified size label is non-empty and not "0", the list has more than
    ''' one file, the unified file is not itself in the list, and the size divides evenly by the
    ''' file count.
    ''' </summary>
    Private Sub EnableDisableButtonSeparateROMFiles()
        SuspendLayout()
        ButtonSeparateROMFiles.Enabled = False
        If LabelUnifiedROMSizeBytes.Text <> "" And LabelUnifiedROMSizeBytes.Text <> "0" Then
            Dim CountROMFilesInROMsList As Integer = CountFilesInDataGridViewROMsList()
            If CountROMFilesInROMsList > 1 Then
                ButtonSeparateROMFiles.Enabled = True
                Dim iFilesInDataGridViewROMsList As Integer
                Dim UnifiedROMSizeBytes As Integer
                For iFilesInDataGridViewROMsList = 0 To CountROMFilesInROMsList - 1
                    If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value & DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value = LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text Then
                        ButtonSeparateROMFiles.Enabled = False
                        Exit For
                    End If
                Next
                ' CInt needs the label to hold integer text; anything else makes the conversion
                ' throw.
                UnifiedROMSizeBytes = CInt(LabelUnifiedROMSizeBytes.Text)
                ' The "/" operator gives a floating result, so comparing it with its Floor detects
                ' a remainder. Example: 1024 bytes over 3 files gives 341.33 against 341, which
                ' disables the button; over 4 files it gives 256 against 256, which keeps it
                ' enabled.
                If UnifiedROMSizeBytes / CountROMFilesInROMsList <> Math.Floor(UnifiedROMSizeBytes / CountROMFilesInROMsList) Then
                    ' The size cannot be divided evenly among the files
                    ButtonSeparateROMFiles.Enabled = False
                End If
            End If
        End If
        ' FixJoinedButtons runs while layout is still suspended, before ResumeLayout.
        FixJoinedButtons()
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Needs a ZIP filename and more than one listed file to enable. It is then disabled if the ZIP
    ''' file itself appears in the list or any row after row 0 has "0" in column 1. Unlike the join
    ''' check, row 0 is not tested for "0".
    ''' </summary>
    Private Sub EnableDisableButtonAddROMInZIPFile()
        SuspendLayout()
        ButtonAddROMInZIPFile.Enabled = False
        If LabelZIPFileFilename.Text <> "" Then
            Dim CountROMFilesInROMsList As Integer = CountFilesInDataGridViewROMsList()
            If CountROMFilesInROMsList > 1 Then
                ButtonAddROMInZIPFile.Enabled = True
            End If
            Dim iFilesInDataGridViewROMsList As Integer
            ' Runs even when the count is 0 or 1. It can only clear the flag, never set it.
            For iFilesInDataGridViewROMsList = 0 To CountROMFilesInROMsList - 1
                If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value & DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value = LabelZIPFilePath.Text & LabelZIPFileFilename.Text Then
                    ButtonAddROMInZIPFile.Enabled = False
                    Exit For
                End If
            Next
            For iFilesInDataGridViewROMsList = 1 To CountROMFilesInROMsList - 1
                If DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value = "0" Then
                    ButtonAddROMInZIPFile.Enabled = False
                    Exit For
                End If
            Next
        End If
        FixJoinedButtons()
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' ActionFlag is set to 3 and the zipping messages are copied into the three per-language
    ''' action-message fields before DisableButtons and the worker start. Everything the worker and
    ''' the disabled buttons read is therefore in place first.
    ''' </summary>
    Private Sub AddROMInZIPFile()
        ActionFlag = 3
        DisabledButtonBecauseOfActionGreek = DisabledButtonBecauseOfZippingGreek
        DisabledButtonBecauseOfActionEnglish = DisabledButtonBecauseOfZippingEnglish
        DisabledButtonBecauseOfActionCustomLanguage = DisabledButtonBecauseOfZippingCustomLanguage
        DisableButtons()

        ' When the worker is already busy, nothing is started, but ActionFlag, the messages and
        ' the disabled buttons from above remain as set.
        If BackgroundWorker1.IsBusy <> True Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' The command text is restored first, then the group box text and the form-wide disabled state
    ''' are refreshed in that order.
    ''' </summary>
    Private Sub ButtonExternalCommandUndo_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandUndo.Click
        ExternalCommandNewUndo()
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()
    End Sub
    Private Sub ButtonExternalCommandRedo_Click(sender As Object, e As EventArgs) Handles ButtonExternalCommandRedo.Click
        ExternalCommandNewRedo()
        DisabledButtonsTextGroupBoxExternalCommand()
        DisabledButtonsInForm()
    End Sub
    ''' <summary>
    ''' Pushes a snapshot of the three unified ROM labels joined by Delimiter. After this call the
    ''' index always points at the last entry.
    ''' </summary>
    Private Sub UnifiedROMNewAction()
        ' Any redo entries past the index are dropped. Example: Count 5 (indices 0 to 4) and index
        ' 2 after two undos: ReDim Preserve to upper bound 2 leaves 3 entries, the next ReDim
        ' makes 4, the snapshot goes to index 3 and the index becomes 3.
        If UndoUnifiedROMIndex < UndoUnifiedROM.Count - 1 Then
            ReDim Preserve UndoUnifiedROM(UndoUnifiedROMIndex)
        End If
        ReDim Preserve UndoUnifiedROM(UndoUnifiedROM.Count)
        ' Label texts must not contain Delimiter, or the restore split will put values in the
        ' wrong labels.
        UndoUnifiedROM(UndoUnifiedROM.Count - 1) = LabelUnifiedROMFilename.Text & Delimiter & LabelUnifiedROMSizeBytes.Text & Delimiter & LabelUnifiedROMPath.Text
        UndoUnifiedROMIndex += 1
        EnableDisableUnifiedROMUndoRedoButtons()

    End Sub
    Private Sub UnifiedROMNewUndo()
        ' Reads the entry at index minus 1, so it needs index of at least 1. The undo button is
        ' disabled at index 0, which is what keeps this in range.
        Dim UnifiedROM() As String = Split(UndoUnifiedROM(UndoUnifiedROMIndex - 1), Delimiter)
        LabelUnifiedROMFilename.Text = UnifiedROM(0)
        LabelUnifiedROMSizeBytes.Text = UnifiedROM(1)
        LabelUnifiedROMPath.Text = UnifiedROM(2)
        UndoUnifiedROMIndex -= 1
        EnableDisableUnifiedROMUndoRedoButtons()
    End Sub
    Private Sub UnifiedROMNewRedo()
        ' Reads the entry at index plus 1, so it needs index below Count minus 1, the same
        ' condition that enables the redo button.
        Dim UnifiedROM() As String = Split(UndoUnifiedROM(UndoUnifiedROMIndex + 1), Delimiter)
        LabelUnifiedROMFilename.Text = UnifiedROM(0)
        LabelUnifiedROMSizeBytes.Text = UnifiedROM(1)
        LabelUnifiedROMPath.Text = UnifiedROM(2)
        UndoUnifiedROMIndex += 1
        EnableDisableUnifiedROMUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Undo is enabled only when there is more than one entry and the index is above 0. A Count of
    ''' 1 holds just the starting snapshot. Redo is enabled while entries exist past the index.
    ''' </summary>
    Private Sub EnableDisableUnifiedROMUndoRedoButtons()
        If UndoUnifiedROM.Count = 1 Then
            ButtonUnifiedROMUndo.Enabled = False
        Else
            If UndoUnifiedROMIndex = 0 Then
                ButtonUnifiedROMUndo.Enabled = False
            Else
                ButtonUnifiedROMUndo.Enabled = True
            End If
        End If
        If UndoUnifiedROMIndex < UndoUnifiedROM.Count - 1 Then
            ButtonUnifiedROMRedo.Enabled = True
        Else
            ButtonUnifiedROMRedo.Enabled = False
        End If
        ' Refreshes that depend on the new undo state come after it: clear button, explorer
        ' buttons, then the general action buttons.
        EnableDisableUnifiedROMClearButton()
        EnableDisableUnifiedROMExplorerCMDButtons()
        EnableDisableActionButtons()
    End Sub
    ''' <summary>
    ''' Same truncate-then-append scheme as the unified ROM history, applied to the three ZIP file
    ''' labels.
    ''' </summary>
    Private Sub ZIPFileNewAction()
        If UndoZIPFileIndex < UndoZIPFile.Count - 1 Then
            ReDim Preserve UndoZIPFile(UndoZIPFileIndex)
        End If
        ReDim Preserve UndoZIPFile(UndoZIPFile.Count)
        UndoZIPFile(UndoZIPFile.Count - 1) = LabelZIPFileFilename.Text & Delimiter & LabelZIPFileSizeBytes.Text & Delimiter & LabelZIPFilePath.Text
        UndoZIPFileIndex += 1
        EnableDisableZIPFileUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Like the unified ROM undo, this relies on the ZIP undo button being disabled at index 0 to
    ''' keep index minus 1 in range.
    ''' </summary>
    Private Sub ZIPFileNewUndo()
        Dim ZIPFile() As String = Split(UndoZIPFile(UndoZIPFileIndex - 1), Delimiter)
        LabelZIPFileFilename.Text = ZIPFile(0)
        LabelZIPFileSizeBytes.Text = ZIPFile(1)
        LabelZIPFilePath.Text = ZIPFile(2)
        UndoZIPFileIndex -= 1
        EnableDisableZIPFileUndoRedoButtons()
    End Sub
    Private Sub ZIPFileNewRedo()
        Dim ZIPFile() As String = Split(UndoZIPFile(UndoZIPFileIndex + 1), Delimiter)
        LabelZIPFileFilename.Text = ZIPFile(0)
        LabelZIPFileSizeBytes.Text = ZIPFile(1)
        LabelZIPFilePath.Text = ZIPFile(2)
        UndoZIPFileIndex += 1
        EnableDisableZIPFileUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Same enabling rules as the unified ROM history: undo needs more than one entry and index
    ''' above 0, and redo needs entries past the index.
    ''' </summary>
    Private Sub EnableDisableZIPFileUndoRedoButtons()
        If UndoZIPFile.Count = 1 Then
            ButtonZIPFileUndo.Enabled = False
        Else
            If UndoZIPFileIndex = 0 Then
                ButtonZIPFileUndo.Enabled = False
            Else
                ButtonZIPFileUndo.Enabled = True
            End If
        End If
        If UndoZIPFileIndex < UndoZIPFile.Count - 1 Then
            ButtonZIPFileRedo.Enabled = True
        Else
            ButtonZIPFileRedo.Enabled = False
        End If
        EnableDisableZIPFileClearButton()
        EnableDisableZIPFileExplorerCMDButtons()
        EnableDisableActionButtons()
    End Sub

    ''' <summary>
    ''' Records the text box content only while ExternalCommandNewActionFlag is False, so restores
    ''' made by undo and redo are not pushed as new actions.
    ''' </summary>
    Private Sub ExternalCommandNewAction()
        If Not ExternalCommandNewActionFlag Then
            If UndoExternalCommandIndex < UndoExternalCommand.Count - 1 Then
                ReDim Preserve UndoExternalCommand(UndoExternalCommandIndex)
            End If
            ReDim Preserve UndoExternalCommand(UndoExternalCommand.Count)
            UndoExternalCommand(UndoExternalCommand.Count - 1) = TextBoxExternalCommand.Text
            UndoExternalCommandIndex += 1
            EnableDisableExternalCommandUndoRedoButtons()
        End If
    End Sub
    Private Sub ExternalCommandNewUndo()
        ' The flag is raised around the text assignment, so any ExternalCommandNewAction call made
        ' while the text changes records nothing. It is lowered before the index moves.
        ExternalCommandNewActionFlag = True
        TextBoxExternalCommand.Text = UndoExternalCommand(UndoExternalCommandIndex - 1)
        ExternalCommandNewActionFlag = False
        UndoExternalCommandIndex -= 1
        EnableDisableExternalCommandUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Mirror of the undo; needs entries past the current index.
    ''' </summary>
    Private Sub ExternalCommandNewRedo()
        ExternalCommandNewActionFlag = True
        TextBoxExternalCommand.Text = UndoExternalCommand(UndoExternalCommandIndex + 1)
        ExternalCommandNewActionFlag = False
        UndoExternalCommandIndex += 1
        EnableDisableExternalCommandUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Same enabling rules as the other histories, followed by the command box's clear, explorer
    ''' and action button refreshes.
    ''' </summary>
    Private Sub EnableDisableExternalCommandUndoRedoButtons()
        If UndoExternalCommand.Count = 1 Then
            ButtonExternalCommandUndo.Enabled = False
        Else
            If UndoExternalCommandIndex = 0 Then
                ButtonExternalCommandUndo.Enabled = False
            Else
                ButtonExternalCommandUndo.Enabled = True
            End If
        End If
        If UndoExternalCommandIndex < UndoExternalCommand.Count - 1 Then
            ButtonExternalCommandRedo.Enabled = True
        Else
            ButtonExternalCommandRedo.Enabled = False
        End If
        EnableDisableExternalCommandClearButton()
        EnableDisableExternalCommandExplorerCMDButtons()
        EnableDisableActionButtons()
    End Sub

    ''' <summary>
    ''' Serialises the grid: fields 0, 1 and 2 of a row are joined by Delimiter, and rows by
    ''' Delimiter2. Example: two rows give row0 fields, Delimiter2, then row1 fields; an empty list
    ''' gives "".
    ''' </summary>
    Private Function ROMsListToString() As String
        ROMsListToString = ""
        Dim CountROMFilesInROMsList As Integer = CountFilesInDataGridViewROMsList()
        If CountROMFilesInROMsList > 0 Then
            For iFilesInDataGridViewROMsList = 0 To CountROMFilesInROMsList - 1
                If iFilesInDataGridViewROMsList > 0 Then
                    ROMsListToString = ROMsListToString & Delimiter2
                End If
                ROMsListToString = ROMsListToString & (DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value & Delimiter & DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value & Delimiter & DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value)
            Next
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the grid from a ROMsListToString snapshot, one row per Delimiter2 entry.
    ''' </summary>
    Private Sub StringToROMsList(Line As String)
        Dim ROMsList() As String = Split(Line, Delimiter2)
        ' Four or fewer entries go through ClearDataGridViewROMsList. More than four are matched
        ' by adding the missing rows or removing surplus rows from the end before the fields are
        ' written.
        If ROMsList.Count <= 4 Then
            ClearDataGridViewROMsList()
        ElseIf DataGridViewROMsList.Rows.Count <> ROMsList.Count Then
            If DataGridViewROMsList.Rows.Count < ROMsList.Count Then
                DataGridViewROMsList.Rows.Add(ROMsList.Count - DataGridViewROMsList.Rows.Count)
            Else
                For i = 1 To DataGridViewROMsList.Rows.Count - ROMsList.Count
                    DataGridViewROMsList.Rows.RemoveAt(DataGridViewROMsList.Rows.Count - 1)
                Next
            End If
        End If
        ' Each entry's fields are written into the matching row. A field missing from an entry
        ' makes its index lookup throw, and the Catch leaves that cell empty. Example: an entry
        ' with only name and column 1 gives an empty column 2.
        For iFilesInDataGridViewROMsList = 0 To ROMsList.Count - 1
            Dim ROM() As String = Split(ROMsList(iFilesInDataGridViewROMsList), Delimiter)
            Try
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value = ROM(0)
            Catch ex As Exception
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(0).Value = ""
            End Try
            Try
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value = ROM(1)
            Catch ex As Exception
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(1).Value = ""
            End Try
            Try
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value = ROM(2)
            Catch ex As Exception
                DataGridViewROMsList.Rows(iFilesInDataGridViewROMsList).Cells(2).Value = ""
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Pushes the serialised grid with the same truncate-then-append scheme, skipped while
    ''' ROMsListNewActionFlag is True.
    ''' </summary>
    Private Sub ROMsListNewAction()
        If Not ROMsListNewActionFlag Then
            If UndoROMsListIndex < UndoROMsList.Count - 1 Then
                ReDim Preserve UndoROMsList(UndoROMsListIndex)
            End If
            ReDim Preserve UndoROMsList(UndoROMsList.Count)
            UndoROMsList(UndoROMsList.Count - 1) = ROMsListToString()
            UndoROMsListIndex += 1
            EnableDisableROMsListUndoRedoButtons()
        End If
    End Sub
    Private Sub ROMsListNewUndo()
        ' The flag is held up during the rewrite, so any ROMsListNewAction call made while the
        ' grid cells change records nothing.
        ROMsListNewActionFlag = True
        StringToROMsList(UndoROMsList(UndoROMsListIndex - 1))
        ROMsListNewActionFlag = False
        UndoROMsListIndex -= 1
        EnableDisableROMsListUndoRedoButtons()
    End Sub
    Private Sub ROMsListNewRedo()
        ROMsListNewActionFlag = True
        StringToROMsList(UndoROMsList(UndoROMsListIndex + 1))
        ROMsListNewActionFlag = False
        UndoROMsListIndex += 1
        EnableDisableROMsListUndoRedoButtons()
    End Sub
    ''' <summary>
    ''' Besides the undo/redo rules shared with the other histories, the clear button follows
    ''' whether the grid is empty.
    ''' </summary>
    Private Sub EnableDisableROMsListUndoRedoButtons()
        If UndoROMsList.Count = 1 Then
            ButtonROMsListUndo.Enabled = False
        Else
            If UndoROMsListIndex = 0 Then
                ButtonROMsListUndo.Enabled = False
            Else
                ButtonROMsListUndo.Enabled = True
            End If
        End If
        If UndoROMsListIndex < UndoROMsList.Count - 1 Then
            ButtonROMsListRedo.Enabled = True
        Else
            ButtonROMsListRedo.Enabled = False
        End If
        If IsDataGridViewROMsListEmpty() Then
            ButtonClearROMsList.Enabled = False
        Else
            ButtonClearROMsList.Enabled = True
        End If
        EnableDisableROMsListExplorerCMDButtons()
        EnableDisableActionButtons()
    End Sub
    ''' <summary>
    ''' ControlInformationNormalColor runs before the Tag text is shown. Each hover pair below
    ''' follows this pattern: show the Tag on MouseMove and blank the text on MouseLeave.
    ''' </summary>
    Private Sub PictureBoxTileMixerLogo_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxTileMixerLogo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxTileMixerLogo.Tag
    End Sub
    Private Sub PictureBoxTileMixerLogo_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxTileMixerLogo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub PictureBoxTorreLorLogo_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxTorreLorLogo.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxTorreLorLogo.Tag
    End Sub
    Private Sub PictureBoxTorreLorLogo_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxTorreLorLogo.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub TextBoxConsole_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBoxConsole.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = TextBoxConsole.Tag
    End Sub
    Private Sub TextBoxConsole_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxConsole.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' Moving over the group box's own background, between its child controls, clears the
    ''' information text rather than showing a Tag.
    ''' </summary>
    Private Sub GroupBoxSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxSettings.MouseMove
        ControlInformation.Text = ""
    End Sub
    Private Sub GroupBoxSettings_MouseLeave(sender As Object, e As EventArgs) Handles GroupBoxSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub

    ''' <summary>
    ''' The minus and plus pictures each show their own Tag text.
    ''' </summary>
    Private Sub PictureBoxSettingsMinus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxSettingsMinus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxSettingsMinus.Tag
    End Sub
    Private Sub PictureBoxSettingsMinus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxSettingsMinus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub PictureBoxSettingsPlus_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxSettingsPlus.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = PictureBoxSettingsPlus.Tag
    End Sub
    Private Sub PictureBoxSettingsPlus_MouseLeave(sender As Object, e As EventArgs) Handles PictureBoxSettingsPlus.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelSettings_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelSettings.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelSettings.Tag
    End Sub
    Private Sub LabelSettings_MouseLeave(sender As Object, e As EventArgs) Handles LabelSettings.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' Each checkbox and its label show their own Tag, so hovering either one shows that control's
    ''' description.
    ''' </summary>
    Private Sub CheckBoxAlwaysOnTop_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxAlwaysOnTop.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxAlwaysOnTop.Tag
    End Sub
    Private Sub CheckBoxAlwaysOnTop_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxAlwaysOnTop.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelAlwaysOnTop_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelAlwaysOnTop.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelAlwaysOnTop.Tag
    End Sub
    Private Sub LabelAlwaysOnTop_MouseLeave(sender As Object, e As EventArgs) Handles LabelAlwaysOnTop.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub CheckBoxShowTooltips_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxShowTooltips.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxShowTooltips.Tag
    End Sub
    Private Sub CheckBoxShowTooltips_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxShowTooltips.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelShowTooltips_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelShowTooltips.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelShowTooltips.Tag
    End Sub
    Private Sub LabelShowTooltips_MouseLeave(sender As Object, e As EventArgs) Handles LabelShowTooltips.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub CheckBoxShowButtonInformation_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxShowButtonInformation.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxShowButtonInformation.Tag
    End Sub
    Private Sub CheckBoxShowButtonInformation_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxShowButtonInformation.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelShowButtonInformation_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelShowButtonInformation.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelShowButtonInformation.Tag
    End Sub
    Private Sub LabelShowButtonInformation_MouseLeave(sender As Object, e As EventArgs) Handles LabelShowButtonInformation.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub CheckBoxIncludeColorsInTMFSFiles_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxIncludeColorsInTMFSFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxIncludeColorsInTMFSFiles.Tag
    End Sub
    Private Sub CheckBoxIncludeColorsInTMFSFiles_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxIncludeColorsInTMFSFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelIncludeColorsInTMFSFiles_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelIncludeColorsInTMFSFiles.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelIncludeColorsInTMFSFiles.Tag
    End Sub
    Private Sub LabelIncludeColorsInTMFSFiles_MouseLeave(sender As Object, e As EventArgs) Handles LabelIncludeColorsInTMFSFiles.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub CheckBoxLoadSettingsAtStartup_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxLoadSettingsAtStartup.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxLoadSettingsAtStartup.Tag
    End Sub
    Private Sub CheckBoxLoadSettingsAtStartup_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxLoadSettingsAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelLoadSettingsAtStartup_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelLoadSettingsAtStartup.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelLoadSettingsAtStartup.Tag
    End Sub
    Private Sub LabelLoadSettingsAtStartup_MouseLeave(sender As Object, e As EventArgs) Handles LabelLoadSettingsAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub
    ''' <summary>
    ''' Same show-and-clear pair for the startup file-selections option and its label below.
    ''' </summary>
    Private Sub CheckBoxLoadMostRecentFileSelectionsFileAtStartup_MouseMove(sender As Object, e As MouseEventArgs) Handles CheckBoxLoadMostRecentFileSelectionsFileAtStartup.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = CheckBoxLoadMostRecentFileSelectionsFileAtStartup.Tag
    End Sub
    Private Sub CheckBoxLoadMostRecentFileSelectionsFileAtStartup_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxLoadMostRecentFileSelectionsFileAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub
    Private Sub LabelLoadMostRecentFileSelectionsFileAtStartup_MouseMove(sender As Object, e As MouseEventArgs) Handles LabelLoadMostRecentFileSelectionsFileAtStartup.MouseMove
        ControlInformationNormalColor()
        ControlInformation.Text = LabelLoadMostRecentFileSelectionsFileAtStartup.Tag
    End Sub
    Private Sub LabelLoadMostRecentFileSelectionsFileAtStartup_MouseLeave(sender As Object, e As EventArgs) Handles LabelLoadMostRecentFileSelectionsFileAtStartup.MouseLeave
        ControlInformation.Text = ""
    End Sub
End Class
