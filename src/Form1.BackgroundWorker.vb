' Runs three file actions on BackgroundWorker1: interleaving several equal-size ROM files into one
' unified file, splitting a unified file back into the listed files, and packing the listed files
' into a ZIP archive. It also manages the form's controls around that work. DoWork picks the
' action from ActionFlag and reads the file list straight from the DataGridViewROMsList rows and
' the path labels. It sends progress only as ReportProgress UserState values, which
' ProgressChanged turns into start and finish console messages, size refreshes and the progress
' bar. DisableButtons freezes the controls and EnableButtons restores them after a 100 report,
' while RunWorkerCompleted does the same after an exception. DisabledButtonsInForm keeps, in three
' languages, the reason each action button is off, using the same size, count and path checks that
' DoWork depends on.
Imports System.IO
Imports System.ComponentModel
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds, for each action button, an English, Greek and custom-language explanation of why it
    ''' is off; it only assigns these string fields and never touches Enabled. In the join and ZIP
    ''' sections several loops can each write the same fields, so when more than one check fails,
    ''' the last failing loop decides the text. When every check passes, the fields keep whatever
    ''' they held before.
    ''' </summary>
    Private Sub DisabledButtonsInForm()

        Dim k As Integer
        ' Each grid row k holds the file name in cell 0, the size text in cell 1 and the folder in
        ' cell 2; folder & name forms the full path used throughout this file.
        Dim RowsCount As Integer = CountFilesInDataGridViewROMsList()

        'DisabledButtonJoinROMFiles***************************************************************************************************************

        If LabelUnifiedROMFilename.Text = "" Then
            DisabledButtonJoinROMFilesEnglish = "The button is disabled because you haven't selected the unified ROM file."
            DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν έχετε επιλέξει το ενοποιημένο αρχείο ROM."
            DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage1")
        ElseIf IsDataGridViewROMsListEmpty() Then
            DisabledButtonJoinROMFilesEnglish = "The button is disabled because there are no files to join in the ROM files list."
            DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM ώστε να τα ενοποιήσετε."
            DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage2")
        ElseIf RowsCount = 1 Then
            DisabledButtonJoinROMFilesEnglish = "The button is disabled because there is only one file in the ROM files list."
            DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή υπάρχει μόνο ένα αρχείο στη λίστα αρχείων ROM."
            DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage3")
        ElseIf RowsCount > 1 Then

            ' Starts at row 1, yet a zero-size row 0 still ends with a message: either another row
            ' is also "0" here, or its size differs from row 0 in the next loop.
            For k = 1 To RowsCount - 1
                If DataGridViewROMsList.Rows(k).Cells(1).Value = "0" Then
                    DisabledButtonJoinROMFilesEnglish = "The button is disabled because the files in the ROM files list cannot have zero size."
                    DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή τα αρχεία στη λίστα αρχείων ROM δεν πρέπει να έχουν μηδενικό μέγεθος."
                    DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage4")
                    Exit For
                End If
            Next

            ' Row 0 is the reference size because DoWork's join takes FileSize from row 0 alone,
            ' so every row must match it. Example: sizes "4096", "4096", "2048" stop at row 2.
            For k = 1 To RowsCount - 1
                If DataGridViewROMsList.Rows(k).Cells(1).Value <> DataGridViewROMsList.Rows(0).Cells(1).Value Then
                    DisabledButtonJoinROMFilesEnglish = "The button is disabled because the files in the ROM files list do not have the same size."
                    DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή τα αρχεία στη λίστα αρχείων ROM δεν έχουν το ίδιο μέγεθος."
                    DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage5")
                    Exit For
                End If
            Next

            ' Starts at row 0 because any listed file could be the output path; the check compares
            ' the joined folder and name strings, not resolved paths.
            For k = 0 To RowsCount - 1
                If DataGridViewROMsList.Rows(k).Cells(2).Value & DataGridViewROMsList.Rows(k).Cells(0).Value = LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text Then
                    DisabledButtonJoinROMFilesEnglish = "The button is disabled because the unified ROM file is also in the ROM files list."
                    DisabledButtonJoinROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το ενοποιημένο αρχείο ROM βρίσκεται επίσης στη λίστα αρχείων ROM."
                    DisabledButtonJoinROMFilesCustomLanguage = GetCustomLanguageValue("CustomLanguage6")
                    Exit For
                End If
            Next

        End If

        'DisabledButtonSeparateROMFiles***********************************************************************************************************

        If LabelUnifiedROMFilename.Text = "" Then
            DisabledButtonSeparateROMFilesEnglish = "The button is disabled because you haven't selected the unified ROM file."
            DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν έχετε επιλέξει το ενοποιημένο αρχείο ROM."
            DisabledButtonSeparateROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSeparateROMFiles1")
        ElseIf LabelUnifiedROMSizeBytes.Text = "0" Then
            DisabledButtonSeparateROMFilesEnglish = "The button is disabled because the unified ROM file cannot have zero size."
            DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το ενοποιημένο αρχείο δεν πρέπει να έχει μηδενικό μέγεθος."
            DisabledButtonSeparateROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSeparateROMFiles2")
        ElseIf IsDataGridViewROMsListEmpty() Then
            DisabledButtonSeparateROMFilesEnglish = "The button is disabled because there are no files in the ROM files list."
            DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM."
            DisabledButtonSeparateROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSeparateROMFiles3")
        ElseIf RowsCount = 1 Then
            DisabledButtonSeparateROMFilesEnglish = "The button is disabled because there is only one file in the ROM files list."
            DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή υπάρχει μόνο ένα αρχείο στη λίστα αρχείων ROM."
            DisabledButtonSeparateROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSeparateROMFiles4")
        Else
            ' The label text converts to Integer implicitly. Floating division compared with its
            ' floor tests divisibility: 1048576 bytes over 4 rows gives 262144 and passes, while
            ' 1000 bytes over 3 rows gives 333.33 against 333 and fails.
            Dim UnifiedROMSize As Integer = LabelUnifiedROMSizeBytes.Text
            If UnifiedROMSize / RowsCount <> Math.Floor(UnifiedROMSize / RowsCount) Then
                DisabledButtonSeparateROMFilesEnglish = "The button is disabled because the unified ROM file cannot be separated into " & RowsCount & " files of the same size."
                DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το μέγεθος του ενοποιημένου αρχείου ROM δεν μπορεί να χωριστεί σε " & RowsCount & " αρχεία ίσου μεγέθους."
                ' The custom-language text carries the placeholder <7777>, replaced here by the
                ' row count so every language states the same number.
                DisabledButtonSeparateROMFilesCustomLanguage = Replace(GetCustomLanguageValue("DisabledButtonSeparateROMFiles5"), "<7777>", RowsCount)
            Else
                For k = 0 To RowsCount - 1
                    If DataGridViewROMsList.Rows(k).Cells(2).Value & DataGridViewROMsList.Rows(k).Cells(0).Value = LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text Then
                        DisabledButtonSeparateROMFilesEnglish = "The button is disabled because the unified ROM file is also in the ROM files list."
                        DisabledButtonSeparateROMFilesGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το ενοποιημένο αρχείο ROM βρίσκεται επίσης στη λίστα αρχείων ROM."
                        DisabledButtonSeparateROMFilesCustomLanguage = GetCustomLanguageValue("DisabledButtonSeparateROMFiles6")
                        Exit For
                    End If
                Next
            End If
        End If

        'DisabledButtonAddROMInZIPFile************************************************************************************************************

        If LabelZIPFileFilename.Text = "" Then
            DisabledButtonAddROMInZIPFileEnglish = "The button is disabled because you haven't selected the ZIP file."
            DisabledButtonAddROMInZIPFileGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν έχετε επιλέξει το αρχείο ZIP."
            DisabledButtonAddROMInZIPFileCustomLanguage = GetCustomLanguageValue("DisabledButtonAddROMInZIPFile1")
        ElseIf IsDataGridViewROMsListEmpty() Then
            DisabledButtonAddROMInZIPFileEnglish = "The button is disabled because there are no files in the ROM files list."
            DisabledButtonAddROMInZIPFileGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν υπάρχουν αρχεία στη λίστα αρχείων ROM."
            DisabledButtonAddROMInZIPFileCustomLanguage = GetCustomLanguageValue("DisabledButtonAddROMInZIPFile2")
        ElseIf RowsCount = 1 Then
            DisabledButtonAddROMInZIPFileEnglish = "The button is disabled because there is only one file in the ROM files list."
            DisabledButtonAddROMInZIPFileGreek = "Το κουμπί είναι απενεργοποιημένο επειδή υπάρχει μόνο ένα αρχείο στη λίστα αρχείων ROM."
            DisabledButtonAddROMInZIPFileCustomLanguage = GetCustomLanguageValue("DisabledButtonAddROMInZIPFile3")
        Else

            ' The ZIP section has no equal-size rule, since archive entries may differ in size; if
            ' both checks here fail, the zero-size message written second is the one kept.
            For k = 0 To RowsCount - 1
                If DataGridViewROMsList.Rows(k).Cells(2).Value & DataGridViewROMsList.Rows(k).Cells(0).Value = LabelZIPFilePath.Text & LabelZIPFileFilename.Text Then
                    DisabledButtonAddROMInZIPFileEnglish = "The button is disabled because the ZIP file is also in the ROM files list."
                    DisabledButtonAddROMInZIPFileGreek = "Το κουμπί είναι απενεργοποιημένο επειδή το αρχείο ZIP βρίσκεται επίσης στη λίστα αρχείων ROM."
                    DisabledButtonAddROMInZIPFileCustomLanguage = GetCustomLanguageValue("DisabledButtonAddROMInZIPFile4")
                    Exit For
                End If
            Next

            For k = 1 To RowsCount - 1
                If DataGridViewROMsList.Rows(k).Cells(1).Value = "0" Then
                    DisabledButtonAddROMInZIPFileEnglish = "The button is disabled because the files in the ROM files list cannot have zero size."
                    DisabledButtonAddROMInZIPFileGreek = "Το κουμπί είναι απενεργοποιημένο επειδή τα αρχεία στη λίστα αρχείων ROM δεν πρέπει να έχουν μηδενικό μέγεθος."
                    DisabledButtonAddROMInZIPFileCustomLanguage = GetCustomLanguageValue("DisabledButtonAddROMInZIPFile5")
                    Exit For
                End If
            Next

        End If

        'DisabledButtonRunExternalCommand*********************************************************************************************************

        If Trim(TextBoxExternalCommand.Text) = "" Then
            DisabledButtonRunExternalCommandEnglish = "The button is disabled because the external command field is empty."
            DisabledButtonRunExternalCommandGreek = "Το κουμπί είναι απενεργοποιημένο επειδή δεν έχετε συμπληρώσει το πεδίο εξωτερικής εντολής."
            DisabledButtonRunExternalCommandCustomLanguage = GetCustomLanguageValue("DisabledButtonRunExternalCommand")
        End If

    End Sub

    Private Sub ControlInformationNormalColor()

        ControlInformation.ForeColor = Color.Black

    End Sub

    Private Sub ControlInformationDisabledButtonColor()

        ControlInformation.ForeColor = Color.DarkRed

    End Sub

    ''' <summary>
    ''' Switches off every selection control, lock checkbox, action button and matching menu item,
    ''' and EnableButtons reverses each group. The command text is copied into LabelExternalCommand2
    ''' before the text box is hidden, so the command stays visible while it can't be edited.
    ''' </summary>
    Private Sub DisableButtons()

        CheckBoxProtectROMsList.Enabled = False
        ButtonSelectROMFiles.Enabled = False
        ' Disabling each Clear button raises its EnabledChanged handler, which in turn switches
        ' the Clear and Save menu items off.
        ButtonClearROMsList.Enabled = False
        ButtonROMsListUndo.Enabled = False
        ButtonROMsListRedo.Enabled = False
        ButtonROMsListDeleteRow.Enabled = False
        ButtonROMsListSwitchRows.Enabled = False
        ButtonROMsListMoveRowsUp.Enabled = False
        ButtonROMsListMoveRowsDown.Enabled = False

        CheckBoxUnifiedROMLock.Enabled = False
        ButtonUnifiedROMSelect.Enabled = False
        ButtonUnifiedROMClear.Enabled = False
        ButtonUnifiedROMUndo.Enabled = False
        ButtonUnifiedROMRedo.Enabled = False

        CheckBoxZIPFileLock.Enabled = False
        ButtonZIPFileSelect.Enabled = False
        ButtonZIPFileClear.Enabled = False
        ButtonZIPFileUndo.Enabled = False
        ButtonZIPFileRedo.Enabled = False

        CheckBoxExternalCommandLock.Enabled = False
        ButtonExternalCommandSelectPath.Enabled = False
        ButtonExternalCommandClear.Enabled = False
        ButtonExternalCommandUndo.Enabled = False
        ButtonExternalCommandRedo.Enabled = False
        LabelExternalCommand2.Text = TextBoxExternalCommand.Text
        TextBoxExternalCommand.Visible = False

        ButtonJoinROMFiles.Enabled = False
        ButtonSeparateROMFiles.Enabled = False
        ButtonAddROMInZIPFile.Enabled = False
        ButtonRunExternalCommand.Enabled = False

        Button12.Enabled = False
        Button23.Enabled = False
        Button123.Enabled = False

        ButtonExit.Enabled = False

        MenuOpenFileSelections.Enabled = False
        RecentFileSelections.Enabled = False

        MenuJoinROMFiles.Enabled = False
        MenuSeparateROMFiles.Enabled = False
        MenuAddROMFilesInZIPFile.Enabled = False
        MenuExecuteExternalCommand.Enabled = False
        MenuExit.Enabled = False

        ' GetSystemMenu with 0 returns the window's current system menu; flag 1 greys the item
        ' with id 61536, and EnableButtons passes 0 for the same id to restore it.
        EnableMenuItem(GetSystemMenu(Me.Handle, 0), 61536, 1)

    End Sub

    ''' <summary>
    ''' Instead of setting Enabled directly, re-enables each lock checkbox and then calls its
    ''' CheckedChanged handler with Nothing arguments, so the controls it governs follow its current
    ''' checked state. The undo and redo buttons are then recalculated by their own helpers.
    ''' </summary>
    Private Sub EnableButtons()

        CheckBoxProtectROMsList.Enabled = True
        CheckBoxProtectROMsList_CheckedChanged(Nothing, Nothing)

        EnableDisableROMsListUndoRedoButtons()

        CheckBoxUnifiedROMLock.Enabled = True
        CheckBoxUnifiedROMLock_CheckedChanged(Nothing, Nothing)

        EnableDisableUnifiedROMUndoRedoButtons()

        CheckBoxZIPFileLock.Enabled = True
        CheckBoxZIPFileLock_CheckedChanged(Nothing, Nothing)

        EnableDisableZIPFileUndoRedoButtons()

        CheckBoxExternalCommandLock.Enabled = True
        LabelExternalCommand2.Text = ""
        TextBoxExternalCommand.Visible = True
        CheckBoxExternalCommandLock_CheckedChanged(Nothing, Nothing)

        EnableDisableExternalCommandUndoRedoButtons()

        ' The run button is set after EnableDisableActionButtons so the trimmed-text rule decides
        ' it, and MenuExecuteExternalCommand copies its value only after that, so these steps must
        ' stay in this order.
        EnableDisableActionButtons()
        If Trim(TextBoxExternalCommand.Text) = "" Then
            ButtonRunExternalCommand.Enabled = False
        Else
            ButtonRunExternalCommand.Enabled = True
        End If

        MenuOpenFileSelections.Enabled = True
        RecentFileSelections.Enabled = True

        MenuExecuteExternalCommand.Enabled = ButtonRunExternalCommand.Enabled

        ButtonExit.Enabled = True
        MenuExit.Enabled = True

        EnableMenuItem(GetSystemMenu(Me.Handle, 0), 61536, 0)

        FixJoinedButtons()

    End Sub

    ''' <summary>
    ''' ActionFlag selects the work: 1 joins, 2 separates, 3 builds the ZIP. Progress values travel
    ''' in UserState, not in the percentage argument. UserState 0 means started and 100 means
    ''' finished. The 100 path in ProgressChanged calls EnableButtons, or RunWorkerCompleted after
    ''' an error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' The percentage argument is 0 in every call; the value travels in UserState.
        ' ReportProgress throws unless the worker's WorkerReportsProgress is set.
        BackgroundWorker1.ReportProgress(0, 0)
        Dim RowsCount As Integer = CountFilesInDataGridViewROMsList()
        Dim i, j, k As Integer
        Dim Percent As Integer = 0

        Select Case ActionFlag

            Case 1 'ActionFlag = 1: Join ROM files

                ' FileSize comes from row 0 only, so every listed file must be exactly that long;
                ' a shorter one makes LoadedROMFile(j) index out of range, and that exception
                ' reaches RunWorkerCompleted.
                Dim FileSize As Integer = DataGridViewROMsList.Rows(0).Cells(1).Value
                ' The pre-sized array is replaced by each ReadAllBytes result, so its initial size
                ' plays no part.
                Dim LoadedROMFile(FileSize - 1) As Byte
                Dim ProducedUnifiedROMFile(FileSize * CountFilesInDataGridViewROMsList() - 1) As Byte

                For i = 0 To RowsCount - 1
                    LoadedROMFile = My.Computer.FileSystem.ReadAllBytes(DataGridViewROMsList.Rows(i).Cells(2).Value & DataGridViewROMsList.Rows(i).Cells(0).Value)
                    For j = 0 To FileSize - 1
                        ' The index (N-1)*j + j + i equals N*j + i, so the files interleave byte
                        ' by byte. Example with 2 files of 4 bytes: file 0 fills positions 0, 2,
                        ' 4, 6 and file 1 fills 1, 3, 5, 7.
                        ProducedUnifiedROMFile(((CountFilesInDataGridViewROMsList() - 1) * j) + j + i) = LoadedROMFile(j)
                        ' The divisor is 1% of the total output size. With 2 files of 1000 bytes
                        ' it is 20, and file 0 climbs to floor(1000/20) = 50. File 1 restarts at
                        ' floor(2/20) = 0 and reports nothing more until 2*(j+1)/20 passes 50.
                        ' Values of 100 are held back for the report after the write.
                        k = Math.Floor(((i + 1) * (j + 1)) / (FileSize * RowsCount / 100))
                        If k > Percent And k < 100 Then
                            BackgroundWorker1.ReportProgress(0, k)
                            Percent = k
                        End If
                    Next
                Next

                ' Append False replaces any existing file. Nothing is written until the whole
                ' buffer is built, so a read failure leaves an existing unified file untouched.
                My.Computer.FileSystem.WriteAllBytes(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text, ProducedUnifiedROMFile, False)

                BackgroundWorker1.ReportProgress(0, 100)

            Case 2 'ActionFlag = 2: Separate ROM files

                ' These guards repeat the checks in DisabledButtonsInForm; only when all of them
                ' hold does the split run and report 100.
                If IsDataGridViewROMsListEmpty() = False Then
                    If RowsCount > 1 Then
                        Dim UnifiedROMSize As Integer = LabelUnifiedROMSizeBytes.Text
                        If UnifiedROMSize / RowsCount = Math.Floor(UnifiedROMSize / RowsCount) Then

                            ' The bound is a Double converted to Integer, and it is exact because
                            ' divisibility was just checked.
                            Dim UnifiedROM(UnifiedROMSize / RowsCount - 1) As Byte
                            Dim ProducedROMFile(UnifiedROMSize - 1) As Byte

                            ProducedROMFile = My.Computer.FileSystem.ReadAllBytes(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text)

                            For i = 0 To RowsCount - 1
                                For j = 0 To UnifiedROMSize / RowsCount - 1
                                    ' This is the inverse of the join: byte N*j + i goes to file i
                                    ' at position j. With 8 bytes and 2 files, file 0 gets bytes
                                    ' 0, 2, 4, 6 and file 1 gets 1, 3, 5, 7.
                                    UnifiedROM(j) = ProducedROMFile(RowsCount * j + i)
                                    ' UnifiedROMSize equals N times the part size, so this has the
                                    ' same shape and the same 100-capping as the join formula.
                                    k = Math.Floor(((i + 1) * (j + 1)) / (UnifiedROMSize / 100))
                                    If k > Percent And k < 100 Then
                                        BackgroundWorker1.ReportProgress(0, k)
                                        Percent = k
                                    End If
                                Next
                                ' One buffer is reused for every file; the inner loop overwrites
                                ' all of its positions before each write, so no bytes carry over.
                                ' Files already at these paths are replaced.
                                My.Computer.FileSystem.WriteAllBytes(DataGridViewROMsList.Rows(i).Cells(2).Value & DataGridViewROMsList.Rows(i).Cells(0).Value, UnifiedROM, False)
                            Next

                            BackgroundWorker1.ReportProgress(0, 100)

                        End If
                    End If
                End If

            Case 3 'ActionFlag = 3: Add ROM files in ZIP file

                Dim ZIPFilePathFilename As String = LabelZIPFilePath.Text & LabelZIPFileFilename.Text

                ' For a new archive, Create mode adds all entries in one open and sends no
                ' intermediate progress. Entry names are the bare file names from cell 0, so
                ' folders are not stored.
                If IO.File.Exists(ZIPFilePathFilename) = False Then
                    Using archive As ZipArchive = ZipFile.Open(ZIPFilePathFilename, ZipArchiveMode.Create)
                        For i = 0 To RowsCount - 1
                            archive.CreateEntryFromFile(DataGridViewROMsList.Rows(i).Cells(2).Value & DataGridViewROMsList.Rows(i).Cells(0).Value, DataGridViewROMsList.Rows(i).Cells(0).Value)
                        Next
                    End Using
                Else
                    ' For an existing archive, it is reopened in Update mode once per row, and
                    ' each End Using writes that row's change back to disk.
                    For i = 0 To RowsCount - 1
                        Using archive As ZipArchive = ZipFile.Open(ZIPFilePathFilename, ZipArchiveMode.Update)
                            ' Deleting the first entry with the same name makes re-adding a file
                            ' replace it instead of duplicating it. Exit For leaves the loop right
                            ' after Delete, so the changed Entries collection is not enumerated
                            ' again.
                            For Each item As ZipArchiveEntry In archive.Entries
                                If item.FullName = DataGridViewROMsList.Rows(i).Cells(0).Value Then
                                    item.Delete()
                                    Exit For
                                End If
                            Next
                            archive.CreateEntryFromFile(DataGridViewROMsList.Rows(i).Cells(2).Value & DataGridViewROMsList.Rows(i).Cells(0).Value, DataGridViewROMsList.Rows(i).Cells(0).Value)
                        End Using
                        ' VB "/" is floating division. With 3 rows this gives 33, then 66, then
                        ' 100, and 100 is left to the final report below.
                        j = Math.Floor((i + 1) / RowsCount * 100)
                        If j > Percent And j < 100 Then
                            BackgroundWorker1.ReportProgress(0, j)
                            Percent = j
                        End If
                    Next
                End If
                BackgroundWorker1.ReportProgress(0, 100)

        End Select

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. UserState 0 and 100 are reserved for start and finish; any other
    ''' value is a progress step.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        Select Case e.UserState

            Case 0

                Select Case ActionFlag
                    Case 1
                        If Language = "Greek" Then
                            AppendToConsole("Πραγματοποιείται ένωση των αρχείων ROM...", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("Joining ROM files...", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("Join1"), "White", False)
                        End If
                    Case 2
                        If Language = "Greek" Then
                            AppendToConsole("Πραγματοποιείται διαχωρισμός ενοποιημένου αρχείου...", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("Separating unified file...", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("Separate1"), "White", False)
                        End If
                    Case 3
                        If Language = "Greek" Then
                            AppendToConsole("Πραγματοποιείται δημιουργία αρχείου ZIP...", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("Creating ZIP file...", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("ZIP1"), "White", False)
                        End If
                End Select

            Case 100

                Select Case ActionFlag
                    Case 1
                        If Language = "Greek" Then
                            AppendToConsole("Το ενοποιημένο αρχείο ROM δημιουργήθηκε.", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("Unified ROM file created.", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("Join2"), "White", False)
                        End If
                        ' Refreshing LabelUnifiedROMSizeBytes matters because the separate checks
                        ' in DisabledButtonsInForm and DoWork read the size from that label.
                        RefreshUnifiedROMFileSize()
                    Case 2
                        If Language = "Greek" Then
                            AppendToConsole("Τα αρχεία ROM δημιουργήθηκαν.", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("ROM files created.", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("Separate2"), "White", False)
                        End If
                        ' Separation rewrites every listed file, so the size cells that the join
                        ' and ZIP checks compare are reloaded here.
                        RefreshFilesInDataGridViewROMsListFileSizes()
                    Case 3
                        If Language = "Greek" Then
                            AppendToConsole("Το αρχείο ZIP δημιουργήθηκε.", "White", False)
                        ElseIf Language = "English" Then
                            AppendToConsole("ZIP file created.", "White", False)
                        Else
                            AppendToConsole(GetCustomLanguageValue("ZIP2"), "White", False)
                        End If
                        RefreshZIPFileSize()
                End Select

                ' Buttons come back here once the action has reported completion, or in
                ' RunWorkerCompleted after an error.
                EnableButtons()
                ControlInformation.Text = ""
                ProgressBar1.Value = 100
                Timer2.Start()

            Case Else

                ' Values here are 1 to 99, since DoWork sends only k > Percent ≥ 0 and k < 100, so
                ' the +1 step never exceeds 100. The bar ends on UserState itself.
                ProgressBar1.Value = e.UserState + 1
                ProgressBar1.Value = e.UserState

        End Select

    End Sub

    ''' <summary>
    ''' A step that throws never reports 100, so its error is shown here in red and the buttons
    ''' come back. A chain stops at the failed step.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Only failures are handled here, because a normal finish is handled at the 100 report.
        ' ActionFlag 0 matches no case in DoWork or ProgressChanged, and the bar drops to 0
        ' instead of showing 100.
        If e.Error IsNot Nothing Then
            AppendToConsole(e.Error.Message, "Red", False)
            NextActionFlag = False
            ActionFlag = 0
            EnableButtons()
            ControlInformation.Text = ""
            ProgressBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Each Clear button's Enabled change re-evaluates both menu items, so they follow
    ''' DisableButtons, EnableButtons and the lock handlers without separate calls.
    ''' </summary>
    Private Sub ButtonClearROMsList_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClearROMsList.EnabledChanged
        EnableDisableClearSaveFileSelections()
    End Sub

    Private Sub ButtonUnifiedROMClear_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUnifiedROMClear.EnabledChanged
        EnableDisableClearSaveFileSelections()
    End Sub

    Private Sub ButtonZIPFileClear_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZIPFileClear.EnabledChanged
        EnableDisableClearSaveFileSelections()
    End Sub

    Private Sub ButtonExternalCommandClear_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExternalCommandClear.EnabledChanged
        EnableDisableClearSaveFileSelections()
    End Sub

    Private Sub EnableDisableClearSaveFileSelections()

        ' Both menu items go off only when all four Clear buttons are off; any one enabled button
        ' keeps both on.
        If ButtonClearROMsList.Enabled = False And ButtonUnifiedROMClear.Enabled = False And ButtonZIPFileClear.Enabled = False And ButtonExternalCommandClear.Enabled = False Then
            MenuClearFileSelections.Enabled = False
            MenuSaveFileSelections.Enabled = False
        Else
            MenuClearFileSelections.Enabled = True
            MenuSaveFileSelections.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Calls only the handlers of enabled Clear buttons, so a section whose Clear button is off
    ''' keeps its selection.
    ''' </summary>
    Private Sub MenuClearFileSelections_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuClearFileSelections.Click

        If ButtonClearROMsList.Enabled = True Then
            ButtonClearROMsList_Click(Nothing, Nothing)
        End If
        If ButtonUnifiedROMClear.Enabled = True Then
            ButtonUnifiedROMClear_Click(Nothing, Nothing)
        End If
        If ButtonZIPFileClear.Enabled = True Then
            ButtonZIPFileClear_Click(Nothing, Nothing)
        End If
        If ButtonExternalCommandClear.Enabled = True Then
            ButtonExternalCommandClear_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub MenuOpenFileSelections_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpenFileSelections.Click

        ' The custom-language filter appends the fixed "(*.tmfs)|*.tmfs" pattern to the translated
        ' description, so the accepted extension is the same in every language.
        If Language = "Greek" Then
            OpenFileDialog1.Title = "Άνοιγμα αρχείου επιλογών αρχείων"
            OpenFileDialog1.Filter = "Αρχεία επιλογών αρχείων Tile Mixer (*.tmfs)|*.tmfs"
        ElseIf Language = "English" Then
            OpenFileDialog1.Title = "Open file selections file"
            OpenFileDialog1.Filter = "Tile Mixer file selections files (*.tmfs)|*.tmfs"
        Else
            OpenFileDialog1.Title = GetCustomLanguageValue("MenuOpenFileSelections")
            OpenFileDialog1.Filter = GetCustomLanguageValue("TMFS") & " (*.tmfs)|*.tmfs"
        End If

        OpenFileDialog1.DefaultExt = ".tmfs"
        ' Clearing FileName keeps an earlier pick from being preselected; on Cancel,
        ' LoadFileSelections is not called and the current selections stay.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = False

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadFileSelections(OpenFileDialog1.FileName)
        End If

    End Sub

End Class
