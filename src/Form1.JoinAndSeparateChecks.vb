' Checks the ROM list and the unified file before handing off to JoinROMFiles or SeparateROMFiles,
' and reports each refusal to the console in Greek, in English or in a custom language. Both
' handlers read the list grid, where column 0 holds the file name, column 1 the recorded size and
' column 2 the folder, and they build each path by joining folder and name. Joining needs every
' listed file to exist at its recorded size. The unified file, if present, must be writable and,
' when the menu option asks for it, confirmed for replacement. Separating needs the unified file
' to exist at the size shown in its label and every existing list file to be writable, then it may
' confirm overwriting; only this handler clears NextActionFlag when it stops.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Checks run in passes and stop at the first failure with Exit Sub, so one click reports one
    ''' problem. All existence checks finish before any size check: if row 3 is missing and row 1
    ''' has changed size, the missing row 3 is the one reported. This handler never touches
    ''' NextActionFlag.
    ''' </summary>
    Private Sub ButtonJoinROMFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonJoinROMFiles.Click
        Dim I As Integer

        ' The path is the folder cell and the name cell concatenated with no separator inserted,
        ' so the folder value must already end in one.
        For I = 0 To CountFilesInDataGridViewROMsList() - 1
            If Not System.IO.File.Exists(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value) Then
                If Language = "Greek" Then
                    ' NumberInFull(I + 1) turns the zero-based row index into a one-based
                    ' position, so row 0 is described as the first file.
                    AppendToConsole("Η διαδικασία ενοποίησης των αρχείων δεν μπορεί να ξεκινήσει καθώς το " & NumberInFull(I + 1) & " αρχείο (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") δεν υπάρχει.", "Red", False)
                ElseIf Language = "English" Then
                    AppendToConsole("The files can't be joined as the " & NumberInFull(I + 1) & " file (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") doesn't exist.", "Red", False)
                Else
                    ' Custom-language text comes from GetCustomLanguageValue, with <7777> replaced
                    ' by the row's position and <6666> by its file name; a template lacking a
                    ' marker simply omits that detail.
                    AppendToConsole(Replace(Replace(GetCustomLanguageValue("ButtonJoinROMFilesClick1"), "<7777>", NumberInFull(I + 1)), "<6666>", DataGridViewROMsList.Rows(I).Cells(0).Value), "Red", False)
                End If

                Exit Sub
            End If
        Next

        ' This pass only reaches files that the previous pass found on disk, and it compares each
        ' file's current length in bytes with the size held in column 1.
        For I = 0 To CountFilesInDataGridViewROMsList() - 1
            ' The cell value is an Object, so the comparison with the Long length is converted at
            ' run time rather than checked when compiling.
            If My.Computer.FileSystem.GetFileInfo(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value).Length <> DataGridViewROMsList.Rows(I).Cells(1).Value Then
                If Language = "Greek" Then
                    AppendToConsole("Η διαδικασία ενοποίησης των αρχείων δεν μπορεί να ξεκινήσει καθώς το " & NumberInFull(I + 1) & " αρχείο (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") έχει αλλάξει μέγεθος.", "Red", False)
                ElseIf Language = "English" Then
                    AppendToConsole("The files can't be joined as the size of the " & NumberInFull(I + 1) & " file (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") has changed.", "Red", False)
                Else
                    AppendToConsole(Replace(Replace(GetCustomLanguageValue("ButtonJoinROMFilesClick2"), "<7777>", NumberInFull(I + 1)), "<6666>", DataGridViewROMsList.Rows(I).Cells(0).Value), "Red", False)
                End If

                ' Of this handler's refusals, only the size mismatch calls RefreshFileSizes before
                ' returning.
                RefreshFileSizes()

                Exit Sub
            End If
        Next

        ' When the unified file is absent, joining goes ahead with no prompt at all.
        If System.IO.File.Exists(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text) Then
            ' Read-only is tested before the overwrite prompt, so the user is never asked to
            ' replace a file that the join would be refused for anyway.
            If My.Computer.FileSystem.GetFileInfo(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text).IsReadOnly Then
                If Language = "Greek" Then
                    AppendToConsole("Η διαδικασία ενοποίησης των αρχείων δεν μπορεί να ξεκινήσει καθώς το ενοποιημένο αρχείο (" & LabelUnifiedROMFilename.Text & ") είναι μόνο για ανάγνωση.", "Red", False)
                ElseIf Language = "English" Then
                    AppendToConsole("The files can't be joined as the unified file (" & LabelUnifiedROMFilename.Text & ") is read-only.", "Red", False)
                Else
                    AppendToConsole(Replace(GetCustomLanguageValue("ButtonJoinROMFilesClick3"), "<6666>", LabelUnifiedROMFilename.Text), "Red", False)
                End If

                Exit Sub
            End If

            ' With this option unchecked, an existing writable unified file goes straight to
            ' JoinROMFiles without asking.
            If MenuAskBeforeOverwritingUnifiedROMFile.Checked Then
                If Language = "Greek" Then
                    MyMsgBox("Το ενοποιημένο αρχείο (" & LabelUnifiedROMFilename.Text & ") υπάρχει ήδη. Θέλετε να το αντικαταστήσετε;", "Question", "YesNo", "")
                ElseIf Language = "English" Then
                    MyMsgBox("The unified file (" & LabelUnifiedROMFilename.Text & ") already exists. Do you want to replace it?", "Question", "YesNo", "")
                Else
                    MyMsgBox(Replace(GetCustomLanguageValue("ButtonJoinROMFilesClick4"), "<6666>", LabelUnifiedROMFilename.Text), "Question", "YesNo", "")
                End If

                ' The branch is chosen from MsgBoxReply as it stands after the prompt; any answer
                ' other than vbYes cancels and logs the abort.
                If MsgBoxReply = vbYes Then
                    JoinROMFiles()
                Else
                    If Language = "Greek" Then
                        AppendToConsole("Επιλέξατε να μην συνεχίσετε την διαδικασία ενοποίησης των αρχείων επειδή το ενοποιημένο αρχείο (" & LabelUnifiedROMFilename.Text & ") υπάρχει ήδη.", "Red", False)
                    ElseIf Language = "English" Then
                        AppendToConsole("You have aborted the process because the unified file (" & LabelUnifiedROMFilename.Text & ") already exists.", "Red", False)
                    Else
                        AppendToConsole(Replace(GetCustomLanguageValue("ButtonJoinROMFilesClick5"), "<6666>", LabelUnifiedROMFilename.Text), "Red", False)
                    End If
                End If
            Else
                JoinROMFiles()
            End If
        Else
            JoinROMFiles()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: the unified file exists, its length still equals the byte count shown
    ''' in LabelUnifiedROMSizeBytes, and no existing list file is read-only. Each failure logs a
    ''' message, clears NextActionFlag and exits, so later checks do not run.
    ''' </summary>
    Private Sub ButtonSeparateROMFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSeparateROMFiles.Click
        Dim I As Integer
        Dim ExistingROMFiles As String

        If Not System.IO.File.Exists(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text) Then
            If Language = "Greek" Then
                AppendToConsole("Η διαδικασία διαχωρισμού τού αρχείου δεν μπορεί να ξεκινήσει καθώς το ενοποιημένο αρχείο δεν υπάρχει.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("The unified file can't be separated as it doesn't exist.", "Red", False)
            Else
                AppendToConsole(GetCustomLanguageValue("ButtonSeparateROMFilesClick1"), "Red", False)
            End If

            NextActionFlag = False

            Exit Sub
        End If

        ' CDbl parses the label's text, so the label must hold a plain number; non-numeric text
        ' makes CDbl throw InvalidCastException instead of failing the check.
        If My.Computer.FileSystem.GetFileInfo(LabelUnifiedROMPath.Text & LabelUnifiedROMFilename.Text).Length <> CDbl(LabelUnifiedROMSizeBytes.Text) Then
            If Language = "Greek" Then
                AppendToConsole("Η διαδικασία διαχωρισμού τού αρχείου δεν μπορεί να ξεκινήσει καθώς το ενοποιημένο αρχείο έχει αλλάξει μέγεθος.", "Red", False)
            ElseIf Language = "English" Then
                AppendToConsole("The unified file can't be separated because its size has changed.", "Red", False)
            Else
                AppendToConsole(GetCustomLanguageValue("ButtonSeparateROMFilesClick2"), "Red", False)
            End If

            RefreshFileSizes()
            NextActionFlag = False

            Exit Sub
        End If

        ' Only files already on disk are tested for read-only; a listed file that does not exist
        ' yet passes this check.
        For I = 0 To CountFilesInDataGridViewROMsList() - 1
            If System.IO.File.Exists(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value) Then
                If My.Computer.FileSystem.GetFileInfo(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value).IsReadOnly Then
                    If Language = "Greek" Then
                        AppendToConsole("Η διαδικασία διαχωρισμού τού αρχείου δεν μπορεί να ξεκινήσει επειδή το " & NumberInFull(I + 1) & " αρχείο ROM στη λίστα (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") είναι μόνο για ανάγνωση.", "Red", False)
                    ElseIf Language = "English" Then
                        AppendToConsole("The unified file can't be separated because the " & NumberInFull(I + 1) & " ROM file in the list (" & DataGridViewROMsList.Rows(I).Cells(0).Value & ") is read-only.", "Red", False)
                    Else
                        AppendToConsole(Replace(Replace(GetCustomLanguageValue("ButtonSeparateROMFilesClick3"), "<7777>", NumberInFull(I + 1)), "<6666>", DataGridViewROMsList.Rows(I).Cells(0).Value), "Red", False)
                    End If

                    NextActionFlag = False

                    Exit Sub
                End If
            End If
        Next

        ' The list of names to confirm is rebuilt from empty on every click, so names from an
        ' earlier run never carry over.
        ExistingROMFiles = ""

        ' When this option is unchecked, ExistingROMFiles stays empty, and existing ROM files are
        ' overwritten by SeparateROMFiles without a prompt.
        If MenuAskBeforeOverwritingROMFiles.Checked Then
            ' Each existing name is appended with a trailing vbCrLf; for existing files a.bin and
            ' b.bin the string becomes "a.bin" & vbCrLf & "b.bin" & vbCrLf.
            For I = 0 To CountFilesInDataGridViewROMsList() - 1
                If System.IO.File.Exists(DataGridViewROMsList.Rows(I).Cells(2).Value & DataGridViewROMsList.Rows(I).Cells(0).Value) Then
                    ExistingROMFiles = ExistingROMFiles & (DataGridViewROMsList.Rows(I).Cells(0).Value & vbCrLf)
                End If
            Next
        End If

        If ExistingROMFiles <> "" Then
            ' ExistingROMFiles holds one vbCrLf per existing file. If removing every vbCrLf shortens
            ' it by exactly one vbCrLf, only one name is listed and the singular prompt is used.
            ' For "a.bin" & vbCrLf, 7 = 5 + 2. For two names, 14 ≠ 10 + 2.
            If Len(ExistingROMFiles) = Len(Replace(ExistingROMFiles, vbCrLf, "")) + Len(vbCrLf) Then
                If Language = "Greek" Then
                    ' With a single name, removing its lone vbCrLf leaves just the name, and Trim
                    ' then strips any outer spaces.
                    MyMsgBox("Το  αρχείο ROM " & Trim(Replace(ExistingROMFiles, vbCrLf, "")) & " υπάρχει ήδη." & vbCrLf & "Θέλετε να το αντικαταστήσετε;", "Question", "YesNo", "")
                ElseIf Language = "English" Then
                    MyMsgBox("ROM file " & Trim(Replace(ExistingROMFiles, vbCrLf, "")) & " already exists." & vbCrLf & "Do you want to replace it?", "Question", "YesNo", "")
                Else
                    MyMsgBox(Replace(GetCustomLanguageValue("ButtonSeparateROMFilesClick4"), "<6666>", Trim(Replace(ExistingROMFiles, vbCrLf, ""))), "Question", "YesNo", "")
                End If
            Else
                If Language = "Greek" Then
                    ' Trim removes only spaces, so the list keeps its trailing vbCrLf, which
                    ' together with the added vbCrLf leaves a blank line before the question.
                    MyMsgBox("Τα παρακάτω αρχεία ROM υπάρχουν ήδη:" & vbCrLf & vbCrLf & Trim(ExistingROMFiles) & vbCrLf & "Θέλετε να τα αντικαταστήσετε;", "Question", "YesNo", "")
                ElseIf Language = "English" Then
                    MyMsgBox("The following ROM files already exist:" & vbCrLf & vbCrLf & Trim(ExistingROMFiles) & vbCrLf & "Do you want to replace them?", "Question", "YesNo", "")
                Else
                    ' Custom templates use <filenames> for the multi-file list, while the
                    ' single-file ones use <6666>.
                    MyMsgBox(Replace(GetCustomLanguageValue("ButtonSeparateROMFilesClick5"), "<filenames>", Trim(ExistingROMFiles)), "Question", "YesNo", "")
                End If
            End If

            ' Any reply but vbYes clears NextActionFlag and logs which files blocked the run,
            ' using the same single-or-many wording as the prompt.
            If MsgBoxReply = vbYes Then
                SeparateROMFiles()
            Else
                NextActionFlag = False

                ' The same single-name length test as for the prompt is repeated here, so the
                ' abort message uses the same wording the user just saw.
                If Len(ExistingROMFiles) = Len(Replace(ExistingROMFiles, vbCrLf, "")) + Len(vbCrLf) Then
                    If Language = "Greek" Then
                        AppendToConsole("Επιλέξατε να μην συνεχίσετε την διαδικασία διαχωρισμού τού ενοποιημένου αρχείου επειδή το αρχείο ROM " & Trim(Replace(ExistingROMFiles, vbCrLf, "")) & " υπάρχει ήδη.", "Red", False)
                    ElseIf Language = "English" Then
                        AppendToConsole("You have aborted the process because the ROM file " & Trim(Replace(ExistingROMFiles, vbCrLf, "")) & " already exists.", "Red", False)
                    Else
                        AppendToConsole(Replace(GetCustomLanguageValue("ButtonSeparateROMFilesClick6"), "<6666>", Trim(Replace(ExistingROMFiles, vbCrLf, ""))), "Red", False)
                    End If
                Else
                    If Language = "Greek" Then
                        AppendToConsole("Επιλέξατε να μην συνεχίσετε την διαδικασία διαχωρισμού τού ενοποιημένου αρχείου επειδή τα παρακάτω αρχεία ROM υπάρχουν ήδη:" & vbCrLf & Trim(ExistingROMFiles), "Red", False)
                    ElseIf Language = "English" Then
                        AppendToConsole("You have aborted the process because the following ROM files already exist:" & vbCrLf & Trim(ExistingROMFiles), "Red", False)
                    Else
                        AppendToConsole(Replace(GetCustomLanguageValue("ButtonSeparateROMFilesClick7"), "<filenames>", Trim(ExistingROMFiles)), "Red", False)
                    End If
                End If
            End If
        Else
            ' Reached when nothing needs confirming: either the ask option is off or none of the
            ' list files exist yet.
            SeparateROMFiles()
        End If
    End Sub

End Class
