Imports Tile_mixer

<Collection("Tile mixer")>
Public Class LanguageTests

    ''' <summary>
    ''' A language file as LoadCustomLanguage takes it: the "Language: " line and 383 "Key: value"
    ''' lines, the ones that the test reads among them.
    ''' </summary>
    Private Function LanguageFile() As String
        ' The loop starts from these five lines and pads with "FillerN: Testish text" lines until
        ' there are 384. N is the current count, so every key is unique: Filler5 through Filler383
        ' add 379 lines, for 5 + 379 = 384.
        Dim Lines As New List(Of String) From {
            "Language: Testish",
            "LanguageInEnglish: Testish",
            "LabelROMFiles: Testish ROM files",
            "DisabledButtonUnifiedROMSelectCustomLanguage: Testish unified ROM locked",
            "DisabledButtonBecauseOfJoiningCustomLanguage: Testish joining"}
        Do While Lines.Count < 384
            Lines.Add("Filler" & Lines.Count & ": Testish text")
        Loop
        ' The file goes into a fresh folder from NewFolder, so each call writes its own copy and
        ' returns that full path.
        Dim FilePath As String = IO.Path.Combine(NewFolder(), "Testish.txt")
        IO.File.WriteAllLines(FilePath, Lines)
        Return FilePath
    End Function

    <Fact>
    Public Sub ACustomLanguageIsAddedSwitchedToAndRemoved()
        Reset()
        Dim Folder As String = NewFolder()
        ' All of these steps run in one queued UI action, so the captions are read right after
        ' loading, switching and locking, with no other queued work in between; both private
        ' members are expected to return the unified-ROM locked text.
        Dim Captions = Ui(Function(f)
                              Calls(f, "LoadCustomLanguage", LanguageFile())
                              f.RadioButtonCustomLanguage.Checked = True
                              f.CheckBoxUnifiedROMLock.Checked = True
                              Return {f.Language, f.LabelROMFiles.Text, CStr(Calls(f, "DisabledCheckBoxUnifiedROMLockText")), CStr(Calls(f, "DisabledButtonUnifiedROMBackColorText"))}
                          End Function)
        Assert.Equal({"Testish", "Testish ROM files", "Testish unified ROM locked", "Testish unified ROM locked"}, Captions)
        ' With the lock released, two one-byte ROMs and a target name are dropped, and the join is
        ' clicked; the next Ui call expects the action text still to show the join.
        Ui(Sub(f)
               f.CheckBoxUnifiedROMLock.Checked = False
               Drop(f, "DataGridViewROMsList_DragDrop", Rom(Folder, "a.bin", 1), Rom(Folder, "b.bin", 2))
               Drop(f, "LabelUnifiedROMFilename_DragDrop", IO.Path.Combine(Folder, "ab.bin"))
               f.ButtonJoinROMFiles.PerformClick()
           End Sub)
        Assert.Equal("Testish joining", Ui(Function(f) f.DisabledButtonBecauseOfActionCustomLanguage))
        ' This waits until the action flag is back to 0 and Timer2 has stopped, so the language
        ' switch and removal don't happen while the join is still under way.
        WaitFor(Function(f) f.ActionFlag = 0 And Not f.Timer2.Enabled)
        Ui(Sub(f) f.RadioButtonEnglish.Checked = True)
        ' Answer waits for the message box to be visible and clicks its ButtonYes; the test then
        ' expects the custom option hidden and the removal reported on the console.
        Answer(Sub(f) f.ButtonRemoveCustomLanguage.PerformClick(), "Yes")
        Assert.False(Ui(Function(f) f.RadioButtonCustomLanguage.Visible))
        Assert.Contains("Testish language was removed.", Console())
    End Sub

End Class
