Imports Tile_mixer

<Collection("Tile mixer")>
Public Class HostTests

    <Fact>
    Public Sub ROMsListSurvivesUndoAndRedoWithThisMachinesPaths()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1)
        Dim B As String = Rom(Folder, "b.bin", 2)
        Dim Rows = Ui(Function(f)
                          Drop(f, "DataGridViewROMsList_DragDrop", A)
                          ' Two separate drops make two undo steps, so one undo removes only
                          ' b.bin.
                          Drop(f, "DataGridViewROMsList_DragDrop", B)
                          f.ButtonROMsListUndo.PerformClick()
                          Dim AfterUndo As String = Calls(f, "ROMsListToString")
                          f.ButtonROMsListRedo.PerformClick()
                          Return {AfterUndo, CStr(Calls(f, "ROMsListToString"))}
                      End Function)
        Assert.Equal("a.bin*1*" & Folder & "\", Rows(0))
        Assert.Equal("a.bin*1*" & Folder & "\|b.bin*1*" & Folder & "\", Rows(1))
    End Sub

    <Fact>
    Public Sub FileSelectionsSaveAndOpenFromTheRecentMenu()
        Reset()
        Dim Folder As String = NewFolder()
        Dim A As String = Rom(Folder, "a.bin", 1)
        Dim B As String = Rom(Folder, "b.bin", 2)
        Dim Selections As String = IO.Path.Combine(Folder, "set.tmfs")
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", A, B)
               ' a.bin also serves as the unified file, so after loading, the path label must show
               ' its folder with a trailing backslash.
               Drop(f, "LabelUnifiedROMFilename_DragDrop", A)
               f.TextBoxExternalCommand.Text = "echo"
               Calls(f, "SaveFileSelections", Selections)
           End Sub)
        ' The second Reset clears the form, so what is read below can only come from the recent
        ' menu entry.
        Reset()
        Dim Loaded = Ui(Function(f)
                            f.MenuRecentFileSelection1.PerformClick()
                            Return {CStr(Calls(f, "ROMsListToString")), f.LabelUnifiedROMPath.Text, f.TextBoxExternalCommand.Text}
                        End Function)
        Assert.Equal({"a.bin*1*" & Folder & "\|b.bin*1*" & Folder & "\", Folder & "\", "echo"}, Loaded)
    End Sub

    <Fact>
    Public Sub RunExternalCommandRunsAScriptWithItsArgumentThroughTheCmdStandIn()
        Reset()
        Dim Folder As String = NewFolder()
        Dim Script As String = EchoScript(Folder)
        Ui(Sub(f)
               f.TextBoxExternalCommand.Text = Script & " hello"
               f.ButtonRunExternalCommand.PerformClick()
           End Sub)
        Assert.Equal("hello" & vbLf, WaitForFile(IO.Path.Combine(Folder, "out.txt")))
        Assert.Contains("Executing command " & Script & " hello.", Console())
        ' A plain command name runs too, though the text before its last slash is no folder.
        Dim Copy As String = IO.Path.Combine(Folder, "copy.txt")
        Ui(Sub(f)
               ' cp is given with no folder, and its file paths contain the slashes; the copy must
               ' still be made with the same content.
               f.TextBoxExternalCommand.Text = "cp " & IO.Path.Combine(Folder, "out.txt") & " " & Copy
               f.ButtonRunExternalCommand.PerformClick()
           End Sub)
        Assert.Equal("hello" & vbLf, WaitForFile(Copy))
    End Sub

    <Fact>
    Public Sub ROMsListExplorerStartsTheExplorerStandInForEachFolder()
        Reset()
        Dim First As String = NewFolder()
        Dim Second As String = NewFolder()
        Dim Log As String = Recorded("explorer")
        Ui(Sub(f)
               Drop(f, "DataGridViewROMsList_DragDrop", Rom(First, "a.bin", 1), Rom(Second, "b.bin", 2))
               f.ButtonROMsListExplorer.PerformClick()
           End Sub)
        ' The runs finish in no fixed order and may still be writing, so the test polls for up to
        ' 30 seconds until four non-empty lines exist.
        Dim Limit As Date = Now.AddSeconds(30)
        Do Until WaitForFile(Log).Split(New Char() {ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Length = 4 Or Now > Limit
            Threading.Thread.Sleep(50)
        Loop
        Dim Shown() As String = IO.File.ReadAllText(Log).Split(New Char() {ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        Array.Sort(Shown)
        ' Both sides are sorted with an ordinal comparer, so only the set of lines is compared,
        ' not the order they were written in.
        Assert.Equal({First, Second, "a.bin", "b.bin"}.OrderBy(Function(Line) Line, StringComparer.Ordinal).ToArray(), Shown.OrderBy(Function(Line) Line, StringComparer.Ordinal).ToArray())
    End Sub

End Class
