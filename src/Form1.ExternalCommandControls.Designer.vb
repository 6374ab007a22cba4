Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBoxExternalCommand As GroupBox
    Friend WithEvents LabelExternalCommand As Label
    Friend WithEvents ButtonExternalCommandFontColor As Button
    Friend WithEvents ButtonExternalCommandBackColor As Button
    Friend WithEvents ButtonExternalCommandCMD As Button
    Friend WithEvents ButtonExternalCommandExplorer As Button
    Friend WithEvents ButtonExternalCommandRedo As Button
    Friend WithEvents ButtonExternalCommandUndo As Button
    Friend WithEvents ButtonExternalCommandClear As Button
    Friend WithEvents ButtonExternalCommandSelectPath As Button
    Friend WithEvents CheckBoxExternalCommandLock As CheckBox
    Friend WithEvents TextBoxExternalCommand As TextBox
    Friend WithEvents LabelExternalCommand2 As Label
    Friend WithEvents MenuExecuteExternalCommand As ToolStripMenuItem
    Friend WithEvents Timer1 As Timer
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ControlInformation As ToolStripStatusLabel
    Friend WithEvents MenuShowTooltips As ToolStripMenuItem
    Friend WithEvents MenuShowButtonInformation As ToolStripMenuItem
    Friend WithEvents MenuAskBeforeOverwritingUnifiedROMFile As ToolStripMenuItem
    Friend WithEvents MenuAskBeforeOverwritingROMFiles As ToolStripMenuItem
    Friend WithEvents MenuAskBeforeOverwritingZIPFile As ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As Timer
    Friend WithEvents MenuClearFileSelections As ToolStripMenuItem
    Friend WithEvents MenuOpenFileSelections As ToolStripMenuItem
    Friend WithEvents MenuTipsAndTricks As ToolStripMenuItem
    Friend WithEvents MenuWhatsNew As ToolStripMenuItem
    Friend WithEvents MenuSaveFileSelections As ToolStripMenuItem
    Friend WithEvents RecentFileSelections As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
