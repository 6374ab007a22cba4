' Checks that starting the program makes the shared main form the default instance, with the
' expected title and console heading.
Imports Tile_mixer

<Collection("Tile mixer")>
Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithVersionAndCompany()
        Dim Form As Form1 = Started()
        Assert.Same(Form, Ui(Function(f) Tile_mixer.My.MyProject.Forms.Form1))
        Assert.Equal("Tile mixer v.2.0 - TorreLor", Ui(Function(f) f.Text))
        Assert.StartsWith("Tile mixer v.2.0" & vbCrLf & "Copyright © 2004-" & Year(Now) & " TorreLor (Nemo)", Ui(Function(f) f.TextBoxConsole.Text))
    End Sub
End Class
