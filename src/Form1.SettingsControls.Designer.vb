Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ButtonTipsAndTricks As Button
    Friend WithEvents MenuShowTipsAndTricksAtStartup As ToolStripMenuItem
    Friend WithEvents ButtonWhatsNew As Button
    Friend WithEvents File As DataGridViewTextBoxColumn
    Friend WithEvents SizeBytes As DataGridViewTextBoxColumn
    Friend WithEvents Path As DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxSettings As GroupBox
    Friend WithEvents PictureBoxSettingsPlus As PictureBox
    Friend WithEvents PictureBoxSettingsMinus As PictureBox
    Friend WithEvents LabelSettings As Label
    Friend WithEvents LabelLoadMostRecentFileSelectionsFileAtStartup As Label
    Friend WithEvents CheckBoxLoadMostRecentFileSelectionsFileAtStartup As CheckBox
    Friend WithEvents LabelLoadSettingsAtStartup As Label
    Friend WithEvents CheckBoxLoadSettingsAtStartup As CheckBox
    Friend WithEvents LabelAskBeforeOverwritingFileSelectionsFiles As Label
    Friend WithEvents CheckBoxAskBeforeOverwritingFileSelectionsFiles As CheckBox
    Friend WithEvents LabelAskBeforeOverwritingZIPFile As Label
    Friend WithEvents CheckBoxAskBeforeOverwritingZIPFile As CheckBox
    Friend WithEvents LabelAskBeforeOverwritingUnifiedROMFile As Label
    Friend WithEvents CheckBoxAskBeforeOverwritingUnifiedROMFile As CheckBox
    Friend WithEvents LabelAskBeforeOverwritingROMFiles As Label
    Friend WithEvents CheckBoxAskBeforeOverwritingROMFiles As CheckBox
    Friend WithEvents LabelIncludeColorsInTMFSFiles As Label
    Friend WithEvents CheckBoxIncludeColorsInTMFSFiles As CheckBox
    Friend WithEvents LabelShowButtonInformation As Label
    Friend WithEvents CheckBoxShowButtonInformation As CheckBox
    Friend WithEvents LabelShowTooltips As Label
End Class
