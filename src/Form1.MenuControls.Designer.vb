Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonSaveSettings As Button
    Friend WithEvents ButtonLoadSettings As Button
    Friend WithEvents ButtonLoadDefaultSettings As Button
    Friend WithEvents ButtonAbout As Button
    Friend WithEvents ButtonHelp As Button
    Friend WithEvents ButtonMinimize As Button
    Friend WithEvents ButtonExit As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents MenuFile As ToolStripMenuItem
    Friend WithEvents MenuAction As ToolStripMenuItem
    Friend WithEvents MenuSettings As ToolStripMenuItem
    Friend WithEvents MenuHelpMain As ToolStripMenuItem
    Friend WithEvents MenuExit As ToolStripMenuItem
    Friend WithEvents MenuJoinROMFiles As ToolStripMenuItem
    Friend WithEvents MenuSeparateROMFiles As ToolStripMenuItem
    Friend WithEvents MenuAddROMFilesInZIPFile As ToolStripMenuItem
    Friend WithEvents MenuLanguage As ToolStripMenuItem
    Friend WithEvents MenuGreek As ToolStripMenuItem
    Friend WithEvents MenuEnglish As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MenuOpenSettings As ToolStripMenuItem
    Friend WithEvents MenuSaveSettings As ToolStripMenuItem
    Friend WithEvents MenuLoadSettings As ToolStripMenuItem
    Friend WithEvents MenuLoadDefaultSettings As ToolStripMenuItem
    Friend WithEvents MenuAbout As ToolStripMenuItem
    Friend WithEvents MenuHelp As ToolStripMenuItem
    Friend WithEvents ButtonROMsListRedo As Button
    Friend WithEvents ButtonUnifiedROMRedo As Button
    Friend WithEvents ButtonZIPFileRedo As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MenuAlwaysOnTop As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ButtonROMsListDeleteRow As Button
    Friend WithEvents ButtonROMsListSwitchRows As Button
    Friend WithEvents ButtonROMsListMoveRowsUp As Button
    Friend WithEvents ButtonROMsListMoveRowsDown As Button
    Friend WithEvents ButtonRunExternalCommand As Button
End Class
