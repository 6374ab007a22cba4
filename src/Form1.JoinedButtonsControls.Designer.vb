Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxShowTooltips As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAlwaysOnTop As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents LabelShowTipsAndTricksAtStartup As System.Windows.Forms.Label
    Friend WithEvents CheckBoxShowTipsAndTricksAtStartup As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJoinButtons123 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJoinButtons123 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJoinButtons23 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJoinButtons23 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJoinButtons12 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJoinButtons12 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuJoinButtons12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuJoinButtons23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuJoinButtons123 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button123 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAction12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAction123 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButtonCustomLanguage As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonAddCustomLanguage As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveCustomLanguage As System.Windows.Forms.Button
    Friend WithEvents MenuCustomLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAddCustomLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRemoveCustomLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
End Class
