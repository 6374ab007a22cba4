Imports Tile_mixer

<Collection("Tile mixer")>
Public Class JobTests

    <Fact>
    Public Sub ChainedButtonSeparatesAndThenAddsTheROMsInTheZIP()
        Reset()
        Dim Folder As String = NewFolder()
        Dim Unified As String = Rom(Folder, "ab.bin", 1, 5, 2, 6)
        Dim Visible As Boolean = Ui(Function(f)
                                        Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 0, 0), Rom(Folder, "b.bin", 0, 0))
                                        Drop(f, "LabelUnifiedROMFilename_DragDrop", Unified)
                                        Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
                                        ' The menu item replaces the Separate and Add buttons with
                                        ' the single Button12, which the test checks before
                                        ' clicking.
                                        f.MenuJoinButtons12.PerformClick()
                                        Return f.Button12.Visible And Not f.ButtonSeparateROMFiles.Visible
                                    End Function)
        Assert.True(Visible)
        ' The click is answered with Yes, and the run is done only when the ZIP message is shown
        ' and Timer2 has stopped.
        Answer(Sub(f) f.Button12.PerformClick(), "Yes")
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("ZIP file created.") And Not f.Timer2.Enabled)
        Assert.Equal(New Byte() {5, 6}, IO.File.ReadAllBytes(IO.Path.Combine(Folder, "b.bin")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "roms.zip")))
    End Sub

    <Fact>
    Public Sub ActionMenuSeparatesAndAddsTheROMsInTheZIPWithTheButtonsApart()
        Reset()
        Dim Folder As String = NewFolder()
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 0, 0), Rom(Folder, "b.bin", 0, 0))
               Drop(f, "LabelUnifiedROMFilename_DragDrop", Rom(Folder, "ab.bin", 1, 5, 2, 6))
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
           End Sub)
        Answer(Sub(f) f.MenuAction12.PerformClick(), "Yes")
        WaitFor(Function(f) f.TextBoxConsole.Text.Contains("ZIP file created.") And Not f.Timer2.Enabled)
        Assert.Equal(New Byte() {5, 6}, IO.File.ReadAllBytes(IO.Path.Combine(Folder, "b.bin")))
        Using Archive As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(IO.Path.Combine(Folder, "roms.zip"))
            ' Reading the entry proves that the ZIP was built after the split and not from the old
            ' zero bytes.
            Assert.Equal(New Byte() {5, 6}, New BinaryReader(Archive.GetEntry("b.bin").Open()).ReadBytes(2))
        End Using
    End Sub

    <Fact>
    Public Sub ActionMenuAddsTheROMsInTheZIPAndThenRunsTheExternalCommand()
        Reset()
        Dim Folder As String = NewFolder()
        Dim Script As String = EchoScript(Folder)
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 1), Rom(Folder, "b.bin", 2))
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
               f.TextBoxExternalCommand.Text = Script & " done"
               f.MenuAction23.PerformClick()
           End Sub)
        Assert.Equal("done" & vbLf, WaitForFile(IO.Path.Combine(Folder, "out.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "roms.zip")))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndLoadedBackAfterTheDefaults()
        Reset()
        Dim Colors = Ui(Function(f)
                            f.ButtonROMsListBackColor.PerformClick()
                            Dim Chosen As Color = f.DataGridViewROMsList.BackgroundColor
                            f.ButtonSaveSettings.PerformClick()
                            f.ButtonLoadDefaultSettings.PerformClick()
                            Dim Defaults As Color = f.DataGridViewROMsList.BackgroundColor
                            f.ButtonLoadSettings.PerformClick()
                            ' The settings file is deleted within the same UI call.
                            IO.File.Delete(f.SettingsFileFullPath)
                            Return {Chosen, Defaults, f.DataGridViewROMsList.BackgroundColor}
                        End Function)
        Assert.Equal(Color.White, Colors(1))
        Assert.Equal(Colors(0).ToArgb(), Colors(2).ToArgb())
        Assert.NotEqual(Colors(1).ToArgb(), Colors(2).ToArgb())
    End Sub

    <Fact>
    Public Sub RowsMoveUpAndDownAndASelectedRowIsDeleted()
        Reset()
        Dim Folder As String = NewFolder()
        Dim Names = Ui(Function(f)
                           Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 1), Rom(Folder, "b.bin", 2), Rom(Folder, "c.bin", 3))
                           f.ButtonROMsListMoveRowsUp.PerformClick()
                           Dim Up As String = String.Join(",", Enumerable.Range(0, 3).Select(Function(i) f.DataGridViewROMsList.Rows(i).Cells(0).Value))
                           f.ButtonROMsListMoveRowsDown.PerformClick()
                           f.DataGridViewROMsList.CurrentCell = f.DataGridViewROMsList.Rows(2).Cells(0)
                           ' The current cell ends on row 0, which holds a.bin after the Move
                           ' Down.
                           f.DataGridViewROMsList.CurrentCell = f.DataGridViewROMsList.Rows(0).Cells(0)
                           f.ButtonROMsListDeleteRow.PerformClick()
                           ' Prefixing "" turns a missing cell value into an empty string, so the
                           ' third slot reads as nothing.
                           Return {Up, String.Join(",", Enumerable.Range(0, 3).Select(Function(i) "" & f.DataGridViewROMsList.Rows(i).Cells(0).Value))}
                       End Function)
        Assert.Equal({"b.bin,c.bin,a.bin", "b.bin,c.bin,"}, Names)
    End Sub

    <Fact>
    Public Sub InformationBarTellsWhyADisabledButtonIsDisabled()
        Reset()
        Dim Text As String = Ui(Function(f)
                                    Cursor.Position = f.ButtonClearROMsList.PointToScreen(New Point(f.ButtonClearROMsList.Width \ 2, f.ButtonClearROMsList.Height \ 2))
                                    ' The event's own coordinates are zero, so the result rests on
                                    ' the cursor position set above.
                                    Calls(f, "GroupBoxROMFiles_MouseMove", f.GroupBoxROMFiles, New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
                                    Return f.ControlInformation.Text
                                End Function)
        Assert.Equal("The button is disabled because the ROM files list is already empty.", Text)
    End Sub

    <Fact>
    Public Sub AboutWindowSpeaksTheMainFormsLanguage()
        Reset()
        Dim Caption As String = Nothing
        Ui(Sub(f) f.RadioButtonGreek.Checked = True)
        ' The About form is closed through its Exit button, and the caption is read from it just
        ' before.
        Answer(Sub(f) f.ButtonAbout.PerformClick(), "Exit", Function() Tile_mixer.My.MyProject.Forms.FormAbout, Sub(About) Caption = About.Controls.Find("GroupBoxLanguage", True)(0).Text)
        Assert.Equal("Γλώσσα", Caption)
    End Sub

End Class
