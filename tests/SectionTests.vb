Imports Tile_mixer

<Collection("Tile mixer")>
Public Class SectionTests

    <Fact>
    Public Sub ProtectingTheROMsListDisablesItsButtonsAndReleasingGivesThemBack()
        Reset()
        Dim Folder As String = NewFolder()
        ' Two dropped files give the list content, so after release the test can expect all six
        ' controls enabled, Undo included.
        Ui(Sub(f) Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 1), Rom(Folder, "b.bin", 2)))
        Ui(Sub(f) f.CheckBoxProtectROMsList.Checked = True)
        ' The same six controls are read in the same order here and after release, so the two
        ' arrays compare position by position.
        Assert.Equal({False, False, False, False, False, False}, Ui(Function(f) {f.ButtonSelectROMFiles.Enabled, f.ButtonClearROMsList.Enabled, f.ButtonROMsListUndo.Enabled, f.ButtonROMsListExplorer.Enabled, f.ButtonROMsListMoveRowsUp.Enabled, f.CheckBoxROMsListGrid.Enabled}))
        Ui(Sub(f) f.CheckBoxProtectROMsList.Checked = False)
        Assert.Equal({True, True, True, True, True, True}, Ui(Function(f) {f.ButtonSelectROMFiles.Enabled, f.ButtonClearROMsList.Enabled, f.ButtonROMsListUndo.Enabled, f.ButtonROMsListExplorer.Enabled, f.ButtonROMsListMoveRowsUp.Enabled, f.CheckBoxROMsListGrid.Enabled}))
    End Sub

    <Fact>
    Public Sub LockingTheUnifiedROMAndZIPDisablesTheirButtonsAndUnlockingGivesThemBack()
        Reset()
        Dim Folder As String = NewFolder()
        Ui(Sub(f)
               ' The unified ROM is written with two bytes; roms.zip is only a dropped name, with
               ' no file created.
               Drop(f, "LabelUnifiedROMFilename_DragDrop", Rom(Folder, "ab.bin", 1, 2))
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
               f.CheckBoxUnifiedROMLock.Checked = True
               f.CheckBoxZIPFileLock.Checked = True
           End Sub)
        ' Each lock is expected to disable its own section's four buttons.
        Assert.Equal({False, False, False, False}, Ui(Function(f) {f.ButtonUnifiedROMSelect.Enabled, f.ButtonUnifiedROMClear.Enabled, f.ButtonUnifiedROMUndo.Enabled, f.ButtonUnifiedROMExplorer.Enabled}))
        Assert.Equal({False, False, False, False}, Ui(Function(f) {f.ButtonZIPFileSelect.Enabled, f.ButtonZIPFileClear.Enabled, f.ButtonZIPFileUndo.Enabled, f.ButtonZIPFileCMD.Enabled}))
        Ui(Sub(f)
               f.CheckBoxUnifiedROMLock.Checked = False
               f.CheckBoxZIPFileLock.Checked = False
           End Sub)
        Assert.Equal({True, True, True, True}, Ui(Function(f) {f.ButtonUnifiedROMSelect.Enabled, f.ButtonUnifiedROMClear.Enabled, f.ButtonUnifiedROMUndo.Enabled, f.ButtonUnifiedROMExplorer.Enabled}))
        Assert.Equal({True, True, True, True}, Ui(Function(f) {f.ButtonZIPFileSelect.Enabled, f.ButtonZIPFileClear.Enabled, f.ButtonZIPFileUndo.Enabled, f.ButtonZIPFileCMD.Enabled}))
    End Sub

    <Fact>
    Public Sub UnlockingTheExternalCommandGivesBackUndoAndRedo()
        Reset()
        ' Two edits give the text box an undo history; the lock is set and cleared before one
        ' undo, and the test expects "first" back with both Undo and Redo enabled.
        Ui(Sub(f)
               f.TextBoxExternalCommand.Text = "first"
               f.TextBoxExternalCommand.Text = "second"
               f.CheckBoxExternalCommandLock.Checked = True
               f.CheckBoxExternalCommandLock.Checked = False
               f.ButtonExternalCommandUndo.PerformClick()
           End Sub)
        Assert.Equal({"first", "True", "True"}, Ui(Function(f) {f.TextBoxExternalCommand.Text, CStr(f.ButtonExternalCommandUndo.Enabled), CStr(f.ButtonExternalCommandRedo.Enabled)}))
    End Sub

    <Fact>
    Public Sub FoldingSectionsKeepsTheFormOpenAndColumn2AtTenPixelsOrMore()
        Reset()
        Dim Folder As String = NewFolder()
        ' These are twenty long file names, more and wider rows than the folded list shows; the
        ' files themselves are never written.
        Dim Paths As String() = Enumerable.Range(1, 20).Select(Function(i) IO.Path.Combine(Folder, "a long name for ROM file number " & i & ".bin")).ToArray()
        ' Each click is a message of its own, so the form is laid out between them.
        Ui(Sub(f) If Not f.PictureBoxSettingsMinus.Visible Then Calls(f, "LabelSettings_Click", f, EventArgs.Empty))
        ' VB gives each For Each pass its own Title, so each queued lambda clicks the label named
        ' on that pass. Ui waits for each click before the next, and the ROM files label is
        ' clicked four times.
        For Each Title As String In {"LabelROMFiles_Click", "LabelROMFiles_Click", "LabelROMFiles_Click", "LabelROMFiles_Click", "LabelUnifiedROM_Click"}
            Ui(Sub(f) Calls(f, Title, f, EventArgs.Empty))
        Next
        Ui(Sub(f) Drop(f, "DataGridViewROMsList_DragDrop", Paths))
        ' The resize runs after the drop, and the test then checks that the form is still open and
        ' column 2 is not narrower than 10 pixels.
        Ui(Sub(f) Calls(f, "ResizeDataGridViewROMsList"))
        Assert.True(Ui(Function(f) f.Visible And f.DataGridViewROMsList.Columns(2).Width >= 10))
    End Sub

    <Fact>
    Public Sub ClearFileSelectionsEmptiesEachSectionAndUndoBringsItBack()
        Reset()
        Dim Folder As String = NewFolder()
        ' The same file goes into both the list and the unified ROM slot.
        Dim A As String = Rom(Folder, "a.bin", 1)
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A)
               Drop(f, "LabelUnifiedROMFilename_DragDrop", A)
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
               f.MenuClearFileSelections.PerformClick()
           End Sub)
        ' A cleared cell can hold Nothing; joining it to "" makes it compare as an empty string.
        Assert.Equal({"", "", ""}, Ui(Function(f) {"" & f.DataGridViewROMsList.Rows(0).Cells(0).Value, f.LabelUnifiedROMFilename.Text, f.LabelZIPFileFilename.Text}))
        Assert.Equal({False, False, False}, Ui(Function(f) {f.ButtonClearROMsList.Enabled, f.ButtonUnifiedROMClear.Enabled, f.ButtonZIPFileClear.Enabled}))
        Ui(Sub(f)
               ' Each section's own Undo is expected to bring back only what that section held
               ' before the clear.
               f.ButtonROMsListUndo.PerformClick()
               f.ButtonUnifiedROMUndo.PerformClick()
               f.ButtonZIPFileUndo.PerformClick()
           End Sub)
        Assert.Equal({"a.bin", "a.bin", "roms.zip"}, Ui(Function(f) {"" & f.DataGridViewROMsList.Rows(0).Cells(0).Value, f.LabelUnifiedROMFilename.Text, f.LabelZIPFileFilename.Text}))
    End Sub

    <Fact>
    Public Sub UndoToFewerThanMoreThanFourROMsRemovesTheSurplusRows()
        Reset()
        Dim Folder As String = NewFolder()
        ' Files 1.bin to 5.bin each hold one byte equal to their number.
        Dim Five() As String = Enumerable.Range(1, 5).Select(Function(i) Rom(Folder, i & ".bin", CByte(i))).ToArray()
        Dim Rows = Ui(Function(f)
                          Drop(f, "DataGridViewROMsList_DragDrop", Five)
                          ' A sixth drop, then one undo back to five files; both the file count
                          ' and the grid's row count are expected to be 5, with no row left over
                          ' from the sixth.
                          Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "6.bin", 6))
                          f.ButtonROMsListUndo.PerformClick()
                          Return {CInt(Calls(f, "CountFilesInDataGridViewROMsList")), f.DataGridViewROMsList.Rows.Count}
                      End Function)
        Assert.Equal({5, 5}, Rows)
    End Sub
End Class
