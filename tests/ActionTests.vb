Imports System.IO.Compression
Imports Tile_mixer

''' <summary>
''' Every class in this collection drives the same Tile mixer form through shared helpers, so each
''' test starts with Reset and creates its files in a new folder.
''' </summary>
<Collection("Tile mixer")>
Public Class ActionTests

    <Fact>
    Public Sub JoinInterleavesTheROMsAndRefreshesTheUnifiedSize()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1, 2, 3, 4)
        Dim B As String = Rom(Folder, "b.bin", 5, 6, 7, 8)
        Dim Unified As String = IO.Path.Combine(Folder, "ab.bin")
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A, B)
               ' The unified target does not exist yet; only its name is dropped on the label, and
               ' the join creates the file.
               Drop(f, "LabelUnifiedROMFilename_DragDrop", Unified)
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        ' The join finishes after the click returns, so the test waits for the console message
        ' before reading the file.
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("Unified ROM file created."))
        Assert.Equal(New Byte() {1, 5, 2, 6, 3, 7, 4, 8}, IO.File.ReadAllBytes(Unified))
        Assert.Equal("8", Ui(Function(f) f.LabelUnifiedROMSizeBytes.Text))
    End Sub

    <Fact>
    Public Sub JoinNamesAMissingROMByItsOrdinalInEnglishAndGreek()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1, 2)
        Dim B As String = Rom(Folder, "b.bin", 3, 4)
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A, B)
               Drop(f, "LabelUnifiedROMFilename_DragDrop", IO.Path.Combine(Folder, "ab.bin"))
               ' b.bin is deleted after it was listed, so the list still holds it when the join
               ' checks that each file exists.
               IO.File.Delete(B)
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        Assert.Contains("as the second file (b.bin) doesn't exist.", Console())
        Ui(Sub(f)
               ' Switching to Greek and clicking again repeats the same failure with the message
               ' in the other language.
               f.RadioButtonGreek.Checked = True
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        Assert.Contains("καθώς το δεύτερο αρχείο (b.bin) δεν υπάρχει.", Console())
    End Sub

    <Fact>
    Public Sub JoinStopsWhenASizeChangedAndRefreshesTheSizes()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1, 2)
        Dim B As String = Rom(Folder, "b.bin", 3, 4)
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A, B)
               Drop(f, "LabelUnifiedROMFilename_DragDrop", IO.Path.Combine(Folder, "ab.bin"))
               ' Rom writes b.bin again with three bytes, so the size kept in the list (2) no
               ' longer matches the file on disk.
               Rom(Folder, "b.bin", 3, 4, 5)
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        Assert.Contains("the size of the second file (b.bin) has changed.", Console())
        ' Cells(1) of row 1 holds the size of b.bin; it must now read 3.
        Assert.Equal("3", Ui(Function(f) f.DataGridViewROMsList.Rows(1).Cells(1).Value))
        ' With the refreshed sizes at 2 and 3, the join button is expected to be disabled, and the
        ' unified file must not be written.
        Assert.False(Ui(Function(f) f.ButtonJoinROMFiles.Enabled))
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "ab.bin")))
    End Sub

    <Fact>
    Public Sub SeparateWritesEachROMAndRefreshesTheListSizes()
        Reset()
        Dim Folder As String = NewFolder()
        Dim Unified As String = Rom(Folder, "ab.bin", 1, 5, 2, 6, 3, 7)
        Ui(Sub(f)
               ' a.bin and b.bin do not exist before the drop, so the list starts from paths alone
               ' and Separate creates both files.
               Drop(f, "DataGridViewROMsList_DragDrop", IO.Path.Combine(Folder, "a.bin"), IO.Path.Combine(Folder, "b.bin"))
               Drop(f, "LabelUnifiedROMFilename_DragDrop", Unified)
               f.ButtonSeparateROMFiles.PerformClick()
           End Sub)
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("ROM files created."))
        Assert.Equal(New Byte() {1, 2, 3}, IO.File.ReadAllBytes(IO.Path.Combine(Folder, "a.bin")))
        Assert.Equal(New Byte() {5, 6, 7}, IO.File.ReadAllBytes(IO.Path.Combine(Folder, "b.bin")))
        ' After the split, the size column of b.bin must show its new length of 3.
        Assert.Equal("3", Ui(Function(f) f.DataGridViewROMsList.Rows(1).Cells(1).Value))
    End Sub

    <Fact>
    Public Sub AddROMsInZIPMakesOneEntryEachAndRefreshesTheZIPSize()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1, 2)
        Dim B As String = Rom(Folder, "b.bin", 3, 4)
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A, B)
               ' The dropped name has no extension, and the archive is expected at roms.zip.
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms"))
               f.ButtonAddROMInZIPFile.PerformClick()
           End Sub)
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("ZIP file created."))
        Dim Zip As String = IO.Path.Combine(Folder, "roms.zip")
        Using Archive As ZipArchive = ZipFile.OpenRead(Zip)
            Assert.Equal({"a.bin", "b.bin"}, Archive.Entries.Select(Function(Entry) Entry.FullName).ToArray())
        End Using
        ' The label must hold the real byte count of the written archive.
        Assert.Equal(CStr(New IO.FileInfo(Zip).Length), Ui(Function(f) f.LabelZIPFileSizeBytes.Text))
        ' A ZIP whose folder is gone fails in the worker; the error is shown and the buttons come back.
        Dim Gone As String = NewFolder()
        Ui(Sub(f)
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Gone, "roms.zip"))
               f.TextBoxConsole.Text = ""
           End Sub)
        IO.Directory.Delete(Gone)
        Ui(Sub(f) f.ButtonAddROMInZIPFile.PerformClick())
        ' The failed run ends when both the add button and the exit button are enabled again; the
        ' console must name the missing folder and must not report success.
        WaitFor(Function(f) f.ButtonAddROMInZIPFile.Enabled And f.ButtonExit.Enabled)
        Assert.Contains(Gone, Console())
        Assert.DoesNotContain("ZIP file created.", Console())
    End Sub

    <Fact>
    Public Sub AfterASingleJoinTheDisabledButtonTextsNoLongerSayJoining()
        Reset()
        Dim Folder As String = NewFolder()
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 1), Rom(Folder, "b.bin", 2))
               Drop(f, "LabelUnifiedROMFilename_DragDrop", IO.Path.Combine(Folder, "ab.bin"))
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        ' Timer2 must also have stopped before the clear button is pressed, not only the console
        ' message.
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("Unified ROM file created.") And Not f.Timer2.Enabled)
        Assert.Equal("The button is disabled because the ROM files list is already empty.", Ui(Function(f)
                                                                                                              f.ButtonClearROMsList.PerformClick()
                                                                                                              ' The text is read by member name right after the
                                                                                                              ' clear, when the list is empty.
                                                                                                              Return CStr(Calls(f, "DisabledButtonClearROMsListText"))
                                                                                                          End Function))
    End Sub
End Class
