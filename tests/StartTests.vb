Imports Tile_mixer

<Collection("Tile mixer")>
Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithVersionAndCompany()
        Dim Form As Form1 = Started()
        Assert.Same(Form, Ui(Function(f) Tile_mixer.My.MyProject.Forms.Form1))
        Assert.Equal("Tile mixer v.1.0 - Tile mixer", Ui(Function(f) f.Text))
        Assert.StartsWith("Tile mixer v.1.0" & vbCrLf & "Copyright © 2024-" & Year(Now) & " Tile mixer", Ui(Function(f) f.TextBoxConsole.Text))
    End Sub
End Class
