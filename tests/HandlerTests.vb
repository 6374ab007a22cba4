Imports Tile_mixer

<Collection("Tile mixer")>
Public Class HandlerTests

    <Fact>
    Public Sub ROMsListBackColorStepsForwardAndARightClickStepsBack()
        Reset()
        Dim Colors = Ui(Function(f)
                            f.ButtonROMsListBackColor.PerformClick()
                            Dim Forward As Color = f.DataGridViewROMsList.BackgroundColor
                            ' A right click comes through the MouseDown handler, called directly
                            ' with a right-button event.
                            Calls(f, "ButtonROMsListBackColor_MouseDown", f.ButtonROMsListBackColor, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                            Return {Forward, f.DataGridViewROMsList.RowsDefaultCellStyle.BackColor, f.DataGridViewROMsList.BackgroundColor}
                        End Function)
        Assert.NotEqual(Color.White, Colors(0))
        Assert.Equal({Color.White, Color.White}, {Colors(1), Colors(2)})
    End Sub

    <Fact>
    Public Sub FontColorButtonsToggleWhiteAndBlack()
        Reset()
        Assert.Equal({Color.White, Color.White, Color.White, Color.White}, Ui(Function(f)
                                                                                  f.ButtonROMsListFontColor.PerformClick()
                                                                                  f.ButtonUnifiedROMFontColor.PerformClick()
                                                                                  ' The unified ROM button colours its file name
                                                                                  ' label, size label and path label together.
                                                                                  Return {f.DataGridViewROMsList.ForeColor, f.LabelUnifiedROMFilename.ForeColor, f.LabelUnifiedROMSizeBytes.ForeColor, f.LabelUnifiedROMPath.ForeColor}
                                                                              End Function))
        Assert.Equal({Color.Black, Color.Black}, Ui(Function(f)
                                                        f.ButtonROMsListFontColor.PerformClick()
                                                        f.ButtonUnifiedROMFontColor.PerformClick()
                                                        Return {f.DataGridViewROMsList.ForeColor, f.LabelUnifiedROMPath.ForeColor}
                                                    End Function))
    End Sub

    <Fact>
    Public Sub SectionBackColorColoursAllThreeLabels()
        Reset()
        Dim Colors = Ui(Function(f)
                            f.ButtonZIPFileBackColor.PerformClick()
                            Return {f.LabelZIPFileFilename.BackColor, f.LabelZIPFileSizeBytes.BackColor, f.LabelZIPFilePath.BackColor}
                        End Function)
        Assert.NotEqual(Color.White, Colors(0))
        Assert.Equal({Colors(0), Colors(0)}, {Colors(1), Colors(2)})
    End Sub

    <Fact>
    Public Sub GridCheckBoxShowsAndHidesTheGridLines()
        Reset()
        Assert.Equal(DataGridViewCellBorderStyle.None, Ui(Function(f)
                                                             f.CheckBoxROMsListGrid.Checked = False
                                                             Return f.DataGridViewROMsList.CellBorderStyle
                                                         End Function))
        Assert.Equal(DataGridViewCellBorderStyle.Single, Ui(Function(f)
                                                               f.CheckBoxROMsListGrid.Checked = True
                                                               Return f.DataGridViewROMsList.CellBorderStyle
                                                           End Function))
    End Sub

    <Fact>
    Public Sub ZIPExplorerStartsTheExplorerStandInWithTheZIPsFolder()
        Reset()
        Dim Folder As String = NewFolder()
        Rom(Folder, "a.bin", 1)
        Dim Log As String = Recorded("explorer")
        Ui(Sub(f)
               Drop(f, "LabelZIPFileFilename_DragDrop", IO.Path.Combine(Folder, "roms.zip"))
               f.ButtonZIPFileExplorer.PerformClick()
           End Sub)
        ' The recorded run is expected to hold two lines: the ZIP's folder, then a.bin.
        Assert.Equal(Folder & vbLf & "a.bin" & vbLf, WaitForFile(Log))
    End Sub

    <Fact>
    Public Sub ALongPathIsFittedIntoItsLabel()
        Reset()
        Dim Sizes = Ui(Function(f)
                           Dim Normal As Single = f.LabelUnifiedROMPath.Font.Size
                           f.LabelUnifiedROMPath.Text = New String("x"c, 300)
                           Return {Normal, f.LabelUnifiedROMPath.Font.Size}
                       End Function)
        Assert.True(Sizes(1) < Sizes(0))
    End Sub

End Class
