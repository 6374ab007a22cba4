Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuAskBeforeOverwritingFileSelectionsFiles As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents MenuIncludeColorsInTMFSFiles As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents MenuLoadSettingsAtStartup As ToolStripMenuItem
    Friend WithEvents MenuLoadMostRecentFileSelectionsFileAtStartup As ToolStripMenuItem
    Friend WithEvents PictureBoxROMFilesPlus As PictureBox
    Friend WithEvents PictureBoxROMFilesMinus As PictureBox
    Friend WithEvents PictureBoxUnifiedROMPlus As PictureBox
    Friend WithEvents PictureBoxUnifiedROMMinus As PictureBox
    Friend WithEvents PictureBoxZIPFilePlus As PictureBox
    Friend WithEvents PictureBoxZIPFileMinus As PictureBox
    Friend WithEvents PictureBoxExternalCommandPlus As PictureBox
    Friend WithEvents PictureBoxExternalCommandMinus As PictureBox
    Friend WithEvents MenuRecentFileSelection1 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection2 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection3 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection4 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection5 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection6 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection7 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection8 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection9 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection10 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection11 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection12 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection13 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection14 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection15 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection16 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection17 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection18 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection19 As ToolStripMenuItem
    Friend WithEvents MenuRecentFileSelection20 As ToolStripMenuItem
    Friend WithEvents MenuClearAllRecentFileSelections As ToolStripMenuItem
End Class
