' Builds and picks the explanation shown for a disabled button, in Greek, English or a custom
' language, for four groups: ROM files list, unified ROM, ZIP file and external command. The four
' DisabledButtonsTextGroupBox subs fill per-language string fields from the group's lock checkbox
' and, for the ROM files list, from the rows in the list. The Text functions only read those
' stored fields and choose one by Language. Some of them first defer to
' DisabledButtonTextForAction while ActionFlag is above zero. Because the functions never
' recompute anything, a group's sub has to run after its lock or list state changes and before the
' text is shown, or the previous reason is still returned.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Returns the ZIP file redo button's reason; the fields it reads are filled by
    ''' DisabledButtonsTextGroupBoxZIPFile, so the result is only as current as the last call to
    ''' that sub.
    ''' </summary>
    Private Function DisabledButtonZIPFileRedoText() As String
        ' A running action takes precedence over the language. While ActionFlag is above zero, the
        ' action's own text is returned, so the per-language texts below only show when no action
        ' runs.
        If ActionFlag > 0 Then
            ' DisabledButtonTextForAction decides the text here, so the redo fields are bypassed
            ' while ActionFlag is positive, whatever the lock state.
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledButtonZIPFileRedoGreek
        ElseIf Language = "English" Then
            Return DisabledButtonZIPFileRedoEnglish
        Else
            ' The custom field holds whatever GetCustomLanguageValue returned when
            ' DisabledButtonsTextGroupBoxZIPFile last ran, or the select text when the lock was
            ' checked.
            Return DisabledButtonZIPFileRedoCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' Unlike the redo text there is no ActionFlag check, so while an action runs this still
    ''' returns a language text: with ActionFlag = 2 and Language = "English" the result is
    ''' DisabledButtonZIPFileExplorerEnglish.
    ''' </summary>
    Private Function DisabledButtonZIPFileExplorerText() As String
        If Language = "Greek" Then
            Return DisabledButtonZIPFileExplorerGreek
        ElseIf Language = "English" Then
            Return DisabledButtonZIPFileExplorerEnglish
        Else
            Return DisabledButtonZIPFileExplorerCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' With the ZIP file lock off, the CMD fields are copies of the explorer fields, so this
    ''' returns the same sentence as the explorer function; with the lock on, both return the select
    ''' text.
    ''' </summary>
    Private Function DisabledButtonZIPFileCMDText() As String
        If Language = "Greek" Then
            Return DisabledButtonZIPFileCMDGreek
        ElseIf Language = "English" Then
            Return DisabledButtonZIPFileCMDEnglish
        Else
            Return DisabledButtonZIPFileCMDCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' DisabledButtonsTextGroupBoxZIPFile does not assign the back color fields, so the lock
    ''' checkbox has no effect on what this returns, and ActionFlag is not checked either.
    ''' </summary>
    Private Function DisabledButtonZIPFileBackColorText() As String
        If Language = "Greek" Then
            Return DisabledButtonZIPFileBackColorGreek
        ElseIf Language = "English" Then
            Return DisabledButtonZIPFileBackColorEnglish
        Else
            Return DisabledButtonZIPFileBackColorCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' Like the back color text, the font color fields are outside the lock handling, and the
    ''' result ignores ActionFlag.
    ''' </summary>
    Private Function DisabledButtonZIPFileFontColorText() As String
        If Language = "Greek" Then
            Return DisabledButtonZIPFileFontColorGreek
        ElseIf Language = "English" Then
            Return DisabledButtonZIPFileFontColorEnglish
        Else
            Return DisabledButtonZIPFileFontColorCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' ActionFlag is checked before Language, so while an action runs, the lock checkbox's own
    ''' reason is replaced by DisabledButtonTextForAction, as for the external command buttons
    ''' below.
    ''' </summary>
    Private Function DisabledCheckBoxExternalCommandLockText() As String
        If ActionFlag > 0 Then
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledCheckBoxExternalCommandLockGreek
        ElseIf Language = "English" Then
            Return DisabledCheckBoxExternalCommandLockEnglish
        Else
            Return DisabledCheckBoxExternalCommandLockCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' The select path fields are the source that DisabledButtonsTextGroupBoxExternalCommand copies
    ''' into the other external command fields when the lock is checked, so a change to them only
    ''' spreads after that sub runs again.
    ''' </summary>
    Private Function DisabledButtonExternalCommandSelectPathText() As String
        If ActionFlag > 0 Then
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledButtonExternalCommandSelectPathGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandSelectPathEnglish
        Else
            Return DisabledButtonExternalCommandSelectPathCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' Returns the clear reason set by DisabledButtonsTextGroupBoxExternalCommand: the select path
    ''' text with the lock checked, the empty-field text otherwise. A running action overrides both.
    ''' </summary>
    Private Function DisabledButtonExternalCommandClearText() As String
        If ActionFlag > 0 Then
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledButtonExternalCommandClearGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandClearEnglish
        Else
            Return DisabledButtonExternalCommandClearCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' Undo and redo follow the same ActionFlag-then-Language order as clear. Their fields hold
    ''' either the select path text or the no-previous-action and no-next-action texts.
    ''' </summary>
    Private Function DisabledButtonExternalCommandUndoText() As String
        If ActionFlag > 0 Then
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledButtonExternalCommandUndoGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandUndoEnglish
        Else
            Return DisabledButtonExternalCommandUndoCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' With ActionFlag at 0 or below and Language "Greek", this returns
    ''' DisabledButtonExternalCommandRedoGreek exactly as the group sub stored it.
    ''' </summary>
    Private Function DisabledButtonExternalCommandRedoText() As String
        If ActionFlag > 0 Then
            Return DisabledButtonTextForAction()
        ElseIf Language = "Greek" Then
            Return DisabledButtonExternalCommandRedoGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandRedoEnglish
        Else
            Return DisabledButtonExternalCommandRedoCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' The explorer and CMD texts skip the ActionFlag check, so they keep the lock reason or the
    ''' empty-path reason even while an action runs.
    ''' </summary>
    Private Function DisabledButtonExternalCommandExplorerText() As String
        If Language = "Greek" Then
            Return DisabledButtonExternalCommandExplorerGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandExplorerEnglish
        Else
            Return DisabledButtonExternalCommandExplorerCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' When the lock is off, the CMD fields hold copies of the explorer text, so this and the
    ''' explorer function return the same sentence.
    ''' </summary>
    Private Function DisabledButtonExternalCommandCMDText() As String
        If Language = "Greek" Then
            Return DisabledButtonExternalCommandCMDGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandCMDEnglish
        Else
            Return DisabledButtonExternalCommandCMDCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' DisabledButtonsTextGroupBoxExternalCommand does not assign the back color and font color
    ''' fields, and these functions ignore ActionFlag, so only Language picks the field.
    ''' </summary>
    Private Function DisabledButtonExternalCommandBackColorText() As String
        If Language = "Greek" Then
            Return DisabledButtonExternalCommandBackColorGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandBackColorEnglish
        Else
            Return DisabledButtonExternalCommandBackColorCustomLanguage
        End If
    End Function

    Private Function DisabledButtonExternalCommandFontColorText() As String
        If Language = "Greek" Then
            Return DisabledButtonExternalCommandFontColorGreek
        ElseIf Language = "English" Then
            Return DisabledButtonExternalCommandFontColorEnglish
        Else
            Return DisabledButtonExternalCommandFontColorCustomLanguage
        End If
    End Function

    ''' <summary>
    ''' Sets the disabled reasons for every ROM files list button in all three languages at once.
    ''' With the protect checkbox checked, every button inherits the select files reason; otherwise
    ''' each reason depends on the list state, with deeper branches for an empty list and for a list
    ''' holding one file.
    ''' </summary>
    Private Sub DisabledButtonsTextGroupBoxROMFiles()
        If CheckBoxProtectROMsList.Checked = True Then
            ' Each assignment copies the current select files string, and strings are immutable.
            ' If the select texts change afterwards, these fields keep the old text until this sub
            ' runs again.
            DisabledButtonClearROMsListGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonClearROMsListEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonClearROMsListCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListUndoEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListUndoCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListUndoGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListRedoEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListRedoCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListRedoGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListExplorerEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListExplorerCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListExplorerGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListCMDEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListCMDCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListCMDGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListDeleteRowEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListDeleteRowCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListDeleteRowGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListSwitchRowsEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListSwitchRowsCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListSwitchRowsGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListMoveRowsUpEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListMoveRowsUpCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListMoveRowsUpGreek = DisabledButtonSelectROMFilesGreek
            DisabledButtonROMsListMoveRowsDownEnglish = DisabledButtonSelectROMFilesEnglish
            DisabledButtonROMsListMoveRowsDownCustomLanguage = DisabledButtonSelectROMFilesCustomLanguage
            DisabledButtonROMsListMoveRowsDownGreek = DisabledButtonSelectROMFilesGreek
        Else
            ' Each custom language key is the field name without its language suffix, for example
            ' "DisabledButtonClearROMsList" for DisabledButtonClearROMsListCustomLanguage. The
            ' delete and switch texts are the exception and add a digit for their variant.
            DisabledButtonClearROMsListEnglish = "The button is disabled because the ROM files list is already empty."
            DisabledButtonClearROMsListGreek = "Το κουμπί είναι απενεργοποιημένο επειδή η λίστα αρχείων ROM είναι ήδη κενή."
            DisabledButtonClearROMsListCustomLanguage = GetCustomLanguageValue("DisabledButtonClearROMsList")
            DisabledButtonROMsListUndoEnglish = "The button is disabled because there is no previous action to undo."
            DisabledButtonROMsListUndoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει προηγούμενη ενέργεια."
            DisabledButtonROMsListUndoCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListUndo")
            DisabledButtonROMsListRedoEnglish = "The button is disabled because there is no next action."
            DisabledButtonROMsListRedoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει επόμενη ενέργεια."
            DisabledButtonROMsListRedoCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListRedo")
            DisabledButtonROMsListExplorerEnglish = "The button is disabled because there are no files or paths in the ROM files list."
            DisabledButtonROMsListExplorerGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν διαδρομές αρχείων στη λίστα αρχείων ROM."
            DisabledButtonROMsListExplorerCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListExplorer")
            ' CMD shares the explorer sentence, so it must be assigned after the explorer fields;
            ' otherwise it would copy whatever those fields held from the previous call.
            DisabledButtonROMsListCMDEnglish = DisabledButtonROMsListExplorerEnglish
            DisabledButtonROMsListCMDGreek = DisabledButtonROMsListExplorerGreek
            DisabledButtonROMsListCMDCustomLanguage = DisabledButtonROMsListExplorerCustomLanguage
            ' An empty list gets the no-files texts (keys ending in 1). A non-empty list gets the
            ' not-selected delete text (key ending in 2) and then a switch text chosen by the file
            ' count.
            If IsDataGridViewROMsListEmpty() = True Then
                DisabledButtonROMsListDeleteRowEnglish = "The button is disabled because there are no files to remove from the ROM files list."
                DisabledButtonROMsListDeleteRowGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM ώστε να τα διαγράψετε."
                DisabledButtonROMsListDeleteRowCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListDeleteRow1")
                DisabledButtonROMsListSwitchRowsEnglish = "The button is disabled because there are no files to switch in the ROM files list."
                DisabledButtonROMsListSwitchRowsGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM ώστε να τα εναλλάξετε."
                DisabledButtonROMsListSwitchRowsCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListSwitchRows1")
                DisabledButtonROMsListMoveRowsUpEnglish = "The button is disabled because there are no files to move in the ROM files list."
                DisabledButtonROMsListMoveRowsUpGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM ώστε να τα μετακινήσετε."
                DisabledButtonROMsListMoveRowsUpCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListMoveRowsUp")
                ' Move down reuses move up, so this copy has to come after the move up assignment
                ' just above.
                DisabledButtonROMsListMoveRowsDownEnglish = DisabledButtonROMsListMoveRowsUpEnglish
                DisabledButtonROMsListMoveRowsDownGreek = DisabledButtonROMsListMoveRowsUpGreek
                DisabledButtonROMsListMoveRowsDownCustomLanguage = DisabledButtonROMsListMoveRowsUpCustomLanguage
            Else
                DisabledButtonROMsListDeleteRowEnglish = "The button is disabled because you haven't selected any files from the ROM files list."
                DisabledButtonROMsListDeleteRowGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν έχετε επιλέξει αρχεία στη λίστα αρχείων ROM."
                DisabledButtonROMsListDeleteRowCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListDeleteRow2")
                ' Exactly one file gets the only-one text (key SwitchRows2) for switch and for
                ' both moves. Any other count, for example 3 files, gets the select-two switch
                ' text (key SwitchRows3).
                If CountFilesInDataGridViewROMsList() = 1 Then
                    DisabledButtonROMsListSwitchRowsEnglish = "The button is disabled because there is only one file in the ROM files list."
                    DisabledButtonROMsListSwitchRowsGreek = "Το κουμπί είναι απενεργοποιημένο επειδή υπάρχει μόνο ένα αρχείο στη λίστα αρχείων ROM."
                    DisabledButtonROMsListSwitchRowsCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListSwitchRows2")
                    ' Move up copies the switch text and move down then copies move up, so the
                    ' order of these assignments matters.
                    DisabledButtonROMsListMoveRowsUpEnglish = DisabledButtonROMsListSwitchRowsEnglish
                    DisabledButtonROMsListMoveRowsUpGreek = DisabledButtonROMsListSwitchRowsGreek
                    DisabledButtonROMsListMoveRowsUpCustomLanguage = DisabledButtonROMsListSwitchRowsCustomLanguage
                    DisabledButtonROMsListMoveRowsDownEnglish = DisabledButtonROMsListMoveRowsUpEnglish
                    DisabledButtonROMsListMoveRowsDownGreek = DisabledButtonROMsListMoveRowsUpGreek
                    DisabledButtonROMsListMoveRowsDownCustomLanguage = DisabledButtonROMsListMoveRowsUpCustomLanguage
                Else
                    ' This branch assigns only the switch fields. With any file count other than
                    ' 1, the move up and move down fields keep the text they held from the
                    ' previous call.
                    DisabledButtonROMsListSwitchRowsEnglish = "The button is disabled because you have to select two files in the ROM files list."
                    DisabledButtonROMsListSwitchRowsGreek = "Το κουμπί είναι απενεργοποιημένο επειδή πρέπει να έχετε επιλέξει δύο αρχεία στη λίστα αρχείων ROM ώστε να τα εναλλάξετε."
                    DisabledButtonROMsListSwitchRowsCustomLanguage = GetCustomLanguageValue("DisabledButtonROMsListSwitchRows3")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same job as the ROM files sub for the unified ROM group, without row-dependent
    ''' reasons. A checked lock makes clear, undo, redo, explorer and CMD reuse the select text;
    ''' otherwise each gets its own fixed reason plus a custom language lookup.
    ''' </summary>
    Private Sub DisabledButtonsTextGroupBoxUnifiedROM()
        If CheckBoxUnifiedROMLock.Checked = True Then
            ' The select fields are read at this moment, so they must already hold their final
            ' text before this sub runs.
            DisabledButtonUnifiedROMClearEnglish = DisabledButtonUnifiedROMSelectEnglish
            DisabledButtonUnifiedROMClearGreek = DisabledButtonUnifiedROMSelectGreek
            DisabledButtonUnifiedROMClearCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
            DisabledButtonUnifiedROMUndoEnglish = DisabledButtonUnifiedROMSelectEnglish
            DisabledButtonUnifiedROMUndoGreek = DisabledButtonUnifiedROMSelectGreek
            DisabledButtonUnifiedROMUndoCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
            DisabledButtonUnifiedROMRedoEnglish = DisabledButtonUnifiedROMSelectEnglish
            DisabledButtonUnifiedROMRedoGreek = DisabledButtonUnifiedROMSelectGreek
            DisabledButtonUnifiedROMRedoCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
            DisabledButtonUnifiedROMExplorerEnglish = DisabledButtonUnifiedROMSelectEnglish
            DisabledButtonUnifiedROMExplorerGreek = DisabledButtonUnifiedROMSelectGreek
            DisabledButtonUnifiedROMExplorerCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
            DisabledButtonUnifiedROMCMDEnglish = DisabledButtonUnifiedROMSelectEnglish
            DisabledButtonUnifiedROMCMDGreek = DisabledButtonUnifiedROMSelectGreek
            DisabledButtonUnifiedROMCMDCustomLanguage = DisabledButtonUnifiedROMSelectCustomLanguage
        Else
            ' With the lock unchecked, the Greek and English sentences are literals, and only the
            ' custom language goes through GetCustomLanguageValue.
            DisabledButtonUnifiedROMClearEnglish = "The button is disabled because the unified ROM file selection is already empty."
            DisabledButtonUnifiedROMClearGreek = "Το κουμπί είναι απενεργοποιημένο επειδή τα πεδία τού ενοποιημένου αρχείου ROM δεν είναι συμπληρωμένα."
            DisabledButtonUnifiedROMClearCustomLanguage = GetCustomLanguageValue("DisabledButtonUnifiedROMClear")
            DisabledButtonUnifiedROMUndoEnglish = "The button is disabled because there is no previous action to undo."
            DisabledButtonUnifiedROMUndoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει προηγούμενη ενέργεια."
            DisabledButtonUnifiedROMUndoCustomLanguage = GetCustomLanguageValue("DisabledButtonUnifiedROMUndo")
            DisabledButtonUnifiedROMRedoEnglish = "The button is disabled because there is no next action."
            DisabledButtonUnifiedROMRedoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει επόμενη ενέργεια."
            DisabledButtonUnifiedROMRedoCustomLanguage = GetCustomLanguageValue("DisabledButtonUnifiedROMRedo")
            DisabledButtonUnifiedROMExplorerEnglish = "The button is disabled because there in no file or path in the unified ROM file selection."
            DisabledButtonUnifiedROMExplorerGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει κάποια διαδρομή αρχείου στο πεδίο τού ενοποιημένου αρχείου ROM."
            DisabledButtonUnifiedROMExplorerCustomLanguage = GetCustomLanguageValue("DisabledButtonUnifiedROMExplorer")
            ' CMD copies the explorer reason after it is set, so both buttons report a missing
            ' path with the same sentence.
            DisabledButtonUnifiedROMCMDEnglish = DisabledButtonUnifiedROMExplorerEnglish
            DisabledButtonUnifiedROMCMDGreek = DisabledButtonUnifiedROMExplorerGreek
            DisabledButtonUnifiedROMCMDCustomLanguage = DisabledButtonUnifiedROMExplorerCustomLanguage
        End If
    End Sub

    ''' <summary>
    ''' Fills the ZIP file fields read by DisabledButtonZIPFileRedoText,
    ''' DisabledButtonZIPFileExplorerText and DisabledButtonZIPFileCMDText above. Those functions
    ''' return outdated text unless this runs after the lock or the selection changes.
    ''' </summary>
    Private Sub DisabledButtonsTextGroupBoxZIPFile()
        If CheckBoxZIPFileLock.Checked = True Then
            ' With the lock checked, all five buttons repeat the select reason. For example, with
            ' Language "English" and ActionFlag not above zero, the redo function returns the
            ' value of DisabledButtonZIPFileSelectEnglish copied here.
            DisabledButtonZIPFileClearEnglish = DisabledButtonZIPFileSelectEnglish
            DisabledButtonZIPFileClearGreek = DisabledButtonZIPFileSelectGreek
            DisabledButtonZIPFileClearCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
            DisabledButtonZIPFileUndoEnglish = DisabledButtonZIPFileSelectEnglish
            DisabledButtonZIPFileUndoGreek = DisabledButtonZIPFileSelectGreek
            DisabledButtonZIPFileUndoCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
            DisabledButtonZIPFileRedoEnglish = DisabledButtonZIPFileSelectEnglish
            DisabledButtonZIPFileRedoGreek = DisabledButtonZIPFileSelectGreek
            DisabledButtonZIPFileRedoCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
            DisabledButtonZIPFileExplorerEnglish = DisabledButtonZIPFileSelectEnglish
            DisabledButtonZIPFileExplorerGreek = DisabledButtonZIPFileSelectGreek
            DisabledButtonZIPFileExplorerCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
            DisabledButtonZIPFileCMDEnglish = DisabledButtonZIPFileSelectEnglish
            DisabledButtonZIPFileCMDGreek = DisabledButtonZIPFileSelectGreek
            DisabledButtonZIPFileCMDCustomLanguage = DisabledButtonZIPFileSelectCustomLanguage
        Else
            DisabledButtonZIPFileClearEnglish = "The button is disabled because the ZIP file selection is already empty."
            DisabledButtonZIPFileClearGreek = "Το κουμπί είναι απενεργοποιημένο επειδή τα πεδία τού αρχείου ZIP δεν είναι συμπληρωμένα."
            ' The key matches the field name without the language suffix, here
            ' "DisabledButtonZIPFileClear" for DisabledButtonZIPFileClearCustomLanguage.
            DisabledButtonZIPFileClearCustomLanguage = GetCustomLanguageValue("DisabledButtonZIPFileClear")
            DisabledButtonZIPFileUndoEnglish = "The button is disabled because there is no previous action to undo."
            DisabledButtonZIPFileUndoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει προηγούμενη ενέργεια."
            DisabledButtonZIPFileUndoCustomLanguage = GetCustomLanguageValue("DisabledButtonZIPFileUndo")
            DisabledButtonZIPFileRedoEnglish = "The button is disabled because there is no next action."
            DisabledButtonZIPFileRedoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει επόμενη ενέργεια."
            DisabledButtonZIPFileRedoCustomLanguage = GetCustomLanguageValue("DisabledButtonZIPFileRedo")
            DisabledButtonZIPFileExplorerEnglish = "The button is disabled because there in no file or path in the ZIP file selection."
            DisabledButtonZIPFileExplorerGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει κάποια διαδρομή αρχείου στο πεδίο τού αρχείου ZIP."
            DisabledButtonZIPFileExplorerCustomLanguage = GetCustomLanguageValue("DisabledButtonZIPFileExplorer")
            ' CMD copies explorer after explorer is assigned, matching the other groups.
            DisabledButtonZIPFileCMDEnglish = DisabledButtonZIPFileExplorerEnglish
            DisabledButtonZIPFileCMDGreek = DisabledButtonZIPFileExplorerGreek
            DisabledButtonZIPFileCMDCustomLanguage = DisabledButtonZIPFileExplorerCustomLanguage
        End If
    End Sub

    ''' <summary>
    ''' Fills the fields returned by the external command Text functions above, so this must run
    ''' before those functions are asked for a reason after the lock or field changes.
    ''' </summary>
    Private Sub DisabledButtonsTextGroupBoxExternalCommand()
        If CheckBoxExternalCommandLock.Checked = True Then
            ' Clear, undo, redo, explorer and CMD all receive the select path text, so with the
            ' lock on and no action running, each of them returns the same sentence for a given
            ' Language.
            DisabledButtonExternalCommandClearEnglish = DisabledButtonExternalCommandSelectPathEnglish
            DisabledButtonExternalCommandClearGreek = DisabledButtonExternalCommandSelectPathGreek
            DisabledButtonExternalCommandClearCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
            DisabledButtonExternalCommandUndoEnglish = DisabledButtonExternalCommandSelectPathEnglish
            DisabledButtonExternalCommandUndoGreek = DisabledButtonExternalCommandSelectPathGreek
            DisabledButtonExternalCommandUndoCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
            DisabledButtonExternalCommandRedoEnglish = DisabledButtonExternalCommandSelectPathEnglish
            DisabledButtonExternalCommandRedoGreek = DisabledButtonExternalCommandSelectPathGreek
            DisabledButtonExternalCommandRedoCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
            DisabledButtonExternalCommandExplorerEnglish = DisabledButtonExternalCommandSelectPathEnglish
            DisabledButtonExternalCommandExplorerGreek = DisabledButtonExternalCommandSelectPathGreek
            DisabledButtonExternalCommandExplorerCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
            DisabledButtonExternalCommandCMDEnglish = DisabledButtonExternalCommandSelectPathEnglish
            DisabledButtonExternalCommandCMDGreek = DisabledButtonExternalCommandSelectPathGreek
            DisabledButtonExternalCommandCMDCustomLanguage = DisabledButtonExternalCommandSelectPathCustomLanguage
        Else
            ' With the lock unchecked, each button gets its own English and Greek literal, and the
            ' custom field is looked up by the field name without its suffix.
            DisabledButtonExternalCommandClearEnglish = "The button is disabled because the external command field is already empty."
            DisabledButtonExternalCommandClearGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το πεδίο εξωτερικής εντολής δεν είναι συμπληρωμένο."
            DisabledButtonExternalCommandClearCustomLanguage = GetCustomLanguageValue("DisabledButtonExternalCommandClear")
            DisabledButtonExternalCommandUndoEnglish = "The button is disabled because there is no previous action to undo."
            DisabledButtonExternalCommandUndoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει προηγούμενη ενέργεια."
            DisabledButtonExternalCommandUndoCustomLanguage = GetCustomLanguageValue("DisabledButtonExternalCommandUndo")
            DisabledButtonExternalCommandRedoEnglish = "The button is disabled because there is no next action."
            DisabledButtonExternalCommandRedoGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει επόμενη ενέργεια."
            DisabledButtonExternalCommandRedoCustomLanguage = GetCustomLanguageValue("DisabledButtonExternalCommandRedo")
            DisabledButtonExternalCommandExplorerEnglish = "The button is disabled because there in no path in the external command field."
            DisabledButtonExternalCommandExplorerGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχει κάποια διαδρομή αρχείου στο πεδίο εξωτερικής εντολής."
            DisabledButtonExternalCommandExplorerCustomLanguage = GetCustomLanguageValue("DisabledButtonExternalCommandExplorer")
            ' CMD takes the explorer text, which must already be assigned above for the copy to
            ' carry the current sentence.
            DisabledButtonExternalCommandCMDEnglish = DisabledButtonExternalCommandExplorerEnglish
            DisabledButtonExternalCommandCMDGreek = DisabledButtonExternalCommandExplorerGreek
            DisabledButtonExternalCommandCMDCustomLanguage = DisabledButtonExternalCommandExplorerCustomLanguage
        End If
    End Sub

End Class
