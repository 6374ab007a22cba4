Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBoxTileMixerLogo As PictureBox
    Friend WithEvents TextBoxConsole As TextBox
    Friend WithEvents PictureBoxTorreLorLogo As PictureBox
    Friend WithEvents GroupBoxROMFiles As GroupBox
    Friend WithEvents LabelROMFiles As Label
    Friend WithEvents GroupBoxUnifiedROM As GroupBox
    Friend WithEvents LabelUnifiedROM As Label
    Friend WithEvents GroupBoxZIPFile As GroupBox
    Friend WithEvents LabelZIPFile As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents GroupBoxLanguage As GroupBox
    Friend WithEvents ButtonROMsListBackColor As Button
    Friend WithEvents ButtonROMsListCMD As Button
    Friend WithEvents ButtonROMsListExplorer As Button
    Friend WithEvents ButtonROMsListUndo As Button
    Friend WithEvents ButtonClearROMsList As Button
    Friend WithEvents CheckBoxProtectROMsList As CheckBox
    Friend WithEvents ButtonSelectROMFiles As Button
    Friend WithEvents CheckBoxROMsListGrid As CheckBox
    Friend WithEvents ButtonROMsListFontColor As Button
    Friend WithEvents ButtonUnifiedROMFontColor As Button
    Friend WithEvents ButtonUnifiedROMBackColor As Button
    Friend WithEvents ButtonUnifiedROMCMD As Button
    Friend WithEvents ButtonUnifiedROMExplorer As Button
    Friend WithEvents ButtonUnifiedROMUndo As Button
    Friend WithEvents ButtonUnifiedROMClear As Button
    Friend WithEvents CheckBoxUnifiedROMLock As CheckBox
End Class
